' Reads the registration name and key stored under the current user's registry hive, checks them
' with License.IsGoodKey and records the result in versionUnregister, alongside the form's shared
' map-editing and drag state fields. verify is the interactive path: when either value is missing
' or the key is rejected, it shows frmLicense modally and then hands over to verify2, which
' rechecks without showing any dialog. The fields here are shared by the form's other handlers,
' and the mouse-wheel handler recolors the zoom controls from the map's current zoom.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Drawing2D
Imports ZedGraph
Imports MySql.Data.Types
Imports System.Security.Cryptography
Imports System.Resources
Imports Syncfusion.Windows.Forms.Tools
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Data
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports System.Diagnostics
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports GoogleDirections
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports Syncfusion.Windows.Forms
Imports Syncfusion.WinForms.Themes
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.WinForms.DataGrid.Styles
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.WinForms.Controls
Imports Syncfusion.WinForms.Form
Imports Syncfusion.WinForms.Input.Enums

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents cbo_Square_vars As New ToolStripComboBox

    Private WM_SETREDRAW As Integer = &HB
    Private isMouseDown As Boolean = False
    Private Marker_Pos As Integer = 0
    Private isDraggingCurrMarker As Boolean = False 'El usuario está moviendo un marker actual
    Private Logos_Dir As String = "Images" & IO.Path.DirectorySeparatorChar
    Private Resources_Dir As String = "Resources" & IO.Path.DirectorySeparatorChar
    Private Outlet_Clicked As String = ""
    Private Outlet_ToMove As String = ""
    Private Traffic_ToMove As String = ""
    Private Demographic_ToMove As String = ""
    Private Demographic_ToEstimate As String = ""
    Dim myToolTipInfo As New Syncfusion.Windows.Forms.Tools.ToolTipInfo
    Private TouchStyleColor As New Syncfusion.Windows.Forms.Tools.TouchStyleColorTable
    Private Office2007Color As New Syncfusion.Windows.Forms.Office2007BlueColors
    ''' <summary>
    ''' Starts True, so the form counts as unregistered until verify or verify2 sees a key that
    ''' IsGoodKey accepts.
    ''' </summary>
    Public versionUnregister As Boolean = True
    ''' <summary>
    ''' Only setUserID writes this flag in the code shown.
    ''' </summary>
    Private _checkLocal As Boolean = False
    Private tbAutoComplete As New DataTable
    Private is_DORVANEXApp_Loading As Boolean = False
    ''' <summary>
    ''' The splash form is built together with the main form, before any license check runs.
    ''' </summary>
    Private frmSplash As Form = New SplashScreenAnalyzer

    Public IsDragging As Boolean = False
    Public IsClick As Boolean = False

    Dim DraPoly_Flag As Boolean = False

    Dim frmFindAddress1 As New frmFindAddress
    Public isDistcalc As Boolean = False
    Dim Edit_Flujos_Secuence As Integer = 0
    Dim Edit_Territory_ID As Integer = 0
    Dim clickOnMarker As Boolean = False
#Region " Windows API functions for smart hide "
    Public isDisplay_POI As Boolean = False

    Public Function isTouchEnabled() As Boolean
        ' System metrics for determining touch service.
        Dim SM_MAXIMUMTOUCHES As Integer = 95
        ' Index 95 asks Windows for the maximum number of simultaneous touch points; without a
        ' touch digitizer it returns 0, so the result is False.
        Dim templvar As Integer = GetSystemMetrics(SM_MAXIMUMTOUCHES)
        Return templvar > 0
    End Function

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub verify2()
        ' The registry path uses the application name with spaces turned into underscores, so "My
        ' App" becomes HKEY_CURRENT_USER\My_App; GetValue returns Nothing when the key or value is
        ' absent, and then the form stays unregistered without running any key check.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            versionUnregister = True
        Else
            Dim readUser As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing))
            Dim readKey As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing))
            Dim lic As New License()
            ' Passes the application name, the stored user and key, and two fixed strings; any
            ' False result marks the form unregistered.
            If lic.IsGoodKey(Utilities.ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ") Then
                versionUnregister = False
            Else
                versionUnregister = True
            End If
        End If
    End Sub

    Public Sub verify()
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            Dim frmLic As New frmLicense()
            ' ShowDialog blocks until the license form closes, and verify2 then decides the flag
            ' from whatever the registry holds at that point; a second failure leaves
            ' versionUnregister True and does not reopen the dialog.
            frmLic.ShowDialog()
            verify2()
        Else
            Dim readUser As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing))
            Dim readKey As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & Utilities.ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing))
            Dim lic As New License()
            ' A stored key that IsGoodKey rejects leads to the same dialog-then-recheck path as
            ' missing values.
            If lic.IsGoodKey(Utilities.ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ") Then
                versionUnregister = False
            Else
                Dim frmLic As New frmLicense()
                frmLic.ShowDialog()
                verify2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the ID in UserId and keeps checkLocal in _checkLocal; the ID is not validated here.
    ''' </summary>
    Public Sub setUserID(ByVal ID As Integer, ByVal checkLocal As Boolean)
        UserId = ID
        _checkLocal = checkLocal
    End Sub

    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel
        ' Either wheel direction passes the map zoom rounded by CInt, so 12.5 becomes 12 and 13.5
        ' becomes 14.
        If e.Delta > 0 Then
            changeColorTsZoom(CInt(DORVANEXMap.Zoom), Color.LightSteelBlue)
        Else
            changeColorTsZoom(CInt(DORVANEXMap.Zoom), Color.LightSteelBlue)
        End If
    End Sub

End Class
