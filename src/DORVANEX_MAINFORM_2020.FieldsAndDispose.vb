' Holds the main ribbon form's per-instance state (interaction flags, pending-move identifiers,
' fonts, styling objects and toolbar buttons) together with its constructor and disposal. The
' constructor builds the designer layout and then subscribes the form to the shared
' Utilities.blinkTimer. Dispose undoes that subscription before releasing the designer components,
' so the two must stay paired.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Syncfusion.Drawing
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports Syncfusion.GridConverter
Imports Syncfusion.GridHelperClasses
Imports ZedGraph
Imports Newtonsoft.Json
Imports GoogleDirections
Imports GoogleDirections.Js.Option
Imports GoogleDirections.Meta
Imports System.Globalization.CultureInfo
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.ObjectModel
Imports Syncfusion.Windows.Forms.Tools
Imports Catfood.Shapefile


Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    'Requerido por el Diseñador de Windows Forms

    Private WM_SETREDRAW As Int32 = &HB

    Dim ListBox1 As ListBoxIcon = New ListBoxIcon

    Dim isMouseDown As Boolean = False
    Dim Marker_Pos As Integer = 0
    Dim Edit_Flujos_Sequence As Integer = 0
    Dim Edit_Territory_ID As Integer = 0
    Dim clickOnMarker As Boolean = False
    Public isDistcalc As Boolean = False
    Dim isDraggingCurrMarker As Boolean = False


    ''' <summary>
    ''' Each folder name ends with the platform separator so a file name can be appended directly,
    ''' e.g. "Images\" plus "logo.png" gives "Images\logo.png" on Windows.
    ''' </summary>
    Dim Logos_Dir As String = "Images" & IO.Path.DirectorySeparatorChar
    Dim Resources_Dir As String = "Resources" & IO.Path.DirectorySeparatorChar
    Dim Outlet_Clicked As String = ""
    Dim Outlet_ToMove As String = ""
    Dim Traffic_ToMove As String = ""
    Dim Demographic_ToMove As String = ""
    Dim Demographic_ToEstimate As String = ""

    Dim myToolTipInfo As Syncfusion.Windows.Forms.Tools.ToolTipInfo = New Syncfusion.Windows.Forms.Tools.ToolTipInfo()
    Dim TouchStyleColor As Syncfusion.Windows.Forms.Tools.TouchStyleColorTable = New Syncfusion.Windows.Forms.Tools.TouchStyleColorTable()
    Dim Office2007Color As Syncfusion.Windows.Forms.Office2007BlueColors = New Syncfusion.Windows.Forms.Office2007BlueColors()

    Dim is_DORVANEXApp_Loading As Boolean = False
    Dim frmSplash As Form = New SplashScreenAnalyzer()
    Public IsDragging As Boolean = False
    Public IsClick As Boolean = False

    ''' <summary>
    ''' Despite the field name, this font is Segoe UI at 9.5 points, bold.
    ''' </summary>
    Dim Font_Arial_9_Bold As Font = New System.Drawing.Font("SEGOE UI", 9.5F, System.Drawing.FontStyle.Bold)
    Dim Font_Arial_10_Bold As Font = New System.Drawing.Font("ARIAL", 10, System.Drawing.FontStyle.Bold)
    Dim Font_Arial_9 As Font = New System.Drawing.Font("ARIAL", 9, System.Drawing.FontStyle.Regular)

    Dim versionUnregister As Boolean = True
    Dim _checkLocal As Boolean = False

    Dim tbAutoComplete As New DataTable()

    Private TS_btn_Black As New ToolStripButton("Black")
    Private TS_btn_Blue As New ToolStripButton("Blue")
    Private TS_btn_Silver As New ToolStripButton("Gray")
    Private panel1 As New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem

    ''' <summary>
    ''' The ampersand in each caption marks the following letter as the Alt access key.
    ''' </summary>
    Private RO_Colombia As New ToolStripButton("&Colombia")
    Private RO_PERU As New ToolStripButton("&Peru")
    Private RO_Nicaragua As New ToolStripButton("&Nicaragua")
    Private RO_SINGNV As New ToolStripButton("&PuertoRico")
    Private RO_PRReduced As New ToolStripButton("&PR_Reduced")

    Public isDisplay_POI As Boolean = False
    Dim frmFindAddress1 As frmFindAddress = New frmFindAddress()

    Public Sub New()
        InitializeComponent()
        ' The timer is reached through its type rather than this instance, so it can outlive the
        ' form; without the matching RemoveHandler in Dispose it would keep the form referenced
        ' and keep raising ticks on it.
        AddHandler Utilities.blinkTimer.Tick, AddressOf blinkTimer_Tick
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Unsubscribing first keeps the timer from calling into a form that is being torn down.
        RemoveHandler Utilities.blinkTimer.Tick, AddressOf blinkTimer_Tick
        Try
            ' Components are released only on explicit disposal, not on the finalizer path where
            ' disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running the base disposal in Finally ensures it happens even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
