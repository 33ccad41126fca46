' Used by the tablet survey and login fields: an on-screen text keyboard that edits
' txtCodigo; OK returns the text in _Observaciones with DialogResult.OK.
Public Class frmTeclado

    ''' <summary>
    ''' Written only by btnOK_Click. Cancel leaves it untouched, so a caller should read it only
    ''' after the dialog returns DialogResult.OK.
    ''' </summary>
    Public Property _Observaciones As String = ""

    Private Sub frmTeclado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each k As String In "1 2 3 4 5 6 7 8 9 0 - Q W E R T Y U I O P / A S D F G H J K L Ñ . Z X C V B N M , @ _ Space Back Clear".Split(" "c)
            ' Multi-character tokens (Space, Back, Clear) get 96-pixel buttons and single
            ' characters get 44. Tag holds the token that Key_Click dispatches on, apart from the
            ' caption.
            Dim b As New Button With {.Text = k, .Size = New Size(If(k.Length > 1, 96, 44), 40), .Font = New Font("Arial", 12, FontStyle.Bold), .Tag = k}
            AddHandler b.Click, AddressOf Key_Click
            pnlKeys.Controls.Add(b)
        Next
        txtCodigo.SelectionStart = txtCodigo.Text.Length
    End Sub

    Private Sub Key_Click(sender As Object, e As EventArgs)
        Dim k As String = CStr(CType(sender, Button).Tag)
        Select Case k
            Case "Back"
                ' The length check keeps Substring(0, -1) from throwing when the box is already
                ' empty.
                If txtCodigo.Text.Length > 0 Then txtCodigo.Text = txtCodigo.Text.Substring(0, txtCodigo.Text.Length - 1)
            Case "Clear"
                txtCodigo.Text = ""
            Case "Space"
                txtCodigo.Text &= " "
            Case Else
                ' Every key edits the end of the text, whatever the caret position.
                txtCodigo.Text &= k
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _Observaciones = txtCodigo.Text
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
