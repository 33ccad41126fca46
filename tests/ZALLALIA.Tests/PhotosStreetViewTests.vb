Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Test data of the photo and street-view screens: outlets 7501/7502, layout and overlay rows 75xx, photos in a temp folder.</summary>
Friend Module PhotoData
    Friend ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "photos_streetview") & IO.Path.DirectorySeparatorChar

    Private kept As Object() ' Photos_Dir, SettingPermissFolder, LOCAL_PHOTOS_DIR, Model, SETTINGS.PHOTOS_UPLOAD_PATH as they were before Setup

    Friend Sub Setup()
        Market.UseDemo()
        If kept Is Nothing Then kept = {Utilities.Photos_Dir, ZALLALIA.My.MySettings.Default.SettingPermissFolder, ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR, Utilities.Model, AreasData.Scalar("SELECT PHOTOS_UPLOAD_PATH FROM SETTINGS")}
        Clear()
        UploadPath("")
        IO.Directory.CreateDirectory(Dir)
        AreasData.Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, P1_BR_NAME, Address, Municipio, Departamento) VALUES " &
                      "(7501,7501,'PS One',4.56,-74.19,1,'TERPEL','','',''),(7502,7502,'PS Two',4.57,-74.18,1,'PRIMAX','','','')")
        Utilities.Photos_Dir = Dir
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = Dir
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = ""
    End Sub

    Friend Sub Photo(name As String, w As Integer, h As Integer)
        Using b As New Drawing.Bitmap(w, h)
            Using g = Drawing.Graphics.FromImage(b)
                g.Clear(Drawing.Color.White)
            End Using
            b.Save(Dir & name, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    Friend Sub UploadPath(p As String)
        AreasData.Sql("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH = '" & p & "'")
    End Sub

    Friend Sub Clear()
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7500 AND 7599")
        AreasData.Sql("DELETE FROM FORM_PHOTO_LAYOUT WHERE OUTL_ID BETWEEN 7500 AND 7599")
        AreasData.Sql("DELETE FROM PICTURESOVERLAY WHERE ID BETWEEN 7500 AND 7599")
        If IO.Directory.Exists(Dir) Then IO.Directory.Delete(Dir, True)
        If kept Is Nothing Then Return
        UploadPath(CStr(kept(4)))
        Utilities.Photos_Dir = CStr(kept(0))
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = CStr(kept(1))
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = CStr(kept(2))
        Utilities.Model = CStr(kept(3))
    End Sub

    ''' <summary>How many pixels of the colour lie in the rectangle x0..x1, y0..y1 of the image.</summary>
    Friend Function Px(img As Drawing.Image, c As Drawing.Color, x0 As Integer, y0 As Integer, x1 As Integer, y1 As Integer) As Integer
        Dim b = CType(img, Drawing.Bitmap), n = 0
        For x = x0 To x1
            For y = y0 To y1
                If b.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function
End Module

''' <summary>Photo layout (price labels on the forecourt photo), picture overlays and photos by query.</summary>
<Collection("ui")>
Public Class PhotoLayoutTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        PhotoData.Clear()
    End Sub

    ' Nothing opens frmPhotoLayoutEdit: iniID + Show as its Load expects; a click places row 1, a new row is added, Save, Preview, Show.
    <Fact>
    Public Sub LayoutLabelsArePlacedSavedAndShown()
        PhotoData.Setup()
        PhotoData.Photo("7501_FC.JPG", 200, 100)
        AreasData.Sql("INSERT INTO FORM_PHOTO_LAYOUT (ID, Nro, OUTL_ID, Product_ID, Value, Pos_X, Pos_Y, Angle) VALUES (7501, 1, 7501, 1, 300, 0, 0, 0)")
        Dim f As New frmPhotoLayoutEdit
        f.iniID(7501)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                TacData.Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(f.DataGridView1.Columns("GetPosition").Index, 0))
                                TacData.Invoke(f, "PictureBox1_MouseClick", f.PictureBox1, New MouseEventArgs(MouseButtons.Left, 1, 40, 20, 0))
                                CType(f.DataGridView1.DataSource, DataTable).Rows.Add(2, DBNull.Value, 7501, "", "", 2, 700, 50, 100, 0)
                                f.Button2.PerformClick()
                                f.Button3.PerformClick()
                            End Sub)
        Assert.Equal({"saved"}, d.Messages)
        Assert.Equal("PHOTOS OF OUTL (7501)", f.Text)
        Dim r = BD.queryDataTable("SELECT Pos_X, Pos_Y FROM FORM_PHOTO_LAYOUT WHERE ID = 7501").Rows(0)
        Assert.Equal({40.0, 20.0}, {CDbl(r(0)), CDbl(r(1))})
        Assert.Equal(700.0, CDbl(AreasData.Scalar("SELECT Value FROM FORM_PHOTO_LAYOUT WHERE OUTL_ID = 7501 AND Nro = 2 AND ID > 0")))
        ' Preview: the product-1 label box (light green) at the clicked point, the product-2 box (salmon) at its row's position.
        Labels(f.PictureBox1.Image)
        ' "Show": the saved layout drawn on the same photo.
        Dim s As frmPhotoLayoutShow = Nothing
        d = Dialogs.Run(Sub()
                            f.Button4.PerformClick()
                            s = Application.OpenForms.OfType(Of frmPhotoLayoutShow).Single()
                        End Sub)
        Assert.Empty(d.Messages)
        Labels(s.PictureBox1.Image)
        s.Close()
        f.Close()
    End Sub

    ' A click on the GetPosition header arms nothing, so the next click on the photo places no row.
    <Fact>
    Public Sub LayoutHeaderClickPlacesNoRow()
        PhotoData.Setup()
        AreasData.Sql("INSERT INTO FORM_PHOTO_LAYOUT (ID, Nro, OUTL_ID, Product_ID, Value, Pos_X, Pos_Y, Angle) VALUES (7501, 1, 7501, 1, 300, 0, 0, 0)")
        Dim f As New frmPhotoLayoutEdit
        f.iniID(7501)
        Dialogs.Run(Sub()
                        f.Show()
                        TacData.Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(f.DataGridView1.Columns("GetPosition").Index, -1))
                        TacData.Invoke(f, "PictureBox1_MouseClick", f.PictureBox1, New MouseEventArgs(MouseButtons.Left, 1, 40, 20, 0))
                    End Sub)
        Assert.Equal(0, CInt(f.DataGridView1.Rows(0).Cells("Pos_X").Value))
        f.Close()
    End Sub

    ' The two label boxes: light green (product 1) from the clicked point 40,20; salmon (product 2) from 100,50; none before them.
    Private Shared Sub Labels(img As Drawing.Image)
        Assert.True(PhotoData.Px(img, Drawing.Color.LightGreen, 40, 20, 60, 30) > 20)
        Assert.Equal(0, PhotoData.Px(img, Drawing.Color.LightGreen, 0, 0, 39, 19))
        Assert.True(PhotoData.Px(img, Drawing.Color.Salmon, 100, 50, 120, 60) > 20)
        Assert.Equal(0, PhotoData.Px(img, Drawing.Color.Salmon, 0, 0, 99, 49))
    End Sub

    <Fact>
    Public Sub LayoutPreviewWithoutAPhotoSaysSo()
        PhotoData.Setup()
        AreasData.Sql("INSERT INTO FORM_PHOTO_LAYOUT (ID, Nro, OUTL_ID, Product_ID, Value) VALUES (7502, 1, 7502, 1, 300)")
        Dim f As New frmPhotoLayoutEdit
        f.iniID(7502)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.Button3.PerformClick()
                            End Sub)
        Assert.Single(d.Messages)
        Assert.Contains("Object reference", d.Messages(0))
        Assert.Null(f.PictureBox1.Image)
        f.Close()
    End Sub

    ' Main window logo action "Photo Layout": iniID + Show. A local photo folder gives <id>L.JPG; a total row (product 9) is white on black;
    ' without a local folder and without <id>_FC.JPG the screen closes.
    <Fact>
    Public Sub LayoutShowUsesTheLocalPhotoOrClosesWithoutOne()
        PhotoData.Setup()
        PhotoData.Photo("7501L.JPG", 200, 100)
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = PhotoData.Dir
        AreasData.Sql("INSERT INTO FORM_PHOTO_LAYOUT (ID, Nro, OUTL_ID, Product_ID, Value, Pos_X, Pos_Y, Angle) VALUES (7503, 1, 7501, 9, 1000, 10, 10, 0)")
        Dim s As New frmPhotoLayoutShow
        s.iniID(7501)
        Dim d = Dialogs.Run(AddressOf s.Show)
        Assert.Empty(d.Messages)
        Assert.True(PhotoData.Px(s.PictureBox1.Image, Drawing.Color.Black, 10, 10, 30, 20) > 20)
        Assert.Equal(0, PhotoData.Px(s.PictureBox1.Image, Drawing.Color.Black, 0, 0, 9, 9))
        s.Close()
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = ""
        Dim t As New frmPhotoLayoutShow
        t.iniID(7502)
        d = Dialogs.Run(AddressOf t.Show)
        Assert.True(t.IsDisposed)
    End Sub

    ' Main window ImageOverlayStripMenuItem_Click: ini_(map) + Show; one overlay moved to the chosen list and Load puts its image on the map.
    <Fact>
    Public Sub PictureOverlayIsFittedToItsBounds()
        PhotoData.Setup()
        PhotoData.Photo("overlay.png", 64, 64)
        AreasData.Sql("INSERT INTO PICTURESOVERLAY (ID, Name, SW_laty_num, SW_lonx_num, NE_laty_num, NE_lonx_num, url) VALUES " &
                      "(7501, 'PS overlay 1', 4.50, -74.25, 4.60, -74.15, '" & PhotoData.Dir & "overlay.png'),(7502, 'PS overlay 2', 4.5, -74.2, 4.6, -74.1, '')")
        Dim map As New GMap.NET.WindowsForms.GMapControl
        Dim marks = Utilities.Image_Overlay.Markers.Count
        Dim f As New frmPICTURElayers
        f.ini_(map)
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    f.btn_load.PerformClick()
                                    f.ListBox1.SetSelected(f.ListBox1.FindStringExact("PS overlay 1"), True)
                                    f.butAddOne.PerformClick()
                                    f.btn_load.PerformClick()
                                End Sub)
            Assert.Equal({"Please select at least one overlay"}, d.Messages)
            Assert.Equal({"PS overlay 1"}, f.ListBox2.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            Assert.Equal(marks + 1, Utilities.Image_Overlay.Markers.Count)
            Dim m = Utilities.Image_Overlay.Markers.Last()
            Assert.NotNull(CType(m, Object).Image)
            Assert.Equal(New GMap.NET.PointLatLng(4.6, -74.25), m.Position) ' the north-west corner
            Assert.Equal(New GMap.NET.PointLatLng(4.6, -74.25), map.Position)
            ' Two chosen: only the first is shown, and the screen says so.
            d = Dialogs.Run(Sub()
                                f.butAddAll.PerformClick()
                                f.btn_load.PerformClick()
                            End Sub)
            Assert.Equal({"only is going to display one"}, d.Messages)
        Finally
            While Utilities.Image_Overlay.Markers.Count > marks
                Utilities.Image_Overlay.Markers.RemoveAt(marks)
            End While
            f.Close()
        End Try
    End Sub

    ' Main window TS_QUERYBYPIC_Click: Show, a query and 2 photos per row, Go: each outlet row gets its A and B photos.
    <Fact>
    Public Sub PicturesByQueryShowTheOutletPhotos()
        PhotoData.Setup()
        PhotoData.Photo("7501A.JPG", 40, 30)
        PhotoData.Photo("7501B.JPG", 40, 30)
        PhotoData.Photo("7502A.JPG", 40, 30)
        Dim f As New frmViewPicturesByQuery
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.txtSelect.Text = "select OUTL_ID, OUTL_NAME from OUTL where OUTL_ID between 7501 and 7502 order by OUTL_ID"
                                f.cboNroPics.SelectedItem = "2"
                                f.Button2.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal("Of # 2", f.lblCount.Text)
        Dim g = f.DataGridView1
        Assert.Equal(7501, CInt(g.Rows(0).Cells("OUTL_ID").Value))
        Assert.NotNull(g.Rows(0).Cells("Image1").Value)
        Assert.NotNull(g.Rows(0).Cells("Image2").Value)
        Assert.NotNull(g.Rows(1).Cells("Image1").Value)
        Assert.Null(g.Rows(1).Cells("Image2").Value) ' 7502 has no B photo
        Assert.False(g.Columns.Contains("Image3"))
        ' A query that does not run gives the database's message.
        d = Dialogs.Run(Sub()
                            f.txtSelect.Text = "select nothing from NO_SUCH_TABLE"
                            f.Button2.PerformClick()
                        End Sub)
        Assert.Contains("Table 'demo_market.no_such_table' doesn't exist", d.Messages)
        f.Close()
    End Sub

    ' frmViewPicturesByQuery's grid: a click on Sort opens frmPhotoSortOrder (ini_(OUTL_ID), ShowDialog); a double-click on a
    ' photo opens frmEditPicturesOpenOne (setPic(the cell's image), Show).
    Private Shared Function ByQuery() As frmViewPicturesByQuery
        Dim f As New frmViewPicturesByQuery
        f.Show()
        f.txtSelect.Text = "select OUTL_ID, OUTL_NAME from OUTL where OUTL_ID = 7501"
        f.cboNroPics.SelectedItem = "2"
        f.Button2.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub SortMovesAnOutletsPhotoDownAndRenamesTheFiles()
        PhotoData.Setup()
        PhotoData.Photo("7501A.JPG", 40, 30)
        PhotoData.Photo("7501B.JPG", 60, 30)
        Dim f = ByQuery()
        Dim listed As String = Nothing
        ' While the modal sort window shows: A (selected) one step down, then Save.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim s = Application.OpenForms.OfType(Of frmPhotoSortOrder).FirstOrDefault()
                               If s Is Nothing OrElse Not s.Visible Then Return
                               t.Stop()
                               listed = s.lblInfo.Text & ":" & String.Join("", s.lstPhotos.Items.Cast(Of Object))
                               s.btnDown.PerformClick()
                               s.btnSave.PerformClick()
                           End Sub
        t.Start()
        Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(f.DataGridView1.Columns("SortImagen").Index, 0)))
        t.Dispose()
        Assert.Empty(d.Messages)
        Assert.Equal("2 photos:AB", listed)
        Using a = Drawing.Image.FromFile(PhotoData.Dir & "7501A.JPG"), b = Drawing.Image.FromFile(PhotoData.Dir & "7501B.JPG")
            Assert.Equal({60, 40}, {a.Width, b.Width}) ' the former B is now A
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickOnAPhotoOpensItAlone()
        PhotoData.Setup()
        PhotoData.Photo("7501A.JPG", 40, 30)
        Dim f = ByQuery()
        Dim g = f.DataGridView1
        Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "DataGridView1_CellDoubleClick", g, New DataGridViewCellEventArgs(g.Columns("Image1").Index, 0)))
        Assert.Empty(d.Messages)
        Dim one = Application.OpenForms.OfType(Of frmEditPicturesOpenOne).Single()
        Assert.Same(g.Rows(0).Cells("Image1").Value, one.ImageControl1.Image)
        one.Close()
        ' A double-click on a cell that is not a photo opens nothing; on a photo column's header, the error is shown.
        TacData.Invoke(f, "DataGridView1_CellDoubleClick", g, New DataGridViewCellEventArgs(g.Columns("OUTL_NAME").Index, 0))
        d = Dialogs.Run(Sub() TacData.Invoke(f, "DataGridView1_CellDoubleClick", g, New DataGridViewCellEventArgs(g.Columns("Image1").Index, -1)))
        Assert.Single(d.Messages)
        Assert.Empty(Application.OpenForms.OfType(Of frmEditPicturesOpenOne).Where(Function(x) x.Visible))
        f.Close()
    End Sub
