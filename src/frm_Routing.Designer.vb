<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Routing
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblDistance = New System.Windows.Forms.Label()
        Me.btnRoute = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "From", .Location = New System.Drawing.Point(10, 15), .Size = New System.Drawing.Size(40, 20)})
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "To", .Location = New System.Drawing.Point(10, 45), .Size = New System.Drawing.Size(40, 20)})
        Me.txtFrom.Location = New System.Drawing.Point(55, 12)
        Me.txtFrom.Size = New System.Drawing.Size(240, 20)
        Me.txtTo.Location = New System.Drawing.Point(55, 42)
        Me.txtTo.Size = New System.Drawing.Size(240, 20)
        Me.lblDistance.Location = New System.Drawing.Point(10, 75)
        Me.lblDistance.Size = New System.Drawing.Size(285, 20)
        Me.btnRoute.Location = New System.Drawing.Point(139, 100)
        Me.btnRoute.Size = New System.Drawing.Size(75, 25)
        Me.btnRoute.Text = "Route"
        Me.btnClear.Location = New System.Drawing.Point(220, 100)
        Me.btnClear.Size = New System.Drawing.Size(75, 25)
        Me.btnClear.Text = "Clear"
        Me.AcceptButton = Me.btnRoute
        Me.ClientSize = New System.Drawing.Size(306, 136)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFrom, Me.txtTo, Me.lblDistance, Me.btnRoute, Me.btnClear})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_Routing"
        Me.Text = "Routing"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents btnRoute As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
End Class
