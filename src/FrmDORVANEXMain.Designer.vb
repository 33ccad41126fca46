Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDORVANEXMain))
        Dim ToolTipInfo1 As Syncfusion.Windows.Forms.Tools.ToolTipInfo = New Syncfusion.Windows.Forms.Tools.ToolTipInfo()
        Dim ToolTipInfo2 As Syncfusion.Windows.Forms.Tools.ToolTipInfo = New Syncfusion.Windows.Forms.Tools.ToolTipInfo()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DORVANEXMap = New GMap.NET.WindowsForms.GMapControl()
        Me.CMS_LOGO_Action = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PLOTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelocateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsochroneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemandRptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEx12 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.CkBx_Traffic_Show = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.CkBox_Traffic_Label = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ckbxMoveTraffic = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.tsbCrearSequence = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.CkBxNewTraffic = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_btn_ReloadTraffic = New System.Windows.Forms.ToolStripButton()
        Me.TS_CKBX_Traffic_Visualize = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_btn_Traf_Them_Create = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx13 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton()
        Me.ckbxDemographics = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ckbxMoveDemographic = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.tchNewDemographics = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_RELOAD_DEM = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_Loasd_Mkt_Dem_Areas = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_DrawDemog_for_blue_square = New System.Windows.Forms.ToolStripButton()
        Me.TSbtn_TRENDS = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSBtn_Market_Review = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_OUT_REview = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_Exec_SUM = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_TREND = New System.Windows.Forms.ToolStripButton()
        Me.tsbFacMerch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx6 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSB_Choose_Label = New System.Windows.Forms.ToolStripButton()
        Me.CkbxOutl_labels = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.Ckbx_OUTL_SQUARES = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.cbo_Square_vars = New System.Windows.Forms.ToolStripComboBox()
        Me.btn_OUTL_RELOAD = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ckbxDisplayOUTL = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.btn_ReloadOutl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx10 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.cboMapType = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripEx14 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CkBx_Add_Scale = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ckbx_center_cross = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripCheckBox4 = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripEx15 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSB_NewOutlet = New System.Windows.Forms.ToolStripButton()
        Me.TSB_LOCATION_INFO = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DISTANCE = New System.Windows.Forms.ToolStripButton()
        Me.btn_clear_Dist = New System.Windows.Forms.ToolStripButton()
        Me.TSB_GETPOI = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx16 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSBtn_Traslations = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_Routing = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_FindAddress = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBtn_QuerybyPics = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_ToExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSBTN_QUERY = New System.Windows.Forms.ToolStripButton()
        Me.TS_CBO_ACTION = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.cboLogoAction = New System.Windows.Forms.ToolStripComboBox()
        Me.btn_LogoAction = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboOutlets = New System.Windows.Forms.ToolStripComboBox()
        Me.lbl_Filter = New System.Windows.Forms.ToolStripButton()
        Me.txt_Outl_Filter = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripEx20 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx21Prod = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.butTactics = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.TSBnt_Unlock = New System.Windows.Forms.ToolStripButton()
        Me.tsAutomaticTactic = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton39 = New System.Windows.Forms.ToolStripButton()
        Me.RibbonControlAdv1 = New Syncfusion.Windows.Forms.Tools.RibbonControlAdv()
        Me.TS_TAB_PREFERENCES = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx4 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx29 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx9 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem3 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx36 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem4 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx28 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx39 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSBtn_ProcessTac = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTabItem7 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx22 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx3 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSB_Survey_Report = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTabItem8 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx23 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem9 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx32 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx21 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx2 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx5 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem11 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.tsGroupboxProductionPrice = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem12 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx34 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx35 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx7 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem6 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx24 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripTabItem5 = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem()
        Me.ToolStripEx38 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TSB_CREATE_THEMATIC_MAP = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_btn_Quad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Black = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Blue = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Silver = New System.Windows.Forms.ToolStripButton()
        Me.CKBX_MENU_BUTTON_VISIBLE = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripCheckBox1 = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.Settings = New System.Windows.Forms.ToolStripButton()
        Me.TS_CKBX_ZOOMToolView = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CHECK_Production = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_SETTINGS_TRAF_DEM = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_TRADEAREA_SETTINGS = New System.Windows.Forms.ToolStripButton()
        Me.LoadAreasToolStripButton63 = New System.Windows.Forms.ToolStripButton()
        Me.LoadKMLToolStripButton64 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TravelToolStripButton65 = New System.Windows.Forms.ToolStripButton()
        Me.OverlayToolStripButton66 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.GOOGLEToolStripButton47 = New System.Windows.Forms.ToolStripButton()
        Me.DORVANEXToolStripButton48 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.SyncLocal = New System.Windows.Forms.ToolStripButton()
        Me.SynctoWeb = New System.Windows.Forms.ToolStripButton()
        Me.butcompareJP = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_POI = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton58 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRefreshPutlinPoly = New System.Windows.Forms.ToolStripButton()
        Me.ckbx_Draw_Polygon = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_BTN_CREATE_BUFFER = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_HIWAY_RPT1 = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_HIWAY_RPT2 = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_SaveWinAS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton43 = New System.Windows.Forms.ToolStripButton()
        Me.AboutToolStripButton50 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton51 = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_DrawStaticmap = New System.Windows.Forms.ToolStripButton()
        Me.SwitchToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ExitToolStripButton54 = New System.Windows.Forms.ToolStripButton()
        Me.MarketsToolStripButton67 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton68 = New System.Windows.Forms.ToolStripButton()
        Me.CirclesToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DistanceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.KMLToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonClearPOI = New System.Windows.Forms.ToolStripButton()
        Me.ObjectMarkToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_ClearRoutes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.btn_Layer_control2 = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_OfflineMapping = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Pop_Tactics = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CREATE_PZS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripEx31 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripButton45 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton55 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx37 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timerLoad = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.STATUS_STRIP = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.TS_LBL_STATUS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS_LBL_ZOOM = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_ACTIVEPROD = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_LBL_LANGUAGE = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.TS_PANEL = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.But_Save_Poly = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton2 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripDropDownButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripDropDownButton()
        Me.PreviousToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalMarketToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_ProgressBar1 = New Syncfusion.Windows.Forms.Tools.StatusStripProgressBar()
        Me.TS_TXT_ACTIVE_CASE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_LATLON_TXT = New System.Windows.Forms.ToolStripButton()
        Me.SuperToolTip1 = New Syncfusion.Windows.Forms.Tools.SuperToolTip(Me)
        Me.Con_Menu_Demographics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangesToRectangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeToSquareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveBlockDemandAreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_ZoomContol.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.CMS_LOGO_Action.SuspendLayout()
        CType(Me.RibbonControlAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonControlAdv1.SuspendLayout()
        Me.TS_TAB_PREFERENCES.Panel.SuspendLayout()
        Me.ToolStripTabItem2.Panel.SuspendLayout()
        Me.ToolStripTabItem3.Panel.SuspendLayout()
        Me.ToolStripTabItem4.Panel.SuspendLayout()
        Me.ToolStripEx39.SuspendLayout()
        Me.ToolStripTabItem7.Panel.SuspendLayout()
        Me.ToolStripEx3.SuspendLayout()
        Me.ToolStripTabItem8.Panel.SuspendLayout()
        Me.ToolStripTabItem9.Panel.SuspendLayout()
        Me.ToolStripTabItem11.Panel.SuspendLayout()
        Me.ToolStripTabItem12.Panel.SuspendLayout()
        Me.ToolStripTabItem6.Panel.SuspendLayout()
        Me.ToolStripTabItem5.Panel.SuspendLayout()
        Me.ToolStripEx31.SuspendLayout()
        Me.STATUS_STRIP.SuspendLayout()
        Me.Con_Menu_Demographics.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TS_ZoomContol
        '
        Me.TS_ZoomContol.Dock = System.Windows.Forms.DockStyle.Left
        Me.TS_ZoomContol.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_ZoomContol.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TS_ZoomContol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsZoomMas, Me.tsZoom21, Me.tsZoom20, Me.tsZoom19, Me.tsZoom18, Me.tsZoom17, Me.tsZoom16, Me.tsZoom15, Me.tsZoom14, Me.tsZoom13, Me.tsZoom12, Me.tsZoom11, Me.tsZoom10, Me.tsZoom9, Me.tsZoom8, Me.tsZoom7, Me.tsZoom6, Me.tsZoom5, Me.tsZoom4, Me.tsZoom3, Me.tsZoom2, Me.tsZoom1, Me.tsZoomMenos, Me.ToolStripButton2})
        Me.TS_ZoomContol.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_ZoomContol.Location = New System.Drawing.Point(7, 116)
        Me.TS_ZoomContol.Name = "TS_ZoomContol"
        Me.TS_ZoomContol.Size = New System.Drawing.Size(30, 489)
        Me.TS_ZoomContol.TabIndex = 101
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
        Me.tsZoom5.Size = New System.Drawing.Size(27, 19)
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
        Me.tsZoom4.Size = New System.Drawing.Size(27, 19)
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
        Me.tsZoom3.Size = New System.Drawing.Size(27, 19)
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
        Me.tsZoom2.Size = New System.Drawing.Size(27, 19)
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
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupportToolStripMenuItem, Me.txbDORVANEX, Me.CreateSurveyAreaToolStripMenuItem, Me.EditROToolStripMenuItem, Me.LoadTableToolStripMenuItem, Me.TradeAreaPPTToolStripMenuItem, Me.TestBufferToolStripMenuItem, Me.TrafficCountsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(37, 581)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1223, 24)
        Me.MenuStrip1.TabIndex = 104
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
        Me.DataEntryToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DataEntryToolStripMenuItem.Text = "Data Entry"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'DORVANEXMap
        '
        Me.DORVANEXMap.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.DORVANEXMap.Bearing = 0!
        Me.DORVANEXMap.CanDragMap = True
        Me.DORVANEXMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DORVANEXMap.EmptyTileColor = System.Drawing.Color.Navy
        Me.DORVANEXMap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DORVANEXMap.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DORVANEXMap.GrayScaleMode = False
        Me.DORVANEXMap.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.DORVANEXMap.LevelsKeepInMemory = 5
        Me.DORVANEXMap.Location = New System.Drawing.Point(37, 116)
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
        Me.DORVANEXMap.Size = New System.Drawing.Size(1223, 465)
        Me.DORVANEXMap.TabIndex = 102
        Me.DORVANEXMap.Zoom = 5.0R
        '
        'CMS_LOGO_Action
        '
        Me.CMS_LOGO_Action.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMS_LOGO_Action.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolStripMenuItem, Me.PhotoToolStripMenuItem, Me.StreetviewToolStripMenuItem, Me.OutReviewToolStripMenuItem, Me.PLOTToolStripMenuItem, Me.RelocateToolStripMenuItem, Me.IsochroneToolStripMenuItem, Me.DemandRptToolStripMenuItem})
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
        'StreetviewToolStripMenuItem
        '
        Me.StreetviewToolStripMenuItem.Name = "StreetviewToolStripMenuItem"
        Me.StreetviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.StreetviewToolStripMenuItem.Text = "Streetview"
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
        'DemandRptToolStripMenuItem
        '
        Me.DemandRptToolStripMenuItem.Name = "DemandRptToolStripMenuItem"
        Me.DemandRptToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.DemandRptToolStripMenuItem.Text = "Demand Rpt"
        '
        'ToolStripEx12
        '
        Me.ToolStripEx12.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx12.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx12.Image = Nothing
        Me.ToolStripEx12.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx12.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx12.Name = "ToolStripEx12"
        Me.ToolStripEx12.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx12.TabIndex = 4
        Me.ToolStripEx12.Text = "Traffic"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(65, 50)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Traffic Counts"
        '
        'CkBx_Traffic_Show
        '
        Me.CkBx_Traffic_Show.Name = "CkBx_Traffic_Show"
        Me.CkBx_Traffic_Show.Size = New System.Drawing.Size(67, 19)
        Me.CkBx_Traffic_Show.Text = "Turn on"
        '
        'CkBox_Traffic_Label
        '
        Me.CkBox_Traffic_Label.Name = "CkBox_Traffic_Label"
        Me.CkBox_Traffic_Label.Size = New System.Drawing.Size(59, 19)
        Me.CkBox_Traffic_Label.Text = "Labels"
        '
        'ckbxMoveTraffic
        '
        Me.ckbxMoveTraffic.Name = "ckbxMoveTraffic"
        Me.ckbxMoveTraffic.Size = New System.Drawing.Size(82, 19)
        Me.ckbxMoveTraffic.Text = "Reposition"
        '
        'tsbCrearSequence
        '
        Me.tsbCrearSequence.Name = "tsbCrearSequence"
        Me.tsbCrearSequence.Size = New System.Drawing.Size(101, 19)
        Me.tsbCrearSequence.Text = "Create TC Seq."
        '
        'CkBxNewTraffic
        '
        Me.CkBxNewTraffic.Name = "CkBxNewTraffic"
        Me.CkBxNewTraffic.Size = New System.Drawing.Size(50, 19)
        Me.CkBxNewTraffic.Text = "New"
        '
        'TS_btn_ReloadTraffic
        '
        Me.TS_btn_ReloadTraffic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_ReloadTraffic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_ReloadTraffic.Name = "TS_btn_ReloadTraffic"
        Me.TS_btn_ReloadTraffic.Size = New System.Drawing.Size(47, 19)
        Me.TS_btn_ReloadTraffic.Text = "Reload"
        '
        'TS_CKBX_Traffic_Visualize
        '
        Me.TS_CKBX_Traffic_Visualize.Name = "TS_CKBX_Traffic_Visualize"
        Me.TS_CKBX_Traffic_Visualize.Size = New System.Drawing.Size(71, 19)
        Me.TS_CKBX_Traffic_Visualize.Text = "Visualize"
        '
        'TS_btn_Traf_Them_Create
        '
        Me.TS_btn_Traf_Them_Create.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_Traf_Them_Create.Image = CType(resources.GetObject("TS_btn_Traf_Them_Create.Image"), System.Drawing.Image)
        Me.TS_btn_Traf_Them_Create.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Traf_Them_Create.Name = "TS_btn_Traf_Them_Create"
        Me.TS_btn_Traf_Them_Create.Size = New System.Drawing.Size(65, 19)
        Me.TS_btn_Traf_Them_Create.Text = "Vis_Create"
        Me.TS_btn_Traf_Them_Create.Visible = False
        '
        'ToolStripEx13
        '
        Me.ToolStripEx13.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx13.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx13.Image = Nothing
        Me.ToolStripEx13.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx13.Location = New System.Drawing.Point(17, 1)
        Me.ToolStripEx13.Name = "ToolStripEx13"
        Me.ToolStripEx13.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx13.TabIndex = 5
        Me.ToolStripEx13.Text = "Demographics"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.AutoSize = False
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = CType(resources.GetObject("ToolStripButton27.Image"), System.Drawing.Image)
        Me.ToolStripButton27.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(70, 50)
        Me.ToolStripButton27.ToolTipText = "Demographics"
        '
        'ckbxDemographics
        '
        Me.ckbxDemographics.Name = "ckbxDemographics"
        Me.ckbxDemographics.Size = New System.Drawing.Size(67, 19)
        Me.ckbxDemographics.Text = "Turn on"
        '
        'ckbxMoveDemographic
        '
        Me.ckbxMoveDemographic.Name = "ckbxMoveDemographic"
        Me.ckbxMoveDemographic.Size = New System.Drawing.Size(82, 19)
        Me.ckbxMoveDemographic.Text = "Reposition"
        '
        'tchNewDemographics
        '
        Me.tchNewDemographics.Name = "tchNewDemographics"
        Me.tchNewDemographics.Size = New System.Drawing.Size(87, 19)
        Me.tchNewDemographics.Text = "Create New"
        '
        'TS_RELOAD_DEM
        '
        Me.TS_RELOAD_DEM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_RELOAD_DEM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_RELOAD_DEM.Name = "TS_RELOAD_DEM"
        Me.TS_RELOAD_DEM.Size = New System.Drawing.Size(47, 19)
        Me.TS_RELOAD_DEM.Text = "Reload"
        '
        'TS_BTN_Loasd_Mkt_Dem_Areas
        '
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.Name = "TS_BTN_Loasd_Mkt_Dem_Areas"
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.Size = New System.Drawing.Size(23, 20)
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.Text = "Trend"
        Me.TS_BTN_Loasd_Mkt_Dem_Areas.ToolTipText = "Themathic Income"
        '
        'TS_btn_DrawDemog_for_blue_square
        '
        Me.TS_btn_DrawDemog_for_blue_square.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_DrawDemog_for_blue_square.Image = CType(resources.GetObject("TS_btn_DrawDemog_for_blue_square.Image"), System.Drawing.Image)
        Me.TS_btn_DrawDemog_for_blue_square.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_DrawDemog_for_blue_square.Name = "TS_btn_DrawDemog_for_blue_square"
        Me.TS_btn_DrawDemog_for_blue_square.Size = New System.Drawing.Size(23, 20)
        Me.TS_btn_DrawDemog_for_blue_square.Text = "Load Square_Demog"
        Me.TS_btn_DrawDemog_for_blue_square.ToolTipText = "Load Square Demog"
        '
        'TSbtn_TRENDS
        '
        Me.TSbtn_TRENDS.Dock = System.Windows.Forms.DockStyle.None
        Me.TSbtn_TRENDS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSbtn_TRENDS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.TSbtn_TRENDS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSbtn_TRENDS.Image = Nothing
        Me.TSbtn_TRENDS.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSbtn_TRENDS.Location = New System.Drawing.Point(0, 1)
        Me.TSbtn_TRENDS.Name = "TSbtn_TRENDS"
        Me.TSbtn_TRENDS.Size = New System.Drawing.Size(15, 53)
        Me.TSbtn_TRENDS.TabIndex = 0
        Me.TSbtn_TRENDS.Text = "Analysis"
        '
        'TSBtn_Market_Review
        '
        Me.TSBtn_Market_Review.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TSBtn_Market_Review.Image = CType(resources.GetObject("TSBtn_Market_Review.Image"), System.Drawing.Image)
        Me.TSBtn_Market_Review.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Market_Review.Name = "TSBtn_Market_Review"
        Me.TSBtn_Market_Review.Size = New System.Drawing.Size(64, 22)
        Me.TSBtn_Market_Review.Text = "Market"
        '
        'TSBtn_OUT_REview
        '
        Me.TSBtn_OUT_REview.Image = CType(resources.GetObject("TSBtn_OUT_REview.Image"), System.Drawing.Image)
        Me.TSBtn_OUT_REview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_OUT_REview.Name = "TSBtn_OUT_REview"
        Me.TSBtn_OUT_REview.Size = New System.Drawing.Size(60, 20)
        Me.TSBtn_OUT_REview.Text = "Outlet"
        '
        'TSBtn_Exec_SUM
        '
        Me.TSBtn_Exec_SUM.Image = CType(resources.GetObject("TSBtn_Exec_SUM.Image"), System.Drawing.Image)
        Me.TSBtn_Exec_SUM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Exec_SUM.Name = "TSBtn_Exec_SUM"
        Me.TSBtn_Exec_SUM.Size = New System.Drawing.Size(105, 20)
        Me.TSBtn_Exec_SUM.Text = "Exec Summary"
        '
        'TS_BTN_TREND
        '
        Me.TS_BTN_TREND.AutoSize = False
        Me.TS_BTN_TREND.Image = CType(resources.GetObject("TS_BTN_TREND.Image"), System.Drawing.Image)
        Me.TS_BTN_TREND.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_TREND.Name = "TS_BTN_TREND"
        Me.TS_BTN_TREND.Size = New System.Drawing.Size(69, 60)
        Me.TS_BTN_TREND.Text = "Trends"
        '
        'tsbFacMerch
        '
        Me.tsbFacMerch.BackgroundImage = CType(resources.GetObject("tsbFacMerch.BackgroundImage"), System.Drawing.Image)
        Me.tsbFacMerch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbFacMerch.Image = CType(resources.GetObject("tsbFacMerch.Image"), System.Drawing.Image)
        Me.tsbFacMerch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFacMerch.Name = "tsbFacMerch"
        Me.tsbFacMerch.Size = New System.Drawing.Size(76, 20)
        Me.tsbFacMerch.Tag = "Fac Merch"
        Me.tsbFacMerch.Text = "Var Detail"
        Me.tsbFacMerch.ToolTipText = "Fac Merch Report"
        '
        'ToolStripEx6
        '
        Me.ToolStripEx6.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx6.Image = Nothing
        Me.ToolStripEx6.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx6.Location = New System.Drawing.Point(108, 1)
        Me.ToolStripEx6.Name = "ToolStripEx6"
        Me.ToolStripEx6.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx6.TabIndex = 2
        Me.ToolStripEx6.Text = "Labels"
        '
        'TSB_Choose_Label
        '
        Me.TSB_Choose_Label.Image = CType(resources.GetObject("TSB_Choose_Label.Image"), System.Drawing.Image)
        Me.TSB_Choose_Label.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Choose_Label.Name = "TSB_Choose_Label"
        Me.TSB_Choose_Label.Size = New System.Drawing.Size(67, 22)
        Me.TSB_Choose_Label.Text = "Choose"
        Me.TSB_Choose_Label.ToolTipText = "Choose labels to display"
        '
        'CkbxOutl_labels
        '
        Me.CkbxOutl_labels.Name = "CkbxOutl_labels"
        Me.CkbxOutl_labels.Size = New System.Drawing.Size(64, 19)
        Me.CkbxOutl_labels.Text = "Display"
        '
        'Ckbx_OUTL_SQUARES
        '
        Me.Ckbx_OUTL_SQUARES.Name = "Ckbx_OUTL_SQUARES"
        Me.Ckbx_OUTL_SQUARES.Size = New System.Drawing.Size(78, 19)
        Me.Ckbx_OUTL_SQUARES.Text = "Sq. Labels"
        '
        'cbo_Square_vars
        '
        Me.cbo_Square_vars.AutoSize = False
        Me.cbo_Square_vars.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Square_vars.MaxDropDownItems = 12
        Me.cbo_Square_vars.Name = "cbo_Square_vars"
        Me.cbo_Square_vars.Size = New System.Drawing.Size(95, 24)
        Me.cbo_Square_vars.ToolTipText = "Choose Square variable"
        '
        'btn_OUTL_RELOAD
        '
        Me.btn_OUTL_RELOAD.Dock = System.Windows.Forms.DockStyle.None
        Me.btn_OUTL_RELOAD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OUTL_RELOAD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.btn_OUTL_RELOAD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.btn_OUTL_RELOAD.Image = Nothing
        Me.btn_OUTL_RELOAD.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.btn_OUTL_RELOAD.Location = New System.Drawing.Point(216, 1)
        Me.btn_OUTL_RELOAD.Name = "btn_OUTL_RELOAD"
        Me.btn_OUTL_RELOAD.ShowItemToolTips = True
        Me.btn_OUTL_RELOAD.Size = New System.Drawing.Size(106, 53)
        Me.btn_OUTL_RELOAD.TabIndex = 1
        Me.btn_OUTL_RELOAD.Text = "Outlet"
        '
        'ckbxDisplayOUTL
        '
        Me.ckbxDisplayOUTL.Checked = True
        Me.ckbxDisplayOUTL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxDisplayOUTL.Name = "ckbxDisplayOUTL"
        Me.ckbxDisplayOUTL.Size = New System.Drawing.Size(64, 22)
        Me.ckbxDisplayOUTL.Text = "Display"
        '
        'btn_ReloadOutl
        '
        Me.btn_ReloadOutl.Image = CType(resources.GetObject("btn_ReloadOutl.Image"), System.Drawing.Image)
        Me.btn_ReloadOutl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_ReloadOutl.Name = "btn_ReloadOutl"
        Me.btn_ReloadOutl.Size = New System.Drawing.Size(63, 20)
        Me.btn_ReloadOutl.Text = "Reload"
        Me.btn_ReloadOutl.ToolTipText = "Reload outlets"
        '
        'ToolStripEx10
        '
        Me.ToolStripEx10.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx10.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx10.Image = Nothing
        Me.ToolStripEx10.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx10.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx10.Name = "ToolStripEx10"
        Me.ToolStripEx10.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx10.TabIndex = 3
        Me.ToolStripEx10.Text = "Map Type"
        '
        'cboMapType
        '
        Me.cboMapType.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.cboMapType.Name = "cboMapType"
        Me.cboMapType.Size = New System.Drawing.Size(162, 27)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 53)
        '
        'ToolStripEx14
        '
        Me.ToolStripEx14.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx14.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx14.Image = Nothing
        Me.ToolStripEx14.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx14.Location = New System.Drawing.Point(108, 1)
        Me.ToolStripEx14.Name = "ToolStripEx14"
        Me.ToolStripEx14.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx14.TabIndex = 0
        Me.ToolStripEx14.Text = "Scale"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(80, 50)
        Me.ToolStripLabel1.Text = "Overlays"
        '
        'CkBx_Add_Scale
        '
        Me.CkBx_Add_Scale.Name = "CkBx_Add_Scale"
        Me.CkBx_Add_Scale.Size = New System.Drawing.Size(78, 19)
        Me.CkBx_Add_Scale.Text = "Add Scale"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(87, 19)
        Me.ToolStripButton12.Text = "Image Overlay"
        '
        'ckbx_center_cross
        '
        Me.ckbx_center_cross.Checked = True
        Me.ckbx_center_cross.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbx_center_cross.Name = "ckbx_center_cross"
        Me.ckbx_center_cross.Size = New System.Drawing.Size(93, 19)
        Me.ckbx_center_cross.Text = "Center Cross"
        '
        'ToolStripCheckBox4
        '
        Me.ToolStripCheckBox4.Name = "ToolStripCheckBox4"
        Me.ToolStripCheckBox4.Size = New System.Drawing.Size(19, 17)
        '
        'ToolStripEx15
        '
        Me.ToolStripEx15.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx15.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx15.Image = Nothing
        Me.ToolStripEx15.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx15.Location = New System.Drawing.Point(216, 1)
        Me.ToolStripEx15.Name = "ToolStripEx15"
        Me.ToolStripEx15.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx15.TabIndex = 4
        Me.ToolStripEx15.Text = "Map interactive functions"
        '
        'TSB_NewOutlet
        '
        Me.TSB_NewOutlet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TSB_NewOutlet.CheckOnClick = True
        Me.TSB_NewOutlet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_NewOutlet.Image = CType(resources.GetObject("TSB_NewOutlet.Image"), System.Drawing.Image)
        Me.TSB_NewOutlet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NewOutlet.Name = "TSB_NewOutlet"
        Me.TSB_NewOutlet.Size = New System.Drawing.Size(65, 22)
        Me.TSB_NewOutlet.Text = "New Outlet"
        Me.TSB_NewOutlet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_LOCATION_INFO
        '
        Me.TSB_LOCATION_INFO.CheckOnClick = True
        Me.TSB_LOCATION_INFO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_LOCATION_INFO.Image = CType(resources.GetObject("TSB_LOCATION_INFO.Image"), System.Drawing.Image)
        Me.TSB_LOCATION_INFO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LOCATION_INFO.Name = "TSB_LOCATION_INFO"
        Me.TSB_LOCATION_INFO.Size = New System.Drawing.Size(50, 34)
        Me.TSB_LOCATION_INFO.Text = "Loc Info"
        Me.TSB_LOCATION_INFO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSB_LOCATION_INFO.ToolTipText = "Right click on map to get details about the location clicked"
        '
        'TSB_DISTANCE
        '
        Me.TSB_DISTANCE.CheckOnClick = True
        Me.TSB_DISTANCE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_DISTANCE.Image = CType(resources.GetObject("TSB_DISTANCE.Image"), System.Drawing.Image)
        Me.TSB_DISTANCE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DISTANCE.Name = "TSB_DISTANCE"
        Me.TSB_DISTANCE.Size = New System.Drawing.Size(53, 34)
        Me.TSB_DISTANCE.Text = "Distance"
        Me.TSB_DISTANCE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSB_DISTANCE.ToolTipText = "Calculate distance on consecutive left clicks "
        '
        'btn_clear_Dist
        '
        Me.btn_clear_Dist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btn_clear_Dist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_clear_Dist.Name = "btn_clear_Dist"
        Me.btn_clear_Dist.Size = New System.Drawing.Size(38, 19)
        Me.btn_clear_Dist.Text = "Clear"
        Me.btn_clear_Dist.Visible = False
        '
        'TSB_GETPOI
        '
        Me.TSB_GETPOI.CheckOnClick = True
        Me.TSB_GETPOI.Image = CType(resources.GetObject("TSB_GETPOI.Image"), System.Drawing.Image)
        Me.TSB_GETPOI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GETPOI.Name = "TSB_GETPOI"
        Me.TSB_GETPOI.Size = New System.Drawing.Size(30, 35)
        Me.TSB_GETPOI.Text = "POI"
        Me.TSB_GETPOI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripEx16
        '
        Me.ToolStripEx16.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx16.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx16.Image = Nothing
        Me.ToolStripEx16.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx16.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx16.Name = "ToolStripEx16"
        Me.ToolStripEx16.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx16.TabIndex = 0
        Me.ToolStripEx16.Text = "Support"
        '
        'TSBtn_Traslations
        '
        Me.TSBtn_Traslations.Image = CType(resources.GetObject("TSBtn_Traslations.Image"), System.Drawing.Image)
        Me.TSBtn_Traslations.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Traslations.Name = "TSBtn_Traslations"
        Me.TSBtn_Traslations.Size = New System.Drawing.Size(84, 20)
        Me.TSBtn_Traslations.Text = "Translation"
        '
        'TSBtn_Routing
        '
        Me.TSBtn_Routing.Image = CType(resources.GetObject("TSBtn_Routing.Image"), System.Drawing.Image)
        Me.TSBtn_Routing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Routing.Name = "TSBtn_Routing"
        Me.TSBtn_Routing.Size = New System.Drawing.Size(69, 20)
        Me.TSBtn_Routing.Text = "Routing"
        '
        'TSBtn_FindAddress
        '
        Me.TSBtn_FindAddress.Image = CType(resources.GetObject("TSBtn_FindAddress.Image"), System.Drawing.Image)
        Me.TSBtn_FindAddress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_FindAddress.Name = "TSBtn_FindAddress"
        Me.TSBtn_FindAddress.Size = New System.Drawing.Size(95, 20)
        Me.TSBtn_FindAddress.Text = "Find Address"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 53)
        '
        'TSBtn_QuerybyPics
        '
        Me.TSBtn_QuerybyPics.Image = CType(resources.GetObject("TSBtn_QuerybyPics.Image"), System.Drawing.Image)
        Me.TSBtn_QuerybyPics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_QuerybyPics.Name = "TSBtn_QuerybyPics"
        Me.TSBtn_QuerybyPics.Size = New System.Drawing.Size(100, 20)
        Me.TSBtn_QuerybyPics.Text = "Query w/ Pics"
        '
        'TS_btn_ToExcel
        '
        Me.TS_btn_ToExcel.Image = CType(resources.GetObject("TS_btn_ToExcel.Image"), System.Drawing.Image)
        Me.TS_btn_ToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_ToExcel.Name = "TS_btn_ToExcel"
        Me.TS_btn_ToExcel.Size = New System.Drawing.Size(69, 20)
        Me.TS_btn_ToExcel.Text = "To Excel"
        Me.TS_btn_ToExcel.Visible = False
        '
        'TSBTN_QUERY
        '
        Me.TSBTN_QUERY.Image = CType(resources.GetObject("TSBTN_QUERY.Image"), System.Drawing.Image)
        Me.TSBTN_QUERY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTN_QUERY.Name = "TSBTN_QUERY"
        Me.TSBTN_QUERY.Size = New System.Drawing.Size(59, 20)
        Me.TSBTN_QUERY.Text = "Query"
        '
        'TS_CBO_ACTION
        '
        Me.TS_CBO_ACTION.Dock = System.Windows.Forms.DockStyle.None
        Me.TS_CBO_ACTION.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_CBO_ACTION.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.TS_CBO_ACTION.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_CBO_ACTION.Image = Nothing
        Me.TS_CBO_ACTION.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TS_CBO_ACTION.Location = New System.Drawing.Point(0, 1)
        Me.TS_CBO_ACTION.Name = "TS_CBO_ACTION"
        Me.TS_CBO_ACTION.Size = New System.Drawing.Size(106, 53)
        Me.TS_CBO_ACTION.TabIndex = 4
        Me.TS_CBO_ACTION.Text = "Select Outlet"
        '
        'cboLogoAction
        '
        Me.cboLogoAction.AutoSize = False
        Me.cboLogoAction.DropDownHeight = 160
        Me.cboLogoAction.DropDownWidth = 140
        Me.cboLogoAction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLogoAction.IntegralHeight = False
        Me.cboLogoAction.MaxDropDownItems = 15
        Me.cboLogoAction.Name = "cboLogoAction"
        Me.cboLogoAction.Size = New System.Drawing.Size(121, 24)
        '
        'btn_LogoAction
        '
        Me.btn_LogoAction.Image = CType(resources.GetObject("btn_LogoAction.Image"), System.Drawing.Image)
        Me.btn_LogoAction.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_LogoAction.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_LogoAction.Name = "btn_LogoAction"
        Me.btn_LogoAction.Size = New System.Drawing.Size(74, 29)
        Me.btn_LogoAction.Text = " Action"
        Me.btn_LogoAction.ToolTipText = "Execute function on selected outlet"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 53)
        '
        'cboOutlets
        '
        Me.cboOutlets.AutoSize = False
        Me.cboOutlets.DropDownHeight = 140
        Me.cboOutlets.DropDownWidth = 300
        Me.cboOutlets.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutlets.IntegralHeight = False
        Me.cboOutlets.Name = "cboOutlets"
        Me.cboOutlets.Size = New System.Drawing.Size(200, 24)
        Me.cboOutlets.ToolTipText = "Choose to center Outlet/Store in the map"
        '
        'lbl_Filter
        '
        Me.lbl_Filter.Image = CType(resources.GetObject("lbl_Filter.Image"), System.Drawing.Image)
        Me.lbl_Filter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lbl_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lbl_Filter.Name = "lbl_Filter"
        Me.lbl_Filter.Size = New System.Drawing.Size(65, 29)
        Me.lbl_Filter.Text = " Filter"
        '
        'txt_Outl_Filter
        '
        Me.txt_Outl_Filter.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_Outl_Filter.Name = "txt_Outl_Filter"
        Me.txt_Outl_Filter.Size = New System.Drawing.Size(58, 23)
        Me.txt_Outl_Filter.Text = "Filter"
        Me.txt_Outl_Filter.ToolTipText = "Enter filtering expression"
        '
        'ToolStripEx20
        '
        Me.ToolStripEx20.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx20.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx20.Image = Nothing
        Me.ToolStripEx20.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx20.Location = New System.Drawing.Point(108, 1)
        Me.ToolStripEx20.Name = "ToolStripEx20"
        Me.ToolStripEx20.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx20.TabIndex = 0
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.AutoSize = False
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton28.Image = CType(resources.GetObject("ToolStripButton28.Image"), System.Drawing.Image)
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(23, 50)
        Me.ToolStripButton28.Text = "ToolStripButton28"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.AutoSize = False
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(80, 40)
        Me.ToolStripButton18.Text = "Price Chart"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.AutoSize = False
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(100, 40)
        Me.ToolStripButton19.Text = "Price Areas"
        Me.ToolStripButton19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.AutoSize = False
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(80, 40)
        Me.ToolStripButton20.Text = "Choose KC"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.AutoSize = False
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(80, 40)
        Me.ToolStripButton21.Text = "load/ Edit"
        '
        'ToolStripEx21Prod
        '
        Me.ToolStripEx21Prod.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx21Prod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx21Prod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx21Prod.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx21Prod.Image = Nothing
        Me.ToolStripEx21Prod.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx21Prod.Location = New System.Drawing.Point(17, 1)
        Me.ToolStripEx21Prod.Name = "ToolStripEx21Prod"
        Me.ToolStripEx21Prod.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx21Prod.TabIndex = 1
        Me.ToolStripEx21Prod.Text = "Simulations or Tactics"
        '
        'butTactics
        '
        Me.butTactics.Image = CType(resources.GetObject("butTactics.Image"), System.Drawing.Image)
        Me.butTactics.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.butTactics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butTactics.Name = "butTactics"
        Me.butTactics.Size = New System.Drawing.Size(95, 39)
        Me.butTactics.Text = "Tactics"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(97, 20)
        Me.ToolStripButton14.Text = "Tactic Results"
        Me.ToolStripButton14.Visible = False
        '
        'TSBnt_Unlock
        '
        Me.TSBnt_Unlock.Image = CType(resources.GetObject("TSBnt_Unlock.Image"), System.Drawing.Image)
        Me.TSBnt_Unlock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBnt_Unlock.Name = "TSBnt_Unlock"
        Me.TSBnt_Unlock.Size = New System.Drawing.Size(64, 20)
        Me.TSBnt_Unlock.Text = "Unlock"
        '
        'tsAutomaticTactic
        '
        Me.tsAutomaticTactic.Image = CType(resources.GetObject("tsAutomaticTactic.Image"), System.Drawing.Image)
        Me.tsAutomaticTactic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAutomaticTactic.Name = "tsAutomaticTactic"
        Me.tsAutomaticTactic.Size = New System.Drawing.Size(121, 20)
        Me.tsAutomaticTactic.Text = "Automatic Tactics"
        '
        'ToolStripButton39
        '
        Me.ToolStripButton39.AutoSize = False
        Me.ToolStripButton39.Image = CType(resources.GetObject("ToolStripButton39.Image"), System.Drawing.Image)
        Me.ToolStripButton39.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton39.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton39.Name = "ToolStripButton39"
        Me.ToolStripButton39.Size = New System.Drawing.Size(110, 50)
        Me.ToolStripButton39.Text = "Tactic Results"
        '
        'RibbonControlAdv1
        '
        Me.RibbonControlAdv1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControlAdv1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControlAdv1.Header.AddMainItem(Me.TS_TAB_PREFERENCES)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem2)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem3)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem4)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem7)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem8)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem9)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem11)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem12)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem6)
        Me.RibbonControlAdv1.Header.AddMainItem(Me.ToolStripTabItem5)
        Me.RibbonControlAdv1.LauncherStyle = CType(3, Syncfusion.Windows.Forms.Tools.LauncherStyle)
        Me.RibbonControlAdv1.Location = New System.Drawing.Point(1, 0)
        Me.RibbonControlAdv1.MenuButtonFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControlAdv1.MenuButtonImage = CType(resources.GetObject("RibbonControlAdv1.MenuButtonImage"), System.Drawing.Image)
        Me.RibbonControlAdv1.MenuButtonText = ""
        Me.RibbonControlAdv1.MenuColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.RibbonControlAdv1.Name = "RibbonControlAdv1"
        Me.RibbonControlAdv1.Office2013ColorScheme = Syncfusion.Windows.Forms.Tools.Office2013ColorScheme.DarkGray
        Me.RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
        '
        'RibbonControlAdv1.OfficeMenu
        '
        Me.RibbonControlAdv1.OfficeMenu.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RibbonControlAdv1.OfficeMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RibbonControlAdv1.OfficeMenu.DropShadowEnabled = False
        Me.RibbonControlAdv1.OfficeMenu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.RibbonControlAdv1.OfficeMenu.Name = "OfficeMenu"
        Me.RibbonControlAdv1.OfficeMenu.Size = New System.Drawing.Size(12, 65)
        Me.RibbonControlAdv1.OfficeMenu.Text = "Stuff"
        Me.RibbonControlAdv1.QuickPanelImageLayout = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RibbonControlAdv1.RibbonHeaderImage = Syncfusion.Windows.Forms.Tools.RibbonHeaderImage.None
        Me.RibbonControlAdv1.SelectedTab = Me.ToolStripTabItem11
        Me.RibbonControlAdv1.Show2010CustomizeQuickItemDialog = True
        Me.RibbonControlAdv1.ShowContextMenu = False
        Me.RibbonControlAdv1.ShowLauncher = False
        Me.RibbonControlAdv1.ShowRibbonDisplayOptionButton = True
        Me.RibbonControlAdv1.Size = New System.Drawing.Size(1265, 115)
        Me.RibbonControlAdv1.SystemText.QuickAccessDialogDropDownName = "Start menu"
        Me.RibbonControlAdv1.SystemText.RenameDisplayLabelText = "&Display Name:"
        Me.RibbonControlAdv1.TabIndex = 107
        Me.RibbonControlAdv1.Text = "Market"
        Me.RibbonControlAdv1.ThemeStyle.MoreCommandsStyle.PropertyGridViewBorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.RibbonControlAdv1.TitleColor = System.Drawing.Color.Black
        Me.RibbonControlAdv1.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControlAdv1.UpdateUIOnAppIdle = True
        '
        'TS_TAB_PREFERENCES
        '
        Me.TS_TAB_PREFERENCES.Name = "TS_TAB_PREFERENCES"
        '
        'TS_TAB_PREFERENCES.Panel
        '
        Me.TS_TAB_PREFERENCES.Panel.Controls.Add(Me.ToolStripEx4)
        Me.TS_TAB_PREFERENCES.Panel.Controls.Add(Me.ToolStripEx29)
        Me.TS_TAB_PREFERENCES.Panel.Name = "RibbonPanel1"
        Me.TS_TAB_PREFERENCES.Panel.ScrollPosition = 0
        Me.TS_TAB_PREFERENCES.Panel.TabIndex = 2
        Me.TS_TAB_PREFERENCES.Panel.Text = "Preferences"
        Me.TS_TAB_PREFERENCES.Position = 0
        Me.TS_TAB_PREFERENCES.Size = New System.Drawing.Size(80, 21)
        Me.TS_TAB_PREFERENCES.Text = "Preferences"
        '
        'ToolStripEx4
        '
        Me.ToolStripEx4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx4.Image = Nothing
        Me.ToolStripEx4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx4.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx4.Name = "ToolStripEx4"
        Me.ToolStripEx4.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx4.TabIndex = 3
        Me.ToolStripEx4.Text = "Color Scheme"
        '
        'ToolStripEx29
        '
        Me.ToolStripEx29.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx29.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx29.Image = Nothing
        Me.ToolStripEx29.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx29.Location = New System.Drawing.Point(17, 1)
        Me.ToolStripEx29.Name = "ToolStripEx29"
        Me.ToolStripEx29.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx29.TabIndex = 7
        Me.ToolStripEx29.Text = "Settings"
        '
        'ToolStripTabItem2
        '
        Me.ToolStripTabItem2.Name = "ToolStripTabItem2"
        '
        'ToolStripTabItem2.Panel
        '
        Me.ToolStripTabItem2.Panel.Controls.Add(Me.ToolStripEx12)
        Me.ToolStripTabItem2.Panel.Controls.Add(Me.ToolStripEx13)
        Me.ToolStripTabItem2.Panel.Controls.Add(Me.ToolStripEx9)
        Me.ToolStripTabItem2.Panel.Name = "RibbonPanel2"
        Me.ToolStripTabItem2.Panel.ScrollPosition = 0
        Me.ToolStripTabItem2.Panel.TabIndex = 3
        Me.ToolStripTabItem2.Panel.Text = "Traffic / Demographics"
        Me.ToolStripTabItem2.Position = 1
        Me.ToolStripTabItem2.Size = New System.Drawing.Size(137, 21)
        Me.ToolStripTabItem2.Text = "Traffic / Demographics"
        '
        'ToolStripEx9
        '
        Me.ToolStripEx9.AutoSize = False
        Me.ToolStripEx9.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx9.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx9.Image = Nothing
        Me.ToolStripEx9.Location = New System.Drawing.Point(34, 1)
        Me.ToolStripEx9.Name = "ToolStripEx9"
        Me.ToolStripEx9.Size = New System.Drawing.Size(41, 53)
        Me.ToolStripEx9.TabIndex = 6
        '
        'ToolStripTabItem3
        '
        Me.ToolStripTabItem3.Name = "ToolStripTabItem3"
        '
        'ToolStripTabItem3.Panel
        '
        Me.ToolStripTabItem3.Panel.Controls.Add(Me.ToolStripEx36)
        Me.ToolStripTabItem3.Panel.Name = "RibbonPanel3"
        Me.ToolStripTabItem3.Panel.ScrollPosition = 0
        Me.ToolStripTabItem3.Panel.TabIndex = 4
        Me.ToolStripTabItem3.Panel.Text = "Trade Area"
        Me.ToolStripTabItem3.Position = 2
        Me.ToolStripTabItem3.Size = New System.Drawing.Size(72, 21)
        Me.ToolStripTabItem3.Text = "Trade Area"
        '
        'ToolStripEx36
        '
        Me.ToolStripEx36.AutoSize = False
        Me.ToolStripEx36.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx36.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx36.Image = Nothing
        Me.ToolStripEx36.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx36.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx36.Name = "ToolStripEx36"
        Me.ToolStripEx36.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx36.TabIndex = 1
        Me.ToolStripEx36.Text = "Trade Area"
        '
        'ToolStripTabItem4
        '
        Me.ToolStripTabItem4.Name = "ToolStripTabItem4"
        '
        'ToolStripTabItem4.Panel
        '
        Me.ToolStripTabItem4.Panel.Controls.Add(Me.TSbtn_TRENDS)
        Me.ToolStripTabItem4.Panel.Controls.Add(Me.ToolStripEx21Prod)
        Me.ToolStripTabItem4.Panel.Controls.Add(Me.ToolStripEx28)
        Me.ToolStripTabItem4.Panel.Controls.Add(Me.ToolStripEx39)
        Me.ToolStripTabItem4.Panel.Name = "RibbonPanel4"
        Me.ToolStripTabItem4.Panel.ScrollPosition = 0
        Me.ToolStripTabItem4.Panel.TabIndex = 5
        Me.ToolStripTabItem4.Panel.Text = "Planner"
        Me.ToolStripTabItem4.Position = 3
        Me.ToolStripTabItem4.Size = New System.Drawing.Size(56, 21)
        Me.ToolStripTabItem4.Text = "Planner"
        Me.ToolStripTabItem4.ToolTipText = " "
        '
        'ToolStripEx28
        '
        Me.ToolStripEx28.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx28.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx28.Image = Nothing
        Me.ToolStripEx28.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx28.Location = New System.Drawing.Point(34, 1)
        Me.ToolStripEx28.Name = "ToolStripEx28"
        Me.ToolStripEx28.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx28.TabIndex = 2
        Me.ToolStripEx28.Text = "Quadrant"
        '
        'ToolStripEx39
        '
        Me.ToolStripEx39.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx39.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx39.Image = Nothing
        Me.ToolStripEx39.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx39.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBtn_ProcessTac, Me.ToolStripButton39})
        Me.ToolStripEx39.Location = New System.Drawing.Point(796, 1)
        Me.ToolStripEx39.Name = "ToolStripEx39"
        Me.ToolStripEx39.Size = New System.Drawing.Size(248, 60)
        Me.ToolStripEx39.TabIndex = 3
        Me.ToolStripEx39.Text = "Tactic"
        Me.ToolStripEx39.Visible = False
        '
        'TSBtn_ProcessTac
        '
        Me.TSBtn_ProcessTac.AutoSize = False
        Me.TSBtn_ProcessTac.Image = CType(resources.GetObject("TSBtn_ProcessTac.Image"), System.Drawing.Image)
        Me.TSBtn_ProcessTac.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBtn_ProcessTac.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_ProcessTac.Name = "TSBtn_ProcessTac"
        Me.TSBtn_ProcessTac.Size = New System.Drawing.Size(100, 50)
        Me.TSBtn_ProcessTac.Text = "Process"
        '
        'ToolStripTabItem7
        '
        Me.ToolStripTabItem7.Name = "ToolStripTabItem7"
        '
        'ToolStripTabItem7.Panel
        '
        Me.ToolStripTabItem7.Panel.Controls.Add(Me.TS_CBO_ACTION)
        Me.ToolStripTabItem7.Panel.Controls.Add(Me.ToolStripEx6)
        Me.ToolStripTabItem7.Panel.Controls.Add(Me.btn_OUTL_RELOAD)
        Me.ToolStripTabItem7.Panel.Controls.Add(Me.ToolStripEx22)
        Me.ToolStripTabItem7.Panel.Controls.Add(Me.ToolStripEx3)
        Me.ToolStripTabItem7.Panel.Name = "RibbonPanel5"
        Me.ToolStripTabItem7.Panel.ScrollPosition = 0
        Me.ToolStripTabItem7.Panel.TabIndex = 8
        Me.ToolStripTabItem7.Panel.Text = "Outlets"
        Me.ToolStripTabItem7.Position = 4
        Me.ToolStripTabItem7.Size = New System.Drawing.Size(52, 21)
        Me.ToolStripTabItem7.Text = "Outlets"
        '
        'ToolStripEx22
        '
        Me.ToolStripEx22.AllowItemReorder = True
        Me.ToolStripEx22.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx22.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx22.Image = Nothing
        Me.ToolStripEx22.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx22.Location = New System.Drawing.Point(324, 1)
        Me.ToolStripEx22.Name = "ToolStripEx22"
        Me.ToolStripEx22.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx22.TabIndex = 5
        '
        'ToolStripEx3
        '
        Me.ToolStripEx3.AutoSize = False
        Me.ToolStripEx3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx3.Image = Nothing
        Me.ToolStripEx3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Survey_Report})
        Me.ToolStripEx3.Location = New System.Drawing.Point(1111, 1)
        Me.ToolStripEx3.Name = "ToolStripEx3"
        Me.ToolStripEx3.Size = New System.Drawing.Size(100, 66)
        Me.ToolStripEx3.TabIndex = 6
        Me.ToolStripEx3.Visible = False
        '
        'TSB_Survey_Report
        '
        Me.TSB_Survey_Report.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Survey_Report.Image = CType(resources.GetObject("TSB_Survey_Report.Image"), System.Drawing.Image)
        Me.TSB_Survey_Report.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Survey_Report.Name = "TSB_Survey_Report"
        Me.TSB_Survey_Report.Size = New System.Drawing.Size(87, 63)
        Me.TSB_Survey_Report.Text = "Survey Report"
        '
        'ToolStripTabItem8
        '
        Me.ToolStripTabItem8.Name = "ToolStripTabItem8"
        '
        'ToolStripTabItem8.Panel
        '
        Me.ToolStripTabItem8.Panel.Controls.Add(Me.ToolStripEx10)
        Me.ToolStripTabItem8.Panel.Controls.Add(Me.ToolStripEx14)
        Me.ToolStripTabItem8.Panel.Controls.Add(Me.ToolStripEx15)
        Me.ToolStripTabItem8.Panel.Controls.Add(Me.ToolStripEx23)
        Me.ToolStripTabItem8.Panel.Name = "RibbonPanel6"
        Me.ToolStripTabItem8.Panel.ScrollPosition = 0
        Me.ToolStripTabItem8.Panel.TabIndex = 9
        Me.ToolStripTabItem8.Panel.Text = "Map"
        Me.ToolStripTabItem8.Position = 5
        Me.ToolStripTabItem8.Size = New System.Drawing.Size(36, 21)
        Me.ToolStripTabItem8.Text = "Map"
        '
        'ToolStripEx23
        '
        Me.ToolStripEx23.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx23.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx23.Image = Nothing
        Me.ToolStripEx23.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx23.Location = New System.Drawing.Point(324, 1)
        Me.ToolStripEx23.Name = "ToolStripEx23"
        Me.ToolStripEx23.Size = New System.Drawing.Size(106, 53)
        Me.ToolStripEx23.TabIndex = 7
        Me.ToolStripEx23.Text = "Other"
        '
        'ToolStripTabItem9
        '
        Me.ToolStripTabItem9.Name = "ToolStripTabItem9"
        '
        'ToolStripTabItem9.Panel
        '
        Me.ToolStripTabItem9.Panel.Controls.Add(Me.ToolStripEx16)
        Me.ToolStripTabItem9.Panel.Controls.Add(Me.ToolStripEx32)
        Me.ToolStripTabItem9.Panel.Controls.Add(Me.ToolStripEx21)
        Me.ToolStripTabItem9.Panel.Controls.Add(Me.ToolStripEx2)
        Me.ToolStripTabItem9.Panel.Controls.Add(Me.ToolStripEx5)
        Me.ToolStripTabItem9.Panel.Name = "RibbonPanel7"
        Me.ToolStripTabItem9.Panel.ScrollPosition = 0
        Me.ToolStripTabItem9.Panel.TabIndex = 10
        Me.ToolStripTabItem9.Panel.Text = "Support"
        Me.ToolStripTabItem9.Position = 6
        Me.ToolStripTabItem9.Size = New System.Drawing.Size(56, 21)
        Me.ToolStripTabItem9.Text = "Support"
        '
        'ToolStripEx32
        '
        Me.ToolStripEx32.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx32.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx32.Image = Nothing
        Me.ToolStripEx32.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx32.Location = New System.Drawing.Point(17, 1)
        Me.ToolStripEx32.Name = "ToolStripEx32"
        Me.ToolStripEx32.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx32.TabIndex = 1
        Me.ToolStripEx32.Text = "Street View"
        '
        'ToolStripEx21
        '
        Me.ToolStripEx21.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx21.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx21.Image = Nothing
        Me.ToolStripEx21.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx21.Location = New System.Drawing.Point(34, 1)
        Me.ToolStripEx21.Name = "ToolStripEx21"
        Me.ToolStripEx21.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx21.TabIndex = 2
        '
        'ToolStripEx2
        '
        Me.ToolStripEx2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx2.Image = Nothing
        Me.ToolStripEx2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx2.Location = New System.Drawing.Point(51, 1)
        Me.ToolStripEx2.Name = "ToolStripEx2"
        Me.ToolStripEx2.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx2.TabIndex = 3
        Me.ToolStripEx2.Text = "DB Synchronize"
        '
        'ToolStripEx5
        '
        Me.ToolStripEx5.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx5.Image = Nothing
        Me.ToolStripEx5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx5.Location = New System.Drawing.Point(68, 1)
        Me.ToolStripEx5.Name = "ToolStripEx5"
        Me.ToolStripEx5.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx5.TabIndex = 4
        '
        'ToolStripTabItem11
        '
        Me.ToolStripTabItem11.Name = "ToolStripTabItem11"
        '
        'ToolStripTabItem11.Panel
        '
        Me.ToolStripTabItem11.Panel.Controls.Add(Me.tsGroupboxProductionPrice)
        Me.ToolStripTabItem11.Panel.Controls.Add(Me.ToolStripEx20)
        Me.ToolStripTabItem11.Panel.Name = "RibbonPanel8"
        Me.ToolStripTabItem11.Panel.ScrollPosition = 0
        Me.ToolStripTabItem11.Panel.TabIndex = 12
        Me.ToolStripTabItem11.Panel.Text = "Pricing"
        Me.ToolStripTabItem11.Position = 7
        Me.ToolStripTabItem11.Size = New System.Drawing.Size(51, 21)
        Me.ToolStripTabItem11.Text = "Pricing"
        '
        'tsGroupboxProductionPrice
        '
        Me.tsGroupboxProductionPrice.Dock = System.Windows.Forms.DockStyle.None
        Me.tsGroupboxProductionPrice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsGroupboxProductionPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.tsGroupboxProductionPrice.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsGroupboxProductionPrice.Image = Nothing
        Me.tsGroupboxProductionPrice.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsGroupboxProductionPrice.Location = New System.Drawing.Point(0, 1)
        Me.tsGroupboxProductionPrice.Name = "tsGroupboxProductionPrice"
        Me.tsGroupboxProductionPrice.Size = New System.Drawing.Size(106, 53)
        Me.tsGroupboxProductionPrice.TabIndex = 1
        Me.tsGroupboxProductionPrice.Text = "Production"
        '
        'ToolStripTabItem12
        '
        Me.ToolStripTabItem12.Name = "ToolStripTabItem12"
        '
        'ToolStripTabItem12.Panel
        '
        Me.ToolStripTabItem12.Panel.Controls.Add(Me.ToolStripEx34)
        Me.ToolStripTabItem12.Panel.Controls.Add(Me.ToolStripEx35)
        Me.ToolStripTabItem12.Panel.Controls.Add(Me.ToolStripEx7)
        Me.ToolStripTabItem12.Panel.Name = "RibbonPanel9"
        Me.ToolStripTabItem12.Panel.ScrollPosition = 0
        Me.ToolStripTabItem12.Panel.TabIndex = 13
        Me.ToolStripTabItem12.Panel.Text = "Areas / Polygons"
        Me.ToolStripTabItem12.Position = 8
        Me.ToolStripTabItem12.Size = New System.Drawing.Size(105, 21)
        Me.ToolStripTabItem12.Text = "Areas / Polygons"
        '
        'ToolStripEx34
        '
        Me.ToolStripEx34.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx34.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx34.Image = Nothing
        Me.ToolStripEx34.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx34.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx34.Name = "ToolStripEx34"
        Me.ToolStripEx34.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx34.TabIndex = 1
        Me.ToolStripEx34.Text = "Layer"
        '
        'ToolStripEx35
        '
        Me.ToolStripEx35.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx35.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx35.Image = Nothing
        Me.ToolStripEx35.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx35.Location = New System.Drawing.Point(17, 1)
        Me.ToolStripEx35.Name = "ToolStripEx35"
        Me.ToolStripEx35.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx35.TabIndex = 2
        Me.ToolStripEx35.Text = "Polygons"
        '
        'ToolStripEx7
        '
        Me.ToolStripEx7.AutoSize = False
        Me.ToolStripEx7.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx7.Image = Nothing
        Me.ToolStripEx7.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx7.Location = New System.Drawing.Point(34, 1)
        Me.ToolStripEx7.Name = "ToolStripEx7"
        Me.ToolStripEx7.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx7.TabIndex = 3
        Me.ToolStripEx7.Text = "Street / Highway Analysis"
        '
        'ToolStripTabItem6
        '
        Me.ToolStripTabItem6.Name = "ToolStripTabItem6"
        '
        'ToolStripTabItem6.Panel
        '
        Me.ToolStripTabItem6.Panel.Controls.Add(Me.ToolStripEx24)
        Me.ToolStripTabItem6.Panel.Name = "RibbonPanel10"
        Me.ToolStripTabItem6.Panel.ScrollPosition = 0
        Me.ToolStripTabItem6.Panel.TabIndex = 14
        Me.ToolStripTabItem6.Panel.Text = "Window"
        Me.ToolStripTabItem6.Position = 9
        Me.ToolStripTabItem6.Size = New System.Drawing.Size(57, 21)
        Me.ToolStripTabItem6.Text = "Window"
        '
        'ToolStripEx24
        '
        Me.ToolStripEx24.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx24.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx24.Image = Nothing
        Me.ToolStripEx24.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx24.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx24.Name = "ToolStripEx24"
        Me.ToolStripEx24.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx24.TabIndex = 0
        Me.ToolStripEx24.Text = "Window"
        '
        'ToolStripTabItem5
        '
        Me.ToolStripTabItem5.Name = "ToolStripTabItem5"
        '
        'ToolStripTabItem5.Panel
        '
        Me.ToolStripTabItem5.Panel.Controls.Add(Me.ToolStripEx38)
        Me.ToolStripTabItem5.Panel.Name = "RibbonPanel11"
        Me.ToolStripTabItem5.Panel.ScrollPosition = 0
        Me.ToolStripTabItem5.Panel.TabIndex = 15
        Me.ToolStripTabItem5.Panel.Text = "Clear"
        Me.ToolStripTabItem5.Position = 10
        Me.ToolStripTabItem5.Size = New System.Drawing.Size(43, 21)
        Me.ToolStripTabItem5.Text = "Clear"
        '
        'ToolStripEx38
        '
        Me.ToolStripEx38.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx38.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx38.Image = Nothing
        Me.ToolStripEx38.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx38.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx38.Name = "ToolStripEx38"
        Me.ToolStripEx38.Size = New System.Drawing.Size(15, 53)
        Me.ToolStripEx38.TabIndex = 3
        '
        'TSB_CREATE_THEMATIC_MAP
        '
        Me.TSB_CREATE_THEMATIC_MAP.Image = CType(resources.GetObject("TSB_CREATE_THEMATIC_MAP.Image"), System.Drawing.Image)
        Me.TSB_CREATE_THEMATIC_MAP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CREATE_THEMATIC_MAP.Name = "TSB_CREATE_THEMATIC_MAP"
        Me.TSB_CREATE_THEMATIC_MAP.Size = New System.Drawing.Size(103, 20)
        Me.TSB_CREATE_THEMATIC_MAP.Text = "Thematic Map"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TS_btn_Quad
        '
        Me.TS_btn_Quad.Image = CType(resources.GetObject("TS_btn_Quad.Image"), System.Drawing.Image)
        Me.TS_btn_Quad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Quad.Name = "TS_btn_Quad"
        Me.TS_btn_Quad.Size = New System.Drawing.Size(56, 22)
        Me.TS_btn_Quad.Text = "Quad"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(58, 19)
        Me.ToolStripButton6.Text = "Rank List"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripButton7.Text = "Summary"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripButton4.Text = "Smart Quad"
        '
        'TS_btn_Black
        '
        Me.TS_btn_Black.AutoSize = False
        Me.TS_btn_Black.CheckOnClick = True
        Me.TS_btn_Black.Image = CType(resources.GetObject("TS_btn_Black.Image"), System.Drawing.Image)
        Me.TS_btn_Black.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Black.Name = "TS_btn_Black"
        Me.TS_btn_Black.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.TS_btn_Black.Size = New System.Drawing.Size(85, 50)
        Me.TS_btn_Black.Text = "Black    "
        Me.TS_btn_Black.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TS_btn_Blue
        '
        Me.TS_btn_Blue.AutoSize = False
        Me.TS_btn_Blue.Checked = True
        Me.TS_btn_Blue.CheckOnClick = True
        Me.TS_btn_Blue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_btn_Blue.Image = CType(resources.GetObject("TS_btn_Blue.Image"), System.Drawing.Image)
        Me.TS_btn_Blue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Blue.Name = "TS_btn_Blue"
        Me.TS_btn_Blue.Padding = New System.Windows.Forms.Padding(3, 0, 2, 0)
        Me.TS_btn_Blue.Size = New System.Drawing.Size(85, 50)
        Me.TS_btn_Blue.Text = "Blue     "
        '
        'TS_btn_Silver
        '
        Me.TS_btn_Silver.AutoSize = False
        Me.TS_btn_Silver.CheckOnClick = True
        Me.TS_btn_Silver.Image = CType(resources.GetObject("TS_btn_Silver.Image"), System.Drawing.Image)
        Me.TS_btn_Silver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Silver.Name = "TS_btn_Silver"
        Me.TS_btn_Silver.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.TS_btn_Silver.Size = New System.Drawing.Size(84, 50)
        Me.TS_btn_Silver.Text = "Silver    "
        '
        'CKBX_MENU_BUTTON_VISIBLE
        '
        Me.CKBX_MENU_BUTTON_VISIBLE.Name = "CKBX_MENU_BUTTON_VISIBLE"
        Me.CKBX_MENU_BUTTON_VISIBLE.Size = New System.Drawing.Size(133, 19)
        Me.CKBX_MENU_BUTTON_VISIBLE.Text = "Menu Button Visible"
        Me.CKBX_MENU_BUTTON_VISIBLE.Visible = False
        '
        'ToolStripCheckBox1
        '
        Me.ToolStripCheckBox1.Checked = True
        Me.ToolStripCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripCheckBox1.Name = "ToolStripCheckBox1"
        Me.ToolStripCheckBox1.Size = New System.Drawing.Size(89, 19)
        Me.ToolStripCheckBox1.Text = "Quick Panel"
        '
        'Settings
        '
        Me.Settings.Image = CType(resources.GetObject("Settings.Image"), System.Drawing.Image)
        Me.Settings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(69, 20)
        Me.Settings.Text = "Settings"
        Me.Settings.ToolTipText = "Choose your session settings"
        '
        'TS_CKBX_ZOOMToolView
        '
        Me.TS_CKBX_ZOOMToolView.Checked = True
        Me.TS_CKBX_ZOOMToolView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_CKBX_ZOOMToolView.Name = "TS_CKBX_ZOOMToolView"
        Me.TS_CKBX_ZOOMToolView.Size = New System.Drawing.Size(86, 19)
        Me.TS_CKBX_ZOOMToolView.Text = "View Zoom"
        Me.TS_CKBX_ZOOMToolView.ToolTipText = "Auto-Hide Zoom"
        '
        'TS_CHECK_Production
        '
        Me.TS_CHECK_Production.Name = "TS_CHECK_Production"
        Me.TS_CHECK_Production.Size = New System.Drawing.Size(85, 19)
        Me.TS_CHECK_Production.Text = "Production"
        '
        'TS_SETTINGS_TRAF_DEM
        '
        Me.TS_SETTINGS_TRAF_DEM.AutoSize = False
        Me.TS_SETTINGS_TRAF_DEM.Image = CType(resources.GetObject("TS_SETTINGS_TRAF_DEM.Image"), System.Drawing.Image)
        Me.TS_SETTINGS_TRAF_DEM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_SETTINGS_TRAF_DEM.Name = "TS_SETTINGS_TRAF_DEM"
        Me.TS_SETTINGS_TRAF_DEM.Size = New System.Drawing.Size(104, 30)
        Me.TS_SETTINGS_TRAF_DEM.Text = "Settings"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TS_TRADEAREA_SETTINGS
        '
        Me.TS_TRADEAREA_SETTINGS.Image = CType(resources.GetObject("TS_TRADEAREA_SETTINGS.Image"), System.Drawing.Image)
        Me.TS_TRADEAREA_SETTINGS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_TRADEAREA_SETTINGS.Name = "TS_TRADEAREA_SETTINGS"
        Me.TS_TRADEAREA_SETTINGS.Size = New System.Drawing.Size(69, 22)
        Me.TS_TRADEAREA_SETTINGS.Text = "Settings"
        '
        'LoadAreasToolStripButton63
        '
        Me.LoadAreasToolStripButton63.Image = CType(resources.GetObject("LoadAreasToolStripButton63.Image"), System.Drawing.Image)
        Me.LoadAreasToolStripButton63.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LoadAreasToolStripButton63.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LoadAreasToolStripButton63.Name = "LoadAreasToolStripButton63"
        Me.LoadAreasToolStripButton63.Size = New System.Drawing.Size(99, 34)
        Me.LoadAreasToolStripButton63.Text = "Load Areas"
        Me.LoadAreasToolStripButton63.Visible = False
        '
        'LoadKMLToolStripButton64
        '
        Me.LoadKMLToolStripButton64.Image = CType(resources.GetObject("LoadKMLToolStripButton64.Image"), System.Drawing.Image)
        Me.LoadKMLToolStripButton64.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LoadKMLToolStripButton64.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LoadKMLToolStripButton64.Name = "LoadKMLToolStripButton64"
        Me.LoadKMLToolStripButton64.Size = New System.Drawing.Size(94, 34)
        Me.LoadKMLToolStripButton64.Text = "Load KML"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 35)
        '
        'TravelToolStripButton65
        '
        Me.TravelToolStripButton65.Image = CType(resources.GetObject("TravelToolStripButton65.Image"), System.Drawing.Image)
        Me.TravelToolStripButton65.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TravelToolStripButton65.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TravelToolStripButton65.Name = "TravelToolStripButton65"
        Me.TravelToolStripButton65.Size = New System.Drawing.Size(100, 34)
        Me.TravelToolStripButton65.Text = "Isodistance"
        Me.TravelToolStripButton65.Visible = False
        '
        'OverlayToolStripButton66
        '
        Me.OverlayToolStripButton66.Image = CType(resources.GetObject("OverlayToolStripButton66.Image"), System.Drawing.Image)
        Me.OverlayToolStripButton66.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OverlayToolStripButton66.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OverlayToolStripButton66.Name = "OverlayToolStripButton66"
        Me.OverlayToolStripButton66.Size = New System.Drawing.Size(117, 34)
        Me.OverlayToolStripButton66.Text = "Image Overlay"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(63, 19)
        Me.ToolStripButton9.Text = "Isochrone"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'GOOGLEToolStripButton47
        '
        Me.GOOGLEToolStripButton47.Image = CType(resources.GetObject("GOOGLEToolStripButton47.Image"), System.Drawing.Image)
        Me.GOOGLEToolStripButton47.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GOOGLEToolStripButton47.Name = "GOOGLEToolStripButton47"
        Me.GOOGLEToolStripButton47.Size = New System.Drawing.Size(82, 20)
        Me.GOOGLEToolStripButton47.Text = "StreetView"
        '
        'DORVANEXToolStripButton48
        '
        Me.DORVANEXToolStripButton48.Image = CType(resources.GetObject("DORVANEXToolStripButton48.Image"), System.Drawing.Image)
        Me.DORVANEXToolStripButton48.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DORVANEXToolStripButton48.Name = "DORVANEXToolStripButton48"
        Me.DORVANEXToolStripButton48.Size = New System.Drawing.Size(75, 20)
        Me.DORVANEXToolStripButton48.Text = "DORVANEXView"
        Me.DORVANEXToolStripButton48.Visible = False
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripButton13.Text = "Import Files"
        '
        'SyncLocal
        '
        Me.SyncLocal.Image = CType(resources.GetObject("SyncLocal.Image"), System.Drawing.Image)
        Me.SyncLocal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SyncLocal.Name = "SyncLocal"
        Me.SyncLocal.Size = New System.Drawing.Size(55, 22)
        Me.SyncLocal.Text = "Local"
        Me.SyncLocal.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'SynctoWeb
        '
        Me.SynctoWeb.Image = CType(resources.GetObject("SynctoWeb.Image"), System.Drawing.Image)
        Me.SynctoWeb.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SynctoWeb.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SynctoWeb.Name = "SynctoWeb"
        Me.SynctoWeb.Size = New System.Drawing.Size(51, 20)
        Me.SynctoWeb.Text = "Web"
        '
        'butcompareJP
        '
        Me.butcompareJP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butcompareJP.Name = "butcompareJP"
        Me.butcompareJP.Size = New System.Drawing.Size(60, 22)
        Me.butcompareJP.Text = "Compare"
        Me.butcompareJP.ToolTipText = "Compare Prev Year -- Japan"
        '
        'TS_btn_POI
        '
        Me.TS_btn_POI.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_POI.Image = CType(resources.GetObject("TS_btn_POI.Image"), System.Drawing.Image)
        Me.TS_btn_POI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_POI.Name = "TS_btn_POI"
        Me.TS_btn_POI.Size = New System.Drawing.Size(30, 22)
        Me.TS_btn_POI.Text = "POI"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripButton3.Text = "Boundary"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton58
        '
        Me.ToolStripButton58.AutoSize = False
        Me.ToolStripButton58.Image = CType(resources.GetObject("ToolStripButton58.Image"), System.Drawing.Image)
        Me.ToolStripButton58.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton58.Name = "ToolStripButton58"
        Me.ToolStripButton58.Size = New System.Drawing.Size(65, 30)
        Me.ToolStripButton58.Text = "KML"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRefreshPutlinPoly
        '
        Me.tsbRefreshPutlinPoly.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRefreshPutlinPoly.Image = CType(resources.GetObject("tsbRefreshPutlinPoly.Image"), System.Drawing.Image)
        Me.tsbRefreshPutlinPoly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefreshPutlinPoly.Name = "tsbRefreshPutlinPoly"
        Me.tsbRefreshPutlinPoly.Size = New System.Drawing.Size(23, 22)
        Me.tsbRefreshPutlinPoly.Text = "Update Sites in polygon"
        '
        'ckbx_Draw_Polygon
        '
        Me.ckbx_Draw_Polygon.Name = "ckbx_Draw_Polygon"
        Me.ckbx_Draw_Polygon.Size = New System.Drawing.Size(79, 19)
        Me.ckbx_Draw_Polygon.Text = "Draw Poly"
        Me.ckbx_Draw_Polygon.ToolTipText = "Draw  a new polygon"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 20)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        '
        'TS_BTN_CREATE_BUFFER
        '
        Me.TS_BTN_CREATE_BUFFER.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_CREATE_BUFFER.Name = "TS_BTN_CREATE_BUFFER"
        Me.TS_BTN_CREATE_BUFFER.Size = New System.Drawing.Size(80, 22)
        Me.TS_BTN_CREATE_BUFFER.Text = "Create Buffer"
        '
        'TS_BTN_HIWAY_RPT1
        '
        Me.TS_BTN_HIWAY_RPT1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_HIWAY_RPT1.Name = "TS_BTN_HIWAY_RPT1"
        Me.TS_BTN_HIWAY_RPT1.Size = New System.Drawing.Size(55, 19)
        Me.TS_BTN_HIWAY_RPT1.Text = "Report 1"
        '
        'TS_BTN_HIWAY_RPT2
        '
        Me.TS_BTN_HIWAY_RPT2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_HIWAY_RPT2.Name = "TS_BTN_HIWAY_RPT2"
        Me.TS_BTN_HIWAY_RPT2.Size = New System.Drawing.Size(52, 19)
        Me.TS_BTN_HIWAY_RPT2.Text = "Report2"
        '
        'TSBtn_SaveWinAS
        '
        Me.TSBtn_SaveWinAS.Image = CType(resources.GetObject("TSBtn_SaveWinAS.Image"), System.Drawing.Image)
        Me.TSBtn_SaveWinAS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_SaveWinAS.Name = "TSBtn_SaveWinAS"
        Me.TSBtn_SaveWinAS.Size = New System.Drawing.Size(110, 20)
        Me.TSBtn_SaveWinAS.Text = "Save window as"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 35)
        '
        'HelpToolStripButton43
        '
        Me.HelpToolStripButton43.Image = CType(resources.GetObject("HelpToolStripButton43.Image"), System.Drawing.Image)
        Me.HelpToolStripButton43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HelpToolStripButton43.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton43.Name = "HelpToolStripButton43"
        Me.HelpToolStripButton43.Size = New System.Drawing.Size(52, 20)
        Me.HelpToolStripButton43.Text = "Help"
        '
        'AboutToolStripButton50
        '
        Me.AboutToolStripButton50.Image = CType(resources.GetObject("AboutToolStripButton50.Image"), System.Drawing.Image)
        Me.AboutToolStripButton50.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AboutToolStripButton50.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AboutToolStripButton50.Name = "AboutToolStripButton50"
        Me.AboutToolStripButton50.Size = New System.Drawing.Size(74, 34)
        Me.AboutToolStripButton50.Text = "About"
        '
        'ToolStripButton51
        '
        Me.ToolStripButton51.Image = CType(resources.GetObject("ToolStripButton51.Image"), System.Drawing.Image)
        Me.ToolStripButton51.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton51.Name = "ToolStripButton51"
        Me.ToolStripButton51.Size = New System.Drawing.Size(138, 20)
        Me.ToolStripButton51.Text = "Window to clipboard"
        '
        'tsbExport
        '
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(63, 19)
        Me.tsbExport.Text = "Export BD"
        '
        'TSBtn_DrawStaticmap
        '
        Me.TSBtn_DrawStaticmap.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBtn_DrawStaticmap.Image = CType(resources.GetObject("TSBtn_DrawStaticmap.Image"), System.Drawing.Image)
        Me.TSBtn_DrawStaticmap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_DrawStaticmap.Name = "TSBtn_DrawStaticmap"
        Me.TSBtn_DrawStaticmap.Size = New System.Drawing.Size(97, 19)
        Me.TSBtn_DrawStaticmap.Text = "Draw Static Map"
        '
        'SwitchToolStripButton4
        '
        Me.SwitchToolStripButton4.Image = CType(resources.GetObject("SwitchToolStripButton4.Image"), System.Drawing.Image)
        Me.SwitchToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SwitchToolStripButton4.Name = "SwitchToolStripButton4"
        Me.SwitchToolStripButton4.Size = New System.Drawing.Size(102, 20)
        Me.SwitchToolStripButton4.Text = "Swtich market"
        '
        'ExitToolStripButton54
        '
        Me.ExitToolStripButton54.Image = CType(resources.GetObject("ExitToolStripButton54.Image"), System.Drawing.Image)
        Me.ExitToolStripButton54.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolStripButton54.Name = "ExitToolStripButton54"
        Me.ExitToolStripButton54.Size = New System.Drawing.Size(46, 20)
        Me.ExitToolStripButton54.Text = "Exit"
        '
        'MarketsToolStripButton67
        '
        Me.MarketsToolStripButton67.Image = CType(resources.GetObject("MarketsToolStripButton67.Image"), System.Drawing.Image)
        Me.MarketsToolStripButton67.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MarketsToolStripButton67.Name = "MarketsToolStripButton67"
        Me.MarketsToolStripButton67.Size = New System.Drawing.Size(69, 22)
        Me.MarketsToolStripButton67.Text = "Markers"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton68
        '
        Me.ToolStripButton68.Image = CType(resources.GetObject("ToolStripButton68.Image"), System.Drawing.Image)
        Me.ToolStripButton68.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton68.Name = "ToolStripButton68"
        Me.ToolStripButton68.Size = New System.Drawing.Size(76, 20)
        Me.ToolStripButton68.Text = "Polygons"
        '
        'CirclesToolStripButton
        '
        Me.CirclesToolStripButton.Image = CType(resources.GetObject("CirclesToolStripButton.Image"), System.Drawing.Image)
        Me.CirclesToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CirclesToolStripButton.Name = "CirclesToolStripButton"
        Me.CirclesToolStripButton.Size = New System.Drawing.Size(62, 20)
        Me.CirclesToolStripButton.Text = "Circles"
        '
        'DistanceToolStripButton
        '
        Me.DistanceToolStripButton.Image = CType(resources.GetObject("DistanceToolStripButton.Image"), System.Drawing.Image)
        Me.DistanceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DistanceToolStripButton.Name = "DistanceToolStripButton"
        Me.DistanceToolStripButton.Size = New System.Drawing.Size(102, 20)
        Me.DistanceToolStripButton.Text = "Clear Distance"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 35)
        '
        'KMLToolStripButton
        '
        Me.KMLToolStripButton.Image = CType(resources.GetObject("KMLToolStripButton.Image"), System.Drawing.Image)
        Me.KMLToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.KMLToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.KMLToolStripButton.Name = "KMLToolStripButton"
        Me.KMLToolStripButton.Size = New System.Drawing.Size(65, 34)
        Me.KMLToolStripButton.Text = "KML"
        '
        'ToolStripButtonClearPOI
        '
        Me.ToolStripButtonClearPOI.Image = CType(resources.GetObject("ToolStripButtonClearPOI.Image"), System.Drawing.Image)
        Me.ToolStripButtonClearPOI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonClearPOI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonClearPOI.Name = "ToolStripButtonClearPOI"
        Me.ToolStripButtonClearPOI.Size = New System.Drawing.Size(45, 29)
        Me.ToolStripButtonClearPOI.Text = "POI"
        '
        'ObjectMarkToolStripButton
        '
        Me.ObjectMarkToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ObjectMarkToolStripButton.Image = CType(resources.GetObject("ObjectMarkToolStripButton.Image"), System.Drawing.Image)
        Me.ObjectMarkToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ObjectMarkToolStripButton.Name = "ObjectMarkToolStripButton"
        Me.ObjectMarkToolStripButton.Size = New System.Drawing.Size(51, 19)
        Me.ObjectMarkToolStripButton.Text = "Objects"
        '
        'TS_btn_ClearRoutes
        '
        Me.TS_btn_ClearRoutes.Image = CType(resources.GetObject("TS_btn_ClearRoutes.Image"), System.Drawing.Image)
        Me.TS_btn_ClearRoutes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_ClearRoutes.Name = "TS_btn_ClearRoutes"
        Me.TS_btn_ClearRoutes.Size = New System.Drawing.Size(63, 20)
        Me.TS_btn_ClearRoutes.Text = "Routes"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripButton8.Text = "Tactics"
        '
        'btn_Layer_control2
        '
        Me.btn_Layer_control2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Layer_control2.Image = CType(resources.GetObject("btn_Layer_control2.Image"), System.Drawing.Image)
        Me.btn_Layer_control2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Layer_control2.Name = "btn_Layer_control2"
        Me.btn_Layer_control2.Size = New System.Drawing.Size(76, 22)
        Me.btn_Layer_control2.Text = "Layer Control"
        Me.btn_Layer_control2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSBtn_OfflineMapping
        '
        Me.TSBtn_OfflineMapping.Image = CType(resources.GetObject("TSBtn_OfflineMapping.Image"), System.Drawing.Image)
        Me.TSBtn_OfflineMapping.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_OfflineMapping.Name = "TSBtn_OfflineMapping"
        Me.TSBtn_OfflineMapping.Size = New System.Drawing.Size(98, 35)
        Me.TSBtn_OfflineMapping.Text = "Offline Mapping"
        Me.TSBtn_OfflineMapping.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_Pop_Tactics
        '
        Me.TSB_Pop_Tactics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Pop_Tactics.Image = CType(resources.GetObject("TSB_Pop_Tactics.Image"), System.Drawing.Image)
        Me.TSB_Pop_Tactics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Pop_Tactics.Name = "TSB_Pop_Tactics"
        Me.TSB_Pop_Tactics.Size = New System.Drawing.Size(96, 19)
        Me.TSB_Pop_Tactics.Text = "Populate Tactics"
        '
        'TSB_CREATE_PZS
        '
        Me.TSB_CREATE_PZS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_CREATE_PZS.Image = CType(resources.GetObject("TSB_CREATE_PZS.Image"), System.Drawing.Image)
        Me.TSB_CREATE_PZS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CREATE_PZS.Name = "TSB_CREATE_PZS"
        Me.TSB_CREATE_PZS.Size = New System.Drawing.Size(68, 19)
        Me.TSB_CREATE_PZS.Text = "Create PZS"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.AutoSize = False
        Me.ToolStripEx1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx1.Location = New System.Drawing.Point(296, 1)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(100, 109)
        Me.ToolStripEx1.TabIndex = 4
        '
        'ToolStripEx31
        '
        Me.ToolStripEx31.AutoSize = False
        Me.ToolStripEx31.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ToolStripEx31.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx31.Image = Nothing
        Me.ToolStripEx31.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx31.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton45})
        Me.ToolStripEx31.Location = New System.Drawing.Point(0, 1)
        Me.ToolStripEx31.Name = "ToolStripEx31"
        Me.ToolStripEx31.Size = New System.Drawing.Size(100, 73)
        Me.ToolStripEx31.TabIndex = 2
        '
        'ToolStripButton45
        '
        Me.ToolStripButton45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton45.Image = CType(resources.GetObject("ToolStripButton45.Image"), System.Drawing.Image)
        Me.ToolStripButton45.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton45.Name = "ToolStripButton45"
        Me.ToolStripButton45.Size = New System.Drawing.Size(105, 19)
        Me.ToolStripButton45.Text = "ToolStripButton44"
        '
        'ToolStripButton55
        '
        Me.ToolStripButton55.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton55.Image = CType(resources.GetObject("ToolStripButton55.Image"), System.Drawing.Image)
        Me.ToolStripButton55.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton55.Name = "ToolStripButton55"
        Me.ToolStripButton55.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton55.Text = "ToolStripButton55"
        '
        'ToolStripEx37
        '
        Me.ToolStripEx37.AutoSize = False
        Me.ToolStripEx37.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEx37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx37.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx37.Image = Nothing
        Me.ToolStripEx37.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx37.Location = New System.Drawing.Point(102, 1)
        Me.ToolStripEx37.Name = "ToolStripEx37"
        Me.ToolStripEx37.Size = New System.Drawing.Size(100, 109)
        Me.ToolStripEx37.TabIndex = 0
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 6)
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'timerLoad
        '
        Me.timerLoad.Interval = 3000
        '
        'STATUS_STRIP
        '
        Me.STATUS_STRIP.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.STATUS_STRIP.BeforeTouchSize = New System.Drawing.Size(1253, 31)
        Me.STATUS_STRIP.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.STATUS_STRIP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_STATUS, Me.TS_LBL_ZOOM, Me.StatusStripPanelItem1, Me.TS_LBL_LANGUAGE, Me.TS_PANEL, Me.But_Save_Poly, Me.StatusStripButton2, Me.StatusStripDropDownButton1, Me.TS_ProgressBar1, Me.TS_TXT_ACTIVE_CASE, Me.StatusStripPanelItem3})
        Me.STATUS_STRIP.Location = New System.Drawing.Point(6, 606)
        Me.STATUS_STRIP.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.STATUS_STRIP.Name = "STATUS_STRIP"
        Me.STATUS_STRIP.Size = New System.Drawing.Size(1253, 31)
        Me.STATUS_STRIP.TabIndex = 111
        Me.STATUS_STRIP.Text = "BASE CASE"
        '
        'TS_LBL_STATUS
        '
        Me.TS_LBL_STATUS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TS_LBL_STATUS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_LBL_STATUS.Name = "TS_LBL_STATUS"
        Me.TS_LBL_STATUS.Size = New System.Drawing.Size(39, 15)
        Me.TS_LBL_STATUS.Text = "Status"
        Me.TS_LBL_STATUS.Visible = False
        '
        'TS_LBL_ZOOM
        '
        Me.TS_LBL_ZOOM.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.TS_LBL_ZOOM.Name = "TS_LBL_ZOOM"
        Me.TS_LBL_ZOOM.Size = New System.Drawing.Size(39, 15)
        Me.TS_LBL_ZOOM.Text = "Zoom"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.cbo_ACTIVEPROD})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(203, 25)
        Me.StatusStripPanelItem1.Text = "Gas"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(74, 20)
        Me.ToolStripLabel4.Text = "Active Prod: "
        '
        'cbo_ACTIVEPROD
        '
        Me.cbo_ACTIVEPROD.Name = "cbo_ACTIVEPROD"
        Me.cbo_ACTIVEPROD.Size = New System.Drawing.Size(121, 23)
        '
        'TS_LBL_LANGUAGE
        '
        Me.TS_LBL_LANGUAGE.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.TS_LBL_LANGUAGE.Name = "TS_LBL_LANGUAGE"
        Me.TS_LBL_LANGUAGE.Size = New System.Drawing.Size(59, 15)
        Me.TS_LBL_LANGUAGE.Text = "Language"
        '
        'TS_PANEL
        '
        Me.TS_PANEL.BorderStyle = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle)
        Me.TS_PANEL.CausesValidation = False
        Me.TS_PANEL.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TS_PANEL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.TS_PANEL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TS_PANEL.Name = "TS_PANEL"
        Me.TS_PANEL.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.TS_PANEL.Size = New System.Drawing.Size(108, 27)
        Me.TS_PANEL.Text = "ToolStripPanelItem2"
        Me.TS_PANEL.ToolTipText = "Current User"
        Me.TS_PANEL.Transparent = True
        Me.TS_PANEL.UseStandardLayout = True
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "User"
        ToolTipInfo1.Body.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo1.Body.Text = "Current user"
        ToolTipInfo1.Footer.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo1.Header.Size = New System.Drawing.Size(20, 20)
        Me.SuperToolTip1.SetToolTip(Me.ToolStripTextBox1, ToolTipInfo1)
        Me.ToolStripTextBox1.ToolTipText = "Curent User"
        '
        'But_Save_Poly
        '
        Me.But_Save_Poly.BackgroundImage = CType(resources.GetObject("But_Save_Poly.BackgroundImage"), System.Drawing.Image)
        Me.But_Save_Poly.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.But_Save_Poly.CheckOnClick = True
        Me.But_Save_Poly.Image = CType(resources.GetObject("But_Save_Poly.Image"), System.Drawing.Image)
        Me.But_Save_Poly.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.But_Save_Poly.Name = "But_Save_Poly"
        Me.But_Save_Poly.Size = New System.Drawing.Size(102, 24)
        Me.But_Save_Poly.Text = "Save Polygon"
        Me.But_Save_Poly.Visible = False
        '
        'StatusStripButton2
        '
        Me.StatusStripButton2.Image = CType(resources.GetObject("StatusStripButton2.Image"), System.Drawing.Image)
        Me.StatusStripButton2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton2.Name = "StatusStripButton2"
        Me.StatusStripButton2.Size = New System.Drawing.Size(24, 24)
        Me.StatusStripButton2.ToolTipText = "Layer Control"
        '
        'StatusStripDropDownButton1
        '
        Me.StatusStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousToolStripMenuItem1, Me.TotalMarketToolStripMenuItem1})
        Me.StatusStripDropDownButton1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripDropDownButton1.Name = "StatusStripDropDownButton1"
        Me.StatusStripDropDownButton1.Size = New System.Drawing.Size(45, 19)
        Me.StatusStripDropDownButton1.Text = "View"
        '
        'PreviousToolStripMenuItem1
        '
        Me.PreviousToolStripMenuItem1.Name = "PreviousToolStripMenuItem1"
        Me.PreviousToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.PreviousToolStripMenuItem1.Text = "Previous"
        '
        'TotalMarketToolStripMenuItem1
        '
        Me.TotalMarketToolStripMenuItem1.Name = "TotalMarketToolStripMenuItem1"
        Me.TotalMarketToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TotalMarketToolStripMenuItem1.Text = "Total Market"
        '
        'TS_ProgressBar1
        '
        Me.TS_ProgressBar1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.TS_ProgressBar1.Name = "TS_ProgressBar1"
        Me.TS_ProgressBar1.Size = New System.Drawing.Size(100, 14)
        Me.TS_ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.TS_ProgressBar1.Visible = False
        '
        'TS_TXT_ACTIVE_CASE
        '
        Me.TS_TXT_ACTIVE_CASE.Name = "TS_TXT_ACTIVE_CASE"
        Me.TS_TXT_ACTIVE_CASE.Size = New System.Drawing.Size(119, 15)
        Me.TS_TXT_ACTIVE_CASE.Text = "ToolStripStatusLabel1"
        '
        'StatusStripPanelItem3
        '
        Me.StatusStripPanelItem3.CausesValidation = False
        Me.StatusStripPanelItem3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LATLON_TXT})
        Me.StatusStripPanelItem3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem3.Name = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.StatusStripPanelItem3.Size = New System.Drawing.Size(56, 25)
        Me.StatusStripPanelItem3.Text = "StatusStripPanelItem3"
        ToolTipInfo2.Body.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo2.Footer.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo2.Header.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo2.Header.Text = "Map center Lat/Lon"
        Me.SuperToolTip1.SetToolTip(Me.StatusStripPanelItem3, ToolTipInfo2)
        Me.StatusStripPanelItem3.Transparent = True
        '
        'TS_LATLON_TXT
        '
        Me.TS_LATLON_TXT.Image = CType(resources.GetObject("TS_LATLON_TXT.Image"), System.Drawing.Image)
        Me.TS_LATLON_TXT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_LATLON_TXT.Name = "TS_LATLON_TXT"
        Me.TS_LATLON_TXT.Size = New System.Drawing.Size(52, 20)
        Me.TS_LATLON_TXT.Text = "(X,Y)"
        Me.TS_LATLON_TXT.ToolTipText = "Center Lat/lon"
        '
        'SuperToolTip1
        '
        Me.SuperToolTip1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(218, Byte), Integer))
        '
        'Con_Menu_Demographics
        '
        Me.Con_Menu_Demographics.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Con_Menu_Demographics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ChangesToRectangleToolStripMenuItem, Me.IncomeToSquareToolStripMenuItem, Me.MoveBlockDemandAreasToolStripMenuItem})
        Me.Con_Menu_Demographics.Name = "CMS_LOGO_Action"
        Me.Con_Menu_Demographics.Size = New System.Drawing.Size(215, 92)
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
        'FrmDORVANEXMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1267, 643)
        Me.ColorScheme = CType(2, Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType)
        Me.Controls.Add(Me.DORVANEXMap)
        Me.Controls.Add(Me.STATUS_STRIP)
        Me.Controls.Add(Me.RibbonControlAdv1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TS_ZoomContol)
        Me.HelpButtonImage = CType(resources.GetObject("$this.HelpButtonImage"), System.Drawing.Image)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDORVANEXMain"
        Me.Padding = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TS_ZoomContol.ResumeLayout(False)
        Me.TS_ZoomContol.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CMS_LOGO_Action.ResumeLayout(False)
        CType(Me.RibbonControlAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonControlAdv1.ResumeLayout(False)
        Me.RibbonControlAdv1.PerformLayout()
        Me.TS_TAB_PREFERENCES.Panel.ResumeLayout(False)
        Me.TS_TAB_PREFERENCES.Panel.PerformLayout()
        Me.ToolStripTabItem2.Panel.ResumeLayout(False)
        Me.ToolStripTabItem2.Panel.PerformLayout()
        Me.ToolStripTabItem3.Panel.ResumeLayout(False)
        Me.ToolStripTabItem4.Panel.ResumeLayout(False)
        Me.ToolStripTabItem4.Panel.PerformLayout()
        Me.ToolStripEx39.ResumeLayout(False)
        Me.ToolStripEx39.PerformLayout()
        Me.ToolStripTabItem7.Panel.ResumeLayout(False)
        Me.ToolStripTabItem7.Panel.PerformLayout()
        Me.ToolStripEx3.ResumeLayout(False)
        Me.ToolStripEx3.PerformLayout()
        Me.ToolStripTabItem8.Panel.ResumeLayout(False)
        Me.ToolStripTabItem8.Panel.PerformLayout()
        Me.ToolStripTabItem9.Panel.ResumeLayout(False)
        Me.ToolStripTabItem9.Panel.PerformLayout()
        Me.ToolStripTabItem11.Panel.ResumeLayout(False)
        Me.ToolStripTabItem11.Panel.PerformLayout()
        Me.ToolStripTabItem12.Panel.ResumeLayout(False)
        Me.ToolStripTabItem12.Panel.PerformLayout()
        Me.ToolStripTabItem6.Panel.ResumeLayout(False)
        Me.ToolStripTabItem6.Panel.PerformLayout()
        Me.ToolStripTabItem5.Panel.ResumeLayout(False)
        Me.ToolStripTabItem5.Panel.PerformLayout()
        Me.ToolStripEx31.ResumeLayout(False)
        Me.ToolStripEx31.PerformLayout()
        Me.STATUS_STRIP.ResumeLayout(False)
        Me.STATUS_STRIP.PerformLayout()
        Me.Con_Menu_Demographics.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
