' Prints a grid in blocks of 35 rows, one block per printed page, with each block scaled to fit
' inside the page margins. OnPrintPage works out which block is due, renders it into an off-screen
' bitmap by briefly moving the grid's bounds, and draws that bitmap into the margin rectangle at
' its own aspect ratio. It then draws a logo and two text headers over the page. A page counter
' shared by the whole class advances once per call and returns to zero after the last page, so the
' print controller's repeated calls go through the blocks in order.
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Namespace GridPrintToFit
    Public Class GridPrintToFitDocument
        Inherits GridPrintDocument
        Private _grid As GridControlBase
        Private _N_pages As Integer
        Private _Title As String
#Region "roomheader"
        ''' <summary>
        ''' Shared, so every instance of the class reads and advances the same page progress.
        ''' </summary>
        Private Shared Total_Pages As Int16
        Private Shared PageNo As Int16
#End Region
        Public Sub New(ByVal grid As GridControlBase, ByVal printPreview As Boolean, ByVal _pages As Integer, ByVal Title As String)
            MyBase.New(grid, printPreview)
            _grid = grid
            _N_pages = _pages
            _Title = Title
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
            ' Int truncates the result, so 80 rows gives Int(2.28 + 1) = 3 pages.
            Total_Pages = Int(_grid.Model.RowCount / 35 + 1)
            ' Each page draws only the 35-row block for the current page number.
            For i As Integer = PageNo To PageNo
                ' Sums the heights of the rows in this page's block; for page 1 that is rows 35 to
                ' 70.
                Dim h As Integer = _grid.Model.RowHeights.GetTotal(i * 35, 35 * (i + 1))
                Dim w As Integer = _grid.Model.ColWidths.GetTotal(0, _grid.Model.ColCount)
                Dim bmp As New Bitmap(w, h)
                Dim g As Graphics = Graphics.FromImage(bmp)
                Dim tb As Rectangle = _grid.GridBounds
                ' Takes the top-left corner of the block's first row as the drawing origin.
                Dim pb As Rectangle = _grid.RangeInfoToRectangle(GridRangeInfo.Cell(i * 35 + 1, 0))
                ' Bounds are swapped only while DrawGrid paints the block, and the next line
                ' restores them so the on-screen layout is left as it was.
                _grid.GridBounds = New Rectangle(pb.Left, pb.Top, w, h)
                _grid.DrawGrid(g)
                _grid.GridBounds = tb

                g.Dispose()

                Dim r As Rectangle = ev.MarginBounds
                g = ev.Graphics
                Dim rf As RectangleF = bmp.GetBounds(GraphicsUnit.Point)
                ' For an 800x400 bitmap, mf is 2; with 600x900 margins, nf is about 0.67, which is
                ' less than 2, so the height becomes 600 / 2 = 300 and the block fills the full
                ' width without distortion.
                Dim mf As Single = rf.Width / rf.Height
                Dim nf As Single = r.Width / r.Height
                If (nf < mf) Then
                    r.Height = r.Width / mf
                Else
                    r.Width = r.Height * mf
                End If
                g.DrawImage(bmp, r, rf, GraphicsUnit.Point)
                bmp.Dispose()

                Dim XACTLOGO As Image = TryCast(Image.FromFile(Utilities.Logos_Dir & "DORVANEX1.BMP"), Bitmap)
                Dim sizeXact As SizeF = XACTLOGO.Size
                Dim pointXact As New PointF(ev.PageBounds.Width - sizeXact.Width - 50, 5)
                ev.Graphics.DrawImage(XACTLOGO, pointXact)
                XACTLOGO.Dispose()

                'We will define StringAlignment to center 
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Center

                sf.LineAlignment = StringAlignment.Center
                'Print the string first part
                Dim titleFont As New Font(34, 1)
                ev.Graphics.DrawString(_Title, titleFont, Brushes.Black, New RectangleF(0, 0, 1000, 50), sf)
                titleFont.Dispose()
                sf.Dispose()


                Dim brush As Brush = Brushes.Gray
                Dim companyFont As New Font(_grid.Font, CType(20, FontStyle))
                Dim sf2 As New StringFormat()
                sf2.Alignment = StringAlignment.Near
                sf2.LineAlignment = StringAlignment.Near
                'Print the string first part
                ev.Graphics.DrawString("Contoso Planning Ltd.", companyFont, brush, New RectangleF(0, 0, 500, 47), sf2)
                companyFont.Dispose()
                sf2.Dispose()

            Next
            ' The counter advances only after drawing, and it is reset once no pages remain so the
            ' next print job starts again at the first block.
            PageNo += 1
            ' Tells the print controller whether to ask for another page after this one.
            ev.HasMorePages = PageNo < Total_Pages
            If Not ev.HasMorePages Then PageNo = 0
        End Sub

    End Class
End Namespace
