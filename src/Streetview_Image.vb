' Shows a street-level photo fetched from the Street View image service for one coordinate. The
' user can turn the view, change field of view and pitch, and ask for the image again, then save
' the shown picture under the next free photo ID. iniID must run before the form loads, because
' Load copies its fields into the toolbar boxes and builds the first request from them. Each
' request goes through LoadWebImageToPictureBox, which also keeps an unscaled copy in lImage, and
' then through ResizePicture, which fits that copy into tsbX. NextPhoto writes the chosen ID into
' TS_LBL_PICID, Upload uses that ID as the file name, and Upload then calls NextPhoto again to
' move to the next ID.
Imports System.Net
Imports System.IO
Public Class Streetview_Image
    ''' <summary>
    ''' Latitude, longitude and outlet ID are set only by iniID and read once in Load, which copies
    ''' the coordinates into the toolbar text boxes used by every later request.
    ''' </summary>
    Dim _mylat As Single = 0
    Dim _mylon As Single = 0
    Dim myOutlID As Integer = 0
    ''' <summary>
    ''' Heading as given to iniID with double quotes removed; Load puts it straight into the first
    ''' URL and into the heading box.
    ''' </summary>
    Dim _myheading As String
    ''' <summary>
    ''' Base location that NextPhoto probes for existing JPG files; if it contains "HTTP" in any
    ''' case, Upload takes the FTP branch instead of saving locally.
    ''' </summary>
    Dim Photos_Loc_Dir As String = ""
    ''' <summary>
    ''' Remote folder prefix read from SETTINGS in Load; the FTP branch of Upload puts it before the
    ''' photo ID to name the uploaded file.
    ''' </summary>
    Dim Path As String = ""
    ''' <summary>
    ''' Added as the final query parameter of every image request URL built in this form.
    ''' </summary>
    Dim GM_API_KEY = "&key=YOUR_GOOGLE_MAPS_API_KEY"
    Dim ensure As Boolean = False
    Dim path1 As String
    ''' <summary>
    ''' Unscaled copy of the last downloaded image; ResizePicture always scales from it, so resizing
    ''' the form again and again does not stack up scaling loss.
    ''' </summary>
    Dim lImage As Image
    ''' <summary>
    ''' Stores position, outlet and heading for Load to use. With the default Angle the heading is
    ''' empty, and a quoted value such as "120" becomes 120.
    ''' </summary>
    Sub iniID(ByVal Lat As Single, ByVal Lon As Single, ByVal outl_Id As Integer, Optional Angle As String = "")
        _mylat = Lat
        _mylon = Lon
        myOutlID = outl_Id
        _myheading = Angle.Replace(Chr(34), "")
    End Sub
    Private Sub Streetview_Image_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Try
            ' Reads the first row of SETTINGS. If it is empty, the form stops here, so no image is
            ' fetched and no photo ID is chosen. An exception shows the message and stops the form
            ' the same way.
            Path = Class1.NZ(BD.QueryView("Select PHOTOS_UPLOAD_PATH FROM SETTINGS").Rows(0)(0), "")
            If Path = "" Then
                MsgBox("Please set the default path")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Please set the default path")
            Exit Sub
        End Try
        ' The zoom and pitch boxes start at 90 and 10, the same fov and pitch used in the first
        ' URL, so Redraw with unchanged boxes asks for the same view.
        Photos_Loc_Dir = Utilities.Photos_Dir
        TS_TXT_LAT.Text = _mylat
        TS_TXT_LON.Text = _mylon
        TS_TXT_zoom.Text = 90
        TS_TXT__head.Text = _myheading
        TS_TXT_pitch.Text = 10
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=90&heading=" & _myheading & "&pitch=10" & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ' Scales lImage to the control; if the download failed, lImage is still Nothing and
        ' ResizePicture returns without changes.
        ResizePicture(tsbX, lImage)
        ' Picks the first free photo ID so the upload button has a target name right away.
        NextPhoto()
    End Sub
    ''' <summary>
    ''' Builds the URL from whatever is in the toolbar boxes, so values typed into lat, lon, zoom,
    ''' heading or pitch take effect here.
    ''' </summary>
    Private Sub Redraw_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        Dim url As String = Trim(m)
        Dim webClient As New WebClient
        Dim stream As New MemoryStream(webClient.DownloadData(url))
        tsbX.Image = Image.FromStream(stream)
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub
    Private Sub WebView21_CoreWebView2InitializationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2InitializationCompletedEventArgs)
        ensure = True
    End Sub

    ''' <summary>
    ''' Tests suffixes A through N, then T, then X (16 in all) and stops at the first whose JPG is
    ''' not reported as existing. Example: if 42A.JPG and 42B.JPG exist but 42C.JPG does not, the
    ''' label becomes 42C. If all 16 exist, the label keeps its old text.
    ''' </summary>
    Sub NextPhoto()
        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "A" & ".JPG") Then
            Me.TS_LBL_PICID.Text = myOutlID & "A"
        Else
            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "B" & ".JPG") Then
                Me.TS_LBL_PICID.Text = myOutlID & "B"
            Else
                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "C" & ".JPG") Then
                    Me.TS_LBL_PICID.Text = myOutlID & "C"
                Else
                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "D" & ".JPG") Then
                        Me.TS_LBL_PICID.Text = myOutlID & "D"
                    Else
                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "E" & ".JPG") Then
                            Me.TS_LBL_PICID.Text = myOutlID & "E"
                        Else
                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "F" & ".JPG") Then
                                Me.TS_LBL_PICID.Text = myOutlID & "F"
                            Else
                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "G" & ".JPG") Then
                                    Me.TS_LBL_PICID.Text = myOutlID & "G"
                                Else
                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "H" & ".JPG") Then
                                        Me.TS_LBL_PICID.Text = myOutlID & "H"
                                    Else
                                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "I" & ".JPG") Then
                                            Me.TS_LBL_PICID.Text = myOutlID & "I"
                                        Else
                                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "J" & ".JPG") Then
                                                Me.TS_LBL_PICID.Text = myOutlID & "J"
                                            Else
                                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "K" & ".JPG") Then
                                                    Me.TS_LBL_PICID.Text = myOutlID & "K"
                                                Else
                                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "L" & ".JPG") Then
                                                        Me.TS_LBL_PICID.Text = myOutlID & "L"
                                                    Else
                                                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "M" & ".JPG") Then
                                                            Me.TS_LBL_PICID.Text = myOutlID & "M"
                                                        Else
                                                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "N" & ".JPG") Then
                                                                Me.TS_LBL_PICID.Text = myOutlID & "N"
                                                            Else
                                                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "T" & ".JPG") Then
                                                                    Me.TS_LBL_PICID.Text = myOutlID & "T"
                                                                Else
                                                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "X" & ".JPG") Then
                                                                        Me.TS_LBL_PICID.Text = myOutlID & "X"
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Turns the heading 10 degrees lower with no wrap-around, so 0 becomes -10. The heading box
    ''' must hold a number, because CInt raises InvalidCastException on empty text.
    ''' </summary>
    Private Sub RotateLeft_Click(sender As Object, e As EventArgs) Handles Rotateleft.Click
        TS_TXT__head.Text = CInt(TS_TXT__head.Text) - 10
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub
    ''' <summary>
    ''' Turns the heading 10 degrees higher the same way, so 350 becomes 360 and then 370.
    ''' </summary>
    Private Sub RotateRight_Click(sender As Object, e As EventArgs) Handles Rotateright.Click
        TS_TXT__head.Text = CInt(TS_TXT__head.Text) + 10
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub

    Private Sub Butimport_Click(sender As Object, e As EventArgs) Handles TS_btn_Import.Click
        Call Upload()
    End Sub
    ''' <summary>
    ''' Refuses IDs that contain a single quote, double quote or slash, and does so before any image
    ''' work. Once the Try block finishes, even after a caught exception, NextPhoto runs again, so
    ''' the label moves on only if the new file is now found.
    ''' </summary>
    Sub Upload()


        If Me.TS_LBL_PICID.Text.ToString.Contains("'") Or Me.TS_LBL_PICID.Text.ToString.Contains(Chr(34)) Or Me.TS_LBL_PICID.Text.ToString.Contains("/") Then
            MsgBox("Please change the file name to one without this characters ' " & Chr(34) & " /")
            Exit Sub

        End If

        Try
            If Me.TS_LBL_PICID.Text.Length > 0 Then
                If Photos_Loc_Dir.ToString.ToUpper.Contains("HTTP") Then
                    Dim FTP As New Utility.FTP.FTPclient("ftp://files.example", "FTP_USER", "FTP_PASSWORD")
                    Dim originalimage As New Bitmap(tsbX.Image)
                    Dim heigh, width, newheight, newwidth As Integer
                    ' heigh holds the 1024-pixel width target and width holds the 768-pixel height
                    ' target; the next two lines are replaced in either branch below.
                    heigh = 1024
                    width = 768
                    newwidth = Val(heigh)
                    newheight = Val(width)
                    Dim correctionFactor As Single = 0
                    ' Landscape images are scaled so the width becomes 1024, others so the height
                    ' becomes 768. Example: a 640x420 image gives a factor of 0.625 and a size of
                    ' 1024x672.
                    If originalimage.Width > originalimage.Height Then
                        ' landscape
                        correctionFactor = originalimage.Width / heigh
                        newwidth = originalimage.Width / correctionFactor
                        newheight = originalimage.Height / correctionFactor
                    Else
                        correctionFactor = originalimage.Height / width
                        newwidth = originalimage.Width / correctionFactor
                        newheight = originalimage.Height / correctionFactor
                    End If
                    'resize
                    Dim Newimage As New Bitmap(newwidth, newheight - 23)
                    Dim g As Graphics = Graphics.FromImage(Newimage)
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(originalimage, New Rectangle(0, 0, newwidth, newheight - 23), New Rectangle(0, 0, originalimage.Width, originalimage.Height - 23), GraphicsUnit.Pixel)
                    g.Dispose()
                    ' The temp file goes into SettingPermissFolder under a fixed name, is uploaded
                    ' as Path & ID & ".JPG", and is then deleted, so each upload overwrites the
                    ' same temp file.
                    Newimage.Save(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", System.Drawing.Imaging.ImageFormat.Jpeg)

                    originalimage.Dispose()
                    Newimage.Dispose()
                    ' If the save left no file, the method returns before the upload and also
                    ' skips the NextPhoto call at the end.
                    If Not File.Exists(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG") Then
                        MsgBox("the temp file can't be found, please check in the settings form if the public folder is correct and have admin permiss")
                        Exit Sub
                    End If
                    FTP.Upload(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Path & Me.TS_LBL_PICID.Text & ".JPG")
                    Dim file_to_delete As System.IO.FileInfo = New System.IO.FileInfo(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG")
                    file_to_delete.Delete()
                    MsgBox("File Uploaded")
                Else
                    ' Local branch: same scaling, no row trimming, saved directly as ID.JPG in
                    ' SettingPermissFolder.
                    Dim originalimage As New Bitmap(tsbX.Image)
                    Dim heigh, width, newheight, newwidth As Integer
                    heigh = 1024
                    width = 768
                    newwidth = Val(heigh)
                    newheight = Val(width)
                    Dim correctionFactor As Single = 0
                    If originalimage.Width > originalimage.Height Then
                        ' landscape
                        correctionFactor = originalimage.Width / heigh
                        newwidth = originalimage.Width / correctionFactor
                        newheight = originalimage.Height / correctionFactor
                    Else
                        correctionFactor = originalimage.Height / width
                        newwidth = originalimage.Width / correctionFactor
                        newheight = originalimage.Height / correctionFactor
                    End If
                    'resize
                    Dim Newimage As New Bitmap(newwidth, newheight)
                    Dim g As Graphics = Graphics.FromImage(Newimage)
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(originalimage, New Rectangle(0, 0, newwidth, newheight), New Rectangle(0, 0, originalimage.Width, originalimage.Height), GraphicsUnit.Pixel)
                    g.Dispose()
                    Newimage.Save(My.Settings.SettingPermissFolder & Me.TS_LBL_PICID.Text & ".JPG", System.Drawing.Imaging.ImageFormat.Jpeg)

                    originalimage.Dispose()
                    Newimage.Dispose()
                    MsgBox("File Uploaded")
                End If
            Else
                ' An empty ID label reaches this point only after the character check has passed.
                MsgBox("Please select a file")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Call NextPhoto()
    End Sub

    ''' <summary>
    ''' Although named for moving right, this handles TS_btn_LEFT and raises the heading by 1 degree
    ''' before requesting again.
    ''' </summary>
    Private Sub butMoveRight_Click(sender As Object, e As EventArgs) Handles TS_btn_LEFT.Click
        TS_TXT__head.Text = CInt(TS_TXT__head.Text) + 1
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub

    ''' <summary>
    ''' Handles TS_btn_right and lowers the heading by 1 degree.
    ''' </summary>
    Private Sub butMoveLeft_Click(sender As Object, e As EventArgs) Handles TS_btn_right.Click
        TS_TXT__head.Text = CInt(TS_TXT__head.Text) - 1
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub

    ''' <summary>
    ''' Requests again with the current box values and changes none of them.
    ''' </summary>
    Private Sub butMoveUp_Click(sender As Object, e As EventArgs) Handles TS_btn_up.Click
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub


    ''' <summary>
    ''' Widens the field of view by 1; the string-plus-number addition turns "90" into 91.
    ''' </summary>
    Private Sub butMoveDown_Click(sender As Object, e As EventArgs) Handles TS_btn_down.Click
        TS_TXT_zoom.Text = TS_TXT_zoom.Text + 1
        Dim m = "https://maps.googleapis.com/maps/api/streetview?size=640x420&location=" & TS_TXT_LAT.Text & "," & TS_TXT_LON.Text & "&fov=" & TS_TXT_zoom.Text & "&heading=" & TS_TXT__head.Text & "&pitch=" & TS_TXT_pitch.Text & GM_API_KEY
        LoadWebImageToPictureBox(tsbX, m)
        ResizePicture(tsbX, lImage)
    End Sub

    ''' <summary>
    ''' A URL that starts with "http" in any case is downloaded; anything else is opened as a file
    ''' path. Failures return False and put the exception message into error1, and that also covers
    ''' an ImageURL shorter than four characters, where Substring throws. When GET_PHOTOS_WEB_WAY is
    ''' True it returns True and leaves pb unchanged.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As ImageControl, ImageURL As String, Optional ByRef error1 As String = "") As Boolean
        If My.Settings.GET_PHOTOS_WEB_WAY = True Then
            Try
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then
                    Dim url As String = Trim(ImageURL)
                    Dim webClient As New WebClient
                    Dim stream As New MemoryStream(webClient.DownloadData(url))
                    pb.Image = Image.FromStream(stream)
                    ' The downloaded data is decoded a second time so lImage is its own Image.
                    ' ResizePicture replaces pb.Image and then scales again from lImage later on.
                    ' The file branch below never sets lImage.
                    lImage = Image.FromStream(New MemoryStream(stream.ToArray()))
                    Return True
                Else
                    ' Reads the image from a local file; this branch leaves lImage as it was.
                    Using pbstream As New FileStream(ImageURL, FileMode.Open, IO.FileAccess.Read)
                        pb.Image = Image.FromStream(pbstream)
                    End Using
                    Return True
                End If
            Catch ex As Exception
                error1 = ex.Message
                Return False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Fits pImage inside pBox while keeping its aspect ratio, and never enlarges it. Example:
    ''' 640x420 in a 500x400 box clamps the width to 500 and the height to 328. In an 800x300 box
    ''' the width stays 640, then the height clamps to 300 and the width becomes 457.
    ''' </summary>
    Private Sub ResizePicture(pBox As ImageControl, pImage As Image)
        If pImage Is Nothing Then Exit Sub
        Dim w, h, neww, newh As Integer
        neww = pImage.Width : newh = pImage.Height
        ' Width is clamped first; the height limit is then checked against the already reduced
        ' height.
        If neww > pBox.Width Then
            w = pBox.Width : newh = Convert.ToInt32(newh * (w / neww))
        Else
            w = neww
        End If
        If newh > pBox.Height Then
            h = pBox.Height : w = Convert.ToInt32(w * (h / newh))
        Else
            h = newh
        End If
        Dim myb As New Bitmap(w, h)
        Dim g As Graphics = Graphics.FromImage(myb)
        g.DrawImage(pImage, 0, 0, w, h)
        ' The image being replaced is disposed only if it is neither the source nor the new
        ' bitmap, so lImage stays valid for the next resize.
        Dim oldImage As Image = pBox.Image
        pBox.Image = myb
        If oldImage IsNot Nothing AndAlso oldImage IsNot pImage AndAlso oldImage IsNot myb Then oldImage.Dispose()
        g.Dispose() : g = Nothing
    End Sub

    ''' <summary>
    ''' Fits the picture again from the unscaled copy whenever the form changes size.
    ''' </summary>
    Private Sub Streetview_Image_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ResizePicture(tsbX, lImage)
    End Sub

    ''' <summary>
    ''' Zooming in and out is left entirely to the image control and sends no new request.
    ''' </summary>
    Private Sub TS_btn_Zoomin_Click(sender As Object, e As EventArgs) Handles TS_btn_Zoomin.Click
        tsbX.ZoomIn()
    End Sub

    Private Sub TS_btn_Zoomout_Click(sender As Object, e As EventArgs) Handles TS_btn_Zoomout.Click
        tsbX.ZoomOut()
    End Sub
End Class
