' Opened from the main form's About button: shows the program's name, version,
' company and copyright from the assembly information.
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            lblInfo.Text = .ProductName & vbCrLf & "Version " & .Version.ToString & vbCrLf & .CompanyName & vbCrLf & .Copyright & vbCrLf & vbCrLf & .Description
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
