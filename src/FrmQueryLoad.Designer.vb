<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmQueryLoad
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvQueries = New System.Windows.Forms.DataGridView()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.dgvQueries.Location = New System.Drawing.Point(10, 10)
        Me.dgvQueries.Size = New System.Drawing.Size(400, 260)
        Me.dgvQueries.ReadOnly = True
        Me.dgvQueries.AllowUserToAddRows = False
        Me.dgvQueries.RowHeadersVisible = False
        Me.dgvQueries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvQueries.MultiSelect = False
        Me.dgvQueries.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.btnLoad.Location = New System.Drawing.Point(254, 278)
        Me.btnLoad.Size = New System.Drawing.Size(75, 25)
        Me.btnLoad.Text = "Load"
        Me.btnCancel.Location = New System.Drawing.Point(335, 278)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        Me.AcceptButton = Me.btnLoad
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 312)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvQueries, Me.btnLoad, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "FrmQueryLoad"
        Me.Text = "Load query"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvQueries As System.Windows.Forms.DataGridView
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
