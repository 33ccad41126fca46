Imports System.Reflection
Imports System.Windows.Forms
Imports GMap.NET
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The main window (DORVANEX_MAINFORM_2020) on the seed markets of db/seed.sql: the licence check on an
''' ordinary login, and the local-server path (no key) on DEMO_JAPAN, a JPCST market, as user jp/jp.
''' </summary>
<Collection("ui")>
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly saved As Object() = {S.Setting_Language, S.RO_FORM, S.First_Ini_load_Script, S.TA_UNIT}

    Private Shared Function S() As ZALLALIA.My.MySettings
        Return ZALLALIA.My.MySettings.Default
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' doIniJP1 saves Japanese settings and sets the survey flag: put back what the other tests expect.
        Utilities.app_for_JPsurvey = False
        S.Setting_Language = saved(0) : S.RO_FORM = saved(1) : S.First_Ini_load_Script = saved(2) : S.TA_UNIT = saved(3)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Utilities.Outlet_Overlay.Markers.Clear()
    End Sub

    ''' <summary>A private control of the window (the ribbon's items are built in code).</summary>
    Private Shared Function Item(Of T)(m As Form, name As String) As T
        Return CType(m.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m), T)
    End Function

    Private Shared Sub CallProtected(target As Object, name As String, ParamArray args As Object())
        Dim t = target.GetType
        While t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Is Nothing : t = t.BaseType : End While
        t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(target, args)
    End Sub

    ''' <summary>FrmStart in Local mode with the given login typed in.</summary>
    Private Shared Function Login(user As String, Optional localServer As Boolean = False) As FrmStart
        Dim f As New FrmStart()
        f.Show()
        f.RadioButton2.Checked = True
        f.chbLocalServer.Checked = localServer
        f.txtLogin.Text = user
        f.txtPassword.Text = user
        Return f
    End Function

    ''' <summary>Runs check on the main window once its outlets are on the map (TimerLoad), then closes it (answer Yes).</summary>
    Private Shared Sub WhenLoaded(check As Action(Of DORVANEX_MAINFORM_2020))
        Dim t As New Timer With {.Interval = 100}, ticks = 0
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.OfType(Of DORVANEX_MAINFORM_2020).FirstOrDefault()
                               ticks += 1
                               If ticks < 100 AndAlso (m Is Nothing OrElse Not m.Visible OrElse Utilities.Outlet_Overlay.Markers.Count = 0) Then Return
                               t.Stop()
                               check(m)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The window opened as FrmStart opens it on the local-server path, with the stores loaded.</summary>
    Private Shared Function OpenJapan() As DORVANEX_MAINFORM_2020
        Utilities.app_for_JPsurvey = True ' as FrmStart.doIniJP1
        Utilities._AppID = 1
        Utilities.ApplicationEmpresaUser = "DEMO"
        Market.UseDemo("DEMO_JAPAN")
        Dim m As New DORVANEX_MAINFORM_2020
        m.SetDORVANEXUserID(3, True)
        Dialogs.Run(Sub()
                        m.Show()
                        Dim sw = Diagnostics.Stopwatch.StartNew()
                        While Utilities.Outlet_Overlay.Markers.Count = 0 AndAlso sw.ElapsedMilliseconds < 8000
                            Application.DoEvents()
                        End While
                    End Sub)
        m.DORVANEXMap.Zoom = 15
        m.DORVANEXMap.Position = New PointLatLng(43.07, 141.375)
        Return m
    End Function

    <Fact>
    Public Sub LocalServerLoginOpensTheJapaneseMarketWithItsStoresOnTheMap()
        Dim f = Login("jp", localServer:=True)
        Dim title = "", stores As String() = Nothing
        WhenLoaded(Sub(m)
                       title = m.Text
                       stores = Utilities.Outlet_Overlay.Markers.Select(Function(k) CStr(k.Tag).Split("|"c)(1)).ToArray()
                       m.Close()
                   End Sub)
        Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
        Assert.Contains("Demo Japan", title)
        Assert.Superset(New HashSet(Of String)({"1", "2", "3", "4"}), New HashSet(Of String)(stores)) ' the seed stores
    End Sub

    <Fact>
    Public Sub OrdinaryLoginAsksForALicenceAndClosesTheWindow()
        Utilities.Outlet_Overlay.Markers.Clear() ' no markers left by an earlier window
        Dim f = Login("demo")
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes, closeTypes:={"frmLicense"})
        Assert.Equal({"frmLicense"}, d.Shown)
        Assert.Empty(Application.OpenForms.OfType(Of DORVANEX_MAINFORM_2020))
        Assert.Equal(0, Utilities.Outlet_Overlay.Markers.Count)
    End Sub

    <Fact>
    Public Sub LocalServerModeRefusesAMarketThatIsNotJapanese()
        Utilities.app_for_JPsurvey = True
        Market.UseDemo()
        Dim m As New DORVANEX_MAINFORM_2020
        m.SetDORVANEXUserID(1, True)
        Dim d = Dialogs.Run(AddressOf m.Show, answer:=DialogResult.Yes)
        Assert.Contains("Local server mode isn't for this market", d.Messages)
        Assert.True(m.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitWritesTheLeavingTimeOfTheLogin()
        Dim f = Login("jp", localServer:=True)
        Dim left As Object = Nothing
        WhenLoaded(Sub(m)
                       Item(Of ToolStripButton)(m, "TS_BTN_ExitPGM").PerformClick()
                       left = BD.QueryView("select FechaSalida from DORVANEX_USERS.LOGGED where ID=" & Utilities.LoggedId).Rows(0)(0)
                       m.Close() ' Exit closes the start form (FrmStart's default instance), which ends the program
                   End Sub)
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
        Assert.Contains("Are you sure you want to close Demo Japan and exit the application?", d.Messages)
        Assert.IsType(Of Date)(left)
    End Sub

    <Fact>
    Public Sub FindAddressOpensItsScreen()
        Dim m = OpenJapan()
        Item(Of ToolStripButton)(m, "TSBtn_FindAddress").PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of frmFindAddress))
    End Sub

    <Fact>
    Public Sub KeysZoomAndPanTheMap()
        Dim m = OpenJapan()
        m.DORVANEXMap.Focus()
        CallProtected(m.DORVANEXMap, "OnKeyPress", New KeyPressEventArgs("+"c))
        Assert.Equal(16, m.DORVANEXMap.Zoom)
        Dim lng = m.DORVANEXMap.Position.Lng
        Dim msg As New Message
        CallProtected(m, "ProcessCmdKey", msg, Keys.Left)
        Assert.True(m.DORVANEXMap.Position.Lng < lng)
    End Sub

    <Fact>
    Public Sub DistanceModeMeasuresBetweenClicks()
        Dim m = OpenJapan()
        S.TA_UNIT = "KM"
        Item(Of ToolStripButton)(m, "TSB_DISTANCE").Checked = True
        For Each lng In {141.37, 141.38} ' 0.01 degrees east at 43.07 N: about 813 m
            Dim p = m.DORVANEXMap.FromLatLngToLocal(New PointLatLng(43.07, lng))
            CallProtected(m.DORVANEXMap, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X), CInt(p.Y), 0))
        Next
        Assert.Matches("^Dist: 81\d(\.\d+)?m$", m.TS_LBL_STATUS.Text)
    End Sub
End Class
