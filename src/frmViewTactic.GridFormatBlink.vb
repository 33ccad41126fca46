' Shows brand logos and colour cues in DataGridView1 and makes map markers blink. Two
' CellFormatting handlers both run for every cell. One swaps the BRAND text column for a LOGO
' column showing 16x16 thumbnails. The other colours columns 8 to 12 red or blue against their
' left neighbour and adds a tooltip with the difference. Timer1 drives the blinking by toggling a
' black outline pen on every image marker in Outlet_Overlay. startblink must come before
' StopBlink, which halts the timer and clears every outline.
Imports GMap.NET.WindowsForms
Imports ZALLALIA.MYBCG.NET

Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception raised here, such as an unreadable image file or a Brand value that cannot be
    ''' joined into a path, is swallowed by the empty Catch. The cell then keeps whatever formatting
    ''' had been set before the failure.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try
            If DataGridView1.Columns("LOGO") Is Nothing Then Exit Sub
            If DataGridView1.Columns("BRAND") Is Nothing Then Exit Sub
            If ShowLogo.Checked Then
                If e.ColumnIndex = DataGridView1.Columns("BRAND").Index Then
                    DataGridView1.Columns("Brand").Visible = False
                    DataGridView1.Columns("LOGO").Visible = True
                End If
                If e.ColumnIndex = DataGridView1.Columns("LOGO").Index Then
                    ' And binds tighter than Or, so this reads (volumes and at most 23 columns) or
                    ' (shares and at most 15 columns). For example, volumes mode with 20 columns
                    ' leaves the handler before any visibility change, so the raw LOGO value is
                    ' shown.
                    If rbVols_Vars.Checked And DataGridView1.ColumnCount <= 23 Or rbShares.Checked And DataGridView1.ColumnCount <= 15 Then Exit Sub
                    DataGridView1.Columns("Brand").Visible = False
                    DataGridView1.Columns("LOGO").Visible = True
                    ' FormattingApplied is set before the value is replaced, so the MARKET branch
                    ' below also returns with the cell marked as formatted.
                    e.FormattingApplied = True
                    ' MARKET rows get only a tooltip and no image.
                    If DataGridView1.Rows(e.RowIndex).Cells("Brand").Value = "MARKET" Then
                        DataGridView1.Rows(e.RowIndex).Cells("Brand").ToolTipText = "MARKET"
                        Exit Sub
                    End If
                    ' The logo path is Logos_Dir plus the brand text plus ".PNG". A brand of X
                    ' looks for Logos_Dir & "X.PNG".
                    If System.IO.File.Exists(Utilities.Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".PNG") Then
                        ' The thumbnail is a separate 16x16 image, so the full image can be
                        ' released by Using while myBmp stays valid for the cell.
                        Using fullImg As Image = Image.FromFile(Utilities.Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".PNG")
                            myBmp = fullImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                        End Using
                        '  Cell Value is an Image
                        e.Value = myBmp

                    Else
                        ' When no brand logo exists, the fallback bitmap depends on Model. The
                        ' three listed models use CVS.BMP and every other model uses
                        ' INDEPENDIENTE.BMP.
                        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                            Using fullImg As Image = Image.FromFile(Utilities.Logos_Dir & "CVS.BMP")
                                myBmp = fullImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                            End Using
                        Else
                            Using fullImg As Image = Image.FromFile(Utilities.Logos_Dir & "INDEPENDIENTE.BMP")
                                myBmp = fullImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                            End Using
                        End If
                        e.Value = myBmp
                    End If
                End If
            Else
                ' With ShowLogo off, the text column is restored and the logo column hidden. The
                ' same column-count guard as above skips this for small grids.
                If rbVols_Vars.Checked And DataGridView1.ColumnCount <= 23 Or rbShares.Checked And DataGridView1.ColumnCount <= 15 Then Exit Sub
                DataGridView1.Columns("Brand").Visible = True
                DataGridView1.Columns("LOGO").Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs only in volumes mode. It compares each of columns 8 to 12 with the column just to its
    ''' left after passing both through NZ with a default of 0. Less than the left value means red;
    ''' equal or greater means blue.
    ''' </summary>
    Public Sub dataGridView1_CellFormatting1(ByVal sender As System.Object, ByVal e As  _
            System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If rbVols_Vars.Checked Then
            Select Case e.ColumnIndex
                Case 8
                    ' The tooltip shows this cell minus its left neighbour. For 1500 against 4000
                    ' the text ends in "-2,500", with the group separator taken from the current
                    ' culture. A zero difference formats as an empty string under "###,###".
                    If NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Fac Below Avg-> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Fac Above Avg-> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 9
                    If NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Neg. Brand Contr. -> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Positive Brand Contr. -> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 10
                    If NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Prices Above Avg->: " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Prices Below Avg->: " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 11
                    If NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "(Merch & Area S.)=Neg Contribution-> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "(Merch & Area S.)=Neg Contribution-> +: " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 12
                    If NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Oper. below Avg-> : " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Oper. above Avg-> +: " & Format(NZ(DataGridView1(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
            End Select
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The dialog opens preset to the grid's current cell font, so cancelling leaves everything
        ' unchanged.
        FontDialog1.Font = DataGridView1.DefaultCellStyle.Font
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            DataGridView1.DefaultCellStyle.Font = FontDialog1.Font


            DataGridView1.ColumnHeadersDefaultCellStyle.Font = FontDialog1.Font

            ' This replaces the assignment just above, so the headers end up with a bold copy of
            ' the chosen font.
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font(FontDialog1.Font, FontStyle.Bold)

        End If
    End Sub

    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs)
        ' A 500 ms interval means each outline appears for one tick and vanishes for the next, a
        ' one-second blink cycle.
        Timer1.Interval = 500
        Timer1.Start()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Every image marker in the overlay is toggled together. Markers of other types are left
        ' alone.
        For Each marcador As GMapMarker In Outlet_Overlay.Markers
            If TypeOf marcador Is GMapMarkerImage Then
                Dim myMark As GMapMarkerImage = TryCast(marcador, GMapMarkerImage)

                If myMark.OutPen Is Nothing Then
                    ' A missing pen means the outline is off, so a 2-pixel black pen turns it on.
                    myMark.OutPen = New Pen(Brushes.Black, 2)
                Else
                    ' The pen is disposed before the reference is dropped, so turning the outline
                    ' off releases its resources.
                    myMark.OutPen.Dispose()
                    myMark.OutPen = Nothing
                End If
            End If
        Next
        ' The map is redrawn once after the whole pass, not once per marker.
        _myBCGmap.Refresh()
    End Sub
    ''' <summary>
    ''' Applies the same toggle to a single marker at index v. v must be a valid index into
    ''' Outlet_Overlay.Markers.
    ''' </summary>
    Private Sub Blink_OUTLET(ByVal v As Integer)
        If TypeOf Outlet_Overlay.Markers(v) Is GMapMarkerImage Then
            Dim myMark As GMapMarkerImage = TryCast(Outlet_Overlay.Markers(v), GMapMarkerImage)

            If myMark.OutPen Is Nothing Then
                myMark.OutPen = New Pen(Brushes.Black, 2)
            Else
                myMark.OutPen.Dispose()
                myMark.OutPen = Nothing
            End If
        End If

        _myBCGmap.Refresh()
    End Sub
    ''' <summary>
    ''' Starts the same timer as the toolbar handler, so all image markers blink. OUT_NUM is not
    ''' read.
    ''' </summary>
    Public Sub startblink(ByVal OUT_NUM As Integer)
        Timer1.Interval = 500
        Timer1.Start()
    End Sub
    Public Sub StopBlink()

        ' The timer stops first so that no later tick recreates a pen after the loop below has
        ' cleared it.
        Timer1.Stop()

        For Each marcador As GMapMarker In Outlet_Overlay.Markers

            If TypeOf marcador Is GMapMarkerImage Then

                Dim myMark As GMapMarkerImage = TryCast(marcador, GMapMarkerImage)

                ' Only pens that are present are disposed, leaving every marker without an outline
                ' whatever phase the blink was in.
                If Not myMark.OutPen Is Nothing Then
                    myMark.OutPen.Dispose()
                    myMark.OutPen = Nothing
                End If
            End If
        Next


        _myBCGmap.Refresh()

    End Sub

    Private Sub dgvGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        ' Only right clicks on data rows are handled. Left clicks and header clicks pass through
        ' untouched.
        If e.Button = MouseButtons.Right Then
            ' The header row (-1) fails this test.
            If e.RowIndex >= 0 Then
                Dim RowNumber As Integer
                RowNumber = e.RowIndex
                ' Moving the current cell to the clicked cell makes the right-clicked row the
                ' grid's selection before the menu appears.
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)

                ' The column name is upper-cased before the test, so a column named Logo or logo
                ' also opens the menu.
                If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "LOGO" Then

                    'Aqui con cordenadas de mouse donde quieres q aparesca el Meni
                    MiMenu.Show(Cursor.Position)
                End If
            End If
        End If

    End Sub

    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
    End Sub


    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click

    End Sub

End Class
