' Shows and manages the photos of one OUTL record, each stored as a file named by the OUTL id plus
' a slot letter and .JPG, read from My.Settings.LOCAL_PHOTOS_DIR when that is set or from
' Photos_Loc_Dir otherwise. The caller passes the id and the map control through iniID before the
' form loads. Load then builds the title, shows slot A and starts Timer1, which probes one slot
' per tick to show the matching buttons and record the highest filled slot in lastKnowPicNumber.
' Slot buttons go through Simplify_PIC_SETTINGS, which loads the full image into lImage, fills the
' date and GPS labels and draws a fitted copy into tsbX, remembering the letter in PosLetter.
' Import, rename, delete, sort and rotate change the stored files, over FTP or in
' SettingPermissFolder, and import, rename and sort restart the probe afterwards. A separate
' button reads the GPS tags of any picked image and puts a marker on the map.
Imports System.Data.OleDb
Imports GMap.NET.WindowsForms
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Text
Imports GMap.NET


Public Class MyPhotos1
    ''' <summary>
    ''' Id of the OUTL record whose photos are shown. Every photo name is this id, a slot letter and
    ''' .JPG, so id 101 with slot "B" gives 101B.JPG. It stays 0 unless iniID runs before the form
    ''' loads.
    ''' </summary>
    Private myOutlID As Integer = 0
    ''' <summary>
    ''' Map control received through iniID; only the GPS plotting button uses it, to add a marker's
    ''' position and centre the map.
    ''' </summary>
    Private _bcgmap As GMapControl
    ''' <summary>
    ''' Remote folder prefix read from SETTINGS.PHOTOS_UPLOAD_PATH in Load. Every FTP upload, rename
    ''' and delete joins it to the photo file name, while displaying goes through Photos_Loc_Dir
    ''' instead.
    ''' </summary>
    Private Path As String = ""
    ''' <summary>
    ''' Base location photos are read from, taken from Utilities.Photos_Dir. When it holds HTTP,
    ''' uploads and deletes go through FTP; otherwise files are written to SettingPermissFolder.
    ''' </summary>
    Private Photos_Loc_Dir As String
    ''' <summary>
    ''' Slot letter of the photo last chosen for display. Rename, delete and rotate act on the file
    ''' with this letter, and it is set even when that slot has no file.
    ''' </summary>
    Private PosLetter As String = "A"
    ''' <summary>
    ''' Full-size copy of the displayed photo; tsbX only holds a copy fitted to the control, so
    ''' rotation works from this image. It is Nothing when the chosen slot is empty.
    ''' </summary>
    Dim lImage As Image
    ''' <summary>
    ''' Step counter for Timer1: each tick raises it by one and probes the slot tied to the new
    ''' value, 1 for A through 17 for U.
    ''' </summary>
    Private countTimer As Integer = 0
    ''' <summary>
    ''' Highest of slots A to K (1 to 11) that the web probe has found, not a count: with A and C
    ''' present and B missing it becomes 3, so the next upload goes to D. Upload reads it to choose
    ''' the next free slot and raises it once per stored file.
    ''' </summary>
    Private lastKnowPicNumber As Integer = 0
    ''' <summary>
    ''' Number of files picked in Selectfile; Upload loops over files(0) to files(filesCount - 1).
    ''' </summary>
    Dim filesCount As Integer = 0
    Dim files(1) As String
    ''' <summary>
    ''' True until Load finishes, so the rotate handler ignores the SelectedIndexChanged raised when
    ''' FillComboBox selects its first item.
    ''' </summary>
    Private loading_ As Boolean = True
    ''' <summary>
    ''' Maps each rotate combo index to a RotateFlipType value held as text: index 0 to 0 (no
    ''' rotation), 1 to 1 (90 degrees clockwise), 2 to 3 (270 degrees, that is counterclockwise).
    ''' </summary>
    Dim ArrayRotate() As String
    ''' <summary>
    ''' Must be called before the form is shown, since Load uses myOutlID for its queries and first
    ''' photo, and the GPS button needs the map control.
    ''' </summary>
    Public Sub iniID(ID As Integer, bcgmap As GMapControl)
        myOutlID = ID
        _bcgmap = bcgmap
    End Sub
    Private Sub MyPhotos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            Path = NZ(BD.QueryView("Select PHOTOS_UPLOAD_PATH FROM SETTINGS").Rows(0).Item(0), "")
            ' An empty path ends Load here, before the combo, title, first photo and timer are set
            ' up, so loading_ stays True and the rotate combo ignores changes. A query that
            ' throws, for example with no SETTINGS row, only shows the message in the Catch and
            ' loading goes on.
            If Path = "" Then
                MsgBox("Please set the default path...")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Please set photo's default path...")

        End Try

        ' Rename and delete are shown for one ApplicationEmpresaUser value only; import is visible
        ' in both branches.
        If ApplicationEmpresaUser = "DORVANEX" Then
            butRename.Visible = True
            ButDelete.Visible = True
            butImport.Visible = True
        Else
            butRename.Visible = False
            ButDelete.Visible = False
            butImport.Visible = True
        End If

        Photos_Loc_Dir = Utilities.Photos_Dir

        ' FillComboBox runs while loading_ is still True, so selecting its first item does not
        ' trigger a rotation and upload.
        FillComboBox()

        ckbxFitScreen.Checked = False
        'cant download pic from http, so copy to clipboard and then paste to imagecontrol
        Try
            Dim sqlmod As String = ""

            Dim dt As DataTable
            ' In the Analyzer app the name comes from OUTL; otherwise the OUTL_TAC row for
            ' Active_TACTIC_ID is tried first and OUTL is the fallback. With no row at all the
            ' title shows only the id.
            If _AppID = Utilities.AppID.Analyzer Then

                dt = BD.QueryView("Select OUTL_NAME From OUTL Where OUTL_ID=" & myOutlID)
                If dt.Rows.Count > 0 Then
                    sqlmod = dt.Rows(0).Item(0)
                End If
            Else

                dt = BD.QueryView("SELECT OUTL_NAME from OUTL_TAC WHERE OUTL_ID=" & myOutlID & " AND TACTIC_ID=" &
                                      Active_TACTIC_ID & " Order by OUTL_ID;")
                If dt.Rows.Count > 0 Then
                    sqlmod = dt.Rows(0).Item(0)
                Else
                    dt = BD.QueryView("SELECT  OUTL_NAME from OUTL Where OUTL_ID=" & myOutlID & ";")
                    If dt.Rows.Count > 0 Then
                        sqlmod = dt.Rows(0).Item(0)
                    End If
                End If
            End If


            Me.Text = "PHOTOS OF OUTL (" & myOutlID & ") " & sqlmod

            ' Slot A is displayed at once. The L button's visibility is decided here only, since
            ' the timer probe has no step for L; in local mode the file name is appended straight
            ' to LOCAL_PHOTOS_DIR.
            If My.Settings.LOCAL_PHOTOS_DIR <> "" Then

                Simplify_PIC_SETTINGS("A")
                tsbL.Visible = IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & myOutlID & "L.JPG")
            Else
                Simplify_PIC_SETTINGS("A")
                If Web_Exist(Photos_Loc_Dir & myOutlID & "L.JPG") Then
                    tsbL.Visible = True
                Else
                    tsbL.Visible = False
                End If
            End If

            ' Translates the captions of labels, buttons and check boxes on the form and one level
            ' inside group boxes; controls nested deeper or in other containers keep their text. A
            ' failed translation shows its message and the loop goes on.
            For Each MyControl As Object In Me.Controls
                If TypeName(MyControl) = "GroupBox" Then
                    For Each nestedMyControl As Object In MyControl.Controls
                        If TypeName(nestedMyControl) = "Label" Or TypeName(nestedMyControl) = "Button" Or TypeName(nestedMyControl) = "CheckBox" Then
                            Try
                                nestedMyControl.Text = Translated_Str(nestedMyControl.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(MyControl) = "Label" Or TypeName(MyControl) = "Button" Or TypeName(MyControl) = "CheckBox" Then
                        Try
                            MyControl.Text = Translated_Str(MyControl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
            ' The title is translated as a whole, after the id and name have been added to it.
            Me.Text = Translated_Str(Me.Text)
            ' The first tick probes slot A; each later tick probes the next slot in the sequence.
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Set even after an error in the block above, so rotation works once the form is up.
        loading_ = False
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Converts the GPS latitude (id 2) and longitude (id 4) tags of the displayed image to decimal
    ''' degrees. Each tag holds three numerator and denominator pairs of 4 bytes each, for degrees,
    ''' minutes and seconds: 51/1, 30/1 and 36/1 give 51 + 30/60 + 36/3600 = 51.51.
    ''' </summary>
    Private Sub Get_LAT_LON_DATE()
        If tsbX.Image Is Nothing Then
            Exit Sub
        End If
        Dim img As System.Drawing.Image
        img = tsbX.Image

        Dim propItems() As System.Drawing.Imaging.PropertyItem = img.PropertyItems
        Dim count As Integer = 0
        For Each propItem As System.Drawing.Imaging.PropertyItem In propItems

            ' Id is compared as lowercase hex text, so "2" matches id 2 and "4" matches id 4.
            If propItem.Id.ToString("x") = "2" Then

                Dim Northern1 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 0)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 4))
                Dim Northern2 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 8)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 12))
                Dim Northern3 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 16)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 20))
                Dim LatitudeDecimal As Double = Northern1 + (Northern2 / 60) + (Northern3 / 3600)
            End If
            If propItem.Id.ToString("x") = "4" Then
                Dim Western1 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 0)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 4))
                Dim Western2 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 8)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 12))
                Dim Western3 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 16)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 20))
                Dim LongitudeDecimal As Double = Western1 + (Western2 / 60) + (Western3 / 3600)
                Dim LatOrLongRef As String = Encoding.ASCII.GetString(New Byte() {propItem.Value(0)})
                If LatOrLongRef = "S" OrElse LatOrLongRef = "W" Then
                    LongitudeDecimal = LongitudeDecimal * -1.0
                End If
            End If


        Next 'end_propItem
    End Sub

    ''' <summary>
    ''' Each slot button passes its letter to Simplify_PIC_SETTINGS, which loads that photo, reads
    ''' its EXIF data and records the letter in PosLetter.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Simplify_PIC_SETTINGS("A")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Simplify_PIC_SETTINGS("B")
    End Sub
    ''' <summary>
    ''' Downloads the whole file into memory and builds the image from that stream. The stream is
    ''' left open, which Image.FromStream needs for as long as the image is used; a failed download
    ''' throws to the caller.
    ''' </summary>
    Private Function Get_Pic_From_HTTP(ImageURL As String)
        Dim wrkstr As String = Trim(ImageURL)

        Dim ms As IO.MemoryStream
        Dim wc As System.Net.WebClient

        wc = New System.Net.WebClient()
        ms = New IO.MemoryStream(wc.DownloadData(wrkstr))

        Return Image.FromStream(ms)

    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Simplify_PIC_SETTINGS("C")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Simplify_PIC_SETTINGS("D")
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Simplify_PIC_SETTINGS("E")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Simplify_PIC_SETTINGS("F")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Simplify_PIC_SETTINGS("G")
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Simplify_PIC_SETTINGS("H")
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Simplify_PIC_SETTINGS("I")
    End Sub

    Private Sub ToolStripButton110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Simplify_PIC_SETTINGS("J")
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Simplify_PIC_SETTINGS("K")
    End Sub
    ''' <summary>
    ''' L, M, N and P use renamed buttons but follow the same display path as the lettered buttons
    ''' above.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbL.Click
        Simplify_PIC_SETTINGS("L")
    End Sub
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbM.Click
        Simplify_PIC_SETTINGS("M")
    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbN.Click
        Simplify_PIC_SETTINGS("N")
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbP.Click
        Simplify_PIC_SETTINGS("P")
    End Sub

    ''' <summary>
    ''' Displays the photo for one slot letter, looked up in LOCAL_PHOTOS_DIR when that setting is
    ''' filled and at Photos_Loc_Dir otherwise. When the file is absent, tsbX and lImage are both
    ''' cleared, but PosLetter still changes to the requested letter.
    ''' </summary>
    Private Sub Simplify_PIC_SETTINGS(ByVal PIC_LETTER As String)
        If My.Settings.LOCAL_PHOTOS_DIR <> "" Then
            If IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & myOutlID & PIC_LETTER & ".JPG") Then
                ' The bytes are read into memory, so the file is not kept locked.
                tsbX.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(My.Settings.LOCAL_PHOTOS_DIR & myOutlID & PIC_LETTER & ".JPG")))
                ' Get_EXIF stores its own copy in lImage and disposes it when done, so lImage has
                ' to be loaded again on the next line, after that call.
                Get_EXIF(My.Settings.LOCAL_PHOTOS_DIR & myOutlID & PIC_LETTER & ".JPG")
                lImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(My.Settings.LOCAL_PHOTOS_DIR & myOutlID & PIC_LETTER & ".JPG")))
            Else
                tsbX.Image = Nothing
                lImage = Nothing
            End If
        Else

            If Web_Exist(Photos_Loc_Dir & myOutlID & PIC_LETTER & ".JPG") Then
                ' With GET_PHOTOS_WEB_WAY set this only starts navigation; the image arrives later
                ' in WebBrowser1_DocumentCompleted and replaces whatever ResizePicture puts into
                ' tsbX below.
                LoadWebImageToPictureBox(tsbX, Photos_Loc_Dir & myOutlID & PIC_LETTER & ".JPG")
                ' Each of these three calls fetches the photo on its own: for display, for the
                ' EXIF labels and as the full-size lImage. lImage must come after Get_EXIF for the
                ' same reason as in the local branch.
                Get_EXIF(Photos_Loc_Dir & myOutlID & PIC_LETTER & ".JPG")
                lImage = Get_Pic_From_HTTP(Photos_Loc_Dir & myOutlID & PIC_LETTER & ".JPG")
            Else
                tsbX.Image = Nothing
                lImage = Nothing
            End If
        End If
        ' Replaces the loaded image in tsbX with a copy scaled to fit the control; with no photo,
        ' lImage is Nothing and the cleared display stays.
        ResizePicture(tsbX, lImage)
        PosLetter = PIC_LETTER
        tsbX.Width = Me.Width
    End Sub
    ''' <summary>
    ''' Turns one GPS rational triple into decimal degrees from six unsigned 32-bit values: degrees,
    ''' minutes and seconds, each as numerator then denominator. For 40/1, 26/1 and 4632/100 it
    ''' returns 40 + 26/60 + 46.32/3600, about 40.4462. A value shorter than 24 bytes makes
    ''' BitConverter throw and Nothing is returned; a zero denominator gives an infinite or NaN
    ''' result, not an error, because the division is done in Double.
    ''' </summary>
    Private Shared Function GetLatitudeAndLongitude(ByVal propItem As System.Drawing.Imaging.PropertyItem) As System.Nullable(Of Double)
        Try
            Dim Degrees As UInteger = BitConverter.ToUInt32(propItem.Value, 0)
            Dim Division1 As UInteger = BitConverter.ToUInt32(propItem.Value, 4)
            Dim Minutes As UInteger = BitConverter.ToUInt32(propItem.Value, 8)
            Dim Division2 As UInteger = BitConverter.ToUInt32(propItem.Value, 12)
            Dim Seconds As UInteger = BitConverter.ToUInt32(propItem.Value, 16)
            Dim Division3 As UInteger = BitConverter.ToUInt32(propItem.Value, 20)
            Return Convert.ToDouble(Degrees) / Convert.ToDouble(Division1) +
                (Convert.ToDouble(Minutes) / Convert.ToDouble(Division2)) / 60.0 +
                ((Convert.ToDouble(Seconds) / Convert.ToDouble(Division3)) / 3600.0)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Probes one photo slot per tick, so the form stays responsive while the checks, which may be
    ''' web requests, run. Each step hides the slot button and shows it again if the file exists,
    ''' locally when LOCAL_PHOTOS_DIR is set and on the web otherwise.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The new interval takes effect from the next tick: 1 ms with local files, 125 ms
            ' between web probes.
            If My.Settings.LOCAL_PHOTOS_DIR <> "" Then
                Timer1.Interval = 1
            Else
                Timer1.Interval = 125
            End If
            Me.Focus()

            ' The stop check comes before the increment: the tick that finds countTimer at 18
            ' stops the timer and raises it to 19, which no case handles. Callers that restart the
            ' probe set countTimer to 1, so the next tick starts at B and they handle A
            ' themselves.
            If countTimer >= 18 Then
                Timer1.Stop()
            End If
            countTimer += 1
            Select Case countTimer
                Case 1
                    ' Unlike the later steps, slot A is not hidden first, and its web check also
                    ' runs when a local directory is set but the local file is missing.
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "A.JPG") Then
                        ToolStripButton1.Visible = True
                    Else
                        If Web_Exist(Photos_Loc_Dir & myOutlID & "A.JPG") Then
                            ToolStripButton1.Visible = True
                            ' lastKnowPicNumber is only ever raised here, so it ends as the
                            ' highest slot found among A to K; the local branches never set it.
                            If lastKnowPicNumber <= 1 Then
                                lastKnowPicNumber = 1
                            End If
                        Else
                            ToolStripButton1.Visible = False
                        End If
                    End If
                Case 2
                    ToolStripButton2.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "B.JPG") Then
                        ToolStripButton2.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "B.JPG") Then
                            ToolStripButton2.Visible = True
                            If lastKnowPicNumber <= 2 Then
                                lastKnowPicNumber = 2
                            End If
                        End If
                    End If
                Case 3
                    ToolStripButton3.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "C.JPG") Then
                        ToolStripButton3.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "C.JPG") Then
                            ToolStripButton3.Visible = True
                            If lastKnowPicNumber <= 3 Then
                                lastKnowPicNumber = 3
                            End If
                        End If
                    End If
                Case 4
                    ToolStripButton4.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "D.JPG") Then
                        ToolStripButton4.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "D.JPG") Then
                            ToolStripButton4.Visible = True
                            If lastKnowPicNumber <= 4 Then
                                lastKnowPicNumber = 4
                            End If
                        End If
                    End If
                Case 5
                    Me.Focus()
                    ToolStripButton5.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "E.JPG") Then
                        ToolStripButton5.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "E.JPG") Then
                            ToolStripButton5.Visible = True
                            If lastKnowPicNumber <= 5 Then
                                lastKnowPicNumber = 5
                            End If
                        End If
                    End If
                Case 6
                    ToolStripButton6.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "F.JPG") Then
                        ToolStripButton6.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "F.JPG") Then
                            ToolStripButton6.Visible = True
                            If lastKnowPicNumber <= 6 Then
                                lastKnowPicNumber = 6
                            End If
                        End If
                    End If
                Case 7
                    ToolStripButton7.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "G.JPG") Then
                        ToolStripButton7.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "G.JPG") Then
                            ToolStripButton7.Visible = True
                            If lastKnowPicNumber <= 7 Then
                                lastKnowPicNumber = 7
                            End If
                        End If
                    End If
                Case 8
                    ToolStripButton8.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "H.JPG") Then
                        ToolStripButton8.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "H.JPG") Then
                            ToolStripButton8.Visible = True
                            If lastKnowPicNumber <= 8 Then
                                lastKnowPicNumber = 8
                            End If
                        End If
                    End If
                Case 9
                    ToolStripButton9.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "I.JPG") Then
                        ToolStripButton9.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "I.JPG") Then
                            ToolStripButton9.Visible = True
                            If lastKnowPicNumber <= 9 Then
                                lastKnowPicNumber = 9
                            End If
                        End If
                    End If
                Case 10
                    Me.Focus()
                    ToolStripButton10.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "J.JPG") Then
                        ToolStripButton10.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "J.JPG") Then
                            ToolStripButton10.Visible = True
                            If lastKnowPicNumber <= 10 Then
                                lastKnowPicNumber = 10
                            End If
                        End If
                    End If
                Case 11
                    ToolStripButton11.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "K.JPG") Then
                        ToolStripButton11.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "K.JPG") Then
                            ToolStripButton11.Visible = True
                            If lastKnowPicNumber <= 11 Then
                                lastKnowPicNumber = 11
                            End If
                        End If
                    End If
                ' Slots M, N, P, X, T and U only toggle their buttons and never touch
                ' lastKnowPicNumber, so Upload never fills them.
                Case 12
                    tsbM.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "M.JPG") Then
                        tsbM.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "M.JPG") Then
                            tsbM.Visible = True
                        End If
                    End If
                Case 13
                    tsbN.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "N.JPG") Then
                        tsbN.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "N.JPG") Then
                            tsbN.Visible = True
                        End If
                    End If
                Case 14
                    tsbP.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "P.JPG") Then
                        tsbP.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "P.JPG") Then
                            tsbP.Visible = True
                        End If
                    End If
                ' Step 15 checks slot X, whose button is ToolStripButton14.
                Case 15
                    ToolStripButton14.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "X.JPG") Then
                        ToolStripButton14.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "X.JPG") Then
                            ToolStripButton14.Visible = True
                        End If
                    End If
                Case 16
                    tsbT.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "T.JPG") Then
                        tsbT.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "T.JPG") Then
                            tsbT.Visible = True
                        End If
                    End If
                Case 17
                    tsbU.Visible = False
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" And IO.File.Exists(My.Settings.LOCAL_PHOTOS_DIR & "\" & myOutlID & "U.JPG") Then
                        tsbU.Visible = True
                    Else
                        If My.Settings.LOCAL_PHOTOS_DIR = "" And Web_Exist(Photos_Loc_Dir & myOutlID & "U.JPG") Then
                            tsbU.Visible = True
                        End If
                    End If

            End Select
        Catch ex As Exception
            ' Any error ends the probe, and the remaining slots keep their current button
            ' visibility.
            Timer1.Stop()
        End Try
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Saves the displayed image, which is the fitted copy rather than the full-size file, as PNG
    ''' data into a new temporary file and opens it in Paint; the file keeps the .tmp name that
    ''' GetTempFileName gives it.
    ''' </summary>
    Private Sub ImageControl2_DoubleClick(sender As Object, e As EventArgs) Handles tsbX.DoubleClick
        If tsbX.Image IsNot Nothing Then

            'save image to temp file
            Dim Temppic As String = System.IO.Path.GetTempFileName() 'gets the temp file
            ' Save the image as png.
            tsbX.Image.Save(Temppic, System.Drawing.Imaging.ImageFormat.Png)
            'Open mswin to view image
            Dim p As Process = Process.Start("mspaint.exe", Temppic)

        End If

    End Sub
    ''' <summary>
    ''' Resizes each picked JPEG and stores it in the next free slot after lastKnowPicNumber.
    ''' txtfile is only checked for its characters and length; the files themselves come from files
    ''' and filesCount, which Selectfile fills.
    ''' </summary>
    Sub Upload(ByVal txtfile As String)

        ' The warning does not stop the upload; the files are still processed.
        If txtfile.ToString.Contains("'") Or txtfile.ToString.Contains("""") Or txtfile.ToString.Contains("/") Then
            MsgBox("Please change the file name to one without this characters ' "" /")
        End If

        Try
            If txtfile.Length > 0 Then
                ' Storage counts as remote when Photos_Loc_Dir contains HTTP in any case; each
                ' file then goes to the FTP server under Path.
                If Photos_Loc_Dir.ToString.ToUpper.Contains("HTTP") Then

                    Dim myFTPserver As String = "ftp://photos.example"

                    Dim FTPSITE As New Utility.FTP.FTPclient(myFTPserver, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")

                    For i = 0 To filesCount - 1
                        ' Only the last three characters of the name are checked, in any case. The
                        ' first non-JPG file stops the loop with a message, and files before it
                        ' stay stored with their slots used.
                        If files(i).Substring(files(i).Length - 3, 3).ToUpper = "JPG" Then
                            Dim img As Bitmap = New Bitmap(files(i))
                            Dim NewWidth As Integer = 1024
                            Dim NewHeight As Integer = 768
                            Dim DESTINO_Width As Integer = Val(NewWidth)
                            Dim DESTINO_Height As Integer = Val(NewHeight)
                            Dim ratio As Single = 0

                            ' Scales so the longer side meets its target while keeping the aspect
                            ' ratio: a landscape image gets width 1024, any other gets height 768.
                            ' 4000x3000 gives ratio 3.90625 and 1024x768; 3000x4000 gives about
                            ' 5.208 and 576x768; 800x600 gives 0.78125 and is enlarged to
                            ' 1024x768.
                            If (img.Width > img.Height) Then
                                ratio = img.Width / NewWidth
                                DESTINO_Width = img.Width / ratio
                                DESTINO_Height = img.Height / ratio
                            Else
                                ratio = img.Height / NewHeight
                                DESTINO_Width = img.Width / ratio
                                DESTINO_Height = img.Height / ratio
                            End If

                            Dim NewImage As Bitmap = New Bitmap(DESTINO_Width, DESTINO_Height)
                            Dim g As Graphics = Graphics.FromImage(NewImage)
                            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            g.DrawImage(img, New Rectangle(0, 0, DESTINO_Width, DESTINO_Height),
                        New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                            g.Dispose()
                            ' The resized copy goes through one fixed temporary name in
                            ' SettingPermissFolder, so each file's copy overwrites the previous
                            ' one before it is uploaded and deleted.
                            NewImage.Save(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", System.Drawing.Imaging.ImageFormat.Jpeg)

                            img.Dispose()
                            NewImage.Dispose()
                            If Not IO.File.Exists(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG") Then
                                MsgBox(
                                "the temp file can't be found, please check in the settings form if the public folder is correct and have admin permiss")
                                Exit Sub
                            End If

                            ' Slots run from A to K (0 to 10); once 11 is reached, the remaining
                            ' files are skipped.
                            If lastKnowPicNumber >= 11 Then
                                MsgBox("all positions are filled")
                                Exit Sub
                            End If
                            Dim thisPicPosition As String = ""
                            ' Maps the next free index to a letter: 0 gives A, 3 gives D, 10 gives
                            ' K. The increment after it makes several picked files fill
                            ' consecutive slots, so three files with the value at 2 land in C, D
                            ' and E.
                            Select Case lastKnowPicNumber
                                Case 0
                                    thisPicPosition = CStr(myOutlID) & "A.JPG"
                                Case 1
                                    thisPicPosition = CStr(myOutlID) & "B.JPG"
                                Case 2
                                    thisPicPosition = CStr(myOutlID) & "C.JPG"
                                Case 3
                                    thisPicPosition = CStr(myOutlID) & "D.JPG"
                                Case 4
                                    thisPicPosition = CStr(myOutlID) & "E.JPG"
                                Case 5
                                    thisPicPosition = CStr(myOutlID) & "F.JPG"
                                Case 6
                                    thisPicPosition = CStr(myOutlID) & "G.JPG"
                                Case 7
                                    thisPicPosition = CStr(myOutlID) & "H.JPG"
                                Case 8
                                    thisPicPosition = CStr(myOutlID) & "I.JPG"
                                Case 9
                                    thisPicPosition = CStr(myOutlID) & "J.JPG"
                                Case 10
                                    thisPicPosition = CStr(myOutlID) & "K.JPG"
                            End Select
                            lastKnowPicNumber += 1
                            ' The remote name is Path joined to the slot file name, for example
                            ' Path followed by 101C.JPG.
                            FTPSITE.Upload(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Path & thisPicPosition)
                            Dim delFsource As System.IO.FileInfo = New FileInfo(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG")
                            delFsource.Delete()
                        Else
                            MsgBox("THERE IS A FILE THAT IS NOT AN IMAGE")
                            Exit Sub
                        End If
                    Next
                    If filesCount = 1 Then
                        MsgBox("File Uploaded")
                    Else
                        MsgBox("Files Uploaded")
                    End If
                Else
                    ' In this branch the resized copy is written straight into
                    ' SettingPermissFolder under its slot name; the picked file stays as it is.
                    For i = 0 To filesCount - 1
                        If files(i).Substring(files(i).Length - 3, 3).ToUpper = "JPG" Then
                            Dim img As Bitmap = New Bitmap(files(i))
                            Dim NewWidth As Integer = 1024
                            Dim NewHeight As Integer = 768
                            Dim DESTINO_Width As Integer = Val(NewWidth)
                            Dim DESTINO_Height As Integer = Val(NewHeight)
                            Dim ratio As Single = 0

                            If (img.Width > img.Height) Then
                                ratio = img.Width / NewWidth
                                DESTINO_Width = img.Width / ratio
                                DESTINO_Height = img.Height / ratio
                            Else
                                ratio = img.Height / NewHeight
                                DESTINO_Width = img.Width / ratio
                                DESTINO_Height = img.Height / ratio
                            End If

                            ' In this branch the slot check runs before anything is drawn or
                            ' written.
                            If lastKnowPicNumber >= 11 Then
                                MsgBox("all positions are filled")
                                Exit Sub
                            End If
                            Dim thisPicPosition As String = ""
                            Select Case lastKnowPicNumber
                                Case 0
                                    thisPicPosition = CStr(myOutlID) & "A.JPG"
                                Case 1
                                    thisPicPosition = CStr(myOutlID) & "B.JPG"
                                Case 2
                                    thisPicPosition = CStr(myOutlID) & "C.JPG"
                                Case 3
                                    thisPicPosition = CStr(myOutlID) & "D.JPG"
                                Case 4
                                    thisPicPosition = CStr(myOutlID) & "E.JPG"
                                Case 5
                                    thisPicPosition = CStr(myOutlID) & "F.JPG"
                                Case 6
                                    thisPicPosition = CStr(myOutlID) & "G.JPG"
                                Case 7
                                    thisPicPosition = CStr(myOutlID) & "H.JPG"
                                Case 8
                                    thisPicPosition = CStr(myOutlID) & "I.JPG"
                                Case 9
                                    thisPicPosition = CStr(myOutlID) & "J.JPG"
                                Case 10
                                    thisPicPosition = CStr(myOutlID) & "K.JPG"
                            End Select
                            lastKnowPicNumber += 1

                            ' Create a new image.
                            Dim newImg As Bitmap = New Bitmap(DESTINO_Width, DESTINO_Height)
                            Dim g As Graphics = Graphics.FromImage(newImg)
                            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            g.DrawImage(img, New Rectangle(0, 0, DESTINO_Width, DESTINO_Height),
                        New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                            g.Dispose()
                            ' Image.Save replaces any file already in that slot.
                            newImg.Save(My.Settings.SettingPermissFolder & thisPicPosition, System.Drawing.Imaging.ImageFormat.Jpeg)

                            img.Dispose()
                            newImg.Dispose()
                        Else
                            MsgBox("THERE IS A FILE THAT IS NOT AN IMAGE")
                            Exit Sub
                        End If
                    Next
                    If filesCount = 1 Then
                        MsgBox("File Uploaded")
                    Else
                        MsgBox("Files Uploaded")
                    End If
                End If
            Else
                MsgBox("Please select a file")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick one or more existing files and records them in files and filesCount for
    ''' Upload. Returns their full paths joined by line breaks, or an empty string on cancel; a
    ''' cancel leaves files and filesCount from the earlier pick unchanged.
    ''' </summary>
    Function Selectfile(ByVal DoctoUbicacionfisicaCuadroDeTexto As String, ByVal archactual As String,
                        Optional ByVal ruta As String = "") As String

        Dim Ofd As OpenFileDialog = New OpenFileDialog
        Dim fileForSelected As String = ""

        Ofd.CheckFileExists = True
        Ofd.CheckPathExists = True
        Ofd.Multiselect = True
        If ruta <> "" Then
            Ofd.InitialDirectory = ruta
        End If
        If archactual <> "" Then
            Ofd.FileName = archactual
        End If
        Dim result As DialogResult = Ofd.ShowDialog()
        If result = DialogResult.OK Then
            fileForSelected = ""
            ' The first pass only counts the picks so the array can be sized. ReDim to filesCount
            ' gives one element more than the picks, which Upload never reads because it stops at
            ' filesCount - 1.
            filesCount = 0
            For Each f As String In Ofd.FileNames
                filesCount += 1
            Next
            ReDim Preserve files(filesCount)
            filesCount = 0
            For Each f As String In Ofd.FileNames
                ' IIf puts a line break before every name except the first.
                fileForSelected &= IIf(filesCount = 0, "", vbCrLf) & f
                files(filesCount) = f
                filesCount += 1
            Next

            Return fileForSelected
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash: "C:\pics\101A.JPG" has its last backslash at
    ''' index 7, so n becomes 8 and the result is "101A.JPG". With no backslash the index is -1, n
    ''' becomes 0 and the whole string comes back.
    ''' </summary>
    Function NameOnlyFromFullPath(ByVal FileFullPath As String) As String
        Dim n As Integer = FileFullPath.LastIndexOfAny("\")

        n = n + 1
        Return FileFullPath.Substring(n, Len(FileFullPath) - n)
    End Function

    ''' <summary>
    ''' Shows slot X directly, without ResizePicture or EXIF reading, so lImage keeps the previous
    ''' slot's image; for that reason the rotate handler saves tsbX.Image when PosLetter is X.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        LoadWebImageToPictureBox(tsbX, Photos_Loc_Dir & myOutlID & "X.JPG")
        PosLetter = "X"
        ' When DataGridView1 has rows, the image is narrowed to leave room for the grid plus a
        ' 20-pixel gap.
        If DataGridView1.Rows.Count <> 0 Then
            tsbX.Width = Me.Width - DataGridView1.Width - 20
        End If
    End Sub

    ''' <summary>
    ''' Renames the current slot's file on the FTP server to a name the user types, then redisplays
    ''' slot A and restarts the probe.
    ''' </summary>
    Private Sub butRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRename.Click
        Try
            Dim newname As String = InputBox("New Name: (IE: 101A)", "Rename Photo")
            If newname.Trim.Length = 0 Then
                Exit Sub
            End If

            Dim bLetter As Boolean = False

            ' The name must contain at least one uppercase letter from A to L, or T. The test is
            ' case-sensitive, so a lowercase name is refused even though it is uppercased later.
            If newname.Contains("A") Or newname.Contains("B") Or newname.Contains("C") Or newname.Contains("D") Or newname.Contains("E") Or newname.Contains("F") Or
        newname.Contains("G") Or newname.Contains("H") Or newname.Contains("I") Or newname.Contains("J") Or newname.Contains("K") Or newname.Contains("L") Or
        newname.Contains("T") Then
                bLetter = True
            End If
            If bLetter = False Then
                MsgBox("please put a letter in the new name")
                Exit Sub
            End If

            Dim myFTPserver As String = "ftp://photos.example"

            Dim FTPSITE As New Utility.FTP.FTPclient(myFTPserver, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")

            'check if it already exists
            If FTPSITE.FtpFileExists(Path & newname.ToUpper & ".JPG") = True Then
                MsgBox("That file already exists")
                Exit Sub
            End If
            'rename the file
            FTPSITE.FtpRename(Path & myOutlID & PosLetter & ".JPG", Path & newname.ToUpper & ".JPG")

            'see if the file is there

            If Web_Exist(Photos_Loc_Dir & myOutlID & "A.JPG") Then
                ' Setting 1 lets the restarted probe raise the value again to the highest slot
                ' still present; when A is gone the old value is kept.
                lastKnowPicNumber = 1
                LoadWebImageToPictureBox(tsbX, Photos_Loc_Dir & myOutlID & "A.JPG")
            Else
                ToolStripButton1.Visible = False
            End If
            MsgBox("Done")
            countTimer = 1
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current slot's photo after a Yes/No prompt whose default button is No; the
    ''' display and slot buttons are not refreshed afterwards.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        Try
            Dim answer = MsgBox("Are you sure you want to delete the pic '" & PosLetter & "'? ", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, " DELETE ")
            If answer = MsgBoxResult.Yes Then
                ' Here remote storage is detected by Photos_Loc_Dir starting with HTTP in any
                ' case; the file is then removed from Path on the FTP server, otherwise from
                ' SettingPermissFolder.
                If Photos_Loc_Dir.ToUpper.StartsWith("HTTP") Then
                    Dim myFTPserver As String = "ftp://photos.example"

                    Dim FTPSITE As New Utility.FTP.FTPclient(myFTPserver, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
                    FTPSITE.FtpDelete(Path & myOutlID & PosLetter & ".JPG")
                Else
                    Dim myFile As System.IO.FileInfo = New FileInfo(My.Settings.SettingPermissFolder & myOutlID & PosLetter & ".JPG")
                    myFile.Delete()
                End If

                MsgBox("Photo has been eliminated...")
            End If
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sort order dialog for this id and waits for it to close. It then clears the
    ''' browser cache so photos are fetched again instead of served from old copies, shows slot A
    ''' and restarts the probe from B.
    ''' </summary>
    Private Sub butSortPics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSortPics.Click

        Dim FORM_DEPLOY As New frmPhotoSortOrder()

        FORM_DEPLOY.ini_(myOutlID)
        FORM_DEPLOY.ShowDialog()
        WebBrowserHelper.ClearCache()
        If Web_Exist(Photos_Loc_Dir & myOutlID & "A.JPG") Then
            lastKnowPicNumber = 1
            LoadWebImageToPictureBox(tsbX, Photos_Loc_Dir & myOutlID & "A.JPG")
        Else
            ToolStripButton1.Visible = False
        End If
        countTimer = 1
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Copies the fitted display copy, not the full-size file.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClipboard.Click

        If tsbX.Image Is Nothing Then Exit Sub
        Clipboard.Clear()
        Clipboard.SetImage(tsbX.Image)
    End Sub

    ''' <summary>
    ''' The permission check covers SettingPermissFolder, which both storage branches of Upload
    ''' write to.
    ''' </summary>
    Private Sub butImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butImport.Click
        If Do_U_Have_permission(My.Settings.SettingPermissFolder) = False Then
            MsgBox(
            "I am sorry, but cannot complete the requested upload. " & Chr(13) &
            " The user does not have write permission in the selected DORVANEX default directory ...")
            Exit Sub
        End If
        Dim imagestoupload As String = Selectfile(Me.Text, "")
        If imagestoupload.Trim.Length = 0 Then
            Exit Sub
        End If

        Upload(imagestoupload)
        WebBrowserHelper.ClearCache()
        ' Reset after the upload so the restarted probe recounts the filled slots; only A is
        ' checked here, and the probe covers B onward.
        lastKnowPicNumber = 0
        If Web_Exist(Photos_Loc_Dir & myOutlID & "A.JPG") Then
            lastKnowPicNumber = 1
            LoadWebImageToPictureBox(tsbX, Photos_Loc_Dir & myOutlID & "A.JPG")
            ToolStripButton1.Visible = True
        Else
            ToolStripButton1.Visible = False
        End If
        countTimer = 1
        Timer1.Start()
    End Sub

    Private Sub butZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butZoomIn.Click
        tsbX.ZoomIn()
    End Sub

    Private Sub ButZoomOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButZoomOut.Click
        tsbX.ZoomOut()
    End Sub

    ''' <summary>
    ''' Rotates the shown photo by the chosen step and replaces the stored file. Each rotation
    ''' applies to the current orientation, so Clockwise followed by Counterclockwise returns to the
    ''' start, and choosing None re-saves and re-uploads the image unrotated.
    ''' </summary>
    Private Sub cboRotate_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboRotate.SelectedIndexChanged
        Try
            If loading_ Then Exit Sub
            ' ArrayRotate holds text, which is converted here to the RotateFlipType argument.
            tsbX.RotateFlip(ArrayRotate(cboRotate.SelectedIndex))
            ' The full-size photo held in lImage is rotated and saved, not the fitted display copy.
            If lImage IsNot Nothing AndAlso PosLetter <> "X" Then
                ' A copy is rotated: libgdiplus frees an image twice when it is rotated after being drawn.
                Dim fullImage As New Bitmap(lImage)
                lImage.Dispose()
                lImage = fullImage
                lImage.RotateFlip(CType(CInt(ArrayRotate(cboRotate.SelectedIndex)), RotateFlipType))
                ' Saved under the slot's own name in SettingPermissFolder, the same name the
                ' upload below reads from and writes to.
                lImage.Save(My.Settings.SettingPermissFolder & myOutlID & PosLetter & ".JPG", ImageFormat.Jpeg)
            Else
                tsbX.Image.Save(My.Settings.SettingPermissFolder & myOutlID & PosLetter & ".JPG", ImageFormat.Jpeg)
            End If
            ' The replacement always goes through FTP, whatever Photos_Loc_Dir holds.
            Dim myFTPserver As String = "ftp://photos.example"
            Dim FTPSITE As New Utility.FTP.FTPclient(myFTPserver, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
            ' If no Z copy exists on the server, the current photo is renamed to Z before the
            ' rotated copy is uploaded. If a Z copy already exists, that Z file is deleted
            ' instead. Any failure in this sequence is caught and shown in a message.
            If Not (Web_Exist(Photos_Loc_Dir & myOutlID & "Z.JPG")) Then
                FTPSITE.FtpRename(Path & myOutlID & PosLetter & ".JPG", Path & myOutlID & "Z.JPG")
            Else
                FTPSITE.FtpDelete(Path & myOutlID & "Z.JPG")
            End If
            FTPSITE.Upload(My.Settings.SettingPermissFolder & myOutlID & PosLetter & ".JPG", Path & myOutlID & PosLetter & ".JPG")
            Dim delFsource As System.IO.FileInfo = New FileInfo(My.Settings.SettingPermissFolder & myOutlID & PosLetter & ".JPG")
            ' The local copy is removed once uploaded, and clearing the cache makes the next
            ' display fetch the new file.
            delFsource.Delete()

            WebBrowserHelper.ClearCache()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ckbxFitScreen_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxFitScreen.CheckedChanged
        tsbX.StretchImageToFit = ckbxFitScreen.Checked
    End Sub

    ''' <summary>
    ''' Fills the rotate combo and ArrayRotate in matching order so a combo index can index the
    ''' array directly; a new option needs an entry at the same index. Setting SelectedIndex to 0
    ''' raises the change event, which loading_ suppresses during Load.
    ''' </summary>
    Private Sub FillComboBox()
        ReDim ArrayRotate(3)
        Try
            cboRotate.Items.Add("None")
            ArrayRotate(0) = 0
            cboRotate.Items.Add("Clockwise")
            ArrayRotate(1) = 1
            cboRotate.Items.Add("Counterclockwise")
            ArrayRotate(2) = 3
        Catch ex As Exception
        End Try
        cboRotate.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads any picked image file into the display only. PosLetter and lImage keep their values,
    ''' so rename, delete and rotate still address the slot chosen before.
    ''' </summary>
    Sub PlotfromPicGPS_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton15.Click

        With OpenFileDialog1
            .CheckFileExists = True
            .CheckPathExists = True
            .InitialDirectory = "c:\"
            .Multiselect = False
            .Filter = "*.* (Pick a valid image file)| *.*"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim bmpImage As New Bitmap(.FileName)
                tsbX.Image = bmpImage
            End If
        End With

    End Sub

    ''' <summary>
    ''' Reads the GPS tags of a picked image and, when both coordinates are found, adds a marker at
    ''' that point to Outlet_Overlay and centres _bcgmap on it.
    ''' </summary>
    Private Sub ToolStripButton17_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles butGPS.Click
        Dim ofd As New OpenFileDialog()
        ofd.InitialDirectory = "c:\"
        ofd.Filter = "jpg files (*.jpg)|*.jpg|All files (*.*)|*.*"
        ' FilterIndex 2 makes All files the default filter.
        ofd.FilterIndex = 2
        ofd.RestoreDirectory = True

        Dim img As Image
        Dim propItems() As PropertyItem

        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The property items are read into propItems before the bitmap is disposed, and the
            ' stream closes with the Using block, so the file is not held open afterwards.
            Using fs As IO.Stream = ofd.OpenFile()
                img = New Bitmap(fs)
                Try
                    propItems = img.PropertyItems
                Finally
                    img.Dispose()
                End Try
            End Using
        Else
            Exit Sub
        End If

        Dim count As Integer = 0
        Dim LatitudeDecimal, LongitudeDecimal As Double
        Dim LatitudeRef As String = ""
        Dim LongitudeRef As String = ""

        For Each propItem As PropertyItem In propItems
            ' Ids 1 and 3 hold the N/S and E/W reference letters; only their first byte is kept,
            ' as a one-character string.
            If propItem.Id.ToString("x") = "1" Then LatitudeRef = Encoding.ASCII.GetString(New Byte() {propItem.Value(0)})
            If propItem.Id.ToString("x") = "3" Then LongitudeRef = Encoding.ASCII.GetString(New Byte() {propItem.Value(0)})

            ' Each coordinate is degrees + minutes/60 + seconds/3600, taken from three numerator
            ' and denominator pairs of signed 32-bit values.
            If propItem.Id.ToString("x") = "2" Then
                Dim Northern1 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 0)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 4))
                Dim Northern2 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 8)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 12))
                Dim Northern3 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 16)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 20))
                LatitudeDecimal = Northern1 + (Northern2 / 60) + (Northern3 / 3600)
            End If
            If propItem.Id.ToString("x") = "4" Then
                Dim Western1 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 0)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 4))
                Dim Western2 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 8)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 12))
                Dim Western3 As Double = CDbl(BitConverter.ToInt32(propItem.Value, 16)) * 1.0 / CDbl(BitConverter.ToInt32(propItem.Value, 20))
                LongitudeDecimal = Western1 + (Western2 / 60) + (Western3 / 3600)
            End If
        Next 'end_propItem
        ' Both magnitudes start at 0 and stay 0 when their tag is missing, so zero means no GPS
        ' data; a point lying exactly on the equator or the prime meridian is reported as untagged
        ' too. The sign comes from the reference letters: S with 33.8688 gives -33.8688.
        If LatitudeDecimal > 0 And LongitudeDecimal > 0 Then
            Dim GpsPoint As New PointLatLng(If(LatitudeRef = "S", -LatitudeDecimal, LatitudeDecimal), If(LongitudeRef = "W", -LongitudeDecimal, LongitudeDecimal))
            ' The marker picture is read from blue.png in Logos_Dir, and _bcgmap must have come
            ' through iniID.
            Dim k As New MYBCG.NET.GMapMarkerImage(GpsPoint, TryCast(Image.FromFile(Logos_Dir & "blue.png"), Bitmap), False)
            Outlet_Overlay.Markers.Add(k)
            _bcgmap.Position = GpsPoint
        Else
            MsgBox("Image does not have a GPS tag...")
        End If
    End Sub

    ''' <summary>
    ''' Loads an image for a slot into pb and reports success. With GET_PHOTOS_WEB_WAY it only
    ''' points WebBrowser1 at the address and returns True before anything has loaded, leaving
    ''' DocumentCompleted to fill tsbX whatever control was passed. Otherwise an address starting
    ''' with HTTP is downloaded into memory and anything else is opened as a file path; failures
    ''' return False with the message in error1.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As ImageControl, ImageURL As String, Optional ByRef error1 As String = "") As Boolean

        If My.Settings.GET_PHOTOS_WEB_WAY = True Then
            Try
                Me.WebBrowser1.Url =
                    New Uri(ImageURL)
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                ' An address shorter than four characters makes Substring throw, which ends in the
                ' Catch and returns False.
                If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then
                    Dim wrkstr As String = Trim(ImageURL)

                    Dim ms As IO.MemoryStream
                    Dim wc As System.Net.WebClient

                    wc = New System.Net.WebClient()
                    ms = New IO.MemoryStream(wc.DownloadData(wrkstr))

                    pb.Image = Image.FromStream(ms)
                    Return True
                End If
                'thought it wasn't working reading locally when slash forward
                'but turned off explorer hosting machine and we solved these:
                '1- get folder permission for security (IIS users)
                '2- start explorer service for mime type - standard file types
                'Solved. All Intranet users can see them everywhere (alias synced)
                Using fs As New IO.FileStream(ImageURL, IO.FileMode.Open, System.IO.FileAccess.Read)
                    Using img As Image = Image.FromStream(fs)
                        ' Copying into a new Bitmap lets both Using blocks close the file while pb
                        ' keeps a usable image.
                        pb.Image = New Bitmap(img)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                error1 = ex.Message()
                Return False
            End Try

        End If
    End Function


    ''' <summary>
    ''' Takes the image out of the page the browser has loaded: the first img element is selected in
    ''' a control range and copied, and tsbX receives it from the clipboard. This replaces whatever
    ''' the user had on the clipboard.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Dim doc As mshtml.IHTMLDocument = DirectCast(Me.WebBrowser1.Document.DomDocument, mshtml.IHTMLDocument2)


        ' Any page body whose text contains "404" is treated as a missing photo and clears the display.
        If CBool(("" & CObj(doc).body.innerText).Contains("404")) Then
            Me.tsbX.Image = Nothing
        Else
            If doc IsNot Nothing Then

                For Each element As mshtml.IHTMLElement In CObj(doc).all

                    ' Elements are matched by their runtime type name, and only the first image is
                    ' used.
                    If element.GetType().ToString() = "mshtml.HTMLImgClass" Then

                        Dim Bodye As mshtml.IHTMLElement2 = CType(CObj(doc).body, mshtml.IHTMLElement2)

                        Dim _range As mshtml.IHTMLControlRange = CType(Bodye.createControlRange(), mshtml.IHTMLControlRange)

                        _range.add(CType(element, mshtml.IHTMLControlElement))
                        _range.execCommand("Copy", False, Nothing)
                        ' Clipboard.GetImage returns Nothing when the copy placed no image on the
                        ' clipboard, which leaves tsbX empty.
                        Me.tsbX.Image = Clipboard.GetImage()
                        Exit For
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Draws pImage into pBox scaled to fit inside the control while keeping its aspect ratio,
    ''' never enlarging it. With a 4000x3000 image and an 800x500 box, the width step gives 800x600
    ''' and the height step then gives 667x500 (800 * 500 / 600, rounded). A Nothing image leaves
    ''' pBox as it is.
    ''' </summary>
    Private Sub ResizePicture(ByVal pBox As ImageControl, ByVal pImage As Image)

        If pImage Is Nothing Then Exit Sub

        Dim NewWidth As Integer
        Dim NewHeight As Integer
        Dim nOldWidth As Integer
        Dim nOldHeight As Integer

        nOldWidth = pImage.Width
        nOldHeight = pImage.Height

        ' Width is fitted first; the height check below may shrink both sides again.
        If nOldWidth > pBox.Width Then
            NewWidth = pBox.Width
            NewHeight = nOldHeight * (NewWidth / nOldWidth)
        Else
            NewWidth = nOldWidth
            NewHeight = nOldHeight
        End If

        If NewHeight > pBox.Height Then
            NewWidth = NewWidth * (pBox.Height / NewHeight)
            NewHeight = pBox.Height
        Else
            NewHeight = NewHeight
        End If

        Dim tmpBitmap As New Bitmap(NewWidth, NewHeight)
        Dim newGraphics As System.Drawing.Graphics

        newGraphics = System.Drawing.Graphics.FromImage(tmpBitmap)
        newGraphics.DrawImage(pImage, 0, 0, NewWidth, NewHeight)

        ' pBox gets a new bitmap and pImage itself is not changed, so callers keep the full-size
        ' image.
        pBox.Image = tmpBitmap

        newGraphics.Dispose()
        newGraphics = Nothing

    End Sub

    ''' <summary>
    ''' Reads the date and GPS tags of the photo at url_text into the two status labels. The file is
    ''' fetched with WebClient into memory and held in lImage while it is read, then disposed at the
    ''' end, so callers that need lImage must load it again afterwards. A failed download is not
    ''' caught here and reaches the caller.
    ''' </summary>
    Private Sub Get_EXIF(ByVal url_text As String)
        'http://www.codeproject.com/Tips/495208/Reading-EXIF-Data-from-images-and-photos-with-Net

        Dim wrkstr As String = Trim(url_text)

        Dim ms As IO.MemoryStream
        Dim wc As System.Net.WebClient

        wc = New System.Net.WebClient()
        ms = New IO.MemoryStream(wc.DownloadData(wrkstr))

        lImage = Image.FromStream(ms)

        Dim imgProps As System.Drawing.Imaging.PropertyItem() = lImage.PropertyItems

        Try
            ' Tag 0x132 is read as ASCII text and its first ten characters go to the label, which
            ' in the usual EXIF layout is the date part before the time. If reading the tag fails
            ' the label is cleared; when it succeeds the label is also made visible and enabled.
            Dim prpItemD As PropertyItem = lImage.GetPropertyItem(&H132)
            Dim borders As String
            If Not prpItemD Is Nothing Then
                borders = Encoding.ASCII.GetString(prpItemD.Value)
                TS_LBL_DATE_TAKEN.Visible = True
                TS_LBL_DATE_TAKEN.Enabled = True
                TS_LBL_DATE_TAKEN.Text = borders.Substring(0, 10)
            Else
                TS_LBL_DATE_TAKEN.Text = ""
            End If
        Catch ex As Exception
            TS_LBL_DATE_TAKEN.Text = ""
        End Try


        Dim Latitude As Double = 0
        Dim Longitude As Double = 0
        Dim LatitudeRef As String = ""
        Dim LongitudeRef As String = ""
        For Each itm As PropertyItem In lImage.PropertyItems
            ' Ids 1 and 3 are the ASCII latitude and longitude references. Only rational-type
            ' items (type 5) are read for the values. Ids 2 and 4 are GPS latitude and
            ' longitude. The label is set once all items have been read.
            If itm.Id = 1 Then LatitudeRef = Encoding.ASCII.GetString(New Byte() {itm.Value(0)})
            If itm.Id = 3 Then LongitudeRef = Encoding.ASCII.GetString(New Byte() {itm.Value(0)})
            If itm.Type = 5 Then
                If itm.Id = 2 Then Latitude = GetLatitudeAndLongitude(itm).Value
                If itm.Id = 4 Then Longitude = GetLatitudeAndLongitude(itm).Value
            End If

        Next
        If LatitudeRef = "S" Then Latitude = -Latitude
        If LongitudeRef = "W" Then Longitude = -Longitude
        ' Coordinates are shown only when the latitude is nonzero, for example "-33.8688 ,
        ' 151.2093" after an S reference; otherwise the label is cleared.
        If Not Latitude = 0 Then SST_LBL_COORDS.Text = Latitude & " , " & Longitude Else SST_LBL_COORDS.Text = ""
        lImage.Dispose()
        ms.Dispose()
        wc.Dispose()
    End Sub


    ''' <summary>
    ''' Copies the coordinate text shown in the label so it can be pasted elsewhere.
    ''' </summary>
    Public Sub SST_LBL_COORDS_clik() Handles SST_LBL_COORDS.Click
        Clipboard.Clear()
        Clipboard.SetText(SST_LBL_COORDS.Text)
    End Sub

    ''' <summary>
    ''' T and U have buttons of their own and go through the same display path as the other slots.
    ''' </summary>
    Private Sub tsbT1_Click(sender As Object, e As EventArgs) Handles tsbT.Click
        Simplify_PIC_SETTINGS("T")
    End Sub

    Private Sub tsbT2_Click(sender As Object, e As EventArgs) Handles tsbU.Click
        Simplify_PIC_SETTINGS("U")
    End Sub
End Class
