' Opened from Print ROs > 1_Pg_Diagram: a one-page site-diagram sheet for the
' Latin-American surveys (header fields and a squared drawing area), previewed and printed.
Imports System.Drawing.Printing

''' <summary>
''' Draws a fixed one-page sheet with no data from the database: a title, five labelled blank lines
''' and a squared drawing area filling the rest of the margins.
''' </summary>
Public Class frm_DiagramprintLATIN

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim m As Rectangle = e.MarginBounds
        Dim g As Graphics = e.Graphics
        Using fTitle As New Font("Arial", 14, FontStyle.Bold), f As New Font("Arial", 10)
            g.DrawString("DORVANEX - Site diagram", fTitle, Brushes.Black, m.Left, m.Top)
            Dim y As Integer = m.Top + 35
            ' Each label steps 24 units down, so after five labels y is m.Top + 155; with 100-unit
            ' margins on an 850 by 1100 page, the grid runs from 265 down to 1000.
            For Each field As String In New String() {"Outlet / ID:", "Brand:", "Address:", "Surveyor:", "Date:"}
                g.DrawString(field, f, Brushes.Black, m.Left, y)
                g.DrawLine(Pens.Black, m.Left + 90, y + 15, m.Right, y + 15)
                y += 24
            Next
            Dim area As New Rectangle(m.Left, y + 10, m.Width, m.Bottom - y - 10)
            ' Grid lines every 20 units; the last ones can fall short of the right or bottom edge,
            ' and the outline drawn afterwards closes it.
            For x As Integer = area.Left To area.Right Step 20
                g.DrawLine(Pens.LightGray, x, area.Top, x, area.Bottom)
            Next
            For yy As Integer = area.Top To area.Bottom Step 20
                g.DrawLine(Pens.LightGray, area.Left, yy, area.Right, yy)
            Next
            g.DrawRectangle(Pens.Black, area)
            g.DrawString("N ↑", f, Brushes.Black, area.Right - 30, area.Top + 5)
        End Using
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The dialog is bound to PrintDocument1, so the printer chosen there is the one used by
        ' Print.
        Using dlg As New PrintDialog With {.Document = PrintDocument1}
            If dlg.ShowDialog(Me) = DialogResult.OK Then PrintDocument1.Print()
        End Using
    End Sub
End Class
