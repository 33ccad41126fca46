<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Leaflet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Leaflet))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_From = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_to = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_reroute = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Route = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 25)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(847, 536)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(719, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 33)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_cbo_From, Me.ToolStripLabel2, Me.TS_cbo_to, Me.TS_btn_reroute, Me.TS_btn_Route, Me.TS_btn_Clear, Me.ToolStripButton1})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(847, 25)
        Me.ToolStripEx1.TabIndex = 2
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripLabel1.Text = "From"
        '
        'TS_cbo_From
        '
        Me.TS_cbo_From.Name = "TS_cbo_From"
        Me.TS_cbo_From.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel2.Text = "To"
        '
        'TS_cbo_to
        '
        Me.TS_cbo_to.Name = "TS_cbo_to"
        Me.TS_cbo_to.Size = New System.Drawing.Size(121, 25)
        '
        'TS_btn_reroute
        '
        Me.TS_btn_reroute.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_reroute.Image = CType(resources.GetObject("TS_btn_reroute.Image"), System.Drawing.Image)
        Me.TS_btn_reroute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_reroute.Name = "TS_btn_reroute"
        Me.TS_btn_reroute.Size = New System.Drawing.Size(76, 22)
        Me.TS_btn_reroute.Text = "Re-Route"
        '
        'TS_btn_Route
        '
        Me.TS_btn_Route.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Route.Image = CType(resources.GetObject("TS_btn_Route.Image"), System.Drawing.Image)
        Me.TS_btn_Route.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Route.Name = "TS_btn_Route"
        Me.TS_btn_Route.Size = New System.Drawing.Size(58, 22)
        Me.TS_btn_Route.Text = "Route"
        '
        'TS_btn_Clear
        '
        Me.TS_btn_Clear.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Clear.Image = CType(resources.GetObject("TS_btn_Clear.Image"), System.Drawing.Image)
        Me.TS_btn_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Clear.Name = "TS_btn_Clear"
        Me.TS_btn_Clear.Size = New System.Drawing.Size(54, 22)
        Me.TS_btn_Clear.Text = "Clear"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripButton1.Text = "Route Varius"
        '
        'frm_Leaflet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 561)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Leaflet"
        Me.Text = "frm_Esri"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents TS_cbo_From As ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents TS_cbo_to As ToolStripComboBox
    Friend WithEvents TS_btn_Route As ToolStripButton
    Friend WithEvents TS_btn_Clear As ToolStripButton
    Friend WithEvents TS_btn_reroute As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
End Class
