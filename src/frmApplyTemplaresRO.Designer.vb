<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmApplyTemplaresRO
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvTemplates = New System.Windows.Forms.DataGridView()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.dgvTemplates.Location = New System.Drawing.Point(10, 10)
        Me.dgvTemplates.Size = New System.Drawing.Size(400, 260)
        Me.dgvTemplates.ReadOnly = True
        Me.dgvTemplates.AllowUserToAddRows = False
        Me.dgvTemplates.RowHeadersVisible = False
        Me.dgvTemplates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTemplates.MultiSelect = False
        Me.dgvTemplates.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.btnLoad.Location = New System.Drawing.Point(254, 278)
        Me.btnLoad.Size = New System.Drawing.Size(75, 25)
        Me.btnLoad.Text = "Apply"
        Me.btnCancel.Location = New System.Drawing.Point(335, 278)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        Me.AcceptButton = Me.btnLoad
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 312)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvTemplates, Me.btnLoad, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmApplyTemplaresRO"
        Me.Text = "Apply template"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvTemplates As System.Windows.Forms.DataGridView
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
