' Opened from the main form's demographics of a drawn polygon: iniID(table) shows
' each column of the table's first row (Pop, HHLD, Inc, AUTOS) as a tile.
Public Class Frm_CST_DASHBOARD

    Public Sub iniID(ByVal dt As DataTable)
        pnlTiles.Controls.Clear()
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        For Each c As DataColumn In dt.Columns
            Dim v As Object = dt.Rows(0)(c)
            Dim txt As String = If(IsNumeric(v), CDbl(v).ToString("N0"), CStr(Class1.NZ(v, "")))
            pnlTiles.Controls.Add(New Label With {.Text = c.ColumnName & vbCrLf & txt, .Size = New Size(140, 70), .Margin = New Padding(6),
                .TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.SteelBlue, .ForeColor = Color.White, .Font = New Font("Arial", 12, FontStyle.Bold)})
        Next
    End Sub
End Class
