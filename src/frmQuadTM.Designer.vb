<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadTM
    Inherits Syncfusion.Windows.Forms.MetroForm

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
        Me.components = New System.ComponentModel.Container()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_PROD = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_LABEL_TOP = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_TOP = New System.Windows.Forms.ToolStripComboBox()
        Me.cbo_Labels = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_LABEL_TM = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_TM = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_LABEL_BUBLE_VAR = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_BUBBLE = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_CKBX_LOGO = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_btn_Refresh = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(4, 55)
        Me.zg1.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(1510, 887)
        Me.zg1.TabIndex = 1
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusStripEx1.AutoSize = False
        Me.StatusStripEx1.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1515, 51)
        Me.StatusStripEx1.Dock = CType(6, Syncfusion.Windows.Forms.Tools.DockStyleEx)
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripPanelItem1, Me.TS_btn_Refresh})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.StatusStripEx1.Size = New System.Drawing.Size(1515, 51)
        Me.StatusStripEx1.TabIndex = 81
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cbo_PROD, Me.TS_LABEL_TOP, Me.cbo_TOP, Me.cbo_Labels, Me.TS_LABEL_TM, Me.cbo_TM, Me.TS_LABEL_BUBLE_VAR, Me.cbo_BUBBLE, Me.TS_CKBX_LOGO})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(1271, 39)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(74, 30)
        Me.ToolStripLabel1.Text = "Product"
        '
        'cbo_PROD
        '
        Me.cbo_PROD.AutoSize = False
        Me.cbo_PROD.Name = "cbo_PROD"
        Me.cbo_PROD.Size = New System.Drawing.Size(180, 33)
        '
        'TS_LABEL_TOP
        '
        Me.TS_LABEL_TOP.Name = "TS_LABEL_TOP"
        Me.TS_LABEL_TOP.Size = New System.Drawing.Size(66, 30)
        Me.TS_LABEL_TOP.Text = "T Oper"
        '
        'cbo_TOP
        '
        Me.cbo_TOP.Name = "cbo_TOP"
        Me.cbo_TOP.Size = New System.Drawing.Size(180, 33)
        '
        'cbo_Labels
        '
        Me.cbo_Labels.Name = "cbo_Labels"
        Me.cbo_Labels.Size = New System.Drawing.Size(180, 33)
        '
        'TS_LABEL_TM
        '
        Me.TS_LABEL_TM.Name = "TS_LABEL_TM"
        Me.TS_LABEL_TM.Size = New System.Drawing.Size(37, 30)
        Me.TS_LABEL_TM.Text = "TM"
        '
        'cbo_TM
        '
        Me.cbo_TM.Name = "cbo_TM"
        Me.cbo_TM.Size = New System.Drawing.Size(180, 33)
        '
        'TS_LABEL_BUBLE_VAR
        '
        Me.TS_LABEL_BUBLE_VAR.Name = "TS_LABEL_BUBLE_VAR"
        Me.TS_LABEL_BUBLE_VAR.Size = New System.Drawing.Size(97, 30)
        Me.TS_LABEL_BUBLE_VAR.Text = "Bubble Var"
        '
        'cbo_BUBBLE
        '
        Me.cbo_BUBBLE.Items.AddRange(New Object() {"Fac", "Merch", "Price", "Oper"})
        Me.cbo_BUBBLE.Name = "cbo_BUBBLE"
        Me.cbo_BUBBLE.Size = New System.Drawing.Size(180, 33)
        '
        'TS_CKBX_LOGO
        '
        Me.TS_CKBX_LOGO.Name = "TS_CKBX_LOGO"
        Me.TS_CKBX_LOGO.Size = New System.Drawing.Size(79, 30)
        Me.TS_CKBX_LOGO.Text = "Logo"
        '
        'TS_btn_Refresh
        '
        Me.TS_btn_Refresh.CausesValidation = False
        Me.TS_btn_Refresh.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TS_btn_Refresh.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.TS_btn_Refresh.Name = "TS_btn_Refresh"
        Me.TS_btn_Refresh.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TS_btn_Refresh.Size = New System.Drawing.Size(29, 29)
        Me.TS_btn_Refresh.Text = "ToolStripPanelItem1"
        Me.TS_btn_Refresh.Transparent = True
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.refresh
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'frmQuadTM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 6
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionBarHeight = 22
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(60, 42)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1514, 956)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.zg1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmQuadTM"
        Me.Tag = "sizable"
        Me.Text = "Matriz"
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cbo_PROD As ToolStripComboBox
    Friend WithEvents TS_LABEL_TOP As ToolStripLabel
    Friend WithEvents cbo_TOP As ToolStripComboBox
    Friend WithEvents cbo_Labels As ToolStripComboBox
    Friend WithEvents TS_LABEL_TM As ToolStripLabel
    Friend WithEvents cbo_TM As ToolStripComboBox
    Friend WithEvents TS_LABEL_BUBLE_VAR As ToolStripLabel
    Friend WithEvents cbo_BUBBLE As ToolStripComboBox
    Friend WithEvents TS_CKBX_LOGO As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_btn_Refresh As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Private WithEvents ToolTip1 As ToolTip
End Class
