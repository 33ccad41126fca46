' frmViewTactic's print button calls PrintDGV.Print_DataGridView(DataGridView1).
' Prints the grid's visible columns (header, then rows, page after page) through the print dialog.
Imports System.Drawing.Printing

Public Module PrintDGV
    ''' <summary>
    ''' Shared state lets PrintPage continue across the page events raised by one Print call; _row
    ''' holds the next grid row to print.
    ''' </summary>
    Private _dgv As DataGridView
    Private _row As Integer

    Public Sub Print_DataGridView(ByVal dgv As DataGridView)
        _dgv = dgv
        Using doc As New PrintDocument, dlg As New PrintDialog
            dlg.Document = doc
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Reset on each print so a second print starts again from the first row.
            _row = 0
            AddHandler doc.PrintPage, AddressOf PrintPage
            doc.Print()
        End Using
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Recomputed on every page: visible non-image columns, in on-screen order.
        Dim cols = _dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso Not TypeOf c Is DataGridViewImageColumn).OrderBy(Function(c) c.DisplayIndex).ToList()
        If cols.Count = 0 Then Exit Sub
        Dim f As Font = _dgv.Font
        Dim h As Single = f.GetHeight(e.Graphics) + 4
        ' Columns share the width equally; 650 units over 5 columns gives 130 each.
        Dim w As Single = e.MarginBounds.Width / cols.Count
        Dim y As Single = e.MarginBounds.Top
        For i = 0 To cols.Count - 1
            ' The header row is repeated at the top of every page.
            e.Graphics.DrawString(cols(i).HeaderText, New Font(f, FontStyle.Bold), Brushes.Black, New RectangleF(e.MarginBounds.Left + i * w, y, w, h))
        Next
        y += h
        While _row < _dgv.Rows.Count
            If _dgv.Rows(_row).IsNewRow Then _row += 1 : Continue While
            ' _row is not advanced here, so the row that did not fit starts the next page.
            If y + h > e.MarginBounds.Bottom Then e.HasMorePages = True : Exit Sub
            For i = 0 To cols.Count - 1
                e.Graphics.DrawString(CStr(_dgv.Rows(_row).Cells(cols(i).Index).FormattedValue), f, Brushes.Black, New RectangleF(e.MarginBounds.Left + i * w, y, w, h))
            Next
            y += h
            _row += 1
        End While
        e.HasMorePages = False
    End Sub
End Module
