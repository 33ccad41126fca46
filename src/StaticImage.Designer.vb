<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StaticImage
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Height = 32
        Me.btnSave.Text = "Save as PNG"
        Me.btnSave.Size = New System.Drawing.Size(90, 25)
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 25)
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnCopy})
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "StaticImage"
        Me.Text = "Static map image"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
End Class
