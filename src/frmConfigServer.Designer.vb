<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConfigServer
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.txtUID = New System.Windows.Forms.TextBox()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Dim captions() As String = {"Server", "User", "Password", "Port"}
        Dim boxes() As System.Windows.Forms.TextBox = {Me.txtSource, Me.txtUID, Me.txtPwd, Me.txtPort}
        For i As Integer = 0 To 3
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = captions(i), .Location = New System.Drawing.Point(12, 15 + i * 30), .Size = New System.Drawing.Size(70, 20)})
            boxes(i).Location = New System.Drawing.Point(85, 12 + i * 30)
            boxes(i).Size = New System.Drawing.Size(200, 20)
            Me.Controls.Add(boxes(i))
        Next
        Me.txtPwd.UseSystemPasswordChar = True
        Me.btnSave.Location = New System.Drawing.Point(129, 135)
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.Text = "Save"
        Me.btnCancel.Location = New System.Drawing.Point(210, 135)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(300, 172)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmConfigServer"
        Me.Text = "Database server"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
