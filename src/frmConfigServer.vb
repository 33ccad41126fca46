' Opened from FrmStart's config button: edits the database server settings
' (My.Settings DefaultBDsource, DefaultBDUID, DefaultBDpwd, DefaultBDport) and saves them.
Public Class frmConfigServer

    Private Sub frmConfigServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtSource.Text = My.Settings.DefaultBDsource
        txtUID.Text = My.Settings.DefaultBDUID
        txtPwd.Text = My.Settings.DefaultBDpwd
        txtPort.Text = My.Settings.DefaultBDport
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim port As Integer
        ' Text such as "abc", or a value of 0 or less, is rejected, and none of the settings are
        ' saved.
        If Not Integer.TryParse(txtPort.Text.Trim, port) OrElse port <= 0 Then
            MsgBox("The port must be a number.")
            Exit Sub
        End If
        My.Settings.DefaultBDsource = txtSource.Text.Trim
        My.Settings.DefaultBDUID = txtUID.Text.Trim
        ' The password is stored untrimmed, unlike the other fields, so leading and trailing
        ' spaces are kept.
        My.Settings.DefaultBDpwd = txtPwd.Text
        My.Settings.DefaultBDport = port.ToString
        ' Save writes the settings to disk. Without it, the changes last only for the current run.
        My.Settings.Save()
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Cancel closes the form without touching My.Settings.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
