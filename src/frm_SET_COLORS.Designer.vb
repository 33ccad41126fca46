<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_SET_COLORS
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvColors = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.dgvColors.Location = New System.Drawing.Point(10, 10)
        Me.dgvColors.Size = New System.Drawing.Size(340, 300)
        Me.dgvColors.AllowUserToAddRows = False
        Me.dgvColors.RowHeadersVisible = False
        Me.dgvColors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.btnSave.Location = New System.Drawing.Point(275, 318)
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.Text = "Save"
        Me.ClientSize = New System.Drawing.Size(360, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvColors, Me.btnSave})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frm_SET_COLORS"
        Me.Text = "Brand colours"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvColors As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
