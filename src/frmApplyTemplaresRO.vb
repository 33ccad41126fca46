' Opened from the survey and one-page forms' template buttons: lists the TEMPLATES of
' the area set in Area_RO; Apply returns the chosen template's id in TemplateID with OK.
Public Class frmApplyTemplaresRO
    Public Property Area_RO As String = ""
    Public Property TemplateID As Integer = 0

    Private Sub frmApplyTemplaresRO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            dgvTemplates.DataSource = QueryParams("Select template_id As ID, Template_Name As Name From TEMPLATES Where Area_RO = @p0 Order by Template_Name", Area_RO)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Choose()
        If dgvTemplates.CurrentRow Is Nothing Then Exit Sub
        TemplateID = CInt(dgvTemplates.CurrentRow.Cells("ID").Value)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Choose()
    End Sub

    Private Sub dgvTemplates_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTemplates.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
