' Written from its callers (the main form's verify): asks for the licence user name and key and
' stores them where verify/Verify2 read them (HKCU\<ApplicationNameRegistro with "_">, Username/Key).
' It makes and checks no key: the check is the License component's.
Public Class frmLicense

    Private ReadOnly Property RegistryKeyPath As String
        Get
            Return "HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_")
        End Get
    End Property

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtUser.Text = CStr(My.Computer.Registry.GetValue(RegistryKeyPath, "Username", ""))
        txtKey.Text = CStr(My.Computer.Registry.GetValue(RegistryKeyPath, "Key", ""))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtUser.Text.Trim = "" Or txtKey.Text.Trim = "" Then
            MsgBox("Please enter the user name and the licence key.")
            Exit Sub
        End If
        My.Computer.Registry.SetValue(RegistryKeyPath, "Username", txtUser.Text.Trim)
        My.Computer.Registry.SetValue(RegistryKeyPath, "Key", txtKey.Text.Trim)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
