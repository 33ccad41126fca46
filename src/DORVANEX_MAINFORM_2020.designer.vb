Partial Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DORVANEX_MAINFORM_2020))
        Me.DORVANEXRibbon = New Syncfusion.Windows.Forms.Tools.RibbonControlAdv()
        Me.STATUS_STRIP = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.TS_LBL_ZOOM = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.StatusStripSplitButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripSplitButton()
        Me.TS_LBL_LANGUAGE = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.StatusStripSplitButton2 = New Syncfusion.Windows.Forms.Tools.StatusStripSplitButton()
        Me.Active_Prod = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_ACTIVEPROD = New System.Windows.Forms.ToolStripComboBox()
        Me.But_Save_Poly = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SS_BTN_LAYER_CONTROL = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripDropDownButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripDropDownButton()
        Me.PreviousToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalMarketToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_ProgressBar1 = New Syncfusion.Windows.Forms.Tools.StatusStripProgressBar()
        Me.TS_LATLON_TXT = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.TS_LBL_STATUS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS_PI_USER = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_TXT_ACTIVE_CASE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.DockingManager1 = New Syncfusion.Windows.Forms.Tools.DockingManager(Me.components)
        Me.DORVANEXMap = New GMap.NET.WindowsForms.GMapControl()
        Me.TS_ZoomContol = New System.Windows.Forms.ToolStrip()
        Me.tsZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom21 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom20 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom19 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom18 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom17 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom16 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom15 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom14 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom13 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom12 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom11 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom10 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom9 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom8 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom7 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom6 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom5 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom4 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom3 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom2 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom1 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveRibbonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeafletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateHeatmapPointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateExcelTMsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenStreetViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetViewDORVANEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrafficThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffLineMappingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenamePhotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawPoliesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatchIncomeBogotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txbDORVANEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPSDrivingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmcallMemoryTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintROsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PGLAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PgDiagramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerColombiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PSinGNVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PgPeruToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PgParaguayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PgSinGNVPRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SynchDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalonlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResearchDevelopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapinfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CovexHullToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TooltipTestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageControlToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BigMapMakerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShapeFilesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolGraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckMissingItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavePolygonFromKMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckMarketErrorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateBoundaryFromAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParaguayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadJSONBogotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateKMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCustomKMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertIntoAreasDFromPolygonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchLatLatFromAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewComboboxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeoCodingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPOIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompararHistoricosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KMLToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JapanTraficoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromPRICEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromPriceCompletoPRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromPOITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckFotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarNombreConPrefijoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportPricesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PricingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchAddressFromLatLonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MigrarFromOUTLbkpToOUTlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetGoogleAddressByLatLonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateKmlFromAREASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCDataEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HPXLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerPointHPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveBCGPOLYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyTemplateToEDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrechosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadXMLSurveyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SicomXOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAreasFromFlujosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateSurveyAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditROToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TradeAreaPPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestBufferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrafficCountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Con_Menu_Demographics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangesToRectangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeToSquareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveBlockDemandAreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDemographicAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS_LOGO_Action = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PLOTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelocateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsochroneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemandRptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timerLoad = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DORVANEXRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.STATUS_STRIP.SuspendLayout()
        CType(Me.DockingManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS_ZoomContol.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Con_Menu_Demographics.SuspendLayout()
        Me.CMS_LOGO_Action.SuspendLayout()
        Me.SuspendLayout()
        '
        'DORVANEXRibbon
        '
        Me.DORVANEXRibbon.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.DORVANEXRibbon.ActivateOnFirstClick = True
        Me.DORVANEXRibbon.AutoLayoutToolStrip = True
        Me.DORVANEXRibbon.BackStageNavigationButtonStyle = Syncfusion.Windows.Forms.Tools.BackStageNavigationButtonStyles.Office2013
        Me.DORVANEXRibbon.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DORVANEXRibbon.CaptionStyle = Syncfusion.Windows.Forms.Tools.CaptionStyle.Top
        Me.DORVANEXRibbon.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.DORVANEXRibbon.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DORVANEXRibbon.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.DORVANEXRibbon.LauncherStyle = Syncfusion.Windows.Forms.Tools.LauncherStyle.Office2010
        Me.DORVANEXRibbon.Location = New System.Drawing.Point(6, 1)
        Me.DORVANEXRibbon.MenuButtonAutoSize = True
        Me.DORVANEXRibbon.MenuButtonFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DORVANEXRibbon.MenuButtonText = ""
        Me.DORVANEXRibbon.MenuColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.DORVANEXRibbon.Name = "DORVANEXRibbon"
        Me.DORVANEXRibbon.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
        '
        '
        '
        Me.DORVANEXRibbon.OfficeMenu.Name = "OfficeMenu"
        Me.DORVANEXRibbon.OfficeMenu.ShowItemToolTips = True
        Me.DORVANEXRibbon.OfficeMenu.Size = New System.Drawing.Size(12, 65)
        Me.DORVANEXRibbon.QuickPanelImageLayout = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.DORVANEXRibbon.RibbonHeaderImage = Syncfusion.Windows.Forms.Tools.RibbonHeaderImage.None
        Me.DORVANEXRibbon.RibbonTouchModeEnabled = True
        Me.DORVANEXRibbon.SelectedTab = Nothing
        Me.DORVANEXRibbon.ShowPanelOnMouseHover = True
        Me.DORVANEXRibbon.ShowQuickItemsDropDownButton = False
        Me.DORVANEXRibbon.ShowRibbonDisplayOptionButton = True
        Me.DORVANEXRibbon.Size = New System.Drawing.Size(1045, 87)
        Me.DORVANEXRibbon.SystemText.QuickAccessDialogDropDownName = "Start menu"
        Me.DORVANEXRibbon.SystemText.RenameDisplayLabelText = "&Display Name:"
        Me.DORVANEXRibbon.TabIndex = 0
        Me.DORVANEXRibbon.Text = "RibbonControlAdv1"
        Me.DORVANEXRibbon.ThemeName = "Office2007"
        Me.DORVANEXRibbon.ThemeStyle.MoreCommandsStyle.PropertyGridViewBorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.DORVANEXRibbon.TitleColor = System.Drawing.Color.Black
        Me.DORVANEXRibbon.TitleFont = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DORVANEXRibbon.UseDefaultHighlightColor = False
        '
        'STATUS_STRIP
        '
        Me.STATUS_STRIP.BackColor = System.Drawing.SystemColors.Control
        Me.STATUS_STRIP.BeforeTouchSize = New System.Drawing.Size(1045, 33)
        Me.STATUS_STRIP.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.STATUS_STRIP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_ZOOM, Me.StatusStripSplitButton1, Me.TS_LBL_LANGUAGE, Me.StatusStripSplitButton2, Me.Active_Prod, Me.But_Save_Poly, Me.SS_BTN_LAYER_CONTROL, Me.StatusStripDropDownButton1, Me.TS_ProgressBar1, Me.TS_LATLON_TXT, Me.TS_LBL_STATUS, Me.TS_PI_USER, Me.TS_TXT_ACTIVE_CASE})
        Me.STATUS_STRIP.Location = New System.Drawing.Point(6, 481)
        Me.STATUS_STRIP.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.STATUS_STRIP.Name = "STATUS_STRIP"
        Me.STATUS_STRIP.Size = New System.Drawing.Size(1045, 33)
        Me.STATUS_STRIP.TabIndex = 1
        Me.STATUS_STRIP.Text = "Language"
        '
        'TS_LBL_ZOOM
        '
        Me.TS_LBL_ZOOM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.TS_LBL_ZOOM.Name = "TS_LBL_ZOOM"
        Me.TS_LBL_ZOOM.Size = New System.Drawing.Size(39, 15)
        Me.TS_LBL_ZOOM.Text = "Zoom"
        Me.TS_LBL_ZOOM.ToolTipText = "Current zoon level"
        '
        'StatusStripSplitButton1
        '
        Me.StatusStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.StatusStripSplitButton1.Image = CType(resources.GetObject("StatusStripSplitButton1.Image"), System.Drawing.Image)
        Me.StatusStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StatusStripSplitButton1.Name = "StatusStripSplitButton1"
        Me.StatusStripSplitButton1.Size = New System.Drawing.Size(16, 4)
        Me.StatusStripSplitButton1.Text = "StatusStripSplitButton1"
        '
        'TS_LBL_LANGUAGE
        '
        Me.TS_LBL_LANGUAGE.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.TS_LBL_LANGUAGE.Name = "TS_LBL_LANGUAGE"
        Me.TS_LBL_LANGUAGE.Size = New System.Drawing.Size(59, 15)
        Me.TS_LBL_LANGUAGE.Text = "Language"
        Me.TS_LBL_LANGUAGE.ToolTipText = "Current language"
        '
        'StatusStripSplitButton2
        '
        Me.StatusStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.StatusStripSplitButton2.Image = CType(resources.GetObject("StatusStripSplitButton2.Image"), System.Drawing.Image)
        Me.StatusStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StatusStripSplitButton2.Name = "StatusStripSplitButton2"
        Me.StatusStripSplitButton2.Size = New System.Drawing.Size(16, 4)
        Me.StatusStripSplitButton2.Text = "StatusStripSplitButton2"
        '
        'Active_Prod
        '
        Me.Active_Prod.CausesValidation = False
        Me.Active_Prod.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Active_Prod.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cbo_ACTIVEPROD})
        Me.Active_Prod.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.Active_Prod.Name = "Active_Prod"
        Me.Active_Prod.Size = New System.Drawing.Size(157, 27)
        Me.Active_Prod.StatusString = "Choose product to display"
        Me.Active_Prod.Text = "StatusStripPanelItem1"
        Me.Active_Prod.ToolTipText = "Choose what producrt to display"
        Me.Active_Prod.Transparent = True
        Me.Active_Prod.UseStandardLayout = True
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(74, 20)
        Me.ToolStripLabel1.Text = "Active Prod: "
        '
        'cbo_ACTIVEPROD
        '
        Me.cbo_ACTIVEPROD.Name = "cbo_ACTIVEPROD"
        Me.cbo_ACTIVEPROD.Size = New System.Drawing.Size(75, 23)
        Me.cbo_ACTIVEPROD.ToolTipText = "Choose what product to display"
        '
        'But_Save_Poly
        '
        Me.But_Save_Poly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.But_Save_Poly.Name = "But_Save_Poly"
        Me.But_Save_Poly.Size = New System.Drawing.Size(82, 19)
        Me.But_Save_Poly.Text = "Save Polygon"
        Me.But_Save_Poly.Visible = False
        '
        'SS_BTN_LAYER_CONTROL
        '
        Me.SS_BTN_LAYER_CONTROL.Image = CType(resources.GetObject("SS_BTN_LAYER_CONTROL.Image"), System.Drawing.Image)
        Me.SS_BTN_LAYER_CONTROL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SS_BTN_LAYER_CONTROL.Name = "SS_BTN_LAYER_CONTROL"
        Me.SS_BTN_LAYER_CONTROL.Size = New System.Drawing.Size(60, 20)
        Me.SS_BTN_LAYER_CONTROL.Text = "Layers"
        Me.SS_BTN_LAYER_CONTROL.ToolTipText = "Layers control"
        '
        'StatusStripDropDownButton1
        '
        Me.StatusStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousToolStripMenuItem1, Me.TotalMarketToolStripMenuItem1})
        Me.StatusStripDropDownButton1.Image = CType(resources.GetObject("StatusStripDropDownButton1.Image"), System.Drawing.Image)
        Me.StatusStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StatusStripDropDownButton1.Name = "StatusStripDropDownButton1"
        Me.StatusStripDropDownButton1.Size = New System.Drawing.Size(45, 19)
        Me.StatusStripDropDownButton1.Text = "View"
        Me.StatusStripDropDownButton1.ToolTipText = "Zoom to View entire market"
        '
        'PreviousToolStripMenuItem1
        '
        Me.PreviousToolStripMenuItem1.Name = "PreviousToolStripMenuItem1"
        Me.PreviousToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.PreviousToolStripMenuItem1.Text = "Previous"
        '
        'TotalMarketToolStripMenuItem1
        '
        Me.TotalMarketToolStripMenuItem1.Name = "TotalMarketToolStripMenuItem1"
        Me.TotalMarketToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.TotalMarketToolStripMenuItem1.Text = "Entire Market"
        '
        'TS_ProgressBar1
        '
        Me.TS_ProgressBar1.Name = "TS_ProgressBar1"
        Me.TS_ProgressBar1.Size = New System.Drawing.Size(100, 15)
        Me.TS_ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.TS_ProgressBar1.Visible = False
        '
        'TS_LATLON_TXT
        '
        Me.TS_LATLON_TXT.Image = CType(resources.GetObject("TS_LATLON_TXT.Image"), System.Drawing.Image)
        Me.TS_LATLON_TXT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_LATLON_TXT.Name = "TS_LATLON_TXT"
        Me.TS_LATLON_TXT.Size = New System.Drawing.Size(52, 20)
        Me.TS_LATLON_TXT.Text = "(X,Y)"
        Me.TS_LATLON_TXT.ToolTipText = "Click to get map center coordinates"
        '
        'TS_LBL_STATUS
        '
        Me.TS_LBL_STATUS.Name = "TS_LBL_STATUS"
        Me.TS_LBL_STATUS.Size = New System.Drawing.Size(39, 15)
        Me.TS_LBL_STATUS.Text = "Status"
        '
        'TS_PI_USER
        '
        Me.TS_PI_USER.CausesValidation = False
        Me.TS_PI_USER.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TS_PI_USER.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.TS_PI_USER.Name = "TS_PI_USER"
        Me.TS_PI_USER.Size = New System.Drawing.Size(104, 31)
        Me.TS_PI_USER.Text = "User"
        Me.TS_PI_USER.Transparent = True
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripTextBox1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 26)
        '
        'TS_TXT_ACTIVE_CASE
        '
        Me.TS_TXT_ACTIVE_CASE.Name = "TS_TXT_ACTIVE_CASE"
        Me.TS_TXT_ACTIVE_CASE.Size = New System.Drawing.Size(96, 15)
        Me.TS_TXT_ACTIVE_CASE.Text = "Active Case Desc"
        '
        'DockingManager1
        '
        Me.DockingManager1.AnimateAutoHiddenWindow = True
        Me.DockingManager1.AutoHideTabForeColor = System.Drawing.Color.Empty
        Me.DockingManager1.CloseTabOnMiddleClick = False
        Me.DockingManager1.DockLayoutStream = CType(resources.GetObject("DockingManager1.DockLayoutStream"), System.IO.MemoryStream)
        Me.DockingManager1.HostControl = Me
        Me.DockingManager1.MetroButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DockingManager1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.DockingManager1.MetroSplitterBackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DockingManager1.ReduceFlickeringInRtl = False
        Me.DockingManager1.CaptionButtons.Add(New Syncfusion.Windows.Forms.Tools.CaptionButton(Syncfusion.Windows.Forms.Tools.CaptionButtonType.Close, "CloseButton"))
        Me.DockingManager1.CaptionButtons.Add(New Syncfusion.Windows.Forms.Tools.CaptionButton(Syncfusion.Windows.Forms.Tools.CaptionButtonType.Pin, "PinButton"))
        Me.DockingManager1.CaptionButtons.Add(New Syncfusion.Windows.Forms.Tools.CaptionButton(Syncfusion.Windows.Forms.Tools.CaptionButtonType.Maximize, "MaximizeButton"))
        Me.DockingManager1.CaptionButtons.Add(New Syncfusion.Windows.Forms.Tools.CaptionButton(Syncfusion.Windows.Forms.Tools.CaptionButtonType.Restore, "RestoreButton"))
        Me.DockingManager1.CaptionButtons.Add(New Syncfusion.Windows.Forms.Tools.CaptionButton(Syncfusion.Windows.Forms.Tools.CaptionButtonType.Menu, "MenuButton"))
        '
        'DORVANEXMap
        '
        Me.DORVANEXMap.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DORVANEXMap.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.DORVANEXMap.Bearing = 0!
        Me.DORVANEXMap.CanDragMap = True
        Me.DORVANEXMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DORVANEXMap.EmptyTileColor = System.Drawing.Color.Navy
        Me.DORVANEXMap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DORVANEXMap.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DORVANEXMap.GrayScaleMode = False
        Me.DORVANEXMap.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShowHelperLines
        Me.DORVANEXMap.LevelsKeepInMemory = 5
        Me.DORVANEXMap.Location = New System.Drawing.Point(6, 88)
        Me.DORVANEXMap.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.DORVANEXMap.MarkersEnabled = True
        Me.DORVANEXMap.MaxZoom = 18
        Me.DORVANEXMap.MinZoom = 2
        Me.DORVANEXMap.MouseWheelZoomEnabled = True
        Me.DORVANEXMap.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        Me.DORVANEXMap.Name = "DORVANEXMap"
        Me.DORVANEXMap.NegativeMode = False
        Me.DORVANEXMap.PolygonsEnabled = True
        Me.DORVANEXMap.RetryLoadTile = 0
        Me.DORVANEXMap.RoutesEnabled = True
        Me.DORVANEXMap.ScaleMode = GMap.NET.WindowsForms.ScaleModes.[Integer]
        Me.DORVANEXMap.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.DORVANEXMap.ShowTileGridLines = False
        Me.DORVANEXMap.Size = New System.Drawing.Size(1045, 393)
        Me.DORVANEXMap.TabIndex = 103
        Me.DORVANEXMap.Zoom = 5.0R
        '
        'TS_ZoomContol
        '
        Me.TS_ZoomContol.Dock = System.Windows.Forms.DockStyle.Left
        Me.TS_ZoomContol.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_ZoomContol.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TS_ZoomContol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsZoomMas, Me.tsZoom21, Me.tsZoom20, Me.tsZoom19, Me.tsZoom18, Me.tsZoom17, Me.tsZoom16, Me.tsZoom15, Me.tsZoom14, Me.tsZoom13, Me.tsZoom12, Me.tsZoom11, Me.tsZoom10, Me.tsZoom9, Me.tsZoom8, Me.tsZoom7, Me.tsZoom6, Me.tsZoom5, Me.tsZoom4, Me.tsZoom3, Me.tsZoom2, Me.tsZoom1, Me.tsZoomMenos, Me.ToolStripButton2})
        Me.TS_ZoomContol.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_ZoomContol.Location = New System.Drawing.Point(6, 88)
        Me.TS_ZoomContol.Name = "TS_ZoomContol"
        Me.TS_ZoomContol.Size = New System.Drawing.Size(30, 393)
        Me.TS_ZoomContol.TabIndex = 104
        Me.TS_ZoomContol.Text = "ToolStrip2"
        '
        'tsZoomMas
        '
        Me.tsZoomMas.AutoSize = False
        Me.tsZoomMas.BackColor = System.Drawing.SystemColors.Control
        Me.tsZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsZoomMas.ForeColor = System.Drawing.Color.White
        Me.tsZoomMas.Image = CType(resources.GetObject("tsZoomMas.Image"), System.Drawing.Image)
        Me.tsZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoomMas.Name = "tsZoomMas"
        Me.tsZoomMas.Size = New System.Drawing.Size(29, 19)
        Me.tsZoomMas.Tag = "+"
        Me.tsZoomMas.Text = "+"
        Me.tsZoomMas.ToolTipText = "Zoom 21"
        '
        'tsZoom21
        '
        Me.tsZoom21.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom21.ForeColor = System.Drawing.Color.White
        Me.tsZoom21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom21.Name = "tsZoom21"
        Me.tsZoom21.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom21.Tag = "21"
        Me.tsZoom21.Text = "21"
        Me.tsZoom21.ToolTipText = "Zoom 21"
        '
        'tsZoom20
        '
        Me.tsZoom20.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom20.ForeColor = System.Drawing.Color.White
        Me.tsZoom20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom20.Name = "tsZoom20"
        Me.tsZoom20.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom20.Tag = "20"
        Me.tsZoom20.Text = "20"
        Me.tsZoom20.ToolTipText = "Zoom 20"
        '
        'tsZoom19
        '
        Me.tsZoom19.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom19.ForeColor = System.Drawing.Color.White
        Me.tsZoom19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom19.Name = "tsZoom19"
        Me.tsZoom19.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom19.Tag = "19"
        Me.tsZoom19.Text = "19"
        Me.tsZoom19.ToolTipText = "Zoom 19"
        '
        'tsZoom18
        '
        Me.tsZoom18.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom18.ForeColor = System.Drawing.Color.White
        Me.tsZoom18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom18.Name = "tsZoom18"
        Me.tsZoom18.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom18.Tag = "18"
        Me.tsZoom18.Text = "18"
        Me.tsZoom18.ToolTipText = "Zoom 18"
        '
        'tsZoom17
        '
        Me.tsZoom17.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom17.ForeColor = System.Drawing.Color.White
        Me.tsZoom17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom17.Name = "tsZoom17"
        Me.tsZoom17.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom17.Tag = "17"
        Me.tsZoom17.Text = "17"
        Me.tsZoom17.ToolTipText = "Zoom 17"
        '
        'tsZoom16
        '
        Me.tsZoom16.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom16.ForeColor = System.Drawing.Color.White
        Me.tsZoom16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom16.Name = "tsZoom16"
        Me.tsZoom16.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom16.Tag = "16"
        Me.tsZoom16.Text = "16"
        Me.tsZoom16.ToolTipText = "Zoom 16"
        '
        'tsZoom15
        '
        Me.tsZoom15.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom15.ForeColor = System.Drawing.Color.White
        Me.tsZoom15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom15.Name = "tsZoom15"
        Me.tsZoom15.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom15.Tag = "15"
        Me.tsZoom15.Text = "15"
        Me.tsZoom15.ToolTipText = "Zoom 15"
        '
        'tsZoom14
        '
        Me.tsZoom14.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom14.ForeColor = System.Drawing.Color.White
        Me.tsZoom14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom14.Name = "tsZoom14"
        Me.tsZoom14.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom14.Text = "14"
        Me.tsZoom14.ToolTipText = "Zoom 14"
        '
        'tsZoom13
        '
        Me.tsZoom13.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom13.ForeColor = System.Drawing.Color.White
        Me.tsZoom13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom13.Name = "tsZoom13"
        Me.tsZoom13.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom13.Text = "13"
        Me.tsZoom13.ToolTipText = "Zoom 13"
        '
        'tsZoom12
        '
        Me.tsZoom12.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom12.ForeColor = System.Drawing.Color.White
        Me.tsZoom12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom12.Name = "tsZoom12"
        Me.tsZoom12.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom12.Text = "12"
        Me.tsZoom12.ToolTipText = "Zoom 12"
        '
        'tsZoom11
        '
        Me.tsZoom11.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom11.ForeColor = System.Drawing.Color.White
        Me.tsZoom11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom11.Name = "tsZoom11"
        Me.tsZoom11.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom11.Text = "11"
        Me.tsZoom11.ToolTipText = "Zoom 11"
        '
        'tsZoom10
        '
        Me.tsZoom10.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom10.ForeColor = System.Drawing.Color.White
        Me.tsZoom10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom10.Name = "tsZoom10"
        Me.tsZoom10.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom10.Text = "10"
        Me.tsZoom10.ToolTipText = "Zoom 10"
        '
        'tsZoom9
        '
        Me.tsZoom9.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom9.ForeColor = System.Drawing.Color.White
        Me.tsZoom9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom9.Name = "tsZoom9"
        Me.tsZoom9.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom9.Text = "9"
        Me.tsZoom9.ToolTipText = "Zoom 9"
        '
        'tsZoom8
        '
        Me.tsZoom8.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom8.ForeColor = System.Drawing.Color.White
        Me.tsZoom8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom8.Name = "tsZoom8"
        Me.tsZoom8.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom8.Text = "8"
        Me.tsZoom8.ToolTipText = "Zoom 8"
        '
        'tsZoom7
        '
        Me.tsZoom7.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom7.ForeColor = System.Drawing.Color.White
        Me.tsZoom7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom7.Name = "tsZoom7"
        Me.tsZoom7.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom7.Text = "7"
        Me.tsZoom7.ToolTipText = "Zoom 7"
        '
        'tsZoom6
        '
        Me.tsZoom6.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom6.ForeColor = System.Drawing.Color.White
        Me.tsZoom6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom6.Name = "tsZoom6"
        Me.tsZoom6.Size = New System.Drawing.Size(27, 19)
        Me.tsZoom6.Text = "6"
        Me.tsZoom6.ToolTipText = "Zoom 6"
        '
        'tsZoom5
        '
        Me.tsZoom5.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom5.ForeColor = System.Drawing.Color.White
        Me.tsZoom5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom5.Name = "tsZoom5"
        Me.tsZoom5.Size = New System.Drawing.Size(23, 19)
        Me.tsZoom5.Tag = "5"
        Me.tsZoom5.Text = "5"
        Me.tsZoom5.ToolTipText = "Zoom 5"
        '
        'tsZoom4
        '
        Me.tsZoom4.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom4.ForeColor = System.Drawing.Color.White
        Me.tsZoom4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom4.Name = "tsZoom4"
        Me.tsZoom4.Size = New System.Drawing.Size(23, 19)
        Me.tsZoom4.Tag = "4"
        Me.tsZoom4.Text = "4"
        Me.tsZoom4.ToolTipText = "Zoom 4"
        '
        'tsZoom3
        '
        Me.tsZoom3.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom3.ForeColor = System.Drawing.Color.White
        Me.tsZoom3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom3.Name = "tsZoom3"
        Me.tsZoom3.Size = New System.Drawing.Size(23, 19)
        Me.tsZoom3.Tag = "3"
        Me.tsZoom3.Text = "3"
        Me.tsZoom3.ToolTipText = "Zoom 3"
        '
        'tsZoom2
        '
        Me.tsZoom2.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom2.ForeColor = System.Drawing.Color.White
        Me.tsZoom2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom2.Name = "tsZoom2"
        Me.tsZoom2.Size = New System.Drawing.Size(23, 19)
        Me.tsZoom2.Tag = "2"
        Me.tsZoom2.Text = "2"
        Me.tsZoom2.ToolTipText = "Zoom 2"
        '
        'tsZoom1
        '
        Me.tsZoom1.BackColor = System.Drawing.Color.RoyalBlue
        Me.tsZoom1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom1.ForeColor = System.Drawing.Color.White
        Me.tsZoom1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom1.Name = "tsZoom1"
        Me.tsZoom1.Size = New System.Drawing.Size(23, 19)
        Me.tsZoom1.Tag = "1"
        Me.tsZoom1.Text = "1"
        Me.tsZoom1.ToolTipText = "Zoom 1"
        '
        'tsZoomMenos
        '
        Me.tsZoomMenos.AutoSize = False
        Me.tsZoomMenos.BackColor = System.Drawing.SystemColors.Control
        Me.tsZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsZoomMenos.ForeColor = System.Drawing.Color.White
        Me.tsZoomMenos.Image = CType(resources.GetObject("tsZoomMenos.Image"), System.Drawing.Image)
        Me.tsZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoomMenos.Name = "tsZoomMenos"
        Me.tsZoomMenos.Size = New System.Drawing.Size(29, 19)
        Me.tsZoomMenos.Tag = "-"
        Me.tsZoomMenos.Text = "-"
        Me.tsZoomMenos.ToolTipText = "Zoom -"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 19)
        Me.ToolStripButton2.Text = " "
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupportToolStripMenuItem, Me.txbDORVANEX, Me.CreateSurveyAreaToolStripMenuItem, Me.EditROToolStripMenuItem, Me.LoadTableToolStripMenuItem, Me.TradeAreaPPTToolStripMenuItem, Me.TestBufferToolStripMenuItem, Me.TrafficCountsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(36, 457)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1015, 24)
        Me.MenuStrip1.TabIndex = 105
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveRibbonToolStripMenuItem, Me.LeafletToolStripMenuItem, Me.GenerateHeatmapPointsToolStripMenuItem, Me.GenerateExcelTMsToolStripMenuItem, Me.OpenStreetViewToolStripMenuItem, Me.TrafficThemeToolStripMenuItem, Me.OffLineMappingToolStripMenuItem, Me.RenamePhotosToolStripMenuItem, Me.DrawPoliesToolStripMenuItem, Me.MatchIncomeBogotaToolStripMenuItem})
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(61, 22)
        Me.SupportToolStripMenuItem.Text = "Support"
        '
        'SaveRibbonToolStripMenuItem
        '
        Me.SaveRibbonToolStripMenuItem.Name = "SaveRibbonToolStripMenuItem"
        Me.SaveRibbonToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.SaveRibbonToolStripMenuItem.Text = "Save Ribbon"
        '
        'LeafletToolStripMenuItem
        '
        Me.LeafletToolStripMenuItem.Name = "LeafletToolStripMenuItem"
        Me.LeafletToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.LeafletToolStripMenuItem.Text = "Leaflet"
        '
        'GenerateHeatmapPointsToolStripMenuItem
        '
        Me.GenerateHeatmapPointsToolStripMenuItem.Name = "GenerateHeatmapPointsToolStripMenuItem"
        Me.GenerateHeatmapPointsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GenerateHeatmapPointsToolStripMenuItem.Text = "Generate Heatmap points"
        '
        'GenerateExcelTMsToolStripMenuItem
        '
        Me.GenerateExcelTMsToolStripMenuItem.Name = "GenerateExcelTMsToolStripMenuItem"
        Me.GenerateExcelTMsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GenerateExcelTMsToolStripMenuItem.Text = "Generate Excel TM's"
        '
        'OpenStreetViewToolStripMenuItem
        '
        Me.OpenStreetViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StreetViewDORVANEX})
        Me.OpenStreetViewToolStripMenuItem.Name = "OpenStreetViewToolStripMenuItem"
        Me.OpenStreetViewToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.OpenStreetViewToolStripMenuItem.Text = "Street View"
        '
        'StreetViewDORVANEX
        '
        Me.StreetViewDORVANEX.Name = "StreetViewDORVANEX"
        Me.StreetViewDORVANEX.Size = New System.Drawing.Size(97, 22)
        Me.StreetViewDORVANEX.Text = "DORVANEX"
        '
        'TrafficThemeToolStripMenuItem
        '
        Me.TrafficThemeToolStripMenuItem.Name = "TrafficThemeToolStripMenuItem"
        Me.TrafficThemeToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.TrafficThemeToolStripMenuItem.Text = "Traffic Theme"
        '
        'OffLineMappingToolStripMenuItem
        '
        Me.OffLineMappingToolStripMenuItem.Name = "OffLineMappingToolStripMenuItem"
        Me.OffLineMappingToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.OffLineMappingToolStripMenuItem.Text = "Off Line Mapping"
        '
        'RenamePhotosToolStripMenuItem
        '
        Me.RenamePhotosToolStripMenuItem.Name = "RenamePhotosToolStripMenuItem"
        Me.RenamePhotosToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.RenamePhotosToolStripMenuItem.Text = "rename Photos"
        '
        'DrawPoliesToolStripMenuItem
        '
        Me.DrawPoliesToolStripMenuItem.Name = "DrawPoliesToolStripMenuItem"
        Me.DrawPoliesToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.DrawPoliesToolStripMenuItem.Text = "DrawPolies"
        '
        'MatchIncomeBogotaToolStripMenuItem
        '
        Me.MatchIncomeBogotaToolStripMenuItem.Name = "MatchIncomeBogotaToolStripMenuItem"
        Me.MatchIncomeBogotaToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.MatchIncomeBogotaToolStripMenuItem.Text = "Delete puntos rectangulo from Edit Poly"
        '
        'txbDORVANEX
        '
        Me.txbDORVANEX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GPSDrivingToolStripMenuItem, Me.tsmcallMemoryTest, Me.PrintROsToolStripMenuItem, Me.SynchDatabaseToolStripMenuItem, Me.ResearchDevelopToolStripMenuItem, Me.ProductionToolStripMenuItem, Me.CreateKMLToolStripMenuItem, Me.CreateCustomKMLToolStripMenuItem, Me.InsertIntoAreasDFromPolygonToolStripMenuItem, Me.SearchLatLatFromAddressToolStripMenuItem, Me.NewComboboxToolStripMenuItem, Me.GeoCodingToolStripMenuItem, Me.LoadPOIToolStripMenuItem, Me.CompararHistoricosToolStripMenuItem, Me.KMLToolStripMenuItem1, Me.FotosToolStripMenuItem, Me.ImportPricesToolStripMenuItem, Me.PricingToolStripMenuItem, Me.SearchAddressFromLatLonToolStripMenuItem, Me.MigrarFromOUTLbkpToOUTlToolStripMenuItem, Me.SetGoogleAddressByLatLonToolStripMenuItem, Me.CreateKmlFromAREASToolStripMenuItem, Me.TCDataEntryToolStripMenuItem, Me.HPXLSToolStripMenuItem, Me.PowerPointHPToolStripMenuItem, Me.SaveBCGPOLYToolStripMenuItem, Me.ApplyTemplateToEDSToolStripMenuItem, Me.TrechosToolStripMenuItem, Me.ReadXMLSurveyToolStripMenuItem, Me.SicomXOMToolStripMenuItem, Me.CreateAreasFromFlujosToolStripMenuItem})
        Me.txbDORVANEX.Name = "txbDORVANEX"
        Me.txbDORVANEX.Size = New System.Drawing.Size(42, 22)
        Me.txbDORVANEX.Text = "DORVANEX"
        '
        'GPSDrivingToolStripMenuItem
        '
        Me.GPSDrivingToolStripMenuItem.Name = "GPSDrivingToolStripMenuItem"
        Me.GPSDrivingToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GPSDrivingToolStripMenuItem.Text = "GPS Driving"
        '
        'tsmcallMemoryTest
        '
        Me.tsmcallMemoryTest.Name = "tsmcallMemoryTest"
        Me.tsmcallMemoryTest.Size = New System.Drawing.Size(259, 22)
        Me.tsmcallMemoryTest.Text = "Memory Test"
        '
        'PrintROsToolStripMenuItem
        '
        Me.PrintROsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PGLAToolStripMenuItem, Me.PgDiagramToolStripMenuItem, Me.OnePagerPrintToolStripMenuItem, Me.OnePagerColombiaToolStripMenuItem, Me.OnePagerToolStripMenuItem, Me.PSinGNVToolStripMenuItem, Me.PgPeruToolStripMenuItem, Me.PgParaguayToolStripMenuItem, Me.PgSinGNVPRToolStripMenuItem})
        Me.PrintROsToolStripMenuItem.Name = "PrintROsToolStripMenuItem"
        Me.PrintROsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.PrintROsToolStripMenuItem.Text = "RO"
        '
        'PGLAToolStripMenuItem
        '
        Me.PGLAToolStripMenuItem.Name = "PGLAToolStripMenuItem"
        Me.PGLAToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PGLAToolStripMenuItem.Text = "1_PG_LA"
        '
        'PgDiagramToolStripMenuItem
        '
        Me.PgDiagramToolStripMenuItem.Name = "PgDiagramToolStripMenuItem"
        Me.PgDiagramToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PgDiagramToolStripMenuItem.Text = "1_Pg_Diagram"
        '
        'OnePagerPrintToolStripMenuItem
        '
        Me.OnePagerPrintToolStripMenuItem.Name = "OnePagerPrintToolStripMenuItem"
        Me.OnePagerPrintToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OnePagerPrintToolStripMenuItem.Text = "One Pager Print"
        '
        'OnePagerColombiaToolStripMenuItem
        '
        Me.OnePagerColombiaToolStripMenuItem.Name = "OnePagerColombiaToolStripMenuItem"
        Me.OnePagerColombiaToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OnePagerColombiaToolStripMenuItem.Text = "one Pager Colombia"
        '
        'OnePagerToolStripMenuItem
        '
        Me.OnePagerToolStripMenuItem.Name = "OnePagerToolStripMenuItem"
        Me.OnePagerToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OnePagerToolStripMenuItem.Text = "one pager Dortavex"
        '
        'PSinGNVToolStripMenuItem
        '
        Me.PSinGNVToolStripMenuItem.Name = "PSinGNVToolStripMenuItem"
        Me.PSinGNVToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PSinGNVToolStripMenuItem.Text = "1  P Sin GNV"
        '
        'PgPeruToolStripMenuItem
        '
        Me.PgPeruToolStripMenuItem.Name = "PgPeruToolStripMenuItem"
        Me.PgPeruToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PgPeruToolStripMenuItem.Text = "1 Pg Peru"
        '
        'PgParaguayToolStripMenuItem
        '
        Me.PgParaguayToolStripMenuItem.Name = "PgParaguayToolStripMenuItem"
        Me.PgParaguayToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PgParaguayToolStripMenuItem.Text = "Pg Paraguay"
        '
        'PgSinGNVPRToolStripMenuItem
        '
        Me.PgSinGNVPRToolStripMenuItem.Name = "PgSinGNVPRToolStripMenuItem"
        Me.PgSinGNVPRToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PgSinGNVPRToolStripMenuItem.Text = "Pg sin GNV PR"
        '
        'SynchDatabaseToolStripMenuItem
        '
        Me.SynchDatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebToolStripMenuItem, Me.LocalonlineToolStripMenuItem})
        Me.SynchDatabaseToolStripMenuItem.Name = "SynchDatabaseToolStripMenuItem"
        Me.SynchDatabaseToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SynchDatabaseToolStripMenuItem.Text = "Sync Database"
        '
        'WebToolStripMenuItem
        '
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        Me.WebToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.WebToolStripMenuItem.Text = "Online->local"
        '
        'LocalonlineToolStripMenuItem
        '
        Me.LocalonlineToolStripMenuItem.Name = "LocalonlineToolStripMenuItem"
        Me.LocalonlineToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LocalonlineToolStripMenuItem.Text = "Local->online"
        '
        'ResearchDevelopToolStripMenuItem
        '
        Me.ResearchDevelopToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapinfoToolStripMenuItem1, Me.CovexHullToolStripMenuItem, Me.TooltipTestToolStripMenuItem1, Me.ImageControlToolStripMenuItem1, Me.BigMapMakerToolStripMenuItem1, Me.ShapeFilesToolStripMenuItem1, Me.VolGraphToolStripMenuItem})
        Me.ResearchDevelopToolStripMenuItem.Name = "ResearchDevelopToolStripMenuItem"
        Me.ResearchDevelopToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ResearchDevelopToolStripMenuItem.Text = "Research & Develop"
        '
        'MapinfoToolStripMenuItem1
        '
        Me.MapinfoToolStripMenuItem1.Name = "MapinfoToolStripMenuItem1"
        Me.MapinfoToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.MapinfoToolStripMenuItem1.Text = "Mapinfo"
        '
        'CovexHullToolStripMenuItem
        '
        Me.CovexHullToolStripMenuItem.Name = "CovexHullToolStripMenuItem"
        Me.CovexHullToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CovexHullToolStripMenuItem.Text = "Covex Hull"
        '
        'TooltipTestToolStripMenuItem1
        '
        Me.TooltipTestToolStripMenuItem1.Name = "TooltipTestToolStripMenuItem1"
        Me.TooltipTestToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.TooltipTestToolStripMenuItem1.Text = "Tooltip Test"
        '
        'ImageControlToolStripMenuItem1
        '
        Me.ImageControlToolStripMenuItem1.Name = "ImageControlToolStripMenuItem1"
        Me.ImageControlToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.ImageControlToolStripMenuItem1.Text = "Image Control"
        '
        'BigMapMakerToolStripMenuItem1
        '
        Me.BigMapMakerToolStripMenuItem1.Name = "BigMapMakerToolStripMenuItem1"
        Me.BigMapMakerToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.BigMapMakerToolStripMenuItem1.Text = "Big Map Maker"
        '
        'ShapeFilesToolStripMenuItem1
        '
        Me.ShapeFilesToolStripMenuItem1.Name = "ShapeFilesToolStripMenuItem1"
        Me.ShapeFilesToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.ShapeFilesToolStripMenuItem1.Text = "Shape Files"
        '
        'VolGraphToolStripMenuItem
        '
        Me.VolGraphToolStripMenuItem.Name = "VolGraphToolStripMenuItem"
        Me.VolGraphToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.VolGraphToolStripMenuItem.Text = "Vol_Graph"
        '
        'ProductionToolStripMenuItem
        '
        Me.ProductionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckMissingItemsToolStripMenuItem, Me.SavePolygonFromKMLToolStripMenuItem, Me.CheckMarketErrorsToolStripMenuItem, Me.CreateBoundaryFromAreaToolStripMenuItem, Me.ParaguayToolStripMenuItem, Me.LoadJSONBogotaToolStripMenuItem, Me.TemplatesToolStripMenuItem})
        Me.ProductionToolStripMenuItem.Name = "ProductionToolStripMenuItem"
        Me.ProductionToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ProductionToolStripMenuItem.Text = "Production"
        '
        'CheckMissingItemsToolStripMenuItem
        '
        Me.CheckMissingItemsToolStripMenuItem.Name = "CheckMissingItemsToolStripMenuItem"
        Me.CheckMissingItemsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CheckMissingItemsToolStripMenuItem.Text = "Check missing items"
        '
        'SavePolygonFromKMLToolStripMenuItem
        '
        Me.SavePolygonFromKMLToolStripMenuItem.Name = "SavePolygonFromKMLToolStripMenuItem"
        Me.SavePolygonFromKMLToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SavePolygonFromKMLToolStripMenuItem.Text = "Save Polygon from KML"
        '
        'CheckMarketErrorsToolStripMenuItem
        '
        Me.CheckMarketErrorsToolStripMenuItem.Name = "CheckMarketErrorsToolStripMenuItem"
        Me.CheckMarketErrorsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CheckMarketErrorsToolStripMenuItem.Text = "Market QC"
        '
        'CreateBoundaryFromAreaToolStripMenuItem
        '
        Me.CreateBoundaryFromAreaToolStripMenuItem.Name = "CreateBoundaryFromAreaToolStripMenuItem"
        Me.CreateBoundaryFromAreaToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CreateBoundaryFromAreaToolStripMenuItem.Text = "Create Boundary from Area"
        '
        'ParaguayToolStripMenuItem
        '
        Me.ParaguayToolStripMenuItem.Name = "ParaguayToolStripMenuItem"
        Me.ParaguayToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ParaguayToolStripMenuItem.Text = "Paraguay"
        '
        'LoadJSONBogotaToolStripMenuItem
        '
        Me.LoadJSONBogotaToolStripMenuItem.Name = "LoadJSONBogotaToolStripMenuItem"
        Me.LoadJSONBogotaToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.LoadJSONBogotaToolStripMenuItem.Text = "Load_JSON_Bogota"
        '
        'TemplatesToolStripMenuItem
        '
        Me.TemplatesToolStripMenuItem.Name = "TemplatesToolStripMenuItem"
        Me.TemplatesToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TemplatesToolStripMenuItem.Text = "Templates"
        '
        'CreateKMLToolStripMenuItem
        '
        Me.CreateKMLToolStripMenuItem.Name = "CreateKMLToolStripMenuItem"
        Me.CreateKMLToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CreateKMLToolStripMenuItem.Text = "Create KML Missing Info"
        '
        'CreateCustomKMLToolStripMenuItem
        '
        Me.CreateCustomKMLToolStripMenuItem.Name = "CreateCustomKMLToolStripMenuItem"
        Me.CreateCustomKMLToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CreateCustomKMLToolStripMenuItem.Text = "Create Custom KML"
        '
        'InsertIntoAreasDFromPolygonToolStripMenuItem
        '
        Me.InsertIntoAreasDFromPolygonToolStripMenuItem.Name = "InsertIntoAreasDFromPolygonToolStripMenuItem"
        Me.InsertIntoAreasDFromPolygonToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.InsertIntoAreasDFromPolygonToolStripMenuItem.Text = "Insert into Areas_D from polygon"
        '
        'SearchLatLatFromAddressToolStripMenuItem
        '
        Me.SearchLatLatFromAddressToolStripMenuItem.Name = "SearchLatLatFromAddressToolStripMenuItem"
        Me.SearchLatLatFromAddressToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SearchLatLatFromAddressToolStripMenuItem.Text = "Search lat lat from Address"
        '
        'NewComboboxToolStripMenuItem
        '
        Me.NewComboboxToolStripMenuItem.Name = "NewComboboxToolStripMenuItem"
        Me.NewComboboxToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.NewComboboxToolStripMenuItem.Text = "New Combobox"
        '
        'GeoCodingToolStripMenuItem
        '
        Me.GeoCodingToolStripMenuItem.Name = "GeoCodingToolStripMenuItem"
        Me.GeoCodingToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GeoCodingToolStripMenuItem.Text = "Geo-Coding"
        '
        'LoadPOIToolStripMenuItem
        '
        Me.LoadPOIToolStripMenuItem.Name = "LoadPOIToolStripMenuItem"
        Me.LoadPOIToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.LoadPOIToolStripMenuItem.Text = "Load_POI"
        '
        'CompararHistoricosToolStripMenuItem
        '
        Me.CompararHistoricosToolStripMenuItem.Name = "CompararHistoricosToolStripMenuItem"
        Me.CompararHistoricosToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CompararHistoricosToolStripMenuItem.Text = "Comparar Historicos"
        '
        'KMLToolStripMenuItem1
        '
        Me.KMLToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SettingsToolStripMenuItem2, Me.JapanTraficoToolStripMenuItem, Me.FromDToolStripMenuItem, Me.FromPRICEToolStripMenuItem, Me.FromPriceCompletoPRToolStripMenuItem, Me.FromPOITToolStripMenuItem})
        Me.KMLToolStripMenuItem1.Name = "KMLToolStripMenuItem1"
        Me.KMLToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.KMLToolStripMenuItem1.Text = "KML"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.LoadToolStripMenuItem.Text = "Load"
        '
        'SettingsToolStripMenuItem2
        '
        Me.SettingsToolStripMenuItem2.Name = "SettingsToolStripMenuItem2"
        Me.SettingsToolStripMenuItem2.Size = New System.Drawing.Size(202, 22)
        Me.SettingsToolStripMenuItem2.Text = "Settings"
        '
        'JapanTraficoToolStripMenuItem
        '
        Me.JapanTraficoToolStripMenuItem.Name = "JapanTraficoToolStripMenuItem"
        Me.JapanTraficoToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.JapanTraficoToolStripMenuItem.Text = "Trafico"
        '
        'FromDToolStripMenuItem
        '
        Me.FromDToolStripMenuItem.Name = "FromDToolStripMenuItem"
        Me.FromDToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.FromDToolStripMenuItem.Text = "from D"
        '
        'FromPRICEToolStripMenuItem
        '
        Me.FromPRICEToolStripMenuItem.Name = "FromPRICEToolStripMenuItem"
        Me.FromPRICEToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.FromPRICEToolStripMenuItem.Text = "from PRICE"
        '
        'FromPriceCompletoPRToolStripMenuItem
        '
        Me.FromPriceCompletoPRToolStripMenuItem.Name = "FromPriceCompletoPRToolStripMenuItem"
        Me.FromPriceCompletoPRToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.FromPriceCompletoPRToolStripMenuItem.Text = "from Price Completo PR"
        '
        'FromPOITToolStripMenuItem
        '
        Me.FromPOITToolStripMenuItem.Name = "FromPOITToolStripMenuItem"
        Me.FromPOITToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.FromPOITToolStripMenuItem.Text = "from POI"
        '
        'FotosToolStripMenuItem
        '
        Me.FotosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckFotosToolStripMenuItem, Me.CambiarNombreConPrefijoToolStripMenuItem})
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        Me.FotosToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.FotosToolStripMenuItem.Text = "Fotos"
        '
        'CheckFotosToolStripMenuItem
        '
        Me.CheckFotosToolStripMenuItem.Name = "CheckFotosToolStripMenuItem"
        Me.CheckFotosToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.CheckFotosToolStripMenuItem.Text = "Check Fotos"
        '
        'CambiarNombreConPrefijoToolStripMenuItem
        '
        Me.CambiarNombreConPrefijoToolStripMenuItem.Name = "CambiarNombreConPrefijoToolStripMenuItem"
        Me.CambiarNombreConPrefijoToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.CambiarNombreConPrefijoToolStripMenuItem.Text = "Cambiar nombre con prefijo"
        '
        'ImportPricesToolStripMenuItem
        '
        Me.ImportPricesToolStripMenuItem.Name = "ImportPricesToolStripMenuItem"
        Me.ImportPricesToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ImportPricesToolStripMenuItem.Text = "Import Prices"
        '
        'PricingToolStripMenuItem
        '
        Me.PricingToolStripMenuItem.Name = "PricingToolStripMenuItem"
        Me.PricingToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.PricingToolStripMenuItem.Text = "Pricing"
        '
        'SearchAddressFromLatLonToolStripMenuItem
        '
        Me.SearchAddressFromLatLonToolStripMenuItem.Name = "SearchAddressFromLatLonToolStripMenuItem"
        Me.SearchAddressFromLatLonToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SearchAddressFromLatLonToolStripMenuItem.Text = "Search Address from Lat Lon"
        '
        'MigrarFromOUTLbkpToOUTlToolStripMenuItem
        '
        Me.MigrarFromOUTLbkpToOUTlToolStripMenuItem.Name = "MigrarFromOUTLbkpToOUTlToolStripMenuItem"
        Me.MigrarFromOUTLbkpToOUTlToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.MigrarFromOUTLbkpToOUTlToolStripMenuItem.Text = "Migrar From OUTLbkp To OUTl"
        '
        'SetGoogleAddressByLatLonToolStripMenuItem
        '
        Me.SetGoogleAddressByLatLonToolStripMenuItem.Name = "SetGoogleAddressByLatLonToolStripMenuItem"
        Me.SetGoogleAddressByLatLonToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SetGoogleAddressByLatLonToolStripMenuItem.Text = "set Google Address by Lat Lon"
        '
        'CreateKmlFromAREASToolStripMenuItem
        '
        Me.CreateKmlFromAREASToolStripMenuItem.Name = "CreateKmlFromAREASToolStripMenuItem"
        Me.CreateKmlFromAREASToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CreateKmlFromAREASToolStripMenuItem.Text = "create kml from AREAS"
        '
        'TCDataEntryToolStripMenuItem
        '
        Me.TCDataEntryToolStripMenuItem.Name = "TCDataEntryToolStripMenuItem"
        Me.TCDataEntryToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.TCDataEntryToolStripMenuItem.Text = "TC Data Entry"
        '
        'HPXLSToolStripMenuItem
        '
        Me.HPXLSToolStripMenuItem.Name = "HPXLSToolStripMenuItem"
        Me.HPXLSToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.HPXLSToolStripMenuItem.Text = "HP XLS"
        '
        'PowerPointHPToolStripMenuItem
        '
        Me.PowerPointHPToolStripMenuItem.Name = "PowerPointHPToolStripMenuItem"
        Me.PowerPointHPToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.PowerPointHPToolStripMenuItem.Text = "PowerPoint_HP"
        '
        'SaveBCGPOLYToolStripMenuItem
        '
        Me.SaveBCGPOLYToolStripMenuItem.Name = "SaveBCGPOLYToolStripMenuItem"
        Me.SaveBCGPOLYToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SaveBCGPOLYToolStripMenuItem.Text = "Save DORVANEX_POLY"
        '
        'ApplyTemplateToEDSToolStripMenuItem
        '
        Me.ApplyTemplateToEDSToolStripMenuItem.Name = "ApplyTemplateToEDSToolStripMenuItem"
        Me.ApplyTemplateToEDSToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ApplyTemplateToEDSToolStripMenuItem.Text = "Apply Template to EDS"
        '
        'TrechosToolStripMenuItem
        '
        Me.TrechosToolStripMenuItem.Name = "TrechosToolStripMenuItem"
        Me.TrechosToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.TrechosToolStripMenuItem.Text = "Trechos"
        '
        'ReadXMLSurveyToolStripMenuItem
        '
        Me.ReadXMLSurveyToolStripMenuItem.Name = "ReadXMLSurveyToolStripMenuItem"
        Me.ReadXMLSurveyToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ReadXMLSurveyToolStripMenuItem.Text = "Create XML files to read survey app"
        '
        'SicomXOMToolStripMenuItem
        '
        Me.SicomXOMToolStripMenuItem.Name = "SicomXOMToolStripMenuItem"
        Me.SicomXOMToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SicomXOMToolStripMenuItem.Text = "Sicom_2018--GeoCode"
        '
        'CreateAreasFromFlujosToolStripMenuItem
        '
        Me.CreateAreasFromFlujosToolStripMenuItem.Name = "CreateAreasFromFlujosToolStripMenuItem"
        Me.CreateAreasFromFlujosToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CreateAreasFromFlujosToolStripMenuItem.Text = "Create Areas from Flujos  TC"
        '
        'CreateSurveyAreaToolStripMenuItem
        '
        Me.CreateSurveyAreaToolStripMenuItem.Name = "CreateSurveyAreaToolStripMenuItem"
        Me.CreateSurveyAreaToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.CreateSurveyAreaToolStripMenuItem.Text = "create_Survey_Area"
        '
        'EditROToolStripMenuItem
        '
        Me.EditROToolStripMenuItem.Name = "EditROToolStripMenuItem"
        Me.EditROToolStripMenuItem.Size = New System.Drawing.Size(58, 22)
        Me.EditROToolStripMenuItem.Text = "Edit RO"
        '
        'LoadTableToolStripMenuItem
        '
        Me.LoadTableToolStripMenuItem.Name = "LoadTableToolStripMenuItem"
        Me.LoadTableToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.LoadTableToolStripMenuItem.Text = "Load_Table"
        '
        'TradeAreaPPTToolStripMenuItem
        '
        Me.TradeAreaPPTToolStripMenuItem.Name = "TradeAreaPPTToolStripMenuItem"
        Me.TradeAreaPPTToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.TradeAreaPPTToolStripMenuItem.Text = "Trade Area PPT"
        '
        'TestBufferToolStripMenuItem
        '
        Me.TestBufferToolStripMenuItem.Name = "TestBufferToolStripMenuItem"
        Me.TestBufferToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
        Me.TestBufferToolStripMenuItem.Text = "Test Buffer"
        '
        'TrafficCountsToolStripMenuItem
        '
        Me.TrafficCountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataEntryToolStripMenuItem})
        Me.TrafficCountsToolStripMenuItem.Name = "TrafficCountsToolStripMenuItem"
        Me.TrafficCountsToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.TrafficCountsToolStripMenuItem.Text = "Traffic Counts"
        '
        'DataEntryToolStripMenuItem
        '
        Me.DataEntryToolStripMenuItem.Name = "DataEntryToolStripMenuItem"
        Me.DataEntryToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.DataEntryToolStripMenuItem.Text = "Data Entry"
        '
        'Con_Menu_Demographics
        '
        Me.Con_Menu_Demographics.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Con_Menu_Demographics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ChangesToRectangleToolStripMenuItem, Me.IncomeToSquareToolStripMenuItem, Me.MoveBlockDemandAreasToolStripMenuItem, Me.MoveDemographicAreaToolStripMenuItem})
        Me.Con_Menu_Demographics.Name = "CMS_LOGO_Action"
        Me.Con_Menu_Demographics.Size = New System.Drawing.Size(215, 114)
        Me.Con_Menu_Demographics.Text = "Logo Action"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.ToolStripMenuItem1.Text = "Populate"
        '
        'ChangesToRectangleToolStripMenuItem
        '
        Me.ChangesToRectangleToolStripMenuItem.Name = "ChangesToRectangleToolStripMenuItem"
        Me.ChangesToRectangleToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ChangesToRectangleToolStripMenuItem.Text = "Update to Rectangle"
        '
        'IncomeToSquareToolStripMenuItem
        '
        Me.IncomeToSquareToolStripMenuItem.Name = "IncomeToSquareToolStripMenuItem"
        Me.IncomeToSquareToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.IncomeToSquareToolStripMenuItem.Text = "Income to Square"
        '
        'MoveBlockDemandAreasToolStripMenuItem
        '
        Me.MoveBlockDemandAreasToolStripMenuItem.Name = "MoveBlockDemandAreasToolStripMenuItem"
        Me.MoveBlockDemandAreasToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.MoveBlockDemandAreasToolStripMenuItem.Text = "Move Block Demand areas"
        '
        'MoveDemographicAreaToolStripMenuItem
        '
        Me.MoveDemographicAreaToolStripMenuItem.Name = "MoveDemographicAreaToolStripMenuItem"
        Me.MoveDemographicAreaToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.MoveDemographicAreaToolStripMenuItem.Text = "Move Demographic Area"
        '
        'CMS_LOGO_Action
        '
        Me.CMS_LOGO_Action.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMS_LOGO_Action.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolStripMenuItem, Me.PhotoToolStripMenuItem, Me.OutReviewToolStripMenuItem, Me.PLOTToolStripMenuItem, Me.RelocateToolStripMenuItem, Me.IsochroneToolStripMenuItem, Me.StreetviewToolStripMenuItem, Me.DemandRptToolStripMenuItem})
        Me.CMS_LOGO_Action.Name = "CMS_LOGO_Action"
        Me.CMS_LOGO_Action.Size = New System.Drawing.Size(141, 180)
        Me.CMS_LOGO_Action.Text = "Logo Action"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.DataToolStripMenuItem.Text = "Data"
        '
        'PhotoToolStripMenuItem
        '
        Me.PhotoToolStripMenuItem.Name = "PhotoToolStripMenuItem"
        Me.PhotoToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PhotoToolStripMenuItem.Text = "Photo"
        '
        'OutReviewToolStripMenuItem
        '
        Me.OutReviewToolStripMenuItem.Name = "OutReviewToolStripMenuItem"
        Me.OutReviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.OutReviewToolStripMenuItem.Text = "Out Review"
        '
        'PLOTToolStripMenuItem
        '
        Me.PLOTToolStripMenuItem.Name = "PLOTToolStripMenuItem"
        Me.PLOTToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PLOTToolStripMenuItem.Text = "Plot"
        '
        'RelocateToolStripMenuItem
        '
        Me.RelocateToolStripMenuItem.Name = "RelocateToolStripMenuItem"
        Me.RelocateToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.RelocateToolStripMenuItem.Text = "Relocate"
        '
        'IsochroneToolStripMenuItem
        '
        Me.IsochroneToolStripMenuItem.Name = "IsochroneToolStripMenuItem"
        Me.IsochroneToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.IsochroneToolStripMenuItem.Text = "Isochrone"
        '
        'StreetviewToolStripMenuItem
        '
        Me.StreetviewToolStripMenuItem.Name = "StreetviewToolStripMenuItem"
        Me.StreetviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.StreetviewToolStripMenuItem.Text = "Streetview"
        '
        'DemandRptToolStripMenuItem
        '
        Me.DemandRptToolStripMenuItem.Name = "DemandRptToolStripMenuItem"
        Me.DemandRptToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.DemandRptToolStripMenuItem.Text = "Demand Rpt"
        '
        'timerLoad
        '
        Me.timerLoad.Interval = 3000
        '
        'DORVANEX_MAINFORM_2020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1057, 520)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TS_ZoomContol)
        Me.Controls.Add(Me.DORVANEXMap)
        Me.Controls.Add(Me.STATUS_STRIP)
        Me.Controls.Add(Me.DORVANEXRibbon)
        Me.DoubleBuffered = False
        Me.EnableAeroTheme = False
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.IsMdiContainer = True
        Me.Name = "DORVANEX_MAINFORM_2020"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Northwind Planner 2020"
        CType(Me.DORVANEXRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.STATUS_STRIP.ResumeLayout(False)
        Me.STATUS_STRIP.PerformLayout()
        CType(Me.DockingManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS_ZoomContol.ResumeLayout(False)
        Me.TS_ZoomContol.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Con_Menu_Demographics.ResumeLayout(False)
        Me.CMS_LOGO_Action.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
