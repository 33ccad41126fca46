<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmThematic1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Dim labels() As System.Windows.Forms.Label = {Me.lbl1, Me.lbl2, Me.lbl3, Me.lbl4, Me.lbl5}
        Dim colors() As System.Drawing.Color = {System.Drawing.Color.Red, System.Drawing.Color.Orange, System.Drawing.Color.Yellow, System.Drawing.Color.Green, System.Drawing.Color.Blue}
        For i As Integer = 0 To 4
            Me.Controls.Add(New System.Windows.Forms.Label With {.BackColor = colors(i), .Location = New System.Drawing.Point(10, 10 + i * 28), .Size = New System.Drawing.Size(22, 20)})
            labels(i).Location = New System.Drawing.Point(40, 12 + i * 28)
            labels(i).Size = New System.Drawing.Size(230, 20)
            Me.Controls.Add(labels(i))
        Next
        Me.ClientSize = New System.Drawing.Size(280, 152)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(20, 120)
        Me.TopMost = True
        Me.Name = "frmThematic1"
        Me.Text = "Theme"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
End Class
