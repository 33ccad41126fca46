' Looks up the first gas station that Google Places returns near a given point, shows its details
' and photo, and saves a resized copy of that photo. The caller must call iniID before showing the
' form, because the Load handler reads the coordinates and ID that iniID stores. Load reads the
' upload path from SETTINGS, queries the Places XML endpoint, fills the text boxes from the first
' result, checks the photo URL with Web_Exist2 and then loads the photo into PictureBox1.
' Button1_Click rescales that picture to fit 1024 wide or 768 tall. It then either sends it by FTP
' under Path plus the TextBox5 name or saves it locally under SettingPermissFolder.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Drawing.Imaging

Public Class FRM_View_POI_Image
    ''' <summary>
    ''' These four fields are set only by iniID; Load reads _lat, _lng and _ID, so a form shown
    ''' without iniID searches around 0,0 and shows ID 0.
    ''' </summary>
    Dim _lat As Double
    Dim _lng As Double
    Dim _myDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    Dim _ID As Integer

    Sub iniID(ByVal ID As Integer, ByVal lat As Double, ByVal lng As Double, ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        _lat = lat
        _myDORVANEXMap = mymap
        _lng = lng
        _ID = ID

    End Sub
    ''' <summary>
    ''' Filled by Load and later prefixed to the remote FTP file name in Button1_Click; it stays
    ''' empty when Load stops early.
    ''' </summary>
    Dim Path As String = ""
    Private Sub FRM_View_POI_Image_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DORVANEX_SKIN.DORVANEX_background(Me, "")

        Try

            ' An empty path or a failing query stops the load before the lookup.
            Path = Class1.NZ(BD.QueryView("Select PHOTOS_UPLOAD_PATH FROM SETTINGS").Rows(0).Item(0), "")

            If Path = "" Then
                MsgBox("Please set the default path")
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception lands here with the same message, including SETTINGS having no rows,
            ' which makes Rows(0) throw.
            MsgBox("Please set the default path")
            Exit Sub
        End Try

        ' Invariant culture keeps the decimal point, so 45.5 is sent as "45.5" even under a comma
        ' culture; only gas_station places within a 240 metre radius are requested.
        Dim fileUrl As String = "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & _lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "&radius=240&type=gas_station&key=YOUR_GOOGLE_API_KEY"

        Dim reader As XmlReader = XmlReader.Create(fileUrl)


        Dim doc As XmlDocument = New XmlDocument()
        doc.Load(reader)
        reader.Close()

        ' Each result element under the response root is a candidate place; the loop below keeps
        ' only the first one.
        Dim nodes As XmlNodeList = doc.SelectNodes("/PlaceSearchResponse/result")

        ' Indices run 0 to 6: 0 name, 1 vicinity, 2 lat, 3 lng, 4 photo reference, 5 business
        ' status; slot 6 is not set.
        Dim Place(6) As String


        ' With no results the body never runs, Place stays all Nothing, the text boxes show blank
        ' and the photo URL gets an empty reference.
        For Each n As XmlNode In nodes
            ' The XmlNode indexer returns Nothing for a missing child element, and reading
            ' InnerText on Nothing throws, so each of these elements must be present.
            Place(0) = n("name").InnerText
            Place(1) = n("vicinity").InnerText

            Place(5) = n("business_status").InnerText

            Place(2) = n("geometry")("location")("lat").InnerText
            Place(3) = n("geometry")("location")("lng").InnerText

            ' A first result without a photo element ends the whole Load here, before any text box
            ' is filled.
            If n("photo") Is Nothing Then

                MsgBox("No photo available...")
                Return
            End If

            Place(4) = n("photo")("photo_reference").InnerText


            Exit For

        Next

        TextBox1.Text = _ID


        TextBox2.Text = Place(0)
        TextBox3.Text = Place(1)
        TextBox4.Text = Place(5)
        ' The default file name is the ID followed by "A.JPG", so ID 7 gives "7A.JPG".
        TextBox5.Text = _ID & "A.JPG"

        Dim uriString As String = "https://maps.googleapis.com/maps/api/place/photo?photoreference=" & Place(4) & "& maxheight = 600&maxwidth=600&key=YOUR_GOOGLE_API_KEY"
        ' A HEAD check comes before the download, and if it fails the picture box is cleared
        ' instead of loaded.
        If Web_Exist2(uriString) = True Then

            Load_Web_ImageToPictureBox(PictureBox1, uriString)
        Else

            PictureBox1.Image = Nothing

        End If


        ' Stretching changes only the display; Button1_Click copies PictureBox1.Image at its own
        ' pixel size.
        With PictureBox1
            .SizeMode = PictureBoxSizeMode.StretchImage

        End With


    End Sub

    ''' <summary>
    ''' Downloads the whole resource into memory and decodes it. The stream stays open because GDI+
    ''' needs the source stream for as long as the image lives.
    ''' </summary>
    Private Function Get_Pic_From_HTTP(ByVal ImageURL As String)

        Dim lImageURL As String = Trim(ImageURL)
        Dim lWebClient As New WebClient
        Dim lImageBytes As New MemoryStream(lWebClient.DownloadData(lImageURL))
        Return Image.FromStream(lImageBytes)

    End Function

    Private Function Load_Web_ImageToPictureBox(ByRef pb As PictureBox, ByVal ImageURL As String, Optional ByRef error1 As String = "") As Boolean

        If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then

            Dim lImageURL As String = Trim(ImageURL)
            Dim lWebClient As New WebClient
            Dim lImageBytes As New MemoryStream(lWebClient.DownloadData(lImageURL))
            pb.Image = Image.FromStream(lImageBytes)
            Return True
        Else

            ' Copying into a new Bitmap before both Using blocks close detaches the image from the
            ' file stream, so the file is not kept open.
            Using fs As New FileStream(ImageURL, FileMode.Open, FileAccess.Read)
                Using img As Image = Image.FromStream(fs)
                    pb.Image = New Bitmap(img)
                End Using

            End Using

            Return True

        End If


    End Function

    Dim lImage As Drawing.Image
    ''' <summary>
    ''' Uses the same four-character prefix test as Load_Web_ImageToPictureBox, so both pick the
    ''' same branch for a given string. URLs get a HEAD request, so no body is downloaded, and other
    ''' strings are treated as local file paths.
    ''' </summary>
    Private Function Web_Exist2(ByVal dir As String) As Boolean

        If dir.Substring(0, 4).ToUpper = "HTTP" Then

            Try

                Dim request As HttpWebRequest = CType(WebRequest.Create(dir), HttpWebRequest)
                request.Method = "HEAD"
                ' Sends the current Windows user's credentials if the server asks for
                ' authentication.
                request.Credentials = CredentialCache.DefaultCredentials
                Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

                    ' GetResponse throws only for error statuses, so a success code other than
                    ' 200, such as 204, reaches this Else and returns False.
                    If response.StatusCode = HttpStatusCode.OK Then
                        Return True


                    Else
                        Return False
                    End If

                End Using

            Catch ex As WebException

                ' With no response at all, such as a timeout or a DNS failure, this returns False.
                ' A 404 or any other error status also returns False.
                Dim errorResponse As HttpWebResponse = CType(ex.Response, HttpWebResponse)

                If errorResponse Is Nothing Then
                    Return False
                End If

                If errorResponse.StatusCode = HttpStatusCode.NotFound Then
                    Return False
                End If

                Return False

            Catch ex As Exception
                ' A malformed URL makes WebRequest.Create throw UriFormatException, which lands
                ' here.
                Return False
            End Try

        Else

            If Not IO.File.Exists(dir) Then

                Return False
            Else
                Return True
            End If

        End If

    End Function

    ''' <summary>
    ''' Downloads the image again and reads property tag 306, writing the first ten characters of
    ''' its ASCII value over the business status in TextBox4.
    ''' </summary>
    Private Sub Get_EXIF2(ByVal url_text As String)

        Dim lImageURL As String = url_text
        Dim lTrimmedURL As String = Trim(lImageURL)
        Dim lWebClient As New WebClient
        Dim lImageBytes As New MemoryStream(lWebClient.DownloadData(lTrimmedURL))
        lImage = Image.FromStream(lImageBytes)


        Dim myProperties As PropertyItem() = lImage.PropertyItems

        Try
            ' GetPropertyItem throws ArgumentException when the tag is absent, so that case goes
            ' to the empty Catch and TextBox4 keeps its text.
            Dim myPropertyItem As PropertyItem = lImage.GetPropertyItem(306)

            If Not (myPropertyItem Is Nothing) Then
                Dim myDateString = System.Text.Encoding.ASCII.GetString(myPropertyItem.Value)
                TextBox4.Text = myDateString.Substring(0, 10)
            Else
            End If
        Catch ex As Exception

        End Try


        ' Dispose of the image and the stream.
        lImage.Dispose()
        lImageBytes.Dispose()
        lWebClient.Dispose()

    End Sub

    ''' <summary>
    ''' Runs only when TextBox5 holds a name. The branch depends on whether Photos_Dir contains
    ''' "HTTP" anywhere, not only at its start.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            If TextBox5.Text.Length > 0 Then
                Dim newimage_Width As Integer = 0
                Dim newimage_height As Integer = 0
                Dim image_width As Integer = 0
                Dim image_height As Integer = 0

                If Utilities.Photos_Dir.ToString.ToUpper.Contains("HTTP") Then

                    Dim ftpclient As Utility.FTP.FTPclient = New Utility.FTP.FTPclient("ftp://photos.example", "FTP_USERNAME", "FTP_PASSWORD")

                    ' If Load cleared the picture box, this throws and the outer Catch shows the
                    ' message.
                    Dim _MyPictureBox As Bitmap = New Bitmap(PictureBox1.Image)


                    newimage_Width = 1024


                    newimage_height = 768


                    image_width = Val(newimage_Width)

                    image_height = Val(newimage_height)


                    Dim ratio As Single = 0

                    ' The longer side is scaled to its limit: 2000x1500 gives ratio 1.953125 and
                    ' 1024x768, 1000x1500 gives 512x768, and a 600x600 photo gets ratio 0.78125
                    ' and is enlarged to 768x768.
                    If _MyPictureBox.Width > _MyPictureBox.Height Then
                        ratio = _MyPictureBox.Width / newimage_Width
                        image_width = _MyPictureBox.Width / ratio

                        image_height = _MyPictureBox.Height / ratio
                    Else
                        ratio = _MyPictureBox.Height / newimage_height
                        image_width = _MyPictureBox.Width / ratio
                        image_height = _MyPictureBox.Height / ratio
                    End If


                    ' Both rectangles leave out the bottom 23 rows, so that strip of the photo is
                    ' cut off and a 768x768 result is saved as 768x745. The scaled height must
                    ' exceed 23 or the Bitmap constructor throws.
                    Dim newImage As Bitmap = New Bitmap(image_width, image_height - 23)

                    Dim grphc As Graphics = Graphics.FromImage(newImage)
                    grphc.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grphc.DrawImage(_MyPictureBox, New Rectangle(0, 0, image_width, image_height - 23), New Rectangle(0, 0, _MyPictureBox.Width, _MyPictureBox.Height - 23), GraphicsUnit.Pixel)
                    grphc.Dispose()

                    ' The folder setting is joined directly to the file name, so it must end with
                    ' a path separator.
                    newImage.Save(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Imaging.ImageFormat.Jpeg)
                    _MyPictureBox.Dispose()
                    newImage.Dispose()

                    If Not IO.File.Exists(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG") Then
                        MsgBox("the temp file can't be found, please check in the settings form if the public folder is correct and have admin permiss")

                        Exit Sub
                    End If


                    ' The remote name is Path + TextBox5, with ".JPG" added only when missing, so
                    ' the default "42A.JPG" stays "42A.JPG".
                    ftpclient.Upload(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Path + If(TextBox5.Text.ToUpper.EndsWith(".JPG"), TextBox5.Text, TextBox5.Text + ".JPG"))

                    Dim file1 As IO.FileInfo = New IO.FileInfo(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG")

                    ' The file is deleted only after a successful upload. If Upload throws, the
                    ' file stays and the next save overwrites it.
                    file1.Delete()

                    MsgBox("File Uploaded")


                Else
                    ' Same scaling as the FTP branch, but without removing the bottom rows.
                    Dim _MyPictureBox2 As Bitmap = New Bitmap(PictureBox1.Image)


                    newimage_Width = 1024


                    newimage_height = 768


                    image_width = Val(newimage_Width)

                    image_height = Val(newimage_height)


                    Dim ratio As Single = 0

                    If _MyPictureBox2.Width > _MyPictureBox2.Height Then
                        ratio = _MyPictureBox2.Width / newimage_Width
                        image_width = _MyPictureBox2.Width / ratio

                        image_height = _MyPictureBox2.Height / ratio
                    Else
                        ratio = _MyPictureBox2.Height / newimage_height
                        image_width = _MyPictureBox2.Width / ratio
                        image_height = _MyPictureBox2.Height / ratio
                    End If


                    Dim newImage As Bitmap = New Bitmap(image_width, image_height)

                    Dim grphc As Graphics = Graphics.FromImage(newImage)
                    grphc.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grphc.DrawImage(_MyPictureBox2, New Rectangle(0, 0, image_width, image_height), New Rectangle(0, 0, _MyPictureBox2.Width, _MyPictureBox2.Height), GraphicsUnit.Pixel)
                    grphc.Dispose()

                    ' The local file name is taken from TextBox5.Text and appended to
                    ' SettingPermissFolder.
                    newImage.Save(My.Settings.SettingPermissFolder & TextBox5.Text, Imaging.ImageFormat.Jpeg)
                    _MyPictureBox2.Dispose()
                    newImage.Dispose()

                    MsgBox("File Uploaded")

                End If

            Else
                MsgBox("Please select a file")


            End If

        Catch ex As Exception

            ' Any failure from either branch, including the FTP upload and the file save, is
            ' reported here by its message.
            MsgBox(ex.Message)

        End Try


    End Sub
End Class