End Class

''' <summary>Uploads (FTP screen, nearby photo), the image viewer and the street-view screens.</summary>
<Collection("ui")>
Public Class StreetViewScreensTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        PhotoData.Clear()
    End Sub

    ' Main window TS_btn_ImportFiles_Click: Show; a JPG chosen is resized to 1024 wide into the public folder, then the FTP upload fails (no server).
    <Fact>
    Public Sub FtpUploadResizesThePhotoThenReportsTheFtpFailure()
        PhotoData.Setup()
        PhotoData.Photo("big.jpg", 2048, 1536)
        PhotoData.UploadPath("/photos/")
        Dim f As New Frm_LoadPictures_FTP
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.Process() ' no file chosen
                            End Sub)
        Assert.Equal({"Please select a file"}, d.Messages)
        ' What butFile_Click's file dialog fills in.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Frm_LoadPictures_FTP).GetField("files", flags).SetValue(f, New String() {PhotoData.Dir & "big.jpg", Nothing})
        GetType(Frm_LoadPictures_FTP).GetField("filesCount", flags).SetValue(f, 1)
        f.txtfile.Text = PhotoData.Dir & "big.jpg"
        d = Dialogs.Run(AddressOf f.Process)
        ' The "/" of a Linux path draws the name warning; the upload goes on and fails at the FTP host.
        Assert.Equal({"Please change the file name to one without this characters ' "" /", "The remote name could not be resolved"}, d.Messages)
        Using b As New Drawing.Bitmap(PhotoData.Dir & "NEWIMAGE.JPG")
            Assert.Equal({1024, 768}, {b.Width, b.Height})
        End Using
        f.Close()
    End Sub

    ' The FTP screen and frmLAGAS_2Tabs' nearby-station photo both stop at an empty upload path.
    <Fact>
    Public Sub UploadScreensWithoutAnUploadPathAskForIt()
        PhotoData.Setup()
        Dim f As New Frm_LoadPictures_FTP
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Equal({"Please set the default path"}, d.Messages)
        f.Close()
        Dim p As New FRM_View_POI_Image
        p.iniID(7501, 4.56, -74.19, New GMap.NET.WindowsForms.GMapControl)
        d = Dialogs.Run(AddressOf p.Show)
        Assert.Equal({"Please set the default path"}, d.Messages)
        p.Close()
    End Sub

    ' FRM_View_POI_Image's Save with a local photo folder writes the picture under the name typed in the box.
    <Fact>
    Public Sub NearbyPhotoIsSavedLocallyUnderItsName()
        PhotoData.Setup()
        Dim p As New FRM_View_POI_Image
        p.iniID(7501, 4.56, -74.19, New GMap.NET.WindowsForms.GMapControl)
        Dialogs.Run(AddressOf p.Show) ' no upload path: Load stops before the web search
        p.PictureBox1.Image = New Drawing.Bitmap(40, 30)
        p.TextBox5.Text = "7501A.JPG"
        Dim d = Dialogs.Run(Sub() p.Button1.PerformClick())
        Assert.Equal({"File Uploaded"}, d.Messages)
        Assert.True(IO.File.Exists(PhotoData.Dir & "7501A.JPG"))
        p.Close()
    End Sub

    ' Old main ImageControlToolStripMenuItem1_Click: Show; an opened image (what btnOpenFile sets) is rotated, zoomed, cleared.
    <Fact>
    Public Sub ImageViewerRotatesZoomsAndClears()
        PhotoData.Setup()
        Dim f As New frmImageControl
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.ImageControl1.Image = New Drawing.Bitmap(40, 20)
                                f.cboRotate.SelectedItem = Drawing.RotateFlipType.Rotate90FlipNone
                            End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal({20, 40}, {f.ImageControl1.Image.Width, f.ImageControl1.Image.Height})
        Dim z = f.ImageControl1.ZoomFactor
        f.ToolStripButton1.PerformClick()
        Assert.True(f.ImageControl1.ZoomFactor > z)
        f.ToolStripButton2.PerformClick()
        Assert.Equal(z, f.ImageControl1.ZoomFactor, 6)
        f.ToolStripButton3.PerformClick()
        Assert.Null(f.ImageControl1.Image)
        f.Close()
    End Sub

    ' Street view "capture still": iniID(lat, lon, outlet, heading) + Show; the next free letter is offered, the still saved under it.
    <Fact>
    Public Sub StreetViewStillIsSavedAsTheNextFreePhoto()
        PhotoData.Setup()
        PhotoData.Photo("7501A.JPG", 40, 30)
        PhotoData.UploadPath("/photos/")
        Dim f As New Streetview_Image
        f.iniID(4.56F, -74.19F, 7501, "90")
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages) ' no still comes back without the network; the screen stays open
        Assert.Equal("7501B", f.TS_LBL_PICID.Text)
        Assert.Equal({"4.56", "-74.19", "90"}, {f.TS_TXT_LAT.Text, f.TS_TXT_LON.Text, f.TS_TXT__head.Text})
        f.Rotateright.PerformClick()
        Assert.Equal("100", f.TS_TXT__head.Text)
        f.tsbX.Image = New Drawing.Bitmap(640, 420) ' the still, as the Street View image would fill it
        d = Dialogs.Run(Sub() f.TS_btn_Import.PerformClick())
        Assert.Equal({"File Uploaded"}, d.Messages)
        Using b As New Drawing.Bitmap(PhotoData.Dir & "7501B.JPG")
            Assert.Equal(1024, b.Width)
        End Using
        Assert.Equal("7501C", f.TS_LBL_PICID.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub StreetViewStillWithoutAnUploadPathAsksForIt()
        PhotoData.Setup()
        Dim f As New Streetview_Image
        f.iniID(4.56F, -74.19F, 7501, "0")
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Equal({"Please set the default path"}, d.Messages)
        f.Close()
    End Sub

    ' Main window logo action "Panorama View": INI("lat, lon") + Show puts the panorama control on the screen at that place.
    <Fact>
    Public Sub PanoramaControlTakesTheCoordinates()
        PhotoData.Setup()
        Dim f As New frmStreetView
        f.INI("4.56, -74.19")
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim c = CType(f.ElementHost1.Child, StreetView.StreetViewControl)
        Assert.Equal("4.56, -74.19", c.LntLng)
        Assert.InRange(c.Zoom, 1, 4)
        f.Close()
        Dim g As New frmStreetView
        g.INI("not a place")
        Dialogs.Run(AddressOf g.Show)
        Assert.Equal("", CType(g.ElementHost1.Child, StreetView.StreetViewControl).LntLng)
        g.Close()
    End Sub

    ' frmLAGAS_2Tabs street view: ini_(lat, lng, outlet) + Show; Next/Prev move to the neighbouring outlet; "Get image" opens the still there.
    <Fact>
    Public Sub DorvanexStreetViewMovesBetweenOutletsAndCapturesAStill()
        PhotoData.Setup()
        PhotoData.UploadPath("/photos/")
        Dim f As New frmStreetViewDORVANEX
        f.ini_(4.56F, -74.19F, 7501)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.btn_next.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal("View for Outlet: 7502 - PS Two", f.Text)
        Assert.Equal({4.57F, -74.18F}, {f._Latitudes, f._Longitudes})
        f.btn_Prev.PerformClick()
        Assert.Equal("View for Outlet: 7501 - PS One", f.Text)
        Assert.True(f.GetImage.Visible)
        Dim s As Streetview_Image = Nothing
        d = Dialogs.Run(Sub()
                            f.GetImage.PerformClick()
                            s = Application.OpenForms.OfType(Of Streetview_Image).Single()
                        End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal({"4.56", "-74.19", "7501A"}, {s.TS_TXT_LAT.Text, s.TS_TXT_LON.Text, s.TS_LBL_PICID.Text})
        s.Close()
        f.Close()
        ' Without an outlet (a map point) there is no still to capture.
        Dim g As New frmStreetViewDORVANEX
        g.ini_(4.56F, -74.19F, 0)
        Dialogs.Run(AddressOf g.Show)
        Assert.False(g.GetImage.Visible)
        g.Close()
    End Sub

    ' Nothing opens FRM_Instant_Streetview: New(lat, lng) + Show loads the street-view page shipped beside the program.
    <Fact>
    Public Sub InstantStreetViewLoadsItsPage()
        PhotoData.Setup()
        Dim f As New FRM_Instant_Streetview(4.56F, -74.19F)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Assert.True(f.Visible)
        Assert.True(f.Controls.Contains(f.webBrowser1))
        ' Mono's WebBrowser has no engine (no Url kept); the page ships beside the program.
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage", "DORVANEX_ST_VIEW.HTML")))
        f.Close()
    End Sub
End Class

''' <summary>Reverse-geocoded addresses and the tactic's routing engine.</summary>
<Collection("ui")>
Public Class AddressRouteTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        PhotoData.Clear()
    End Sub

    ' Old main SetGoogleAddressByLatLon: Show, load the outlets, geocode (no answer here), an address set_ as the geocoder gives it, Save.
    <Fact>
    Public Sub GeocodedAddressIsSplitAndSaved()
        PhotoData.Setup()
        Dim f As New frmGoogleAddress
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TextBox1.Text = "select 0 as Changed, laty_num, lonx_num, outl_id, outl_name, ADDRESS, MUNICIPIO, DEPARTAMENTO, '' as GOOGLE_ADDRESS from OUTL where OUTL_ID = 7501"
                                f.Button3.PerformClick()
                                f.Button1.PerformClick() ' the geocoder stand-in finds nothing: the row stays unchanged
                            End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal(0, CInt(f.DataGridView1.Rows(0).Cells("Changed").Value))
        d = Dialogs.Run(Sub()
                            f.set_("Calle 10 # 5-20, Chapinero, Bogota, Colombia", 7501)
                            f.Button2.PerformClick()
                        End Sub)
        Assert.Equal({"Done!"}, d.Messages)
        Dim r = BD.queryDataTable("SELECT Address, Municipio, Departamento FROM OUTL WHERE OUTL_ID = 7501").Rows(0)
        Assert.Equal({"Calle 10 # 5-20", "CHAPINERO", "BOGOTA"}, r.ItemArray.Select(Function(v) CStr(v)))
        Assert.Equal("Calle 10 # 5-20, Chapinero, Bogota, Colombia", f.DataGridView1.Rows(0).Cells("GOOGLE_ADDRESS").Value)
        f.Close()
    End Sub

    ' frmGoogleAddress: the screen's own query gives laty_num/lonx_num as doubles; they show unrounded.
    <Fact>
    Public Sub GeocoderListShowsCoordinatesUnrounded()
        PhotoData.Setup()
        AreasData.Sql("UPDATE OUTL SET LATY_NUM = 4.56789 WHERE OUTL_ID = 7501")
        Dim f As New frmGoogleAddress
        Dialogs.Run(Sub()
                        f.Show()
                        f.Button3.PerformClick()
                    End Sub)
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("outl_id").Value) = 7501)
        Assert.Equal(4.56789.ToString(), row.Cells("laty_num").FormattedValue)
        f.Close()
    End Sub

    ' TACTIC_MAIN ChangeRoutingMethod: the dialog offers the engines of the model and returns only a known one.
    <Fact>
    Public Sub RoutingMethodAcceptsOnlyAKnownEngine()
        PhotoData.Setup()
        Utilities.Model = "LAGAS"
        Dim f As New frmRouteMethod
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.ComboBox1.Text = "WAZE"
                                TacData.Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
                            End Sub)
        Assert.Equal({"Invalid Routing Engine name. Change was not performed..."}, d.Messages)
        Assert.Null(f._Result)
        Assert.Equal({"HERE", "OSM", "GM", "TOMTOM"}, f.ComboBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        f.ComboBox1.Text = "GM"
        TacData.Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal("GM", f._Result)
        Assert.True(f.IsDisposed)
        Utilities.Model = "JPCST"
        Dim j As New frmRouteMethod
        j.Show()
        Assert.Equal({"OSM", "GM"}, j.ComboBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        j.Close()
    End Sub
End Class

''' <summary>Media jobs: traffic assign/delete, traffic entry import/push, demographic delete,
''' street view next/previous, photo import. Rows 8050-8099.</summary>
<Collection("ui")>
Public Class MediaGapTests
    Implements IDisposable

    Private ReadOnly kept As Object() = {Utilities.ApplicationEmpresaUser, Utilities.Active_TACTIC_ID, Utilities.dt_OUTL}

    Public Sub New()
        PhotoData.Setup()
        AreasData.Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, P1_BR_NAME) VALUES " &
                      "(8050,8050,'MG One',4.51,-74.11,1,'TERPEL'),(8051,8051,'MG Two',4.52,-74.12,1,'PRIMAX')")
        Utilities.dt_OUTL = BD.queryDataTable("Select * From OUTL")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 8050 AND 8099")
        AreasData.Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 8050 AND 8099")
        AreasData.Sql("DELETE FROM FLUJOS_INPUT_DATA WHERE TrafficID BETWEEN 8050 AND 8099")
        AreasData.Sql("DELETE FROM D WHERE DMD_ID BETWEEN 8050 AND 8099")
        Utilities.ApplicationEmpresaUser = CStr(kept(0))
        Utilities.Active_TACTIC_ID = CInt(kept(1))
        Utilities.dt_OUTL = CType(kept(2), DataTable)
        PhotoData.Clear()
    End Sub

    ' Main window traffic marker click: editFlujo + Show; Assign writes the count on the site's Prim. address; a future year is refused; Delete.
    <Fact>
    Public Sub TrafficCountIsAssignedToItsOutletThenDeleted()
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        AreasData.Sql("INSERT INTO FLUJOS (ID, TrafficID, Nombre_OUTL, LatiY, LongX, SiteID_1, PrimSec_1, TYPE_OF_COUNT, GASOLINE_TRAFFIC, GNV_TRAFFIC, DIESEL_TRAFFIC) VALUES (8050, 8050, 'MG One', 4.51, -74.11, 8050, 1, 1, 500, 0, 40)")
        Dim f As New frmEditTraffic
        f.editFlujo(8050)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.txtGas.Text = "650"
                                f.btn_Assign.PerformClick()
                            End Sub)
        Assert.Equal({"Traffic(s) has been assigned..."}, d.Messages)
        Dim r = BD.queryDataTable("SELECT ADDRESS1_TRAFFIC, DSL_ADR1_AADT_TRAFF, ADDRESS2_TRAFFIC FROM OUTL WHERE OUTL_ID = 8050").Rows(0)
        Assert.Equal({650.0, 40.0, 0.0}, r.ItemArray.Select(Function(v) CDbl(If(IsDBNull(v), 0, v))))
        f.txtCurrentYEAR.Text = CStr(Now.Year + 1)
        d = Dialogs.Run(Sub() TacData.Invoke(f, "txtCurrentYEAR_TextChanged", f.txtCurrentYEAR, EventArgs.Empty))
        Assert.Equal({"El año no puede ser mayor QUE EL AÑO CORRIENTE"}, d.Messages)
        d = Dialogs.Run(Sub() f.Button2.PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"Are you sure you want to delete this traffic count?", "Traffic count successfully Deleted!!!!"}, d.Messages)
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM FLUJOS WHERE ID = 8050")))
        Assert.True(f.IsDisposed)
    End Sub

    ' Main window DataEntryToolStripMenuItem_Click: Show; "Import from markers" adds the marker under the territory; "Assign" averages the counts
    ' onto the marker; "Traffic to OUTL" (no clean) fills the outlet's Sec. address from it.
    <Fact>
    Public Sub TrafficEntryImportsMarkersAveragesThemAndPushesThemToOutlets()
        AreasData.Sql("INSERT INTO FLUJOS (ID, TrafficID, Nombre_OUTL, StreetName, SiteID_1, PrimSec_1, GASOLINE_TRAFFIC, GNV_TRAFFIC, DIESEL_TRAFFIC) VALUES (8051, 8051, 'MG One', 'Calle 8', 8050, 2, 300, 10, 20)")
        Dim f As New Frm_Traffic_Entry
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TS_CBO_TERRITORY.Text = "97"
                                f.tsbImportFromMarker.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim r = BD.queryDataTable("SELECT TCT_NUM, SiteID_1, StreetName, PrimSec_1 FROM FLUJOS_INPUT_DATA WHERE TrafficID = 8051").Rows(0)
        Assert.Equal({"97", "8050", "Calle 8", "2"}, r.ItemArray.Select(Function(v) CStr(v)))
        ' The day's counts, as entered in the grid: "Assign" (no reset) puts their average on the marker.
        AreasData.Sql("UPDATE FLUJOS_INPUT_DATA SET GASOLINE_TRAFFIC = 420, DSL_TRAFFIC = 30, GNV_TRAFFIC = 11, USE_IN_AVG = 1 WHERE TrafficID = 8051")
        d = Dialogs.Run(Sub() f.tsbAssignTraffic.PerformClick(), answer:=DialogResult.No)
        Assert.Equal({"You want to set the traffic data to zero from markers? ", "Assigned"}, d.Messages)
        d = Dialogs.Run(Sub() f.tsbTrafficToOUTL.PerformClick(), answer:=DialogResult.No)
        Assert.Equal({"You want to clean all the traffic data from OUTL? ", "Assigned"}, d.Messages)
        r = BD.queryDataTable("SELECT ADDRESS2_TRAFFIC, CNG_ADDR2_TRAFF, DSL_ADR2_AADT_TRAFF FROM OUTL WHERE OUTL_ID = 8050").Rows(0)
        Assert.Equal({420.0, 11.0, 30.0}, r.ItemArray.Select(Function(v) CDbl(v)))
        ' A count whose marker is gone: Assign refuses and lists it.
        AreasData.Sql("INSERT INTO FLUJOS_INPUT_DATA (ID, TCT_NUM, TrafficID, GASOLINE_TRAFFIC, USE_IN_AVG) VALUES (8099, 97, 8099, 1, 1)")
        d = Dialogs.Run(Sub() f.tsbAssignTraffic.PerformClick())
        Assert.StartsWith("There are ", Assert.Single(d.Messages))
        Assert.Contains(CType(f.GridGroupingControl1.DataSource, DataTable).Rows.Cast(Of DataRow), Function(x) CInt(x("TrafficID")) = 8099)
        Assert.Equal(420.0, CDbl(AreasData.Scalar("SELECT GASOLINE_TRAFFIC FROM FLUJOS WHERE ID = 8051")))
        f.Close()
    End Sub

    ' Main window DEMOGRAPHICS marker click: editDMD + Show; Delete removes the point and closes (no confirm).
    <Fact>
    Public Sub DemographicPointIsDeleted()
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        Utilities.Active_TACTIC_ID = 1
        AreasData.Sql("INSERT INTO D (DMD_ID, TYPE_OF_D, TACTIC_ID, POPULATION_CNT) VALUES (8050, 0, 0, 5)")
        Dim f As New FrmEditDemographic
        f.editDMD("8050")
        f.Show()
        Dialogs.Run(Sub() TacData.Invoke(f, "Button2_Click", f.Delete_Btn, EventArgs.Empty)) ' Handles Delete_Btn.Click; answers "Deleted!!!!"
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM D WHERE DMD_ID = 8050")))
        If Not f.IsDisposed Then f.Close()
    End Sub

    ' Main window StreetviewToolStripMenuItem_Click: ini_ + Show; Next/Prev step to the neighbouring OUTL_ID.
    <Fact>
    Public Sub StreetViewStepsToTheNextAndPreviousOutlet()
        Dim f As New NewStreet_View
        f.ini_(4.51F, -74.11F, 8050)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                TacData.Invoke(f, "NextToolStripMenuItem_Click", Nothing, EventArgs.Empty)
                            End Sub)
        Assert.Empty(d.Messages)
        Assert.Equal("View for Outlet: 8051 - MG Two", f.Text)
        Assert.Equal({4.52F, -74.12F}, {f._Latitude, f._Longitude})
        TacData.Invoke(f, "PrevToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("View for Outlet: 8050 - MG One", f.Text)
        Assert.Equal({4.51F, -74.11F}, {f._Latitude, f._Longitude})
        f.Close()
    End Sub

    ' frm_SurveyReport "Street View": ini_ + Show; Next/Prev move the panorama's position to the neighbouring outlet
    ' (Mono's WebBrowser has no page, so each Run_View reports the missing Document).
    <Fact>
    Public Sub GoogleStreetViewStepsToTheNextAndPreviousOutlet()
        Dim g As New FrmStreetViewGoogle
        g.ini_(4.51F, -74.11F, 8050)
        Dim d = Dialogs.Run(Sub()
                                g.Show()
                                g.TS_MI_NEXT.PerformClick()
                            End Sub)
        Assert.Equal({"Object reference not set to an instance of an object"}, d.Messages.Distinct())
        Assert.Equal({4.52F, -74.12F}, {g._Latitudes, g._Longitudes})
        Dialogs.Run(Sub() g.TS_MI_PREV.PerformClick())
        Assert.Equal({4.51F, -74.11F}, {g._Latitudes, g._Longitudes})
        g.Close()
    End Sub

    ' Previous at the market's first outlet (seed outlet 1): there is no lower id, and the outlet stays shown.
    <Fact>
    Public Sub GoogleStreetViewPreviousAtTheFirstOutletStaysThere()
        Dim g As New FrmStreetViewGoogle
        g.ini_(4.51F, -74.11F, 1)
        Dialogs.Run(Sub()
                        g.Show()
                        g.TS_MI_PREV.PerformClick()
                    End Sub)
        Assert.Equal({4.51F, -74.11F}, {g._Latitudes, g._Longitudes})
        g.Close()
    End Sub

    ' Main window PhotoToolStripMenuItem_Click, then Import: the chosen JPG (what Selectfile fills) goes resized into the next free letter,
    ' the picked file stays; a file that is not a JPG is refused.
    <Fact>
    Public Sub ImportedPhotoTakesTheNextFreeLetter()
        PhotoData.Photo("8050A.JPG", 40, 30)
        PhotoData.Photo("new.jpg", 2048, 1536)
        IO.File.WriteAllText(PhotoData.Dir & "notes.txt", "x")
        PhotoData.UploadPath("/photos/")
        Dim f As New MyPhotos1
        Dim d = Dialogs.Run(Sub()
                                f.iniID(8050, Nothing)
                                f.Show()
                                For i = 1 To 18 : TacData.Invoke(f, "Timer1_Tick", Nothing, EventArgs.Empty) : Next ' the scan Load starts
                            End Sub)
        Assert.Empty(d.Messages)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(MyPhotos1).GetField("files", flags).SetValue(f, New String() {PhotoData.Dir & "new.jpg", Nothing})
        GetType(MyPhotos1).GetField("filesCount", flags).SetValue(f, 1)
        d = Dialogs.Run(Sub() f.Upload(PhotoData.Dir & "new.jpg"))
        Assert.Equal({"Please change the file name to one without this characters ' "" /", "File Uploaded"}, d.Messages) ' "/" of a Linux path: a warning only
        Using b As New Drawing.Bitmap(PhotoData.Dir & "8050B.JPG")
            Assert.Equal({1024, 768}, {b.Width, b.Height})
        End Using
        Assert.True(IO.File.Exists(PhotoData.Dir & "new.jpg"))
        GetType(MyPhotos1).GetField("files", flags).SetValue(f, New String() {PhotoData.Dir & "notes.txt", Nothing})
        d = Dialogs.Run(Sub() f.Upload(PhotoData.Dir & "notes.txt"))
        Assert.Equal({"Please change the file name to one without this characters ' "" /", "THERE IS A FILE THAT IS NOT AN IMAGE"}, d.Messages)
        f.Close()
    End Sub
