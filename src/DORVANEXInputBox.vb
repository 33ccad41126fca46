' Builds a modal input dialog in code: a dark blue form with a multiline TextBox, prefilled from
' the optional default, and an Ok button. The dialog returns whatever text the box holds when it
' closes. The Ok button's handler closes the form from its parent. The text is read after
' ShowDialog returns and before the form is disposed.
Imports System.Windows.Forms

Module DORVANEXInputBox

    Public Function DORVANEXCollectDataInput1(ByVal title As String,
              Optional ByVal default_string As String = "") As String

        ' Prepare the form.
        Dim frm As New Form
        With frm
            .Text = title
            ' With a new Form's default MinimizeBox and MaximizeBox both True, this leaves
            ' HelpButton False. The default ShowInTaskbar of True likewise leaves ShowIcon False.
            .HelpButton = Not (.MinimizeBox = .MaximizeBox)
            .ShowIcon = Not .ShowInTaskbar
            .TopMost = True
            .Height = 300
            .Width = 500
            ' The form cannot be resized below its starting 500 by 300 size.
            .MinimumSize = New System.Drawing.Size(frm.Width, frm.Height)
            .BackColor = Drawing.Color.FromArgb(0, 0, 128)

        End With

        ' Prepare the TextBox.
        Dim padding As Integer = 15
        Dim client_size As System.Drawing.Size = frm.ClientSize

        ' Display a TextBox for the results.


        Dim txt As New TextBox
        With txt
            .TextAlign = HorizontalAlignment.Left
            .Height = 200
            ' Leaves 15 pixels of padding on each side of the client area.
            .Width = client_size.Width - 2 * padding
            .Multiline = True
            .Location = New System.Drawing.Point(padding, 30)
            ' Anchored only top-left, so the box keeps its size when the form grows.
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top

        End With
        frm.Controls.Add(txt)


        If default_string <> "" Then txt.Text = default_string


        ' Display an OK button.
        Dim cmd_ok As New Button
        With cmd_ok
            .Text = "Ok"

            .Height = 30
            .Width = 30

            .Top = 0
            ' The button spans x 450 to 480 at the top, above the TextBox, which starts at y 30.
            .Left = 450
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left

            .BackColor = Drawing.Color.FromArgb(192, 192, 0)
        End With
        AddHandler cmd_ok.Click, AddressOf CollectDataInput_OK_Click
        frm.Controls.Add(cmd_ok)
        ' TextBox AcceptsReturn stays False, so Enter in the box clicks Ok instead of adding a
        ' line.
        frm.AcceptButton = cmd_ok

        ' Show the dialog and return the result.
        frm.ShowDialog()

        ' DialogResult is never checked, so closing by the title bar still returns the typed text.
        DORVANEXCollectDataInput1 = txt.Text
        frm.Dispose()

    End Function

    Private Sub CollectDataInput_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This works only while the button sits directly on the form.
        With TryCast(TryCast(sender, Control).Parent, Form)
            .DialogResult = DialogResult.OK
            .Close()
        End With
    End Sub
End Module
