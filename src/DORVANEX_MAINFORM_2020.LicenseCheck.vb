' Decides whether the running copy is registered and records the outcome in versionUnregister,
' prompting with frmLicense when needed. verify is the interactive path. It reads the Username and
' Key values under a per-user registry key built from ApplicationNameRegistro. When either value
' is missing, or License.IsGoodKey rejects them, it shows the license dialog modally and then
' calls Verify2. Verify2 repeats the same read and check without any UI, so it only sets the flag.
' The class also holds menu and image fields, a user-ID setter, a mouse-wheel handler for the zoom
' indicator and a touch-capability probe.
Imports ZALLALIA.Utilities
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Declared WithEvents so handler methods in the partial class can attach to them through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents CheckFotosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CambiarNombreConPrefijoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ImportPricesToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PricingToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SearchAddressFromLatLonToolStripMenuItem As ToolStripMenuItem
    Private WithEvents MigrarFromOUTLbkpToOUTlToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SetGoogleAddressByLatLonToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CreateKmlFromAREASToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SicomXOMToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CreateSurveyAreaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ImageList1 As ImageList
    Private WithEvents Con_Menu_Demographics As ContextMenuStrip
    Private WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents CMS_LOGO_Action As ContextMenuStrip
    Private WithEvents DataToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PhotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents OutReviewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PLOTToolStripMenuItem As ToolStripMenuItem
    Private WithEvents RelocateToolStripMenuItem As ToolStripMenuItem
    Private WithEvents StreetviewToolStripMenuItem As ToolStripMenuItem

    Public Sub Verify2()
        Dim readUser, readKey As String
        Dim ValidateUsernamePwd As Boolean
        Dim mLicense As License

        ' Both values must exist. Or evaluates both reads, and Nothing from either marks the copy
        ' unregistered without calling the validator. Spaces become underscores in the key path,
        ' so a name like "My App" reads HKEY_CURRENT_USER\My_App.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            versionUnregister = True
        Else
            readUser = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing)   'read registry
            readKey = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing)
            mLicense = New License()
            ' The flag simply mirrors the Boolean from IsGoodKey. The name and the two fixed
            ' string arguments are passed through unchanged.
            ValidateUsernamePwd = mLicense.IsGoodKey(ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ")
            If ValidateUsernamePwd = True Then
                versionUnregister = False
            Else
                versionUnregister = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Verify2, this opens the license dialog whenever the stored credentials are absent or
    ''' invalid, then defers the final verdict to Verify2.
    ''' </summary>
    Public Sub verify()
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            Dim mProPF As New frmLicense
            ' ShowDialog blocks until the form closes, so Verify2 sees whatever the registry holds
            ' afterwards.
            mProPF.ShowDialog()
            Verify2()
        Else
            Dim readUser, readKey As String
            Dim ValidateUsernamePwd As Boolean
            Dim mLicense As License
            readUser = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Username", Nothing)   'read registry
            readKey = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationNameRegistro.Replace(" ", "_"), "Key", Nothing)
            mLicense = New License()
            ValidateUsernamePwd = mLicense.IsGoodKey(ApplicationNameRegistro, readUser, readKey, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ")
            If ValidateUsernamePwd = True Then
                versionUnregister = False
            Else
                Dim mProPF As New frmLicense
                mProPF.ShowDialog()
                ' Verify2 never reopens the dialog, so a second rejected key leaves
                ' versionUnregister True instead of prompting again.
                Verify2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the dorvanex user identifier.
    ''' </summary>
    ''' <param name="ID">The identifier.</param>
    ''' <param name="checkLocal">if set to <c>true</c> if checks in local server [checkLocal].</param>
    Public Sub SetDORVANEXUserID(ID As Integer, checkLocal As Boolean)
        ' Only stores the values; ID is not range-checked here.
        UserId = ID
        _checkLocal = checkLocal
    End Sub

    Private Sub Form1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            ' Recolors the zoom indicator for the map's current zoom. CInt rounds to the nearest
            ' even integer on halves, so a zoom of 12.5 becomes 12.
            ChangeColorTsZoom(CInt(DORVANEXMap.Zoom), Drawing.Color.LightSteelBlue)
        Else
            ChangeColorTsZoom(CInt(DORVANEXMap.Zoom), Drawing.Color.LightSteelBlue)
        End If
    End Sub

    Public Function IsTouchEnabled() As Boolean
        ' 95 is the Win32 SM_MAXIMUMTOUCHES index. GetSystemMetrics then returns the number of
        ' touch points the digitizers support, with 0 meaning no touch input, so any positive
        ' count reports touch as enabled.
        Dim SM_MAXIMUMTOUCHES As Integer = 95
        Dim touches As Integer = GetSystemMetrics(SM_MAXIMUMTOUCHES)
        Return touches > 0
    End Function
End Class
