<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFindAddress
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.txtAddress.Location = New System.Drawing.Point(10, 12)
        Me.txtAddress.Size = New System.Drawing.Size(320, 20)
        Me.btnFind.Location = New System.Drawing.Point(336, 10)
        Me.btnFind.Size = New System.Drawing.Size(70, 24)
        Me.btnFind.Text = "Find"
        Me.AcceptButton = Me.btnFind
        Me.ClientSize = New System.Drawing.Size(416, 44)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtAddress, Me.btnFind})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmFindAddress"
        Me.Text = "Find address or lat, lng"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
End Class
