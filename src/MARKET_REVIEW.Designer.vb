<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MARKET_REVIEW
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvBrands = New System.Windows.Forms.DataGridView()
        Me.dgvOutlets = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        For Each g As System.Windows.Forms.DataGridView In New System.Windows.Forms.DataGridView() {Me.dgvBrands, Me.dgvOutlets}
            g.ReadOnly = True
            g.AllowUserToAddRows = False
            g.RowHeadersVisible = False
            g.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Next
        Me.dgvBrands.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvBrands.Height = 180
        Me.dgvOutlets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(640, 560)
        Me.Controls.Add(Me.dgvOutlets)
        Me.Controls.Add(Me.dgvBrands)
        Me.Name = "MARKET_REVIEW"
        Me.Text = "Market review"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvBrands As System.Windows.Forms.DataGridView
    Friend WithEvents dgvOutlets As System.Windows.Forms.DataGridView
End Class
