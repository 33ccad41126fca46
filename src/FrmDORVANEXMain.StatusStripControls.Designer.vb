Partial Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private WithEvents CreateSurveyAreaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripEx3 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSB_Survey_Report As ToolStripButton
    Friend WithEvents RenamePhotosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents STATUS_STRIP As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents TS_LBL_STATUS As ToolStripStatusLabel
    Friend WithEvents TS_LBL_ZOOM As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents cbo_ACTIVEPROD As ToolStripComboBox
    Friend WithEvents TS_PANEL As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents But_Save_Poly As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton2 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents TS_ProgressBar1 As Syncfusion.Windows.Forms.Tools.StatusStripProgressBar
    Friend WithEvents StatusStripDropDownButton1 As Syncfusion.Windows.Forms.Tools.StatusStripDropDownButton
    Friend WithEvents PreviousToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TotalMarketToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_LATLON_TXT As ToolStripButton
    Friend WithEvents SuperToolTip1 As Syncfusion.Windows.Forms.Tools.SuperToolTip
    Friend WithEvents TCDataEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripEx5 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents butcompareJP As ToolStripButton
    Friend WithEvents HPXLSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PowerPointHPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TS_CHECK_Production As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents EditROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TS_BTN_TREND As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents TS_TXT_ACTIVE_CASE As ToolStripStatusLabel
    Friend WithEvents SaveBCGPOLYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadTableToolStripMenuItem As ToolStripMenuItem
    Public WithEvents CkBx_Add_Scale As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents tsAutomaticTactic As ToolStripButton
    Friend WithEvents TS_btn_POI As ToolStripButton

    Private WithEvents Con_Menu_Demographics As ContextMenuStrip
    Private WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ChangesToRectangleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IncomeToSquareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MoveBlockDemandAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PSinGNVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReadXMLSurveyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PgPeruToolStripMenuItem As ToolStripMenuItem
End Class
