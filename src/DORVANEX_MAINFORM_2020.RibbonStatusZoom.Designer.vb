Partial Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents DORVANEXRibbon As Syncfusion.Windows.Forms.Tools.RibbonControlAdv
    Friend WithEvents STATUS_STRIP As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents TS_LBL_ZOOM As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents Active_Prod As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_ACTIVEPROD As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents But_Save_Poly As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents SS_BTN_LAYER_CONTROL As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripDropDownButton1 As Syncfusion.Windows.Forms.Tools.StatusStripDropDownButton
    Friend WithEvents PreviousToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalMarketToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_ProgressBar1 As Syncfusion.Windows.Forms.Tools.StatusStripProgressBar
    Friend WithEvents TS_LATLON_TXT As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents TS_LBL_STATUS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TS_PI_USER As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_TXT_ACTIVE_CASE As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents DockingManager1 As Syncfusion.Windows.Forms.Tools.DockingManager
    Friend WithEvents DORVANEXMap As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents TS_ZoomContol As ToolStrip

    Private WithEvents tsZoomMas As ToolStripButton
    Private WithEvents tsZoom21 As ToolStripButton
    Private WithEvents tsZoom20 As ToolStripButton
    Private WithEvents tsZoom19 As ToolStripButton
    Private WithEvents tsZoom18 As ToolStripButton
    Private WithEvents tsZoom17 As ToolStripButton
    Private WithEvents tsZoom16 As ToolStripButton
    Private WithEvents tsZoom15 As ToolStripButton
    Private WithEvents tsZoom14 As ToolStripButton
    Private WithEvents tsZoom13 As ToolStripButton
    Private WithEvents tsZoom12 As ToolStripButton
    Private WithEvents tsZoom11 As ToolStripButton
    Private WithEvents tsZoom10 As ToolStripButton
    Private WithEvents tsZoom9 As ToolStripButton
    Private WithEvents tsZoom8 As ToolStripButton
    Private WithEvents tsZoom7 As ToolStripButton
    Private WithEvents tsZoom6 As ToolStripButton
    Private WithEvents tsZoom5 As ToolStripButton
    Private WithEvents tsZoom4 As ToolStripButton
    Private WithEvents tsZoom3 As ToolStripButton
    Private WithEvents tsZoom2 As ToolStripButton
    Private WithEvents tsZoom1 As ToolStripButton
    Private WithEvents tsZoomMenos As ToolStripButton
    Private WithEvents ToolStripButton2 As ToolStripButton
End Class
