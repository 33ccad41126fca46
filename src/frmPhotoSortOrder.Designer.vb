<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPhotoSortOrder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lstPhotos = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstPhotos.Location = New System.Drawing.Point(10, 10)
        Me.lstPhotos.Size = New System.Drawing.Size(60, 250)
        Me.PictureBox1.Location = New System.Drawing.Point(80, 10)
        Me.PictureBox1.Size = New System.Drawing.Size(360, 250)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.lblInfo.Location = New System.Drawing.Point(10, 272)
        Me.lblInfo.Size = New System.Drawing.Size(190, 20)
        Me.btnUp.Location = New System.Drawing.Point(205, 268)
        Me.btnUp.Size = New System.Drawing.Size(75, 25)
        Me.btnUp.Text = "Up"
        Me.btnDown.Location = New System.Drawing.Point(285, 268)
        Me.btnDown.Size = New System.Drawing.Size(75, 25)
        Me.btnDown.Text = "Down"
        Me.btnSave.Location = New System.Drawing.Point(365, 268)
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.Text = "Save"
        Me.ClientSize = New System.Drawing.Size(450, 302)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstPhotos, Me.PictureBox1, Me.lblInfo, Me.btnUp, Me.btnDown, Me.btnSave})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmPhotoSortOrder"
        Me.Text = "Photo order"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstPhotos As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
