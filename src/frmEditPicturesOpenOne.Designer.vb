<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEditPicturesOpenOne
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ImageControl1 = New ZALLALIA.ImageControl()
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ImageControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Height = 32
        Me.btnZoomIn.Text = "Zoom +"
        Me.btnZoomOut.Text = "Zoom -"
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnZoomIn, Me.btnZoomOut})
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.ImageControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmEditPicturesOpenOne"
        Me.Text = "Photo"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ImageControl1 As ZALLALIA.ImageControl
    Friend WithEvents Panel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
End Class
