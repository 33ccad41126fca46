Partial Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OUTLET_REVIEW))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.Marca = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripRadioButton4 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.RadioButton1 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.RadioButton2 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.btn_center_map = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSCB10 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB9 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB7 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB8 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB6 = New System.Windows.Forms.ToolStripButton()
        Me.TSB5 = New System.Windows.Forms.ToolStripButton()
        Me.TSB4 = New System.Windows.Forms.ToolStripButton()
        Me.TS_REFRESH = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FunctionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbo_Brand = New System.Windows.Forms.ComboBox()
        Me.Cbo_OUTL_ID = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cbo_Product = New System.Windows.Forms.ComboBox()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.SS_STATUS_BAR_BOTTOM = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.UNITS_SS_LBL = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.TYPE_OP_LBL = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.ToolStripEx1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS_STATUS_BAR_BOTTOM.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(629, 24)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser1.TabIndex = 17
        Me.WebBrowser1.Visible = False
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPanelItem1, Me.ToolStripSeparator1, Me.ToolStripPanelItem2, Me.ToolStripButton3, Me.btn_center_map, Me.ToolStripSeparator2, Me.ToolStripSeparator3, Me.TSCB10, Me.TSCB9, Me.TSCB7, Me.TSCB8, Me.TSCB6, Me.TSB5, Me.TSB4, Me.TS_REFRESH})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.ShowCaption = False
        Me.ToolStripEx1.Size = New System.Drawing.Size(1077, 33)
        Me.ToolStripEx1.TabIndex = 27
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Etched
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Marca, Me.ToolStripRadioButton4})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.RowCount = 1
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(108, 33)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'Marca
        '
        Me.Marca.Checked = True
        Me.Marca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Marca.Name = "Marca"
        Me.Marca.Size = New System.Drawing.Size(58, 19)
        Me.Marca.Text = "Marca"
        '
        'ToolStripRadioButton4
        '
        Me.ToolStripRadioButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripRadioButton4.Name = "ToolStripRadioButton4"
        Me.ToolStripRadioButton4.Size = New System.Drawing.Size(42, 19)
        Me.ToolStripRadioButton4.Text = "TM"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripPanelItem2
        '
        Me.ToolStripPanelItem2.CausesValidation = False
        Me.ToolStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioButton1, Me.RadioButton2})
        Me.ToolStripPanelItem2.Name = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.RowCount = 1
        Me.ToolStripPanelItem2.Size = New System.Drawing.Size(163, 33)
        Me.ToolStripPanelItem2.Text = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Transparent = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(69, 19)
        Me.RadioButton1.Text = "T.A. LIST"
        '
        'RadioButton2
        '
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 19)
        Me.RadioButton2.Text = "Comparison"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.Clipboard1
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 30)
        Me.ToolStripButton3.Text = "Copy to clipboard"
        '
        'btn_center_map
        '
        Me.btn_center_map.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_center_map.Image = My.Resources.Resources.map
        Me.btn_center_map.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_center_map.Name = "btn_center_map"
        Me.btn_center_map.Size = New System.Drawing.Size(24, 30)
        Me.btn_center_map.Text = "Center Map"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'TSCB10
        '
        Me.TSCB10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSCB10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB10.Image = CType(resources.GetObject("TSCB10.Image"), System.Drawing.Image)
        Me.TSCB10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB10.Name = "TSCB10"
        Me.TSCB10.Size = New System.Drawing.Size(23, 30)
        Me.TSCB10.Text = "L"
        '
        'TSCB9
        '
        Me.TSCB9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSCB9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB9.Image = CType(resources.GetObject("TSCB9.Image"), System.Drawing.Image)
        Me.TSCB9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB9.Name = "TSCB9"
        Me.TSCB9.Size = New System.Drawing.Size(36, 30)
        Me.TSCB9.Text = "C-ST"
        '
        'TSCB7
        '
        Me.TSCB7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSCB7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB7.Image = CType(resources.GetObject("TSCB7.Image"), System.Drawing.Image)
        Me.TSCB7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB7.Name = "TSCB7"
        Me.TSCB7.Size = New System.Drawing.Size(23, 30)
        Me.TSCB7.Text = "E"
        '
        'TSCB8
        '
        Me.TSCB8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSCB8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB8.Image = CType(resources.GetObject("TSCB8.Image"), System.Drawing.Image)
        Me.TSCB8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB8.Name = "TSCB8"
        Me.TSCB8.Size = New System.Drawing.Size(23, 30)
        Me.TSCB8.Text = "D"
        '
        'TSCB6
        '
        Me.TSCB6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSCB6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB6.Image = CType(resources.GetObject("TSCB6.Image"), System.Drawing.Image)
        Me.TSCB6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB6.Name = "TSCB6"
        Me.TSCB6.Size = New System.Drawing.Size(23, 30)
        Me.TSCB6.Text = "C"
        '
        'TSB5
        '
        Me.TSB5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB5.Image = CType(resources.GetObject("TSB5.Image"), System.Drawing.Image)
        Me.TSB5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB5.Name = "TSB5"
        Me.TSB5.Size = New System.Drawing.Size(23, 30)
        Me.TSB5.Text = "B"
        '
        'TSB4
        '
        Me.TSB4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB4.Image = CType(resources.GetObject("TSB4.Image"), System.Drawing.Image)
        Me.TSB4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB4.Name = "TSB4"
        Me.TSB4.Size = New System.Drawing.Size(23, 30)
        Me.TSB4.Text = "A"
        '
        'TS_REFRESH
        '
        Me.TS_REFRESH.AutoSize = False
        Me.TS_REFRESH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_REFRESH.Image = CType(resources.GetObject("TS_REFRESH.Image"), System.Drawing.Image)
        Me.TS_REFRESH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_REFRESH.Name = "TS_REFRESH"
        Me.TS_REFRESH.Size = New System.Drawing.Size(30, 30)
        Me.TS_REFRESH.Text = "ToolStripButton1"
        Me.TS_REFRESH.ToolTipText = "Refresh"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FunctionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1077, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FunctionsToolStripMenuItem
        '
        Me.FunctionsToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.FunctionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.MapToolStripMenuItem, Me.DataToolStripMenuItem, Me.PicsToolStripMenuItem, Me.PowerPointToolStripMenuItem})
        Me.FunctionsToolStripMenuItem.Name = "FunctionsToolStripMenuItem"
        Me.FunctionsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.FunctionsToolStripMenuItem.Text = "Functions"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'MapToolStripMenuItem
        '
        Me.MapToolStripMenuItem.Name = "MapToolStripMenuItem"
        Me.MapToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MapToolStripMenuItem.Text = "Map"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DataToolStripMenuItem.Text = "Data"
        '
        'PicsToolStripMenuItem
        '
        Me.PicsToolStripMenuItem.Name = "PicsToolStripMenuItem"
        Me.PicsToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PicsToolStripMenuItem.Text = "Pics"
        '
        'PowerPointToolStripMenuItem
        '
        Me.PowerPointToolStripMenuItem.Name = "PowerPointToolStripMenuItem"
        Me.PowerPointToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PowerPointToolStripMenuItem.Text = "PowerPoint"
        '
        'cbo_Brand
        '
        Me.cbo_Brand.FormattingEnabled = True
        Me.cbo_Brand.Location = New System.Drawing.Point(84, 3)
        Me.cbo_Brand.Name = "cbo_Brand"
        Me.cbo_Brand.Size = New System.Drawing.Size(130, 21)
        Me.cbo_Brand.TabIndex = 31
        '
        'Cbo_OUTL_ID
        '
        Me.Cbo_OUTL_ID.FormattingEnabled = True
        Me.Cbo_OUTL_ID.Location = New System.Drawing.Point(278, 3)
        Me.Cbo_OUTL_ID.Name = "Cbo_OUTL_ID"
        Me.Cbo_OUTL_ID.Size = New System.Drawing.Size(123, 21)
        Me.Cbo_OUTL_ID.TabIndex = 32
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 57)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.WebBrowser1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SS_STATUS_BAR_BOTTOM)
        Me.SplitContainer1.Size = New System.Drawing.Size(1077, 521)
        Me.SplitContainer1.SplitterDistance = 398
        Me.SplitContainer1.TabIndex = 33
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbo_Product)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Cbo_OUTL_ID)
        Me.SplitContainer2.Panel1.Controls.Add(Me.zg1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbo_Brand)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer2.Size = New System.Drawing.Size(1077, 398)
        Me.SplitContainer2.SplitterDistance = 594
        Me.SplitContainer2.TabIndex = 20
        '
        'cbo_Product
        '
        Me.cbo_Product.FormattingEnabled = True
        Me.cbo_Product.Location = New System.Drawing.Point(10, 3)
        Me.cbo_Product.Name = "cbo_Product"
        Me.cbo_Product.Size = New System.Drawing.Size(49, 21)
        Me.cbo_Product.TabIndex = 34
        '
        'zg1
        '
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(0, 0)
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
        Me.zg1.Size = New System.Drawing.Size(590, 394)
        Me.zg1.TabIndex = 18
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(475, 394)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(1077, 97)
        Me.DataGridView1.TabIndex = 27
        '
        'SS_STATUS_BAR_BOTTOM
        '
        Me.SS_STATUS_BAR_BOTTOM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SS_STATUS_BAR_BOTTOM.BeforeTouchSize = New System.Drawing.Size(1077, 22)
        Me.SS_STATUS_BAR_BOTTOM.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.SS_STATUS_BAR_BOTTOM.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SS_STATUS_BAR_BOTTOM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UNITS_SS_LBL, Me.TYPE_OP_LBL})
        Me.SS_STATUS_BAR_BOTTOM.Location = New System.Drawing.Point(0, 97)
        Me.SS_STATUS_BAR_BOTTOM.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SS_STATUS_BAR_BOTTOM.Name = "SS_STATUS_BAR_BOTTOM"
        Me.SS_STATUS_BAR_BOTTOM.Size = New System.Drawing.Size(1077, 22)
        Me.SS_STATUS_BAR_BOTTOM.TabIndex = 28
        Me.SS_STATUS_BAR_BOTTOM.Text = "StatusStripEx1"
        '
        'UNITS_SS_LBL
        '
        Me.UNITS_SS_LBL.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.UNITS_SS_LBL.Name = "UNITS_SS_LBL"
        Me.UNITS_SS_LBL.Size = New System.Drawing.Size(67, 17)
        Me.UNITS_SS_LBL.Text = "Units: US$"
        '
        'TYPE_OP_LBL
        '
        Me.TYPE_OP_LBL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TYPE_OP_LBL.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TYPE_OP_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TYPE_OP_LBL.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.TYPE_OP_LBL.Name = "TYPE_OP_LBL"
        Me.TYPE_OP_LBL.Size = New System.Drawing.Size(143, 17)
        Me.TYPE_OP_LBL.Text = "Type Operation: DODO"
        '
        'OUTLET_REVIEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1077, 578)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "OUTLET_REVIEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OUTLET_REVIEW"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS_STATUS_BAR_BOTTOM.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx

End Class
