<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_CST_DASHBOARD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlTiles = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        Me.pnlTiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(620, 100)
        Me.Controls.Add(Me.pnlTiles)
        Me.Name = "Frm_CST_DASHBOARD"
        Me.Text = "Area demographics"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pnlTiles As System.Windows.Forms.FlowLayoutPanel
End Class
