<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTecladoNumerico1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.pnlKeys = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.txtCodigo.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.txtCodigo.Location = New System.Drawing.Point(10, 10)
        Me.txtCodigo.Size = New System.Drawing.Size(200 - 20, 29)
        Me.pnlKeys.Location = New System.Drawing.Point(10, 48)
        Me.pnlKeys.Size = New System.Drawing.Size(200 - 20, 290)
        Me.btnOK.Location = New System.Drawing.Point(200 - 190, 290 + 56)
        Me.btnOK.Size = New System.Drawing.Size(85, 36)
        Me.btnOK.Text = "OK"
        Me.btnCancel.Location = New System.Drawing.Point(200 - 95, 290 + 56)
        Me.btnCancel.Size = New System.Drawing.Size(85, 36)
        Me.btnCancel.Text = "Cancel"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(200, 290 + 102)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtCodigo, Me.pnlKeys, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmTecladoNumerico1"
        Me.Text = "Keyboard"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents pnlKeys As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
