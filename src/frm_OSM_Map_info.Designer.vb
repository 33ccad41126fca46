<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_OSM_Map_info
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblPoint = New System.Windows.Forms.Label()
        Me.lvNear = New System.Windows.Forms.ListView()
        Me.lnkOSM = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        Me.lblPoint.Location = New System.Drawing.Point(10, 10)
        Me.lblPoint.Size = New System.Drawing.Size(380, 20)
        Me.lvNear.View = System.Windows.Forms.View.Details
        Me.lvNear.FullRowSelect = True
        Me.lvNear.Columns.Add("Outlet", 60)
        Me.lvNear.Columns.Add("Name", 230)
        Me.lvNear.Columns.Add("Miles", 70)
        Me.lvNear.Location = New System.Drawing.Point(10, 35)
        Me.lvNear.Size = New System.Drawing.Size(380, 200)
        Me.lnkOSM.Location = New System.Drawing.Point(10, 242)
        Me.lnkOSM.Size = New System.Drawing.Size(250, 20)
        Me.lnkOSM.Text = "Open on OpenStreetMap"
        Me.ClientSize = New System.Drawing.Size(400, 270)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPoint, Me.lvNear, Me.lnkOSM})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_OSM_Map_info"
        Me.Text = "Location info"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblPoint As System.Windows.Forms.Label
    Friend WithEvents lvNear As System.Windows.Forms.ListView
    Friend WithEvents lnkOSM As System.Windows.Forms.LinkLabel
End Class
