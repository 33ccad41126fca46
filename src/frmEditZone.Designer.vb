<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEditZone
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvZones = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.dgvZones.Location = New System.Drawing.Point(10, 10)
        Me.dgvZones.Size = New System.Drawing.Size(340, 300)
        Me.dgvZones.AllowUserToAddRows = True
        Me.dgvZones.RowHeadersVisible = False
        Me.dgvZones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.btnSave.Location = New System.Drawing.Point(275, 318)
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.Text = "Save"
        Me.ClientSize = New System.Drawing.Size(360, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvZones, Me.btnSave})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmEditZone"
        Me.Text = "Zones"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvZones As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
