' Colors and annotates the outlet comparison grid, captures the form as a bitmap for printing or
' the clipboard, and opens map, data and photo views for the selected outlet. The shared formImage
' bitmap is filled by GetFormImage or GetFormImageNoTitle and then read by pd_PrintPage or put on
' the clipboard, so a capture must run before printing or copying. myOutlID, set from Cbo_OUTL_ID
' by the photo handler, decides which grid row is highlighted, which photo buttons show and which
' outlet the data window opens. Format_Vols_Vars_Color restyles the whole grid and runs again
' after each column header click.
Imports System.Data.SqlClient
Imports System.IO
Imports GMap.NET.WindowsForms
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.WinForms.ListView
Imports Syncfusion.WinForms.ListView.Enums
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.Windows.Controls.Notification
Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Print document whose PrintPage handler draws formImage; its page settings are filled in by
    ''' the page setup dialog in PrintToolStripMenuItem_Click.
    ''' </summary>
    Private WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Holds the last data window opened here so the next click can close it first, keeping at most
    ''' one such window from this field open.
    ''' </summary>
    Private myGasLat As frmGasLat

    ''' <summary>
    ''' Restyles every row in several passes: header numbering, column 2 against Grid_Averages,
    ''' columns 3 to 7 against the column to their left, columns 8 to 16 against both, then number
    ''' formats. Rows whose column 1 equals TA_NAME are numbered blank and painted dark khaki bold
    ''' instead of being compared.
    ''' </summary>
    Private Sub Format_Vols_Vars_Color()
        With DataGridView1
            'FIRST COLUMNS
            Dim myvol2sum As Integer = 1
            Dim myvol1sum As Integer
            Dim MyCurrow As Integer
            For MyCurrow = 0 To .Rows.Count - 1
                If NZ(.Item(1, MyCurrow).Value, "") <> TA_NAME Then
                    ' Numbering skips TA_NAME rows, so if row 0 is the TA_NAME row and rows 1 and
                    ' 2 are not, the headers read "", "1", "2".
                    .Rows(MyCurrow).HeaderCell.Value = String.Format("{0}", myvol2sum)
                    myvol2sum = myvol2sum + 1
                Else
                    DataGridView1.Rows(MyCurrow).HeaderCell.Value = ""
                End If
            Next
            'PROMEDIOS                   
            myvol1sum = 2
            Dim myvol2 As Integer
            ' Unlike the numbering loop, this and the later passes stop before the last grid row.
            For myvol2 = 0 To .RowCount - 2 'Filas
                If NZ(.Item(1, myvol2).Value, 0) <> TA_NAME Then
                    ' The outlet name tooltip joins the ID and operation type, for example "1234 -
                    ' Retail".
                    DataGridView1.Item("OUTL_NAME", myvol2).ToolTipText = NZ(.Item("ID", myvol2).Value, 0) & " - " & NZ(.Item("Type_of_operation", myvol2).Value, "")
                    ' With Grid_Averages(2) = 50, a value of 42 turns red, 58 turns blue and
                    ' exactly 50 stays black.
                    If NZ(.Item(myvol1sum, myvol2).Value, 0) < Grid_Averages(myvol1sum) Then
                        .Item(myvol1sum, myvol2).Style.ForeColor = Color.Red
                    ElseIf NZ(.Item(myvol1sum, myvol2).Value, 0) > Grid_Averages(myvol1sum) Then
                        .Item(myvol1sum, myvol2).Style.ForeColor = Color.Blue
                    Else
                        .Item(myvol1sum, myvol2).Style.ForeColor = Color.Black
                    End If
                End If
            Next
            'LAST NUMBERS INVERSE            

            For myvol1sum = 3 To 7 'Filas
                For myvol2 = 0 To .RowCount - 2
                    If NZ(.Item(1, myvol2).Value, 0) <> TA_NAME Then
                        ' The row of the current outlet (myOutlID) is painted light sky blue and
                        ' bold; this runs in each of the five column passes and sets the same
                        ' style each time.
                        If NZ(.Item("ID", myvol2).Value, 0) = myOutlID Then
                            .Rows(myvol2).DefaultCellStyle.BackColor = Color.LightSkyBlue
                            .Rows(myvol2).DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
                        End If

                        ' Each of columns 3 to 7 is compared with its left neighbour; if column 4
                        ' holds 120 and column 3 holds 150, the cell turns red and its tooltip
                        ' ends in "-30".
                        If NZ(.Item(myvol1sum, myvol2).Value, 0) < NZ(.Item(myvol1sum - 1, myvol2).Value, 0) Then
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Red
                            ' Rows other than the current outlet are reset to a regular font, so
                            ' the bold set above survives only on the myOutlID row.
                            If NZ(.Item("ID", myvol2).Value, 0) <> myOutlID Then .Rows(myvol2).DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Regular)
                            ' The tooltip label depends on the column; the number after it is this
                            ' cell minus its left neighbour, so it is negative in this branch.
                            Select Case myvol1sum
                                Case 3
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Fac below Avg-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 4
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Brand below Avg-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 5
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Competive Prices-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 6
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "(Merch & Area S.) Neg Contribution-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 7
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Bad operations Avg-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case Else
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = ""
                            End Select

                        ElseIf NZ(.Item(myvol1sum, myvol2).Value, 0) > NZ(.Item(myvol1sum - 1, myvol2).Value, 0) Then
                            ' Same comparison in the other direction: the difference in the
                            ' tooltip is positive, for example 150 against 120 gives 30.
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Blue
                            If NZ(.Item("ID", myvol2).Value, 0) <> myOutlID Then .Rows(myvol2).DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Regular)
                            Select Case myvol1sum
                                Case 3
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Fac Above Avg-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 4
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Brand (+) Contribution-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 5
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Competive Prices-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 6
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "(Merch & Area S.)(+) Contribution-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case 7
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = "Goog operations-> -: " & (NZ(.Item(myvol1sum, myvol2).Value, 0) - NZ(.Item(myvol1sum - 1, myvol2).Value, 0))
                                Case Else
                                    DataGridView1.Item(myvol1sum, myvol2).ToolTipText = ""
                            End Select

                        Else
                            ' Equal values turn black and get no new tooltip text in this pass.
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Black
                            If NZ(.Item("ID", myvol2).Value, 0) <> myOutlID Then .Rows(myvol2).DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Regular)
                        End If
                    Else
                        ' TA_NAME rows get a distinct background and bold font so they stand apart
                        ' from the compared rows.
                        .Rows(myvol2).DefaultCellStyle.BackColor = Color.DarkKhaki
                        .Rows(myvol2).DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
                    End If

                Next
            Next
            'Last without inverse
            For myvol1sum = 8 To 16 'Filas
                For myvol2 = 0 To .RowCount - 2
                    If NZ(.Item(1, myvol2).Value, 0) <> TA_NAME Then
                        ' Red is decided against the column average, but blue against the left
                        ' neighbour; with an average of 10, a value of 12 and a left cell of 15,
                        ' the cell ends up black.
                        If NZ(.Item(myvol1sum, myvol2).Value, 0) < Grid_Averages(myvol1sum) Then
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(myvol1sum, myvol2).Value, 0) > NZ(.Item(myvol1sum - 1, myvol2).Value, 0) Then
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Blue
                        Else
                            .Item(myvol1sum, myvol2).Style.ForeColor = Color.Black
                        End If
                    End If
                Next
            Next
            For myvol1sum = 4 To 9
                ' The custom pattern adds group separators, so 1234567 shows as "1,234,567", and 0
                ' shows as an empty cell; it only affects cells holding numeric values.
                .Columns(myvol1sum).DefaultCellStyle.Format = "###,###,###"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Reports every grid data error in message boxes: one general box with the context, then one
    ''' more for each listed context that matches. Only a ConstraintException marks the row and cell
    ''' with error text and stops the exception from being rethrown.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'Handle data errors

        'Whenever the grid encounters a data-related exception, the 
        'grid invokes this event handler. 
        MessageBox.Show("Error happened " + e.Context.ToString())

        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show("Commit error")
        End If
        If e.Context = DataGridViewDataErrorContexts.CurrentCellChange Then
            MessageBox.Show("Cell change")
        End If
        If e.Context = DataGridViewDataErrorContexts.Parsing Then
            MessageBox.Show("parsing error")
        End If
        If e.Context = DataGridViewDataErrorContexts.LeaveControl Then
            MessageBox.Show("leave control error")
        End If

        If (TypeOf e.Exception Is ConstraintException) Then
            ' The grid is taken from sender, so the same code serves whichever grid raised the
            ' event.
            Dim view As System.Windows.Forms.DataGridView = CType(sender, System.Windows.Forms.DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"

            e.ThrowException = False
        End If
    End Sub

    Private Sub Producto_SelectedvalueChanged(sender As Object, e As EventArgs) Handles cbo_Product.SelectedValueChanged
        ' While the combo's binding is being set up, SelectedValue can still be a DataRowView;
        ' leaving early keeps the numeric comparison below from running on it.
        If TypeOf cbo_Product.SelectedValue Is DataRowView Then Exit Sub
        ' The selection is reloaded only when a product id above zero is chosen, the form is not
        ' loading and RadioButton1 is checked.
        If cbo_Product.SelectedValue > 0 And Not loading Then
            If Me.RadioButton1.Checked Then
                refresh_selection()
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pd.PrintPage
        ' Draws the captured form image 100 units in from the page corner; a single page is
        ' printed, so anything larger than the printable area is clipped.
        e.Graphics.DrawImage(formImage, 100, 100)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Captures the whole window, frame included: the bitmap takes the outer form size and the copy
    ''' starts up and left of the client area by the border width and title bar height.
    ''' </summary>
    Private Sub GetFormImage()
        Dim frmGraphics As Graphics = Me.CreateGraphics()
        Dim frmWidth As Integer = Me.Size.Width
        Dim frmHeight As Integer = Me.Size.Height
        ' The previous capture is disposed before being replaced so repeated captures do not keep
        ' bitmaps alive.
        If Me.formImage IsNot Nothing Then Me.formImage.Dispose()
        Me.formImage = New Bitmap(frmWidth, frmHeight, frmGraphics)
        Dim Image_Graphics As Graphics = Graphics.FromImage(formImage)
        Dim GraphicsHDC As IntPtr = frmGraphics.GetHdc()
        Dim BitmapHDC As IntPtr = Image_Graphics.GetHdc()
        ' For a form 816 by 639 with a client area of 800 by 600, WidthDifference is 16,
        ' BorderWidth 8, HeightDifference 39 and TitleBarHeight 31.
        Dim WidthDifference As Integer = Me.Width - Me.ClientRectangle.Width
        Dim HeightDifference As Integer = Me.Height - Me.ClientRectangle.Height
        Dim BorderWidth As Integer = WidthDifference \ 2
        Dim TitleBarHeight As Integer = HeightDifference - BorderWidth

        BitBlt(BitmapHDC, 0, 0, Me.ClientRectangle.Width + WidthDifference,
            Me.ClientRectangle.Height + HeightDifference, GraphicsHDC, -BorderWidth,
            -TitleBarHeight, SRCCOPY)
        ' Both device contexts are released before the Graphics objects are disposed; a Graphics
        ' cannot be used for drawing while its HDC is held.
        frmGraphics.ReleaseHdc(GraphicsHDC)
        Image_Graphics.ReleaseHdc(BitmapHDC)
        Image_Graphics.Dispose()
        frmGraphics.Dispose()

    End Sub
    ''' <summary>
    ''' Captures only part of the client area: the bitmap is 18 pixels narrower and 100 pixels
    ''' shorter than the form, and copying starts 55 pixels below the client top and is drawn 5
    ''' pixels to the left.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim frmGraphics As Graphics = Me.CreateGraphics()
        Dim frmWidth As Integer = Me.Size.Width
        Dim frmHeight As Integer = Me.Size.Height
        If Me.formImage IsNot Nothing Then Me.formImage.Dispose()
        ' For a form of 816 by 639 the bitmap is 798 by 539.
        Me.formImage = New Bitmap(frmWidth - 18, frmHeight - (100), frmGraphics)
        Dim Image_Graphics As Graphics = Graphics.FromImage(formImage)
        Dim GraphicsHDC As IntPtr = frmGraphics.GetHdc()
        Dim BitmapHDC As IntPtr = Image_Graphics.GetHdc()
        Dim WidthDifference As Integer = Me.Width - Me.ClientRectangle.Width
        Dim HeightDifference As Integer = Me.Height - Me.ClientRectangle.Height
        Dim BorderWidth As Integer = WidthDifference \ 2
        Dim TitleBarHeight As Integer = HeightDifference - BorderWidth

        BitBlt(BitmapHDC, -5, 0, Me.ClientRectangle.Width,
            Me.ClientRectangle.Height, GraphicsHDC, 0,
            55, SRCCOPY)
        frmGraphics.ReleaseHdc(GraphicsHDC)
        Image_Graphics.ReleaseHdc(BitmapHDC)
        Image_Graphics.Dispose()
        frmGraphics.Dispose()

    End Sub
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The form is captured before the dialog appears, so the printed image shows the form as
        ' it was when the menu was clicked, not after the dialog closes.
        GetFormImage()

        Dim setupdialog As PageSetupDialog = New PageSetupDialog()
        With setupdialog
            .AllowMargins = True
            .AllowOrientation = True
            .AllowPaper = True
            .AllowPrinter = True
            .ShowHelp = True
            .ShowNetwork = True
            .Document = pd

        End With
        ' Unless myPageAlreadySetUp is set, margins default to 50 hundredths of an inch on each
        ' side in landscape.
        If Not myPageAlreadySetUp Then
            With setupdialog.Document.DefaultPageSettings
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                .Landscape = True
            End With

        End If
        ' Cancelling the page setup dialog prints nothing.
        If setupdialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        pd.Print()
    End Sub
    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Copies the cropped capture; passing True leaves the image on the clipboard after the
        ' application exits.
        GetFormImageNoTitle()
        Clipboard.SetDataObject(formImage, True)
    End Sub

    Private Sub PictureBoxRefresh_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If My.Settings.TA_UNIT = "KM" Then
        Else
        End If
        ' With no product selected nothing is reloaded.
        If cbo_Product.SelectedIndex = -1 Then Exit Sub
        ' RadioButton1 picks between the list view and the comparison view of the data.
        If RadioButton1.Checked Then
            Load_List()
        Else
            Load_Comparison()
        End If

        ' The column 2 header is highlighted green only when the grid has more than 10 columns.
        If DataGridView1.Columns.Count > 10 Then DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub


    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapToolStripMenuItem.Click
        Dim mySql As String
        Dim myT2 As New DataTable
        ' CInt forces the selected outlet id to a number before it is joined into the SQL text.
        mySql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & CInt(Cbo_OUTL_ID.SelectedValue) & " ;"
        myT2 = BD.queryDataTable(mySql)
        If myT2.Rows.Count > 0 Then
            With myT2.Rows(0)
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM; with no
                ' matching row the map keeps its position.
                _MyDORVANEXMap.Position = New GMap.NET.PointLatLng(CType(.Item("LATY_NUM"), Double), CType(.Item("LONX_NUM"), Double))
            End With
        End If

    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataToolStripMenuItem.Click
        ' Only the LAGAS and NAGAS models open the data window.
        If Model = "LAGAS" Or Model = "NAGAS" Then

            ' Both the default frmGasLat instance and the one held in myGasLat are closed before a
            ' new window is created for myOutlID.
            If Utilities.IsLoaded(frmGasLat) Then frmGasLat.Close()
            If myGasLat IsNot Nothing AndAlso Not myGasLat.IsDisposed Then myGasLat.Close()
            Dim myret As New frmGasLat
            myGasLat = myret
            myret.iniID(myOutlID, _MyDORVANEXMap)
            myret.Show()
        End If
    End Sub

    Private Sub FotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PicsToolStripMenuItem.Click
        ' Changing myOutlID here also changes which row Format_Vols_Vars_Color highlights and
        ' which photos Display_Avail_Pics checks.
        myOutlID = (Cbo_OUTL_ID.SelectedValue)

        ' Photos are looked up as Photos_Dir plus the outlet id plus a letter suffix; the "A"
        ' photo must exist before the viewer opens.
        Dim IMAGE As String = Photos_Dir & myOutlID & ("A.JPG")
        If Web_Exist(IMAGE) Then
            Dim photoViewer As New MyPhotos1
            photoViewer.iniID(myOutlID, _MyDORVANEXMap)
            photoViewer.Show()
        Else
            MsgBox("No Picture available for outlet " & myOutlID)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is switched off before the work so each Start gives a single run of
        ' Display_Avail_Pics.
        Timer1.Enabled = False
        Timer1.Stop()
        Display_Avail_Pics()
    End Sub
    Private Sub Display_Avail_Pics()
        ' Nothing changes unless LoadAllpics is set, so the buttons keep their previous
        ' visibility.
        If Not LoadAllpics Then Exit Sub


        ' Each toolbar button is shown only when the photo with its suffix exists: B for TSB5, C
        ' for TSCB6 and L for TSCB10.
        Dim PathVerifiy = Photos_Dir & myOutlID & ("B.JPG")
        If Web_Exist(PathVerifiy) Then
            TSB5.Visible = True
        Else
            TSB5.Visible = False
        End If
        PathVerifiy = Photos_Dir & myOutlID & ("C.JPG")
        If Web_Exist(PathVerifiy) Then
            TSCB6.Visible = True
        Else
            TSCB6.Visible = False
        End If
        PathVerifiy = Photos_Dir & myOutlID & ("L.JPG")
        If Web_Exist(PathVerifiy) Then
            TSCB10.Visible = True
        Else
            TSCB10.Visible = False
        End If

        PathVerifiy = Photos_Dir & myOutlID & ("E.JPG")
        If Web_Exist(PathVerifiy) Then
        End If
        PathVerifiy = Photos_Dir & myOutlID & ("F.JPG")
        If Web_Exist(PathVerifiy) Then
        End If
        PathVerifiy = Photos_Dir & myOutlID & ("G.JPG")
        If Web_Exist(PathVerifiy) Then
        End If

    End Sub
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' Styles are applied again after a header click, so the numbering and colors match the
        ' current row order.
        Format_Vols_Vars_Color()
    End Sub

    Private Sub DGV_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)

        ' For the "Sign" column the cell shows a 16 by 16 thumbnail of the brand logo read from
        ' Logos_Dir plus the Brand value plus ".png"; without such a file the value stays as it
        ' was.
        If DataGridView1.Columns(e.ColumnIndex).Name = "Sign" Then

            If System.IO.File.Exists(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value.ToString + ".png") Then
                ' The thumbnail is a separate image, so the full-size logo can be disposed once
                ' the thumbnail is made.
                Using logoImage As Image = Image.FromFile(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value.ToString + ".png")
                    e.Value = logoImage.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                End Using
            End If
        End If

    End Sub
    ''' <summary>
    ''' Toggles default_color between WhiteSmoke and the grid background and returns the new value;
    ''' starting from WhiteSmoke the first call returns the background color and the next returns
    ''' WhiteSmoke.
    ''' </summary>
    Public Function Change_Color() As Color
        Dim mycolor As Color
        If default_color = Color.WhiteSmoke Then
            default_color = DataGridView1.BackgroundColor
            mycolor = DataGridView1.BackgroundColor
        ElseIf default_color = Me.DataGridView1.BackgroundColor Then
            default_color = Color.WhiteSmoke
            mycolor = Color.WhiteSmoke
        End If
        Return mycolor
    End Function

    Private Sub Marca_CheckedChanged(sender As Object, e As EventArgs) Handles Marca.CheckedChanged
        ' The brand combo is rebound before the ID combo is reloaded.
        Bind_Brand_Combo()
        Load_ID_Combo()
    End Sub

    ''' <summary>
    ''' Renders the whole form and crops it to the client area, also skipping 50 more pixels at the
    ''' top and taking 47 fewer in height. x and y are the client area's offset inside the window,
    ''' found from its screen position minus the form's position. The returned bitmap belongs to the
    ''' caller; only the full-form render is disposed here.
    ''' </summary>
    Private Function GetFormImageWithoutBorders(frm As Form) As Bitmap
        ' Create image of complete form
        Using bm_img As Bitmap = GetControlImage(frm)

            ' Screen location of form
            Dim pt As Point = frm.PointToScreen(New Point(0, 0))

            ' Offset to client area
            Dim x As Integer = pt.X - frm.Left
            Dim y As Integer = pt.Y - frm.Top + 50

            ' Client area dimensions
            Dim width As Integer = frm.ClientSize.Width
            Dim height As Integer = frm.ClientSize.Height - 47

            ' Create a new bitmap containing just the 
            ' client area of the form
            Dim fictive_image As New Bitmap(width, height)
            Using gr As Graphics = Graphics.FromImage(fictive_image)
                gr.DrawImage(bm_img, 0, 0,
                            New Rectangle(x, y, width, height),
                            GraphicsUnit.Pixel)

                ' Returning inside the Using blocks disposes the Graphics and the full-form
                ' render, but not the cropped bitmap being returned.
                Return fictive_image
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Draws the control at its full size into a new bitmap, which the caller must dispose.
    ''' </summary>
    Private Function GetControlImage(
        ctl As Control) As Bitmap
        Dim bm As New Bitmap(ctl.Width, ctl.Height)
        ctl.DrawToBitmap(bm,
            New Rectangle(0, 0, ctl.Width, ctl.Height))
        Return bm
    End Function
End Class
