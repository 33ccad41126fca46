Imports Newtonsoft.Json
Imports System.Drawing
Imports System.Windows.Forms
Imports ZedGraph
Imports GMap.NET.WindowsForms
Imports ZALLALIA.MYBCG.NET
Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Threading
Imports GMap.NET
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDORVANEXMain : Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TS_ZoomContol As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The map control that the marker, polygon and route fields below are shown on.
    ''' </summary>
    Friend WithEvents DORVANEXMap As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_TAB_PREFERENCES As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripTabItem2 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripTabItem3 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripTabItem4 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents TSbtn_TRENDS As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSBtn_Market_Review As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBtn_OUT_REview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx12 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents CkBx_Traffic_Show As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ckbxMoveTraffic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents CkBxNewTraffic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripEx13 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripTabItem7 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripEx6 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSB_Choose_Label As System.Windows.Forms.ToolStripButton
    Friend WithEvents CkbxOutl_labels As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents Ckbx_OUTL_SQUARES As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents btn_OUTL_RELOAD As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ckbxDisplayOUTL As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripTabItem8 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripEx14 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents CkBox_Traffic_Label As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripCheckBox4 As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripEx10 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    ''' <summary>
    ''' Drop-down for the map type; its items and handlers are not set in these declarations.
    ''' </summary>
    Friend WithEvents cboMapType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ckbxDemographics As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ckbxMoveDemographic As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents tchNewDemographics As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripTabItem9 As Syncfusion.Windows.Forms.Tools.ToolStripTabItem
    Friend WithEvents ToolStripEx16 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSBtn_Traslations As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEx15 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TSBtn_Routing As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_ReloadTraffic As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_ReloadOutl As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBtn_FindAddress As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_CBO_ACTION As Syncfusion.Windows.Forms.Tools.ToolStripEx
    ''' <summary>
    ''' A combo box hosted in a tool strip and named for outlets; nothing here fills it.
    ''' </summary>
    Friend WithEvents cboOutlets As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents IsochroneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemandRptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_LBL_LANGUAGE As Syncfusion.Windows.Forms.Tools.StatusStripLabel


#Region "Current_Marker"

    ''' <summary>
    ''' Coordinate pair kept at form level; both start at 0 until a handler assigns them.
    ''' </summary>
    Dim lat As Double
    Dim lng As Double

    ''' <summary>
    ''' Marker slots, one per kind of map object; each is Nothing until set, so readers must check
    ''' before use.
    ''' </summary>
    Private currentMarker As GMapMarkerImage
    Private currentOutlet As GMapMarkerImage
    Private currentTraffic As GMapMarkerImage
    Private currentDemographic As GMapMarkerImage

    ''' <summary>
    ''' Binds the ANSI SendMessageA entry directly, since ExactSpelling stops the runtime from
    ''' searching for other names; the Boolean wParam is marshalled as a four-byte Win32 BOOL.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessageA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Shared Function SendMessage(hWnd As IntPtr, wMsg As Integer, wParam As Boolean, lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Win32 call that returns the system metric selected by smIndex; it is Public Shared, so it
    ''' can be called without a form instance.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function GetSystemMetrics(ByVal smIndex As Integer) As Integer
    End Function


    ''' <summary>
    ''' Public, so code outside the form can read or replace the current rectangle marker.
    ''' </summary>
    Public CurentRectMarker As BGGmapMarkerRect

    Private UserId As Integer

    ''' <summary>
    ''' A ToolStripControlHost wraps an ordinary Windows Forms control so it can sit inside a tool
    ''' strip.
    ''' </summary>
    Private hostDORVANEX_SeachList As System.Windows.Forms.ToolStripControlHost

#End Region
    ''' <summary>
    ''' Shared, so every instance of the form reads and writes the same single value.
    ''' </summary>
    Public Shared variable1 As String

    Dim OUTL_POS As Integer

    ''' <summary>
    ''' Typed as Object, so calls through it are late-bound and checked only at run time.
    ''' </summary>
    Dim frmOpenForm As Object

    ''' <summary>
    ''' Map centre and zoom level, held so they can be reused later; until set they are (0, 0) and
    ''' 0.
    ''' </summary>
    Dim NewCenter As GMap.NET.PointLatLng
    Dim lastZoom As Integer

    ''' <summary>
    ''' Screen points, each (0, 0) until assigned.
    ''' </summary>
    Public StartPoint As System.Drawing.Point
    Public FirstPoint As System.Drawing.Point
    Public LastPoint As System.Drawing.Point
    Dim currentPolygon As GMap.NET.WindowsForms.GMapPolygon
    ''' <summary>
    ''' Starts as Color.Empty until a colour is chosen.
    ''' </summary>
    Dim Poly_Color As System.Drawing.Color

    ''' <summary>
    ''' The field has the same name as its type, which Visual Basic permits; it stays Nothing until
    ''' a form is created and assigned.
    ''' </summary>
    Public frmThematic1 As frmThematic1
    ''' <summary>
    ''' A GMapRoute, the map control's overlay type for a polyline through a list of points.
    ''' </summary>
    Dim polyLine As GMap.NET.WindowsForms.GMapRoute
    Dim frmPriceShowZones1 As frmPricesChart
    Dim frmShowZones1 As Frm_TA_PRICES

    Dim frmEjecutarTactic As Ejecutar_Estrategia

End Class
