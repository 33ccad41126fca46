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
    ' What a login, the window's exit, its Settings and a store's trade area write: the login rows, the users' preferences,
    ' SETTINGS.MAP_DIR, the distances from the store.
    Private ReadOnly seeded As String() = {"DORVANEX_USERS.LOGGED", "DORVANEX_USERS.USER_PREFERENCES", "DEMO_MARKET.SETTINGS", "DEMO_JAPAN.SETTINGS", "DEMO_JAPAN.LatLon_Reference"}
    Private ReadOnly seededRows As DataTable() = seeded.Select(AddressOf Market.Keep).ToArray()

    Private Shared Function S() As ZALLALIA.My.MySettings
        Return ZALLALIA.My.MySettings.Default
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' doIniJP1 saves Japanese settings and sets the survey flag: put back what the other tests expect.
        Utilities.app_for_JPsurvey = False : Utilities.swtiching_markets = False
        S.Setting_Language = saved(0) : S.RO_FORM = saved(1) : S.First_Ini_load_Script = saved(2) : S.TA_UNIT = saved(3)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Utilities.Outlet_Overlay.Markers.Clear()
        For i = 0 To seeded.Length - 1 : Market.Restore(seeded(i), seededRows(i)) : Next
    End Sub

    ''' <summary>A private control of the window (the ribbon's items are built in code).</summary>
    Friend Shared Function Item(Of T)(m As Form, name As String) As T
        Dim fl = m.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If fl Is Nothing Then Return CType(m.GetType.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m), T) ' WithEvents
        Return CType(fl.GetValue(m), T)
    End Function

    Friend Shared Sub CallProtected(target As Object, name As String, ParamArray args As Object())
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
    Friend Shared Function OpenJapan() As DORVANEX_MAINFORM_2020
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

    ''' <summary>The stores drawn again on the Japanese (JPCST) market with product 1, as Reload does, and with no
    ''' autocomplete table yet: the JPCST query has no third brand.</summary>
    <Fact>
    Public Sub StoresAreDrawnAgainOnTheJapaneseMarket()
        Dim m = OpenJapan()
        Utilities.app_for_JPsurvey = False
        Dim n = Utilities.Outlet_Overlay.Markers.Count, tb As DataTable = Nothing
        Utilities.Visualize_Markers(1, tb, Item(Of ToolStripComboBox)(m, "cboOutlets"), Item(Of ImageList)(m, "ImageList1"), "", 0)
        Assert.Equal(n, Utilities.Outlet_Overlay.Markers.Count)
    End Sub

    ' A click on the lat/lon label while it is empty copies nothing and raises no error.
    <Fact>
    Public Sub EmptyLatLonLabelClickCopiesNothing()
        Dim m = OpenJapan()
        Item(Of ToolStripItem)(m, "TS_LATLON_TXT").Text = "( )"
        CallProtected(m, "TS_LATLON_TXT_Click", Nothing, EventArgs.Empty)
        Assert.False(Clipboard.ContainsText())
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
        Assert.True(TypeOf left Is Date, String.Join(";", d.Messages))
    End Sub

    <Fact>
    Public Sub ExitYesClosesTheWindowAndTheStartForm()
        Dim f = Login("jp", localServer:=True)
        WhenLoaded(Sub(m)
                       Item(Of ToolStripButton)(m, "TS_BTN_ExitPGM").PerformClick()
                       If m.DialogResult = DialogResult.None Then m.Close() ' still open: only a second close and question end it
                   End Sub)
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
        Assert.Single(d.Messages) ' the one exit question
        Assert.True(f.IsDisposed) ' then FrmStart closes, which ends the program
    End Sub

    ''' <summary>An error no handler catches (as an export's Process.Start that finds no program): Mono's Application.Exit
    ''' asks the exit question; after Yes, the loop My.Application runs on FrmStart (Application.Run) ends.</summary>
    <Fact>
    Public Sub ExitYesAfterAnErrorEndsTheApplication()
        Dim f = Login("jp", localServer:=True), thrown = False, ended = True
        Dim app = Global.ZALLALIA.My.Application.ApplicationContext
        app.MainForm = f
        WhenLoaded(Sub(m)
                       AddHandler m.Paint, Sub() If Not thrown Then thrown = True : Throw New System.ComponentModel.Win32Exception(2)
                       m.Invalidate() ' the error comes from the paint message, which Mono's NativeWindow catches
                   End Sub)
        Dim watchdog As New Timer With {.Interval = 3000}
        AddHandler watchdog.Tick, Sub()
                                      ended = False ' still waiting, 3 s after the login's window closed
                                      watchdog.Stop()
                                      app.MainForm = Nothing : app.ExitThread()
                                  End Sub
        f.BeginInvoke(New Action(Sub()
                                     f.Login1() ' as the Log In button
                                     watchdog.Start()
                                 End Sub))
        Dim d = Dialogs.Run(Sub() Application.Run(app), answer:=DialogResult.Yes)
        watchdog.Dispose()
        Assert.Single(d.Messages) ' the exit question
        Assert.True(ended)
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
        CallProtected(m, "ProcessCmdKey", New Message, Keys.Left)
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
    ''' <summary>Ribbon buttons that open a screen beside the map: each screen is open after its click.</summary>
    <Fact>
    Public Sub RibbonCommandsOpenTheirScreens()
        Dim m = OpenJapan()
        Dim opens = New Dictionary(Of String, String) From {
            {"btn_Theme", "frm_Theme"}, {"TS_KML_btn", "frmKMLlayers1"}, {"TS_ImageOverlay_btn", "frmPICTURElayers"},
            {"TS_LayerControl_btn", "Frm_Overlay_Control"}, {"TSBtn_Routing", "frm_Routing"}, {"TSBTN_QUERY", "Frm_NewQuery"},
            {"TSBtn_QuerybyPics", "frmViewPicturesByQuery"}, {"AboutToolStripButton50", "frmAbout"},
            {"TS_TRADEAREA_SETTINGS", "frmTradeAreaSettings"}, {"TSBtn_DrawStaticmap", "StaticImage"}}
        Dim missing As New List(Of String)
        For Each kv In opens
            Dim d = Dialogs.Run(Sub() Item(Of ToolStripItem)(m, kv.Key).PerformClick())
            If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = kv.Value AndAlso f.Visible) Then missing.Add(kv.Key & " " & String.Join(";", d.Messages))
        Next
        Assert.Empty(missing)
    End Sub

    ''' <summary>Ribbon buttons that open a modal dialog (settings, layer settings, translations): each dialog shows.</summary>
    <Fact>
    Public Sub RibbonCommandsShowTheirDialogs()
        Dim m = OpenJapan()
        Dim opens = New Dictionary(Of String, String) From {
            {"Settings", "frmSettings"}, {"TS_btn_Demog_Settings", "frmLayerSettings"}, {"TSBtn_Traslations", "frmTranslation"}}
        For Each kv In opens
            Dim d = Dialogs.Run(Sub() Item(Of ToolStripItem)(m, kv.Key).PerformClick(), closeTypes:={kv.Value})
            Assert.Equal({kv.Value}, d.Shown)
        Next
    End Sub

    ''' <summary>Boundary draws the market boundary; polygon mode takes three map clicks; Save Polygon writes AREAS rows with the stores inside.</summary>
    <Fact>
    Public Sub BoundaryAndDrawnPolygonIsSavedAsAnArea()
        Dim m = OpenJapan()
        Item(Of ToolStripItem)(m, "TS_Boundary_btn").PerformClick()
        Assert.Contains(Utilities.polygons.Polygons, Function(p) CStr(p.Tag) = "Boundary")
        m.ckbx_Draw_Polygon.Checked = True
        For Each ll In {New PointLatLng(43.07, 141.34), New PointLatLng(43.05, 141.34), New PointLatLng(43.05, 141.36), New PointLatLng(43.07, 141.36)}
            Dim p = m.DORVANEXMap.FromLatLngToLocal(ll)
            CallProtected(m.DORVANEXMap, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X), CInt(p.Y), 0))
        Next
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmPolygonosSave).FirstOrDefault()
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Stop()
                               f.txtName.Text = "test polygon"
                               f.btnSave.PerformClick()
                           End Sub
        Try
            t.Start()
            Dim d = Dialogs.Run(Sub() Item(Of ToolStripItem)(m, "But_Save_Poly").PerformClick())
            Assert.Contains("Polygon 'test polygon' saved with 3 outlets.", d.Messages) ' stores 1, 2, 3 of the seed
            Dim id = BD.QueryView("select AREA_ID from AREAS where Area_Name='test polygon'").Rows(0)(0)
            Assert.Equal(4L, CLng(BD.QueryView("select count(*) from AREAS_COORDINATES where Area_ID=" & id).Rows(0)(0)))
        Finally
            t.Dispose()
            For Each tb In {"AREAS_COORDINATES", "AREAS_OUTL", "AREAS"}
                BD.QueryUpdate("delete from " & tb & " where Area_ID in (select * from (select AREA_ID from AREAS where Area_Name='test polygon') x)")
            Next
            Utilities.polygons.Polygons.Clear() : Utilities.polygons.Markers.Clear()
        End Try
    End Sub
    ''' <summary>A left click on a store runs the action chosen in cboLogoAction: RO Data opens the JPCST survey form (AppID 1,
    ''' large form), Photo the photos, Outlet Review the CST viewer, Trade Area draws the radial area.</summary>
    <Fact>
    Public Sub StoreClickRunsTheChosenAction()
        Dim m = OpenJapan()
        Dim ro = Utilities.version_RO_FORM, src = S.TA_Source, culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Utilities.version_RO_FORM = 0 : S.TA_Source = 0
            Dim store = Utilities.Outlet_Overlay.Markers.First(Function(k) CStr(k.Tag).StartsWith("OUTLET|1|"))
            Dim action = Item(Of ToolStripComboBox)(m, "cboLogoAction")
            Dim opens = New Dictionary(Of String, String) From {{"RO Data", "frmJP_Analyzer"}, {"Photo", "MyPhotos1"}, {"Outlet Review", "Outlet_ViewerCST"}}
            For Each kv In opens
                action.Text = kv.Key
                Dim d = Dialogs.Run(Sub() CallProtected(m, "DORVANEXMap_OnMarkerClick", store, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                Assert.True(Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = kv.Value), kv.Key & ": " & String.Join(";", d.Messages))
            Next
            Utilities.Circle_Overlay.Polygons.Clear()
            action.Text = "Trade Area"
            Dialogs.Run(Sub() CallProtected(m, "DORVANEXMap_OnMarkerClick", store, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.Equal("Radial T.A.", m.TS_LBL_STATUS.Text)
            Assert.NotEmpty(Utilities.Circle_Overlay.Polygons)
            ' The Action button's Trade Area summary where the decimal separator is a comma (5 km is 3.107 miles): no SQL error.
            BD.QueryUpdate("UPDATE OUTL_LABEL SET TA_AVAILABLE=1") : S.TA_UNIT = "KM"
            Item(Of ToolStripComboBox)(m, "cboOutlets").ComboBox.SelectedValue = "1"
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Assert.Empty(Dialogs.Run(Sub() CallProtected(m, "Btn_LogoAction_Click", Nothing, EventArgs.Empty)).Messages)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            BD.QueryUpdate("UPDATE OUTL_LABEL SET TA_AVAILABLE=0")
            Utilities.version_RO_FORM = ro : S.TA_Source = src
            Utilities.Circle_Overlay.Polygons.Clear()
        End Try
    End Sub

    ''' <summary>The Clear buttons empty their overlays; Clear Tactics goes back to the base case.</summary>
    <Fact>
    Public Sub ClearButtonsEmptyTheirLayers()
        Dim m = OpenJapan()
        Dim p As New PointLatLng(43.06, 141.35)
        Utilities.objects.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green))
        Utilities.objectsPoi.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green))
        Dim ring = New List(Of PointLatLng) From {p, New PointLatLng(43.07, 141.35), New PointLatLng(43.07, 141.36)}
        Dim layers = {Utilities.polygons, Utilities.Circle_Overlay, Utilities.KML_Overlay, Utilities.Dist_Overlay}
        For Each ov In layers
            ov.Polygons.Add(New GMap.NET.WindowsForms.GMapPolygon(ring, "t"))
        Next
        Utilities.Active_TACTIC_ID = 7
        For Each b In {"Clear_Tactics_TS_btn", "Clear_Markers_TS_btn", "Clear_Polygons_TS_btn", "Clear_Circles_TS_btn", "Clear_Distance_TS_btn", "Clear_KML_TS_btn", "Clear_POI_TS_btn"}
            Dialogs.Run(Sub() Item(Of ToolStripItem)(m, b).PerformClick())
        Next
        Assert.Empty(Utilities.objects.Markers) : Assert.Empty(Utilities.objectsPoi.Markers)
        For Each ov In layers
            Assert.Empty(ov.Polygons)
        Next
        Assert.Equal(0, Utilities.Active_TACTIC_ID)
        Assert.Equal("BASE CASE", m.TS_TXT_ACTIVE_CASE.Text)
        Assert.NotEmpty(Utilities.Outlet_Overlay.Markers) ' the stores are loaded again
    End Sub

    ''' <summary>Areas ▸ Report 1 opens the highway report without a database error.</summary>
    <Fact>
    Public Sub HighwayReportOpensWithoutADatabaseError()
        Dim m = OpenJapan()
        Utilities.ghighwayId = 0 ' no highway chosen yet (the whole market)
        Dim d = Dialogs.Run(Sub() Item(Of ToolStripItem)(m, "TS_BTN_HIWAY_RPT1").PerformClick())
        Assert.Empty(d.Messages)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(x) TypeOf x Is frmHighway)
    End Sub

    ''' <summary>Switch Market closes the other screens and the window without the exit question, writing the leaving time
    ''' (a direct login like jp's then ends, as FrmStart.ini_Login does; only the model-choice path shows the login again).</summary>
    <Fact>
    Public Sub SwitchMarketReturnsToTheLogin()
        Dim f = Login("jp", localServer:=True)
        Dim aboutOpen = True, left As Object = Nothing
        WhenLoaded(Sub(m)
                       Dim a As New frmAbout : a.Show()
                       Item(Of ToolStripItem)(m, "TS_SWITCH_MKT").PerformClick()
                       aboutOpen = Not a.IsDisposed AndAlso a.Visible
                   End Sub)
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
        left = BD.QueryView("select FechaSalida from DORVANEX_USERS.LOGGED where ID=" & Utilities.LoggedId).Rows(0)(0)
        Assert.False(aboutOpen)
        Assert.Empty(Application.OpenForms.OfType(Of DORVANEX_MAINFORM_2020))
        Assert.DoesNotContain(d.Messages, Function(x) x.StartsWith("Are you sure"))
        Assert.True(TypeOf left Is Date, String.Join(";", d.Messages))
    End Sub

    ' Login, licence and market switch; the map's outlet, KML and demographic menus ------------------------------

    ''' <summary>The licence check stays in force: answered No at the exit question, the unregistered window still closes
    ''' and writes the leaving time (a window still open after 5 s is recorded and closed).</summary>
    <Fact>
    Public Sub UnregisteredWindowClosesWhateverTheExitAnswer()
        Dim f = Login("demo")
        Dim stayed = False
        Dim t As New Timer With {.Interval = 5000}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each m In Application.OpenForms.OfType(Of DORVANEX_MAINFORM_2020).ToList()
                                   stayed = True : Utilities.swtiching_markets = True : m.Close()
                               Next
                           End Sub
        t.Start()
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.No, closeTypes:={"frmLicense"})
        t.Dispose()
        Assert.Contains("Are you sure you want to close Demo Market and exit the application?", d.Messages)
        Assert.False(stayed)
        Assert.True(TypeOf BD.QueryView("select FechaSalida from DORVANEX_USERS.LOGGED where ID=" & Utilities.LoggedId).Rows(0)(0) Is Date)
    End Sub

    ''' <summary>A Survey-edition (APP_ID 4) user of a company other than DORVANEX opens Demo Japan with its stores.</summary>
    <Fact>
    Public Sub SurveyEditionOfAnotherCompanyOpensTheMainWindow()
        Dim f = Login("survey", localServer:=True)
        Dim title = "", stores = 0
        WhenLoaded(Sub(m)
                       title = m.Text
                       stores = Utilities.Outlet_Overlay.Markers.Count
                       m.Close()
                   End Sub)
        Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
        Assert.Contains("ANALYZER SURVEY 2021 -- Demo Japan", title)
        Assert.True(stores >= 4, String.Join(";", d.Messages))
    End Sub

    ''' <summary>Local mode, several models: Switch Market, then the other model opens (the users query runs against
    ''' DORVANEX_USERS again).</summary>
    <Fact>
    Public Sub SwitchMarketInLocalModeOpensTheNextModel()
        S.Last_Session_Zoom = "15" ' a new user takes this machine's settings (empty on a fresh Mono machine)
        Dim f = Login("jpmulti", localServer:=True)
        Dialogs.Run(AddressOf f.Login1)
        f.cboProducts.SelectedIndex = 0 ' Analyzer: both models
        Dim titles As New List(Of String)
        For Each model In {3, 25}
            f.cboModels.SelectedValue = model
            WhenLoaded(Sub(m)
                           titles.Add(m.Text)
                           If model = 3 Then Item(Of ToolStripItem)(m, "TS_SWITCH_MKT").PerformClick() Else m.Close()
                       End Sub)
            Dim d = Dialogs.Run(AddressOf f.Login1, answer:=DialogResult.Yes)
            Assert.DoesNotContain("Error at login", d.Messages)
        Next
        Assert.Equal(2, titles.Count)
        Assert.Equal(25, CInt(BD.QueryView("select ModelID from DORVANEX_USERS.LOGGED where ID=" & Utilities.LoggedId).Rows(0)(0)))
    End Sub

    ''' <summary>Outlet menu Data, market DORTAVEX with RO_FORM 2 (LAGAS, Analyzer, before version 11): the survey form opens
    ''' on the clicked outlet.</summary>
    <Fact>
    Public Sub DortavexDataMenuOpensTheSurveyForm()
        Dim keep As Object() = {Utilities.Model, Utilities._AppID, Utilities.Version1, Utilities.version_RO_FORM, Utilities.Market_Name}
        Try
            Market.UseDemo()
            Utilities.Model = "LAGAS" : Utilities._AppID = 1 : Utilities.Version1 = 10 : Utilities.version_RO_FORM = 2 : Utilities.Market_Name = "DORTAVEX"
            Dim m As New DORVANEX_MAINFORM_2020
            GetType(DORVANEX_MAINFORM_2020).GetField("Outlet_Clicked", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m, "1")
            Dim d = Dialogs.Run(Sub() CallProtected(m, "DataToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.True(Application.OpenForms.OfType(Of frmGASluanda_Survey).Any(), String.Join(";", d.Messages))
        Finally
            Utilities.Model = keep(0) : Utilities._AppID = keep(1) : Utilities.Version1 = keep(2) : Utilities.version_RO_FORM = keep(3) : Utilities.Market_Name = keep(4)
        End Try
    End Sub

    ''' <summary>A KML point loaded on the map, clicked with action KML (DORVANEX, AppID 1), becomes an OUTL row.</summary>
    <Fact>
    Public Sub KmlPointClickedWithActionKmlAddsAnOutlet()
        Dim m = OpenJapan()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "kml_store.kml")
        IO.File.WriteAllText(file, "<kml xmlns=""http://www.opengis.net/kml/2.2""><Document><Placemark><name>KML Store 25</name>" &
                             "<Point><coordinates>141.36,43.065,0</coordinates></Point></Placemark></Document></kml>")
        Try
            Utilities.KML_Overlay.Markers.Clear()
            KML_Handling.Load_KML(m.DORVANEXMap, file)
            Utilities.ApplicationEmpresaUser = "DORVANEX"
            Item(Of ToolStripComboBox)(m, "cboLogoAction").Text = "KML"
            Dim d = Dialogs.Run(Sub() CallProtected(m, "DORVANEXMap_OnMarkerClick", Utilities.KML_Overlay.Markers(0), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.Contains("KML Marker data inserted in OUTL...", d.Messages)
            Assert.Equal(43.065, CDbl(BD.QueryView("select LATY_NUM from OUTL where OUTL_NAME='KML Store 25'").Rows(0)(0)))
        Finally
            BD.QueryUpdate("delete from OUTL where OUTL_NAME='KML Store 25'")
            Utilities.KML_Overlay.Markers.Clear()
        End Try
    End Sub

    ''' <summary>Populate (demographic menu): the point gets the mean population of its neighbours, 100 and 300 give 200.</summary>
    <Fact>
    Public Sub PopulateGivesTheMeanPopulationOfTheNeighbours()
        Market.UseDemo()
        BD.QueryInsert("insert into D (DMD_ID, LATY_NUM, LONX_NUM, POPULATION_CNT, MED_HH_INC_AMT) values (2501, 4.6, -74.1, 0, 0), (2502, 4.6001, -74.1, 100, 5), (2503, 4.6, -74.1001, 300, 5)")
        Try
            Dim m As New DORVANEX_MAINFORM_2020
            GetType(DORVANEX_MAINFORM_2020).GetField("Demographic_ToEstimate", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m, "2501")
            CallProtected(m, "ToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
            Assert.Equal(200.0, CDbl(BD.QueryView("select POPULATION_CNT from D where DMD_ID=2501").Rows(0)(0)))
        Finally
            BD.QueryUpdate("delete from D where DMD_ID in (2501, 2502, 2503)")
        End Try
    End Sub

    ''' <summary>Traffic ▸ Visualize draws each flow's line through its points in their sequence order, not in the order they were stored.</summary>
    <Fact>
    Public Sub TrafficVisualizeJoinsTheFlowPointsInSequenceOrder()
        Dim m = OpenJapan()
        BD.QueryInsert("insert into FLUJOS (TrafficID, GASOLINE_TRAFFIC) values (2601, 5000)")
        BD.QueryInsert("insert into FLUJOS_COORDINATES (Traffic_ID, seqNum, Lat, Lon) values (2601, 2, 43.062, 141.35), (2601, 1, 43.061, 141.35), (2601, 3, 43.063, 141.35)")
        Try
            Item(Of ToolStripButton)(m, "TS_CKBX_Traffic_Visualize").Checked = True
            Dim route = Utilities.routesOverlay.Routes.Single(Function(r) r.Name = "2601")
            Assert.Equal({43.061, 43.062, 43.063}, route.Points.Select(Function(p) p.Lat).ToArray())
        Finally
            Item(Of ToolStripButton)(m, "TS_CKBX_Traffic_Visualize").Checked = False
            BD.QueryUpdate("delete from FLUJOS_COORDINATES where Traffic_ID = 2601")
            BD.QueryUpdate("delete from FLUJOS where TrafficID = 2601")
        End Try
    End Sub
End Class
