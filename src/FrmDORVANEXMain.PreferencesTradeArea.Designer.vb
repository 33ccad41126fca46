Partial Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents TSBtn_SaveWinAS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx4 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ckbx_center_cross As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents btn_Layer_control2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx28 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_btn_Quad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txt_Outl_Filter As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lbl_Filter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton39 As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_btn_Black As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_btn_Blue As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_btn_Silver As System.Windows.Forms.ToolStripButton
    Private WithEvents RibbonControlAdv1 As Syncfusion.Windows.Forms.Tools.RibbonControlAdv
    Friend WithEvents ToolStripEx29 As Syncfusion.Windows.Forms.Tools.ToolStripEx

    Friend WithEvents CKBX_MENU_BUTTON_VISIBLE As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TSBtn_QuerybyPics As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_ToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton44 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx31 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripButton45 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx32 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents GOOGLEToolStripButton47 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DORVANEXToolStripButton48 As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripButton43 As System.Windows.Forms.ToolStripButton
    Friend WithEvents AboutToolStripButton50 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton51 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBtn_DrawStaticmap As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx34 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripButton55 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTabItem5 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripButton58 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx35 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripEx36 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_TRADEAREA_SETTINGS As System.Windows.Forms.ToolStripButton
    Friend WithEvents LoadAreasToolStripButton63 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LoadKMLToolStripButton64 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TravelToolStripButton65 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OverlayToolStripButton66 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx38 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents MarketsToolStripButton67 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton68 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CirclesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DistanceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents KMLToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ObjectMarkToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx37 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
End Class
