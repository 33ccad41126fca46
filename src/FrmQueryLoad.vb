' Opened from the query generators: lists the saved queries - the model's QUERIES
' (sourceQueryID 1) and the client's DORVANEX_GENERIC_TBLS.QUERIES_<client> (sourceQueryID 2) -
' and returns the chosen one in LoadQueryID / sourceQueryID (0 when nothing is chosen).
Public Class FrmQueryLoad
    Public LoadQueryID As Integer = 0
    Public sourceQueryID As Integer = 0

    Private Sub FrmQueryLoad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tb As New DataTable
        tb.Columns.Add("Source", GetType(Integer))
        tb.Columns.Add("ID", GetType(Integer))
        tb.Columns.Add("Name", GetType(String))
        Try
            For Each r As DataRow In QueryParams("Select ID, Name From QUERIES Order by Name").Rows
                tb.Rows.Add(1, r("ID"), r("Name"))
            Next
            Dim client As String = CStr(Class1.NZ(QueryParams("Select CLIENT_NAME From PRODS Where REF_PROD=1").Rows(0)(0), ""))
            client = New String(client.Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c).ToArray())
            If client <> "" Then
                For Each r As DataRow In QueryParams("Select ID, Name From DORVANEX_GENERIC_TBLS.QUERIES_" & client & " Order by Name").Rows
                    tb.Rows.Add(2, r("ID"), r("Name"))
                Next
            End If
        Catch ex As Exception
            ' A missing table leaves only the queries read so far.
        End Try
        dgvQueries.DataSource = tb
    End Sub

    Private Sub Choose()
        If dgvQueries.CurrentRow Is Nothing Then Exit Sub
        sourceQueryID = CInt(dgvQueries.CurrentRow.Cells("Source").Value)
        LoadQueryID = CInt(dgvQueries.CurrentRow.Cells("ID").Value)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Choose()
    End Sub

    Private Sub dgvQueries_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvQueries.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
