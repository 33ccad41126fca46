' Keeps the form's registration state and a few small helpers. verify reads a stored user name and
' key from the current user's registry hive and checks them with a License object. When the values
' are missing or rejected, it shows the license dialog. verify2 then re-reads the values without
' prompting and sets versionUnregister. Other members query touch support through user32, store
' the user id, recolor the zoom control on mouse-wheel turns and report memory use.
Imports GMap.NET.MapProviders
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Math
Imports System.Runtime.InteropServices
Imports Syncfusion.Windows.Forms.Tools
Imports System.Drawing.Drawing2D
Imports GMap.NET


Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Friend WithEvents cbo_Square_vars As New System.Windows.Forms.ToolStripComboBox

    Public Sub verify2()
        ' If either registry value is absent, versionUnregister becomes True and the method
        ' returns without showing any dialog, so it settles the state after the user has had one
        ' chance to register.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), _
        "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue _
        ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            versionUnregister = True
            Exit Sub
        End If
        Dim readUser As String = My.Computer.Registry.GetValue _
        ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing)
        Dim readKey As String = My.Computer.Registry.GetValue _
        ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing)

        Dim manualLicense As New License()
        ' versionUnregister becomes False only when IsGoodKey accepts the stored pair against the
        ' application name, the fixed mask and the alphabet passed here.
        If (manualLicense.IsGoodKey(ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", _
         "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ")) Then
            versionUnregister = False
        Else
            versionUnregister = True

        End If
    End Sub



    Public Declare Auto Function GetSystemMetrics Lib "user32.dll" (ByVal smIndex As Integer) As Integer

    Public Function isTouchEnabled() As Boolean
        Dim SM_MAXIMUMTOUCHES As Integer = 95
        ' GetSystemMetrics returns the largest number of touch points the digitizer reports; zero
        ' means no touch input, so the function returns False.
        Dim touchPoints As Integer = GetSystemMetrics(SM_MAXIMUMTOUCHES)
        Return touchPoints > 0
    End Function

    Dim myToolTipInfo As New ToolTipInfo

    Dim TouchStyleColor As New TouchStyleColorTable

    Public Sub verify()
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), _
        "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue _
        ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            ' verify2 decides the final state after the dialog closes, so a user who cancels or
            ' enters a bad key still ends with versionUnregister True, and the dialog appears at
            ' most once per call.
            Dim frmLicenseDialog As New frmLicense()
            frmLicenseDialog.ShowDialog()
            verify2()
        Else
            Dim readUser As String = My.Computer.Registry.GetValue _
            ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing)
            Dim readKey As String = My.Computer.Registry.GetValue _
            ("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing)

            Dim manualLicense As New License()
            If (manualLicense.IsGoodKey(ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", _
             "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ")) Then
                versionUnregister = False
            Else
                Dim frmLicenseRetry As New frmLicense()
                frmLicenseRetry.ShowDialog()
                verify2()
            End If
        End If
    End Sub

    Public Sub setUserID(ID As Integer, checkLocal As Boolean)
        ' Both values go into fields that other code in the class reads, so call this before
        ' anything that depends on the user or the local-check flag.
        UserId = ID
        _checkLocal = checkLocal
    End Sub

    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            ' Both wheel directions recolor the zoom control using the map's current zoom level.
            changeColorTsZoom(DORVANEXMap.Zoom, Color.LightSteelBlue)
        Else
            changeColorTsZoom(DORVANEXMap.Zoom, Color.LightSteelBlue)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub callMemoryTest()
        Dim process As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess

        ' Working set and paged bytes are divided by 1024 to show kilobytes, so 52428800 bytes
        ' shows as 51200 K; GetTotalMemory(True) forces a collection before reading.
        MessageBox.Show("Mem Usage (Working Set): " & process.WorkingSet64 / 1024 _
           & " K" & vbCrLf & _
           "VM Size (Private Bytes): " & process.PagedMemorySize64 / 1024 _
           & " K" & vbCrLf & _
           "GC TotalMemory: " & System.GC.GetTotalMemory(True) & " bytes", _
           "Current Memory Usage")
    End Sub

End Class
