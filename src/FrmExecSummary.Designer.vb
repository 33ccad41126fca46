Partial Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExecSummary))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.Marcas = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TYP_OP = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.colorPickerButton1 = New Syncfusion.Windows.Forms.ColorPickerButton()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_Vertical_labels = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_COLOR_Degrade = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripEx2 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_product = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_VARIABLE = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_RB_BRANDS = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TS_RB_TYP_OP = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Min_N_OUTL = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_btn_PPT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_FONT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_BAR_COLORS = New System.Windows.Forms.ToolStripButton()
        Me.TS_CKBX_BACHGRND = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_btn_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx1.SuspendLayout()
        Me.ToolStripEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.BackColor = System.Drawing.Color.Black
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(0, 63)
        Me.zg1.Margin = New System.Windows.Forms.Padding(4)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(968, 458)
        Me.zg1.TabIndex = 15
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.AutoSize = False
        Me.ToolStripPanelItem1.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Etched
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Marcas, Me.TYP_OP})
        Me.ToolStripPanelItem1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = False
        Me.ToolStripPanelItem1.UseStandardLayout = True
        '
        'Marcas
        '
        Me.Marcas.Name = "Marcas"
        Me.Marcas.Size = New System.Drawing.Size(61, 19)
        Me.Marcas.Text = "Brands"
        '
        'TYP_OP
        '
        Me.TYP_OP.Checked = True
        Me.TYP_OP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TYP_OP.Name = "TYP_OP"
        Me.TYP_OP.Size = New System.Drawing.Size(68, 19)
        Me.TYP_OP.Text = "Type OP"
        '
        'colorPickerButton1
        '
        Me.colorPickerButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.colorPickerButton1.BackColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.BeforeTouchSize = New System.Drawing.Size(53, 22)
        Me.colorPickerButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.colorPickerButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colorPickerButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colorPickerButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.colorPickerButton1.Location = New System.Drawing.Point(870, 25)
        Me.colorPickerButton1.MetroColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.Name = "colorPickerButton1"
        Me.colorPickerButton1.SelectedAsBackcolor = True
        Me.colorPickerButton1.SelectedColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.Size = New System.Drawing.Size(53, 22)
        Me.colorPickerButton1.TabIndex = 28
        Me.colorPickerButton1.UseVisualStyleBackColor = False
        Me.colorPickerButton1.Visible = False
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Vertical_labels, Me.TS_COLOR_Degrade})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 521)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(968, 25)
        Me.ToolStripEx1.TabIndex = 29
        '
        'TS_Vertical_labels
        '
        Me.TS_Vertical_labels.Name = "TS_Vertical_labels"
        Me.TS_Vertical_labels.Size = New System.Drawing.Size(86, 22)
        Me.TS_Vertical_labels.Text = "Vertical LBS"
        '
        'TS_COLOR_Degrade
        '
        Me.TS_COLOR_Degrade.Name = "TS_COLOR_Degrade"
        Me.TS_COLOR_Degrade.Size = New System.Drawing.Size(103, 22)
        Me.TS_COLOR_Degrade.Text = "Gradient Color"
        Me.TS_COLOR_Degrade.ToolTipText = "Gradient Color"
        '
        'ToolStripEx2
        '
        Me.ToolStripEx2.BackColor = System.Drawing.Color.White
        Me.ToolStripEx2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx2.Image = Nothing
        Me.ToolStripEx2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripEx2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel5, Me.cbo_product, Me.ToolStripLabel4, Me.TS_CBO_VARIABLE, Me.ToolStripPanelItem3, Me.ToolStripLabel6, Me.Min_N_OUTL, Me.TS_btn_PPT, Me.TS_BTN_FONT, Me.TS_BTN_BAR_COLORS, Me.TS_CKBX_BACHGRND, Me.TS_btn_Refresh})
        Me.ToolStripEx2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx2.Name = "ToolStripEx2"
        Me.ToolStripEx2.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
        Me.ToolStripEx2.Size = New System.Drawing.Size(968, 63)
        Me.ToolStripEx2.TabIndex = 30
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(49, 45)
        Me.ToolStripLabel5.Text = "Product"
        '
        'cbo_product
        '
        Me.cbo_product.AutoSize = False
        Me.cbo_product.Name = "cbo_product"
        Me.cbo_product.Size = New System.Drawing.Size(70, 23)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(48, 45)
        Me.ToolStripLabel4.Text = "Variable"
        '
        'TS_CBO_VARIABLE
        '
        Me.TS_CBO_VARIABLE.AutoSize = False
        Me.TS_CBO_VARIABLE.Name = "TS_CBO_VARIABLE"
        Me.TS_CBO_VARIABLE.Size = New System.Drawing.Size(191, 23)
        '
        'ToolStripPanelItem3
        '
        Me.ToolStripPanelItem3.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Etched
        Me.ToolStripPanelItem3.CausesValidation = False
        Me.ToolStripPanelItem3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_RB_BRANDS, Me.TS_RB_TYP_OP})
        Me.ToolStripPanelItem3.Name = "ToolStripPanelItem3"
        Me.ToolStripPanelItem3.Size = New System.Drawing.Size(151, 48)
        Me.ToolStripPanelItem3.Text = "ToolStripPanelItem3"
        Me.ToolStripPanelItem3.Transparent = True
        Me.ToolStripPanelItem3.UseStandardLayout = True
        '
        'TS_RB_BRANDS
        '
        Me.TS_RB_BRANDS.Checked = True
        Me.TS_RB_BRANDS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_RB_BRANDS.Name = "TS_RB_BRANDS"
        Me.TS_RB_BRANDS.Size = New System.Drawing.Size(70, 39)
        Me.TS_RB_BRANDS.Text = "BRANDS"
        '
        'TS_RB_TYP_OP
        '
        Me.TS_RB_TYP_OP.Name = "TS_RB_TYP_OP"
        Me.TS_RB_TYP_OP.Size = New System.Drawing.Size(73, 39)
        Me.TS_RB_TYP_OP.Text = "Type Ops"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(64, 45)
        Me.ToolStripLabel6.Text = "Min # Outl"
        '
        'Min_N_OUTL
        '
        Me.Min_N_OUTL.AutoSize = False
        Me.Min_N_OUTL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Min_N_OUTL.Name = "Min_N_OUTL"
        Me.Min_N_OUTL.Size = New System.Drawing.Size(50, 48)
        Me.Min_N_OUTL.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TS_btn_PPT
        '
        Me.TS_btn_PPT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_PPT.Image = Global.ZALLALIA.My.Resources.Resources.ppt
        Me.TS_btn_PPT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_PPT.Name = "TS_btn_PPT"
        Me.TS_btn_PPT.Size = New System.Drawing.Size(36, 45)
        Me.TS_btn_PPT.Text = "ToolStripButton1"
        '
        'TS_BTN_FONT
        '
        Me.TS_BTN_FONT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_FONT.Image = CType(resources.GetObject("TS_BTN_FONT.Image"), System.Drawing.Image)
        Me.TS_BTN_FONT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_FONT.Name = "TS_BTN_FONT"
        Me.TS_BTN_FONT.Size = New System.Drawing.Size(36, 45)
        Me.TS_BTN_FONT.Text = "ToolStripButton2"
        '
        'TS_BTN_BAR_COLORS
        '
        Me.TS_BTN_BAR_COLORS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_BTN_BAR_COLORS.Image = CType(resources.GetObject("TS_BTN_BAR_COLORS.Image"), System.Drawing.Image)
        Me.TS_BTN_BAR_COLORS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_BAR_COLORS.Name = "TS_BTN_BAR_COLORS"
        Me.TS_BTN_BAR_COLORS.Size = New System.Drawing.Size(65, 45)
        Me.TS_BTN_BAR_COLORS.Text = "Bar Colors"
        '
        'TS_CKBX_BACHGRND
        '
        Me.TS_CKBX_BACHGRND.Name = "TS_CKBX_BACHGRND"
        Me.TS_CKBX_BACHGRND.Size = New System.Drawing.Size(83, 45)
        Me.TS_CKBX_BACHGRND.Text = "Back Color"
        '
        'TS_btn_Refresh
        '
        Me.TS_btn_Refresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Refresh.AutoSize = False
        Me.TS_btn_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Refresh.Image = CType(resources.GetObject("TS_btn_Refresh.Image"), System.Drawing.Image)
        Me.TS_btn_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Refresh.Name = "TS_btn_Refresh"
        Me.TS_btn_Refresh.Size = New System.Drawing.Size(35, 35)
        Me.TS_btn_Refresh.Text = "ToolStripButton4"
        '
        'FrmExecSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = Global.ZALLALIA.My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(968, 546)
        Me.Controls.Add(Me.colorPickerButton1)
        Me.Controls.Add(Me.zg1)
        Me.Controls.Add(Me.ToolStripEx2)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "FrmExecSummary"
        Me.Text = "Executive Summary - Brand Analysis"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ToolStripEx2.ResumeLayout(False)
        Me.ToolStripEx2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Private WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents Marcas As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TYP_OP As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Private WithEvents colorPickerButton1 As Syncfusion.Windows.Forms.ColorPickerButton
    Private WithEvents FontDialog1 As FontDialog
    Private WithEvents ToolStripLabel2 As ToolStripLabel
    Private WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_Vertical_labels As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_COLOR_Degrade As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Private WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripEx2 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents cbo_product As ToolStripComboBox
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripPanelItem3 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_RB_BRANDS As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_RB_TYP_OP As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
End Class
