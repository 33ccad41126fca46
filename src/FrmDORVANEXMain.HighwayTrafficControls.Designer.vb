Partial Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents tsbCrearSequence As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents PgParaguayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParaguayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradeAreaPPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFacMerch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ApplyTemplateToEDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrechosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestBufferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripEx7 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_BTN_CREATE_BUFFER As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_HIWAY_RPT1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_HIWAY_RPT2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrafficCountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateHeatmapPointsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeafletToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicomXOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripEx9 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_SETTINGS_TRAF_DEM As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents CreateAreasFromFlujosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadJSONBogotaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DrawPoliesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MatchIncomeBogotaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FromPOITToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TemplatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PgSinGNVPRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSB_DISTANCE As ToolStripButton
    Friend WithEvents TSB_LOCATION_INFO As ToolStripButton
    Friend WithEvents TSB_GETPOI As ToolStripButton
    Friend WithEvents TSB_NewOutlet As ToolStripButton
    Friend WithEvents TS_BTN_Loasd_Mkt_Dem_Areas As ToolStripButton
    Friend WithEvents tsGroupboxProductionPrice As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSB_Pop_Tactics As ToolStripButton
    Friend WithEvents TSB_CREATE_PZS As ToolStripButton
    Friend WithEvents SaveRibbonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TS_btn_DrawDemog_for_blue_square As ToolStripButton
    Friend WithEvents TS_CKBX_Traffic_Visualize As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_btn_Traf_Them_Create As ToolStripButton
End Class
