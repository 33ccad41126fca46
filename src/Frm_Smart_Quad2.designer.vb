<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Smart_Quad2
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
        Dim ChartSeries1 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo1 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartLineInfo1 As Syncfusion.Windows.Forms.Chart.ChartLineInfo = New Syncfusion.Windows.Forms.Chart.ChartLineInfo()
        Dim ChartSeries2 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo2 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartToolBarSaveItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSaveItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarSaveItem()
        Dim ChartToolBarCopyItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarCopyItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarCopyItem()
        Dim ChartToolBarPrintItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPrintItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPrintItem()
        Dim ChartToolBarPrintPreviewItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPrintPreviewItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPrintPreviewItem()
        Dim ChartToolBarSplitter1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSplitter = New Syncfusion.Windows.Forms.Chart.ChartToolBarSplitter()
        Dim ChartToolBarPaletteItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPaletteItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPaletteItem()
        Dim ChartToolBarStyleItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarStyleItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarStyleItem()
        Dim ChartToolBarTypeItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarTypeItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarTypeItem()
        Dim ChartToolBarSeries3DItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSeries3DItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarSeries3DItem()
        Dim ChartToolBarShowLegendItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarShowLegendItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarShowLegendItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Smart_Quad2))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.ChartControl1 = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imageListAdv1 = New Syncfusion.Windows.Forms.Tools.ImageListAdv(Me.components)
        Me.TextBoxExt1 = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.LV_BRANDS = New System.Windows.Forms.ListView()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.CBO_TM = New System.Windows.Forms.ToolStripComboBox()
        Me.tsVars = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_XAXIS = New System.Windows.Forms.ToolStripComboBox()
        Me.cboVariables = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Products = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Action = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Variable = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Labels = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_Brand = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.TS_input_N_sites = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_btn_Copy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_Toolbox = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_Bubble = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        CType(Me.TextBoxExt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEx1.SuspendLayout()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AllowGradientPalette = True
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.AutoHighlight = True
        Me.ChartControl1.BackInterior = New Syncfusion.Drawing.BrushInfo(CType(4, Syncfusion.Drawing.GradientStyle), System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer)), System.Drawing.Color.White)
        Me.ChartControl1.BorderAppearance.BaseColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChartControl1.BorderAppearance.Interior.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ChartControl1.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl1.ChartArea.CursorReDraw = False
        Me.ChartControl1.ChartAreaShadow = True
        Me.ChartControl1.ChartInterior = New Syncfusion.Drawing.BrushInfo(CType(4, Syncfusion.Drawing.GradientStyle), System.Drawing.Color.White, System.Drawing.Color.White)
        Me.ChartControl1.CustomPalette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(34, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(82, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(153, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(36, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(38, Byte), Integer))}
        Me.ChartControl1.DataSourceName = "[none]"
        Me.ChartControl1.EnableXZooming = True
        Me.ChartControl1.EnableYZooming = True
        Me.ChartControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChartControl1.IsWindowLess = False
        Me.ChartControl1.KeyZoom = True
        Me.ChartControl1.Legend.Location = New System.Drawing.Point(1172, 100)
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Localize = Nothing
        Me.ChartControl1.Location = New System.Drawing.Point(0, 43)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PrimaryXAxis.LogLabelsDisplayMode = CType(0, Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode)
        Me.ChartControl1.PrimaryXAxis.Margin = True
        Me.ChartControl1.PrimaryXAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.LogLabelsDisplayMode = CType(0, Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode)
        Me.ChartControl1.PrimaryYAxis.Margin = True
        Me.ChartControl1.PrimaryYAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        ChartSeries1.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries1.Name = "Default0"
        ChartSeries1.Points.Add(1.0R, 55.0R)
        ChartSeries1.Points.Add(2.0R, 70.0R)
        ChartSeries1.Points.Add(3.0R, 80.0R)
        ChartSeries1.Points.Add(4.0R, 65.0R)
        ChartSeries1.Points.Add(5.0R, 75.0R)
        ChartSeries1.Resolution = 0.0R
        ChartSeries1.StackingGroup = "Default Group"
        ChartSeries1.Style.AltTagFormat = ""
        ChartSeries1.Style.Border.Color = System.Drawing.Color.Transparent
        ChartSeries1.Style.DrawTextShape = False
        ChartLineInfo1.Alignment = System.Drawing.Drawing2D.PenAlignment.Center
        ChartLineInfo1.Color = System.Drawing.SystemColors.ControlText
        ChartLineInfo1.DashPattern = Nothing
        ChartLineInfo1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ChartLineInfo1.Width = 1.0!
        ChartCustomShapeInfo1.Border = ChartLineInfo1
        ChartCustomShapeInfo1.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo1.Type = CType(1, Syncfusion.Windows.Forms.Chart.ChartCustomShape)
        ChartSeries1.Style.TextShape = ChartCustomShapeInfo1
        ChartSeries1.Text = "Default0"
        ChartSeries1.Type = CType(3, Syncfusion.Windows.Forms.Chart.ChartSeriesType)
        ChartSeries2.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries2.Name = "Default1"
        ChartSeries2.Points.Add(1.0R, 70.0R)
        ChartSeries2.Points.Add(2.0R, 35.0R)
        ChartSeries2.Points.Add(3.0R, 65.0R)
        ChartSeries2.Points.Add(4.0R, 25.0R)
        ChartSeries2.Points.Add(5.0R, 50.0R)
        ChartSeries2.Resolution = 0.0R
        ChartSeries2.StackingGroup = "Default Group"
        ChartSeries2.Style.AltTagFormat = ""
        ChartSeries2.Style.Border.Color = System.Drawing.Color.Transparent
        ChartSeries2.Style.DrawTextShape = False
        ChartCustomShapeInfo2.Border = ChartLineInfo1
        ChartCustomShapeInfo2.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo2.Type = CType(1, Syncfusion.Windows.Forms.Chart.ChartCustomShape)
        ChartSeries2.Style.TextShape = ChartCustomShapeInfo2
        ChartSeries2.Text = "Default1"
        ChartSeries2.Type = CType(3, Syncfusion.Windows.Forms.Chart.ChartSeriesType)
        Me.ChartControl1.Series.Add(ChartSeries1)
        Me.ChartControl1.Series.Add(ChartSeries2)
        Me.ChartControl1.Series3D = True
        Me.ChartControl1.ShowContextMenu = True
        Me.ChartControl1.Size = New System.Drawing.Size(1349, 719)
        Me.ChartControl1.Skins = CType(3, Syncfusion.Windows.Forms.Chart.Skins)
        Me.ChartControl1.Style3D = True
        Me.ChartControl1.TabIndex = 3
        Me.ChartControl1.Text = "ChartControl1"
        Me.ChartControl1.Title.Name = "Default"
        Me.ChartControl1.Titles.Add(Me.ChartControl1.Title)
        Me.ChartControl1.ToolBar.EnableDefaultItems = False
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSaveItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarCopyItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPrintItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPrintPreviewItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSplitter1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPaletteItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarStyleItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarTypeItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSeries3DItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarShowLegendItem1)
        Me.ChartControl1.VisualTheme = ""
        '
        'imageListAdv1
        '
        Me.imageListAdv1.Images.AddRange(New System.Drawing.Image() {CType(resources.GetObject("imageListAdv1.Images"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images1"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images2"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images3"), System.Drawing.Image)})
        '
        'TextBoxExt1
        '
        Me.TextBoxExt1.BeforeTouchSize = New System.Drawing.Size(158, 20)
        Me.TextBoxExt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxExt1.Location = New System.Drawing.Point(869, 24)
        Me.TextBoxExt1.Name = "TextBoxExt1"
        Me.TextBoxExt1.Size = New System.Drawing.Size(158, 20)
        Me.TextBoxExt1.TabIndex = 11
        Me.TextBoxExt1.ThemeName = "Default"
        Me.TextBoxExt1.Visible = False
        '
        'LV_BRANDS
        '
        Me.LV_BRANDS.CheckBoxes = True
        Me.LV_BRANDS.GridLines = True
        Me.LV_BRANDS.HideSelection = False
        Me.LV_BRANDS.Location = New System.Drawing.Point(1108, 52)
        Me.LV_BRANDS.Name = "LV_BRANDS"
        Me.LV_BRANDS.Size = New System.Drawing.Size(131, 199)
        Me.LV_BRANDS.TabIndex = 12
        Me.LV_BRANDS.UseCompatibleStateImageBehavior = False
        Me.LV_BRANDS.View = System.Windows.Forms.View.List
        Me.LV_BRANDS.Visible = False
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.CBO_TM, Me.ToolStripLabel6, Me.TS_cbo_XAXIS, Me.tsVars, Me.cboVariables, Me.ToolStripLabel7, Me.cbo_Products, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.cbo_Action, Me.ToolStripLabel4, Me.cbo_Variable, Me.ToolStripLabel5, Me.cbo_Labels, Me.TS_btn_Brand, Me.TS_btn_Refresh, Me.TS_input_N_sites, Me.TS_btn_Copy})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(1349, 40)
        Me.ToolStripEx1.TabIndex = 13
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(27, 22)
        Me.ToolStripLabel2.Text = "TM:"
        '
        'CBO_TM
        '
        Me.CBO_TM.Name = "CBO_TM"
        Me.CBO_TM.Size = New System.Drawing.Size(121, 25)
        '
        'tsVars
        '
        Me.tsVars.Name = "tsVars"
        Me.tsVars.Size = New System.Drawing.Size(17, 22)
        Me.tsVars.Text = "Y:"
        '
        'TS_cbo_XAXIS
        '
        Me.TS_cbo_XAXIS.MaxLength = 32767
        Me.TS_cbo_XAXIS.Name = "TS_cbo_XAXIS"
        Me.TS_cbo_XAXIS.Size = New System.Drawing.Size(121, 25)
        '
        'cboVariables
        '
        Me.cboVariables.Name = "cboVariables"
        Me.cboVariables.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripLabel7.Text = "Product(s):"
        '
        'cbo_Products
        '
        Me.cbo_Products.Name = "cbo_Products"
        Me.cbo_Products.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel3.Text = "On Click:"
        '
        'cbo_Action
        '
        Me.cbo_Action.Items.AddRange(New Object() {"RO DATA", "PHOTO", "Center On Map", "Outlet Review"})
        Me.cbo_Action.Name = "cbo_Action"
        Me.cbo_Action.Size = New System.Drawing.Size(120, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel4.Text = "Bubble:"
        '
        'cbo_Variable
        '
        Me.cbo_Variable.Name = "cbo_Variable"
        Me.cbo_Variable.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripLabel5.Text = "Labels:"
        '
        'cbo_Labels
        '
        Me.cbo_Labels.Items.AddRange(New Object() {"None", "DORVANEX ID", "DORVANEX ID & Name", "Name", "Client ID"})
        Me.cbo_Labels.Name = "cbo_Labels"
        Me.cbo_Labels.Size = New System.Drawing.Size(121, 25)
        '
        'TS_btn_Brand
        '
        Me.TS_btn_Brand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_Brand.Image = CType(resources.GetObject("TS_btn_Brand.Image"), System.Drawing.Image)
        Me.TS_btn_Brand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Brand.Name = "TS_btn_Brand"
        Me.TS_btn_Brand.Size = New System.Drawing.Size(55, 22)
        Me.TS_btn_Brand.Text = "Brand(s)"
        '
        'TS_btn_Refresh
        '
        Me.TS_btn_Refresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Refresh.Image = My.Resources.Resources.refresh
        Me.TS_btn_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Refresh.Name = "TS_btn_Refresh"
        Me.TS_btn_Refresh.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_Refresh.Text = "ToolStripButton2"
        '
        'TS_input_N_sites
        '
        Me.TS_input_N_sites.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_input_N_sites.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_input_N_sites.Name = "TS_input_N_sites"
        Me.TS_input_N_sites.Size = New System.Drawing.Size(40, 25)
        Me.TS_input_N_sites.Text = "10"
        Me.TS_input_N_sites.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TS_input_N_sites.ToolTipText = "# Outlets from Tactic"
        '
        'TS_btn_Copy
        '
        Me.TS_btn_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Copy.Image = My.Resources.Resources.copy
        Me.TS_btn_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Copy.Name = "TS_btn_Copy"
        Me.TS_btn_Copy.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_Copy.Text = "ToolStripButton1"
        Me.TS_btn_Copy.ToolTipText = "Copy Graph"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(12, 15)
        Me.ToolStripStatusLabel5.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel1.ImageTransparentColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripStatusLabel1.Text = "COCO"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(46, 16)
        Me.ToolStripStatusLabel2.Text = "CODO"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(46, 16)
        Me.ToolStripStatusLabel3.Text = "DODO"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Purple
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(52, 16)
        Me.ToolStripStatusLabel4.Text = "OTHER"
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.BackColor = System.Drawing.Color.White
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1349, 33)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.StatusStripEx1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.StatusStripPanelItem1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 754)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Size = New System.Drawing.Size(1349, 33)
        Me.StatusStripEx1.TabIndex = 14
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Toolbox, Me.ToolStripLabel1, Me.TS_cbo_Bubble})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(247, 27)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'TS_Toolbox
        '
        Me.TS_Toolbox.Name = "TS_Toolbox"
        Me.TS_Toolbox.Size = New System.Drawing.Size(68, 20)
        Me.TS_Toolbox.Text = "Toolbox"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripLabel1.Text = "Bubble: "
        '
        'TS_cbo_Bubble
        '
        Me.TS_cbo_Bubble.Name = "TS_cbo_Bubble"
        Me.TS_cbo_Bubble.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel6.Text = "X:"
        '
        'Frm_Smart_Quad2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1349, 787)
        Me.Controls.Add(Me.LV_BRANDS)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.ChartControl1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.TextBoxExt1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Frm_Smart_Quad2"
        Me.Text = "Performance Review"
        CType(Me.TextBoxExt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ChartControl1 As Syncfusion.Windows.Forms.Chart.ChartControl
    Private WithEvents imageListAdv1 As Syncfusion.Windows.Forms.Tools.ImageListAdv
    Friend WithEvents TextBoxExt1 As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents LV_BRANDS As System.Windows.Forms.ListView
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents CBO_TM As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsVars As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Products As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Action As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Labels As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_btn_Brand As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Refresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TS_input_N_sites As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_btn_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboVariables As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_Toolbox As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents cbo_Variable As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_cbo_XAXIS As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_Bubble As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel

End Class
