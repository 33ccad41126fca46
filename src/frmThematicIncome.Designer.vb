<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmThematicIncome
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(220, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(20, 120)
        Me.Name = "frmThematicIncome"
        Me.Text = "Household income"
        Me.ResumeLayout(False)
    End Sub
End Class
