<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKMLlayers1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstFiles.Location = New System.Drawing.Point(10, 10)
        Me.lstFiles.Size = New System.Drawing.Size(300, 150)
        Me.btnLoad.Location = New System.Drawing.Point(154, 168)
        Me.btnLoad.Size = New System.Drawing.Size(75, 25)
        Me.btnLoad.Text = "Load KML"
        Me.btnClear.Location = New System.Drawing.Point(235, 168)
        Me.btnClear.Size = New System.Drawing.Size(75, 25)
        Me.btnClear.Text = "Clear"
        Me.ClientSize = New System.Drawing.Size(320, 204)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstFiles, Me.btnLoad, Me.btnClear})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmKMLlayers1"
        Me.Text = "KML layers"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
End Class
