' Declares the fields of the main window, a Syncfusion ribbon form, and the two Win32 functions it
' calls. There are three groups of fields: menu items, timers and status-strip items the designer
' wires up; the ribbon tabs and tool-strip controls that hold the window's commands; and map state
' built on GMap.NET, such as the view centre, zoom, markers, route, polygon and drawing points.
' The tool-strip items declared without WithEvents cannot appear in Handles clauses, so any events
' they raise must be connected with AddHandler. The Public fields let other forms in the program
' read or replace the drawing state and checkbox controls directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any method in the assembly with a matching Handles clause receive
    ''' these items' events. The runtime detaches the old handlers and attaches them to the new
    ''' object each time the field is assigned, so replacing an item never leaves it unwired.
    ''' </summary>
    Friend WithEvents TCDataEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HPXLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerPointHPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveBCGPOLYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyTemplateToEDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrechosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadXMLSurveyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicomSOLLALIOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateAreasFromFlujosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadTableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TradeAreaPPTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TestBufferToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TrafficCountsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangesToRectangleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IncomeToSquareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MoveBlockDemandAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IsochroneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DemandRptToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Both timers are WithEvents, so their Tick handlers are bound through Handles. Each timer
    ''' stays inert until some code enables or starts it.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents timerLoad As Timer
    ''' <summary>
    ''' These status-strip items come from the Syncfusion Tools library rather than
    ''' System.Windows.Forms, because they belong on the ribbon form's status bar.
    ''' </summary>
    Friend WithEvents TS_LBL_LANGUAGE As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents StatusStripSplitButton1 As Syncfusion.Windows.Forms.Tools.StatusStripSplitButton
    Friend WithEvents StatusStripSplitButton2 As Syncfusion.Windows.Forms.Tools.StatusStripSplitButton
    Friend WithEvents MoveDemographicAreaToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Raw coordinate values stored as Double. They stay at 0.0 until assigned, so code that reads
    ''' them first gets the point where the equator meets the prime meridian.
    ''' </summary>
    Private lat As Double
    Private lng As Double
    Private OUTL_POS As Integer
    Private frmOpenForm As Object
    ''' <summary>
    ''' GMap.NET PointLatLng is a structure, so this field holds a copy of a latitude/longitude
    ''' pair. Changing it does not move the map until it is applied to the map control.
    ''' </summary>
    Private NewCenter As GMap.NET.PointLatLng
    Private lastZoom As Integer
    ''' <summary>
    ''' Each of these slots holds at most one marker at a time, and each stays Nothing until
    ''' assigned. Callers must therefore check for Nothing before dereferencing them.
    ''' </summary>
    Private currentMarker As Global.ZALLALIA.MYBCG.NET.GMapMarkerImage
    Private currentOutlet As Global.ZALLALIA.MYBCG.NET.GMapMarkerImage
    Private currentTraffic As Global.ZALLALIA.MYBCG.NET.GMapMarkerImage
    Private currentDemographic As Global.ZALLALIA.DORVANEX.NET.BCGmapMarkerWithLabel
    ''' <summary>
    ''' Public, so other forms can read or swap the rectangle marker while it is being drawn.
    ''' </summary>
    Public CurentRectMarker As BGGmapMarkerRect
    ''' <summary>
    ''' System.Drawing.Point values are integer pixel positions, not geographic coordinates. As
    ''' structures they default to (0,0) rather than Nothing, so an unset point cannot be told apart
    ''' from the origin by a Nothing check.
    ''' </summary>
    Public StartPoint As System.Drawing.Point
    Public FirstPoint As System.Drawing.Point
    Public LastPoint As System.Drawing.Point
    ''' <summary>
    ''' The field shares its name with its type. Inside this class the bare name refers to the
    ''' field, which is Nothing until a form instance is assigned.
    ''' </summary>
    Public frmThematic1 As frmThematic1
    Private UserId As Integer
    ''' <summary>
    ''' None of the tool-strip fields from here on is declared WithEvents. Their Click and
    ''' CheckedChanged events can reach this form only through explicit AddHandler calls, and those
    ''' handlers remain attached if a field is reassigned.
    ''' </summary>
    Private cboOutlets As System.Windows.Forms.ToolStripComboBox
    Private cboLogoAction As System.Windows.Forms.ToolStripComboBox
    Private cboMapType As System.Windows.Forms.ToolStripComboBox
    Private TSBtn_OUT_REview As System.Windows.Forms.ToolStripButton
    Private TSB_NewOutlet As System.Windows.Forms.ToolStripButton
    Private TSB_DISTANCE As System.Windows.Forms.ToolStripButton
    Private TSB_LOCATION_INFO As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripCheckBox is the Syncfusion tool-strip item that shows a check box inside a tool
    ''' strip or ribbon.
    ''' </summary>
    Private TSB_GETPOI As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private ckbxDisplayOUTL As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private btn_ReloadOutl As System.Windows.Forms.ToolStripButton
    Private btn_Theme As System.Windows.Forms.ToolStripButton
    Private tsbFacMerch As System.Windows.Forms.ToolStripButton
    Private tsNewAnalysisReport As System.Windows.Forms.ToolStripButton
    Private TSBtn_Market_Review As System.Windows.Forms.ToolStripButton
    Private TSBtn_Exec_SUM As System.Windows.Forms.ToolStripButton
    Private lbl_Filter As System.Windows.Forms.ToolStripButton
    Private lbTSBtn_DrawStaticmapl_Filter As System.Windows.Forms.ToolStripButton
    Private HelpToolStripButton43 As System.Windows.Forms.ToolStripButton
    Private AboutToolStripButton50 As System.Windows.Forms.ToolStripButton
    Private TS_WIN_TO_Clipboard As System.Windows.Forms.ToolStripButton
    Private tsbExport As System.Windows.Forms.ToolStripButton
    Private TS_SWITCH_MKT As System.Windows.Forms.ToolStripButton
    Private cbo_Square_vars As System.Windows.Forms.ToolStripComboBox
    Private TSB_Choose_Label As System.Windows.Forms.ToolStripButton
    Private txt_Outl_Filter As System.Windows.Forms.ToolStripTextBox
    Private TSBtn_DrawStaticmap As System.Windows.Forms.ToolStripButton
    Private Clear_Polygons_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Circles_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Distance_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_KML_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Ojects_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Routes_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Tactics_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_Markers_TS_btn As System.Windows.Forms.ToolStripButton
    Private Clear_POI_TS_btn As System.Windows.Forms.ToolStripButton
    Private TS_BTN_ExitPGM As System.Windows.Forms.ToolStripButton
    Private butTactics As System.Windows.Forms.ToolStripButton
    Private TSBnt_Unlock As System.Windows.Forms.ToolStripButton
    Private tsAutomaticTactic As System.Windows.Forms.ToolStripButton
    Private tsTemplates As System.Windows.Forms.ToolStripButton
    Private Settings As System.Windows.Forms.ToolStripButton
    Private TS_btn_ReloadTraffic As System.Windows.Forms.ToolStripButton
    Private TS_RELOAD_DEM As System.Windows.Forms.ToolStripButton
    Private TS_BTN_Loasd_Mkt_Dem_Areas As System.Windows.Forms.ToolStripButton
    Private TS_btn_DrawDemog_for_blue_square As System.Windows.Forms.ToolStripButton
    Private TS_btn_Demog_Settings As System.Windows.Forms.ToolStripButton
    Private TS_Btn_ErrorChecks As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A drop-down button opens a list of child items rather than running one command on click.
    ''' </summary>
    Private TS_Btn_RO_Prints As System.Windows.Forms.ToolStripDropDownButton
    Private TS_BTN_CheckMissingItems As System.Windows.Forms.ToolStripButton
    Private TS_BTN_CheckFotos As System.Windows.Forms.ToolStripButton
    Private TS_BTN_Ro_Templates As System.Windows.Forms.ToolStripButton
    Private TS_BTN_Segmnets As System.Windows.Forms.ToolStripButton
    Private TS_BTN_CSV As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' GMap.NET draws a GMapRoute as an open polyline and a GMapPolygon as a closed, filled shape.
    ''' Both are Nothing until created, and neither appears on the map until it is added to an
    ''' overlay.
    ''' </summary>
    Private polyLine As GMap.NET.WindowsForms.GMapRoute
    Private currentPolygon As GMap.NET.WindowsForms.GMapPolygon
    ''' <summary>
    ''' Color is a structure whose default is Color.Empty, which has zero alpha. A shape drawn with
    ''' this color before it is assigned would be fully transparent.
    ''' </summary>
    Private Poly_Color As System.Drawing.Color
    ''' <summary>
    ''' Shared, so a single value is common to every instance of this form and persists after any
    ''' one instance is closed.
    ''' </summary>
    Public Shared variable1 As String
    ''' <summary>
    ''' These ToolStripTabItem fields are the ribbon tabs; each tab groups the tool strips whose
    ''' controls are declared around it.
    ''' </summary>
    Private Preferences As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Traffic_Demog As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private TRADEAREA As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Planner As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private OUTLET As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private MAP As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Support As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Pricing As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Areas_Polygons As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Window As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private Clear As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private DORVANEX_PROD As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Private CkbxOutl_labels As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    ''' <summary>
    ''' Public, so other forms can read or set this check box's Checked state directly instead of
    ''' going through a method.
    ''' </summary>
    Public Ckbx_OUTL_SQUARES As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private TSckbxQuickPanel As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private TS_CKBX_ZOOMToolView As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private TS_CHECK_Production As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private ckbx_center_cross As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private btn_LogoAction As System.Windows.Forms.ToolStripButton
    Private CkBx_Traffic_Show As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private CkBox_Traffic_Label As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private ckbxMoveTraffic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private tsbCrearSequence As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private CkBxNewTraffic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private TS_CKBX_Traffic_Visualize As System.Windows.Forms.ToolStripButton
    Private TS_btn_Traf_Them_Create As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Public for the same reason as the squares check box above: other code can toggle polygon
    ''' drawing on this form.
    ''' </summary>
    Public ckbx_Draw_Polygon As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    ''' <summary>
    ''' A drop-down button that holds its own list of child items.
    ''' </summary>
    Private TS_DD_ARE_POLY_SHOW As System.Windows.Forms.ToolStripDropDownButton
    Private TS_Calc_Traffic_btn As System.Windows.Forms.ToolStripButton
    Private ckbx_Demographics_TurnOn As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private ckbx_LAbels_Demographic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private ckbxMoveDemographic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private tchNewDemographics As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private TS_Boundary_btn As System.Windows.Forms.ToolStripButton
    Private TS_BTN_CREATE_BUFFER As System.Windows.Forms.ToolStripButton
    Private TS_BTN_HIWAY_RPT1 As System.Windows.Forms.ToolStripButton
    Private TS_BTN_HIWAY_RPT2 As System.Windows.Forms.ToolStripButton
    Private TS_BTN_TREND As System.Windows.Forms.ToolStripButton
    Private Btn_OUTLET_REVIEW As System.Windows.Forms.ToolStripButton
    Private TS_btn_Quad As System.Windows.Forms.ToolStripButton
    Private TS_btn_RankList As System.Windows.Forms.ToolStripButton
    Private TS_btn_Summary As System.Windows.Forms.ToolStripButton
    Private TS_btn_SmartQuad As System.Windows.Forms.ToolStripButton
    Private SyncLocal As System.Windows.Forms.ToolStripButton
    Private SynctoWeb As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripEx is Syncfusion's extended tool strip; this one is a container in its own right
    ''' rather than a single item.
    ''' </summary>
    Private Syncronize_TS As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Private TS_KML_btn As System.Windows.Forms.ToolStripButton
    Private TSBtn_Traslations As System.Windows.Forms.ToolStripButton
    Private TSBtn_Routing As System.Windows.Forms.ToolStripButton
    Private TSBtn_FindAddress As System.Windows.Forms.ToolStripButton
    Private TSBtn_QuerybyPics As System.Windows.Forms.ToolStripButton
    Private TSBTN_QUERY As System.Windows.Forms.ToolStripButton
    Private TSBTN_GPS_DRIVING As System.Windows.Forms.ToolStripButton
    Private TSBtn_SaveWinAS As System.Windows.Forms.ToolStripButton
    Private TS_TRADEAREA_SETTINGS As System.Windows.Forms.ToolStripButton
    Private ISOChrone_btn As System.Windows.Forms.ToolStripButton
    Private TS_LayerControl_btn As System.Windows.Forms.ToolStripButton
    Private TS_ImageOverlay_btn As System.Windows.Forms.ToolStripButton
    Private TS_btn_Streetview As System.Windows.Forms.ToolStripButton
    Private TS_btn_ImportFiles As System.Windows.Forms.ToolStripButton
    Private TS_btn_POI As System.Windows.Forms.ToolStripButton
    Private butcompareJP As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' GetSystemMetrics returns the system metric or configuration setting selected by smIndex,
    ''' such as a screen or frame dimension in pixels, and returns 0 when it fails. Auto asks the
    ''' marshaller to pick the character set for the platform, but the function takes no strings.
    ''' </summary>
    Public Declare Auto Function GetSystemMetrics Lib "user32.dll" (smIndex As Integer) As Integer

    ''' <summary>
    ''' With no character-set modifier, Declare defaults to Ansi, so this binds to the Ansi entry
    ''' point SendMessageA. The call delivers the message to the target window's procedure and
    ''' blocks until that procedure returns its result. The Boolean wParam is marshalled as a 4-byte
    ''' Win32 BOOL, so True arrives as 1 and False as 0.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32.dll" (hWnd As IntPtr, wMsg As Integer, wParam As Boolean, lParam As Integer) As Integer
End Class