End Class

''' <summary>The seed's photo folder (SETTINGS.PHOTOS_DIR file:///var/lib/zallalia/photos/, made by db/setup.sh)
''' as the main window reads it, and the photo tests' clean-up of SETTINGS.</summary>
<Collection("ui")>
Public Class SeedPhotoFolderTests
    Implements IDisposable

    Private ReadOnly kept As Object() = {Utilities.Photos_Dir, Utilities.Model, ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR}

    Public Sub New()
        Market.UseDemo()
        Utilities.Photos_Dir = CStr(AreasData.Scalar("SELECT PHOTOS_DIR FROM SETTINGS")) ' as DORVANEX_MAINFORM_2020.FormLoad reads it
        Utilities.Model = "LAGAS"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Utilities.Photos_Dir = CStr(kept(0)) : Utilities.Model = CStr(kept(1)) : ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = CStr(kept(2))
    End Sub

    ' Main window print menu "1  P Sin GNV": iniID + Show on outlet 1; its photo <PHOTOS_DIR>1L.JPG is the seed's, and the crop file is
    ' the one a user places (README).
    <Fact>
    Public Sub SheetWithoutCngOpensOnOutletOneWithTheSeedsLayoutPhoto()
        Dim crop = "X:\DORVANEX_AREA\Market 2017\Guatemala\L\1L.JPG"
        Using img = Drawing.Image.FromFile("/var/lib/zallalia/photos/1L.JPG")
            img.Save(crop) ' GDI+ writes the name as it is (System.IO would read its backslashes as folders)
        End Using
        Dim f As New frm1P_SinGNV_1
        Try
            f.iniID(1)
            Dim d = Dialogs.Run(AddressOf f.Show)
            Assert.Empty(d.Messages)
            Assert.Equal(New Drawing.Size(490, 240), f.PictureBox3.Image.Size) ' the crop a file under 100 KB gives
        Finally
            f.Close()
            IO.File.Delete(crop)
        End Try
    End Sub

    ' Without the crop file (drive X: not mapped) the sheet still opens and fills outlet 1.
    <Fact>
    Public Sub SheetWithoutCngOpensWithoutTheCropFile()
        IO.File.Delete("X:\DORVANEX_AREA\Market 2017\Guatemala\L\1L.JPG")
        Dim f As New frm1P_SinGNV_1
        Try
            f.iniID(1)
            Dim d = Dialogs.Run(AddressOf f.Show)
            Assert.Empty(d.Messages)
            Assert.Contains("1 / Calle 26", f.Text)
        Finally
            f.Close()
        End Try
    End Sub

    ' Main window logo action "Photo Layout" (DORVANEX): iniID + Show on outlet 1, with the users' local photo folder of the seed.
    <Fact>
    Public Sub PhotoLayoutOpensOnOutletOne()
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = CStr(AreasData.Scalar("SELECT LOCAL_PHOTOS_DIR FROM DORVANEX_USERS.USER_PREFERENCES WHERE USER_ID = 26"))
        Dim s As New frmPhotoLayoutShow
        s.iniID(1)
        Dim d = Dialogs.Run(AddressOf s.Show)
        Assert.Empty(d.Messages)
        Assert.Equal({900, 750}, {s.PictureBox1.Image.Width, s.PictureBox1.Image.Height})
        s.Close()
    End Sub

    ' Main window OutReviewToolStripMenuItem_Click: setselectedEDS_ID + iniID + Show on outlet 1 finds its photo; Pics opens the viewer on it.
    <Fact>
    Public Sub OutletReviewFindsOutletOnesPhoto()
        Dim f As New OUTLET_REVIEW
        Dim d = Dialogs.Run(Sub()
                                f.setselectedEDS_ID(1)
                                f.iniID(1, Nothing)
                                f.Show()
                            End Sub)
        Assert.Empty(d.Messages)
        d = Dialogs.Run(Sub() f.PicsToolStripMenuItem.PerformClick())
        Assert.Empty(d.Messages)
        Dim v = Application.OpenForms.OfType(Of MyPhotos1).Single()
        Assert.Equal("PHOTOS OF OUTL (1) Calle 26", v.Text)
        v.Close()
        f.Close()
    End Sub

    ' The Demo Japan main window (local server) ends its photo folder, SETTINGS.LOCAL_PHOTOS_DIR, with a separator;
    ' the outlet review of store 1 (main window Out Review: setselectedEDS_ID + iniID + Show) finds its photo there, and Pics opens it.
    <Fact>
    Public Sub OutletReviewFindsStoreOnesPhotoOnDemoJapan()
        Dim m = MainWindowTests.OpenJapan()
        Dim f As New OUTLET_REVIEW
        Try
            f.setselectedEDS_ID(1)
            f.iniID(1, m.DORVANEXMap)
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    f.PicsToolStripMenuItem.PerformClick()
                                End Sub)
            Assert.Empty(d.Messages)
        Finally
            For Each o In Application.OpenForms.Cast(Of Form).ToList() : o.Dispose() : Next
            Utilities.app_for_JPsurvey = False ' OpenJapan sets it, as FrmStart.doIniJP1 does
        End Try
    End Sub

    ' The photo tests change SETTINGS.PHOTOS_UPLOAD_PATH; their clean-up puts back the value they found, so that after
    ' a test run the LA photo viewer (main window photo menu: iniID + Show) still opens instead of asking for the upload path.
    <Fact>
    Public Sub PhotoTestsLeaveSettingsAsTheyFoundThem()
        Dim before = BD.queryDataTable("SELECT * FROM SETTINGS").Rows(0).ItemArray
        PhotoData.Setup()
        PhotoData.UploadPath("/photos/")
        PhotoData.Clear()
        Assert.Equal(before, BD.queryDataTable("SELECT * FROM SETTINGS").Rows(0).ItemArray)
        Dim f As New MyPhotos1
        Dim d = Dialogs.Run(Sub()
                                f.iniID(1, Nothing)
                                f.Show()
                            End Sub)
        Assert.DoesNotContain("Please set the default path...", d.Messages)
        f.Close()
    End Sub
End Class
