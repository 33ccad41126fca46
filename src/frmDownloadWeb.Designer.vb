<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDownloadWeb
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        Me.lblStatus.Location = New System.Drawing.Point(12, 12)
        Me.lblStatus.Size = New System.Drawing.Size(400, 36)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 52)
        Me.ProgressBar1.Size = New System.Drawing.Size(400, 22)
        Me.ClientSize = New System.Drawing.Size(424, 88)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatus, Me.ProgressBar1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmDownloadWeb"
        Me.Text = "Download"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
