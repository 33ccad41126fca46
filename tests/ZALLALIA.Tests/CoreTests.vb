Imports System.IO
Imports System.Windows.Forms
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Xunit
Imports ZALLALIA

''' <summary>The start (model step, local-server and web modes), preferences, settings, translations and the shared computations.</summary>
<Collection("ui")>
Public Class CoreTests
    ''' <summary>
    ''' Returns the first column of the first row of a query run through BD.QueryView, so it fits
    ''' counts, maxima and single-value selects, and it needs the query to return at least one row.
    ''' </summary>
    Private Shared Function Scalar(sql As String) As Object
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Makes a new, empty folder under the system temp path, named with a GUID in "N" format so
    ''' separate runs never share it.
    ''' </summary>
    Private Shared Function TempDir() As String
        ' The folder path ends with a directory separator because callers append file names
        ' straight to it, as the report and KML paths do further down.
        Dim d = Path.Combine(Path.GetTempPath(), "corerun_" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' A user with several models gets 0 from the first login step, then choosing a model switches
    ''' the database and adds one LOGGED row that becomes Utilities.LoggedId.
    ''' </summary>
    <Fact>
    Public Sub ChosenModelIsLoggedAndBecomesTheDatabase()
        Utilities.app_for_JPsurvey = False
        Market.UseUsers()
        Utilities._AppID = 1
        Dim c As New ctlUsers
        Assert.Equal(0, c.autentificar1("multi", "multi")) ' several models: the model step
        ' Counted before choosing the model, so the later count must be exactly one higher; an
        ' absolute count would depend on earlier runs.
        Dim before = CInt(Scalar("select count(*) from LOGGED where UserID=2 and ModelID=2"))
        Assert.Equal(2, c.autentificarModel(2))
        Assert.Equal("DEMO_MARKET", BD._BDname)
        ' autentificarModel left the connection on DEMO_MARKET, so the users database is selected
        ' again before the unqualified LOGGED table is queried.
        Market.UseUsers()
        Assert.Equal(before + 1, CInt(Scalar("select count(*) from LOGGED where UserID=2 and ModelID=2")))
        ' The logged ID kept in Utilities must be the newest LOGGED row for user 2, not just any
        ' row.
        Assert.Equal(CInt(Scalar("select max(ID) from LOGGED where UserID=2")), Utilities.LoggedId)
        Assert.Equal(0, c.autentificarModel(99)) ' a model the user doesn't hold
        ' The row is deleted through the qualified table name, and the counter is then rewound so
        ' repeated runs don't keep raising the IDs.
        BD.QueryDelete("delete from DORVANEX_USERS.LOGGED where ID=" & Utilities.LoggedId)
        BD.QueryUpdate("alter table DORVANEX_USERS.LOGGED auto_increment=1")
    End Sub

    <Fact>
    Public Sub LocalServerPathSetsTheJapaneseSurvey()
        ' Both settings are saved first because a local-server login overwrites them and persists
        ' them, and the Finally block puts them back.
        Dim lang = ZALLALIA.My.MySettings.Default.Setting_Language, ro = ZALLALIA.My.MySettings.Default.RO_FORM
        Try
            Dim f As New FrmStart()
            f.Show()
            f.chbLocalServer.Checked = True
            f.txtLogin.Text = "multi"
            f.txtPassword.Text = "multi"
            ' Dialogs.Run collects every message box Login1 would show; an empty list means the
            ' login finished without an error.
            Dim d = Dialogs.Run(AddressOf f.Login1)
            Assert.Empty(d.Messages)
            Assert.True(Utilities.app_for_JPsurvey)
            Assert.True(f.RadioButton2.Checked)
            Assert.Equal(2, BD.gServer)
            Assert.Equal("Japanese", ZALLALIA.My.MySettings.Default.Setting_Language)
            Assert.Equal(2, CInt(ZALLALIA.My.MySettings.Default.RO_FORM))
            Assert.Equal(ZALLALIA.My.MySettings.Default.DefaultBDUID, BD._UID)
            ' The models combo becomes visible because "multi" holds several models and so is sent
            ' to the model step.
            Assert.True(f.cboModels.Visible)
            f.Close()
        Finally
            Utilities.app_for_JPsurvey = False
            ZALLALIA.My.MySettings.Default.Setting_Language = lang
            ZALLALIA.My.MySettings.Default.RO_FORM = ro
            ZALLALIA.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub WebModeLogsInThroughTheRemoteAccount()
        Dim f As New FrmStart()
        f.Show()
        ' RadioButton2 is checked first, so that checking RadioButton1 is a real change of state
        ' and its handler runs to set up the web connection.
        f.RadioButton2.Checked = True
        f.RadioButton1.Checked = True ' Web: BD.INI1 case 1
        Assert.Equal(1, BD.gServer)
        Assert.Equal("DORVANEX_REMOTE", BD._UID)
        f.txtLogin.Text = "multi"
        f.txtPassword.Text = "multi"
        Dim d = Dialogs.Run(AddressOf f.Login1) ' the APP_VERSION check, then the login
        Assert.Empty(d.Messages)
        Assert.True(f.cboModels.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub PreferencesOfANewUserAreStoredAndReadBack()
        Market.UseUsers()
        ' Clears any row left for user 9401, so the first LoadPreferences call takes the no-row
        ' path.
        BD.QueryDelete("delete from USER_PREFERENCES where USER_ID=9401")
        Dim c As New ctlUsers
        Dim keep = ZALLALIA.My.MySettings.Default.OUTL_FILTER
        Try
            ZALLALIA.My.MySettings.Default.OUTL_FILTER = "OUTL_ID<>'9'"
            ' A distinct value, 2.5, is stored here so the second load can be seen restoring it
            ' over the 9 set below.
            ZALLALIA.My.MySettings.Default.TA_Distance = 2.5
            c.LoadPreferences(9401) ' no row: insert and save this machine's settings
            Assert.Equal("OUTL_ID<>'9'", CStr(Scalar("select OUTL_FILTER from USER_PREFERENCES where USER_ID=9401")))
            ' The settings are changed on purpose; if the second load read nothing from the row,
            ' these values would survive and the assertions would fail.
            ZALLALIA.My.MySettings.Default.OUTL_FILTER = "changed"
            ZALLALIA.My.MySettings.Default.TA_Distance = 9
            c.LoadPreferences(9401) ' a row: the settings come from it
            Assert.Equal("OUTL_ID<>'9'", ZALLALIA.My.MySettings.Default.OUTL_FILTER)
            Assert.Equal(2.5, ZALLALIA.My.MySettings.Default.TA_Distance)
        Finally
            BD.QueryDelete("delete from USER_PREFERENCES where USER_ID=9401")
            ZALLALIA.My.MySettings.Default.OUTL_FILTER = keep
            ZALLALIA.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsAreSavedReadBackAndReset()
        Market.UseDemo()
        ' Market.Keep takes a copy of the SETTINGS table, which is restored at the end because
        ' loading the form writes MAP_DIR into it.
        Dim seeded = Market.Keep("DEMO_MARKET.SETTINGS") ' Load writes the local photo folder into MAP_DIR
        Utilities.Model = "LAGAS"
        Dim lbl As New Syncfusion.Windows.Forms.Tools.StatusStripLabel
        Dim f As New frmSettings
        ' INI_ is handed the status label, which the form updates with the display name of the
        ' chosen language after a successful save.
        f.INI_(lbl)
        f.Show()
        ' An empty folder: nothing is saved, the window stays.
        f.txtFolder.Text = ""
        Dim d = Dialogs.Run(Sub() f.btn_Save.PerformClick())
        Assert.Equal({"Please select a default public folder, Settings were not saved.."}, d.Messages)
        Assert.False(f.IsDisposed)
        ' A fresh temp folder passes the folder check, so this save goes through and closes the
        ' window.
        f.txtFolder.Text = TempDir()
        ' The combo shows "Español", but the setting stores "Spanish", as the assertions after the
        ' reload show.
        f.ComboBox1.Text = "Español"
        f.RadioButton2.Checked = True
        f.NumericUpDown1.Value = 17
        f.btn_Save.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal("Español", lbl.Text)
        ' Reloading drops the in-memory values, so the checks that follow prove the save reached
        ' user.config.
        ZALLALIA.My.MySettings.Default.Reload()
        Assert.Equal("Spanish", ZALLALIA.My.MySettings.Default.Setting_Language)
        Assert.Equal(1, CInt(ZALLALIA.My.MySettings.Default.RO_FORM))
        Assert.Equal(17, ZALLALIA.My.MySettings.Default.Setting_Label_Zoom)
        ' A second form confirms that the controls are filled from the saved settings when the
        ' form opens.
        Dim g As New frmSettings
        g.INI_(lbl)
        g.Show()
        Assert.Equal("Español", g.ComboBox1.Text)
        Assert.True(g.RadioButton2.Checked)
        ' After Reset the language is "English" in both the setting and the combo, and the zoom no
        ' longer shows the 17 saved above.
        g.Button3.PerformClick() ' Reset: the defaults
        Assert.Equal("English", ZALLALIA.My.MySettings.Default.Setting_Language)
        Assert.Equal("English", g.ComboBox1.Text)
        Assert.NotEqual(17, CInt(g.NumericUpDown1.Value))
        g.Close()
        ' Brings Utilities.Language back in line with the reset setting, so later tests see the
        ' language the main window would read.
        Utilities.Language = ZALLALIA.My.MySettings.Default.Setting_Language ' as the main window reads it at load
        Market.Restore("DEMO_MARKET.SETTINGS", seeded)
    End Sub

    <Fact>
    Public Sub SaveKeepsTheSettingsThatWereNotChanged()
        Dim s = ZALLALIA.My.MySettings.Default
        s.Reload()
        ' Every setting except RO_FORM is the one expected to stay unchanged; RO_FORM is the one
        ' the test changes.
        Dim names = s.Properties.Cast(Of System.Configuration.SettingsProperty).Select(Function(p) p.Name).Where(Function(n) n <> "RO_FORM").ToList()
        ' Each value is stored as "name=value", so a failing comparison also shows which setting
        ' changed.
        Dim before = names.ToDictionary(Function(n) n, Function(n) $"{n}={s(n)}")
        Dim ro = s.RO_FORM
        ' This reload leaves every property unread, as at program start, so the save must keep
        ' values it never loaded.
        s.Reload() ' nothing read before the save, as at the start
        Try
            s.RO_FORM = "2" ' one setting changed, as FrmStart.doIniJP1 does
            s.Save()
            ' Checked twice: first the live values straight after Save, then again after a Reload
            ' from user.config.
            Assert.All(names, Sub(n) Assert.Equal(before(n), $"{n}={s(n)}")) ' in memory
            s.Reload()
            Assert.All(names, Sub(n) Assert.Equal(before(n), $"{n}={s(n)}")) ' and in user.config
        Finally
            s.RO_FORM = ro
            s.Save()
        End Try
    End Sub

    <Fact>
    Public Sub TranslationEditedInALanguageIsSaved()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
        BD.QueryDelete("delete from TRANSLATIONS where ID=9401")
        ' The row starts with an empty SPANISH text, so the later "Hola" can only come from the
        ' grid edit.
        BD.QueryInsert("insert into TRANSLATIONS (ID, TEXTO, English, SPANISH) values (9401, 'CORE_TEST', 'Hello', '')")
        Dim f As New frmTranslation
        f.Show()
        f.ComboBox1.Text = "Español"
        ' Finds the test row by its ID in the first cell; NZ turns an empty cell into 0, so the
        ' new row is never matched.
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) Class1.NZ(r.Cells(0).Value, 0) = 9401)
        ' Column 2 is the text column for the language picked in the combo, Spanish here.
        f.DataGridView1.CurrentCell = row.Cells(2)
        f.DataGridView1.BeginEdit(False) ' marks the row changed
        f.DataGridView1.EditingControl.Text = "Hola"
        f.DataGridView1.EndEdit()
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"saved"}, d.Messages)
        ' The edit must reach the database column, not just the grid.
        Assert.Equal("Hola", CStr(Scalar("select SPANISH from TRANSLATIONS where ID=9401")))
        ' Help: a new text takes an ID above the help table's own 9402, not the next translation ID.
        BD.QueryInsert("insert into DORVANEX_GENERIC_TBLS.HELP_LA (ID, TEXTO) values (9402, 'CORE_HELP')")
        Try
            f.CheckBox1.Checked = True : f.ComboBox1.Text = "English"
            Dim g = f.DataGridView1
            ' Selecting a cell in the grid's new row starts a new help text rather than editing an
            ' existing one.
            g.CurrentCell = g.Rows(g.NewRowIndex).Cells(1) ' a click in the new row
            g.BeginEdit(False) : g.EditingControl.Text = "CORE_HELP_NEW" : g.EndEdit()
            Dialogs.Run(Sub() f.Button1.PerformClick())
            ' group_concat returns only "CORE_HELP" if the new text did not take ID 9402; had it
            ' taken 9402, the result would be "CORE_HELP,CORE_HELP_NEW".
            Assert.Equal("CORE_HELP", CStr(Scalar("select group_concat(TEXTO) from DORVANEX_GENERIC_TBLS.HELP_LA where ID=9402")))
        Finally
            ' The LIKE pattern removes both the seeded help row and the one the grid added.
            BD.QueryDelete("delete from DORVANEX_GENERIC_TBLS.HELP_LA where TEXTO like 'CORE_HELP%'")
        End Try
        f.Close()
        BD.QueryDelete("delete from TRANSLATIONS where ID=9401")
    End Sub

    ' Support > Translations: keys and texts typed into the new (*) row, Tab between them and Enter after each text, are all saved.
    <Fact>
    Public Sub NewTranslationsEndedWithEnterAreAllSaved()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
        Dim f As New frmTranslation
        Try
            f.Show()
            f.ComboBox1.Text = "English"
            Dim g = f.DataGridView1
            ' Each key goes through the same steps: it is typed into the new row, Tab moves to its
            ' text cell, and Enter leaves for the next row, which becomes the new row again.
            For Each k In {"TEST_KEY_A", "TEST_KEY_B"}
                g.CurrentCell = g.Rows(g.NewRowIndex).Cells(1) ' a click in the new row
                g.BeginEdit(False) : g.EditingControl.Text = k : g.EndEdit()
                g.CurrentCell = g.Rows(g.CurrentCell.RowIndex).Cells(2) ' Tab
                g.BeginEdit(False) : g.EditingControl.Text = k & " text" : g.EndEdit()
                ' Moving one row down after the text is what commits the row, as Enter does in the
                ' grid.
                g.CurrentCell = g.Rows(g.CurrentCell.RowIndex + 1).Cells(2) ' Enter
            Next
            Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
            Assert.Equal({"saved"}, d.Messages)
            ' Rows are joined as "TEXTO=English" and sorted by TEXTO; the filter also matches on
            ' English, so a key saved in the wrong column still appears and fails the comparison.
            Assert.Equal({"TEST_KEY_A=TEST_KEY_A text", "TEST_KEY_B=TEST_KEY_B text"}, BD.QueryView("select TEXTO, English from TRANSLATIONS where TEXTO like 'TEST_KEY_%' or English like 'TEST_KEY_%' order by TEXTO").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & r(1)))
        Finally
            f.Close()
            BD.QueryDelete("delete from TRANSLATIONS where TEXTO like 'TEST_KEY_%' or English like 'TEST_KEY_%'")
        End Try
    End Sub

    ' DORVANEX Prod > Missing Items: outlet 1's photo in the seed's local photo folder (db/setup.sh) is found.
    <Fact>
    Public Sub MissingItemsFindsOutlet1sLocalPhoto()
        ' Both folders are saved because the test points them at the seed's photo folder and a
        ' temp folder, and the Finally block restores them.
        Dim s = ZALLALIA.My.MySettings.Default, photos = s.LOCAL_PHOTOS_DIR, folder = s.SettingPermissFolder
        Try
            Market.UseDemo("DEMO_JAPAN")
            s.LOCAL_PHOTOS_DIR = "/var/lib/zallalia/photos/" ' as the seed's preferences set it at login
            s.SettingPermissFolder = TempDir()
            Try
                ' A throwaway progress bar is passed; the Win32Exception is swallowed because the
                ' report file is already written when opening it fails.
                Production_Routines.Check_Web_Items(New ToolStripProgressBar)
            Catch ex As System.ComponentModel.Win32Exception ' the report is written; no program opens a .csv here
            End Try
            ' The report path is the permission folder, "Missing Photos ", the market name and
            ' ".csv"; the line starting with "1," is outlet 1.
            Dim line = File.ReadAllLines(s.SettingPermissFolder & "Missing Photos " & Utilities.Market_Name & ".csv").First(Function(l) l.StartsWith("1,"))
            ' Field 12 of that line is the photo column, which must show the value for a photo
            ' that was found.
            Assert.Equal("con", line.Split(","c)(12).Trim()) ' Foto
        Finally
            s.LOCAL_PHOTOS_DIR = photos : s.SettingPermissFolder = folder
        End Try
    End Sub

    <Fact>
    Public Sub DistanceToolSumsTheLegs()
        Dim unit = ZALLALIA.My.MySettings.Default.TA_UNIT
        Dim map As New GMapControl
        Dim lbl As New ToolStripLabel
        Try
            Utilities.Dist_Overlay.Markers.Clear()
            ' With no markers there are no legs, so the label shows a plain zero with no unit.
            Utilities.Recalc_Dist1(lbl, map)
            Assert.Equal("Dist: 0", lbl.Text)
            ' Two markers one degree of latitude apart make a single leg, which makes the expected
            ' kilometres and miles easy to check.
            Utilities.Dist_Overlay.Markers.Add(New Markers.GMarkerGoogle(New PointLatLng(0, 0), Markers.GMarkerGoogleType.green))
            Utilities.Dist_Overlay.Markers.Add(New Markers.GMarkerGoogle(New PointLatLng(1, 0), Markers.GMarkerGoogleType.green))
            ' TA_UNIT picks the unit and its label text: "KM" gives "Km" and "MI" gives "Miles".
            ZALLALIA.My.MySettings.Default.TA_UNIT = "KM"
            Utilities.Recalc_Dist1(lbl, map) ' one degree of latitude
            Assert.Equal("Dist: 111.31Km", lbl.Text) ' 111318.8 m; DORVANEXRound adds 0.05, not 0.5
            ZALLALIA.My.MySettings.Default.TA_UNIT = "MI"
            Utilities.Recalc_Dist1(lbl, map)
            Assert.Equal("Dist: 69.17Miles", lbl.Text)
            ' Even after repeated recalculations the legs are drawn as just one route on the
            ' overlay.
            Assert.Equal(1, Utilities.Dist_Overlay.Routes.Count)
        Finally
            ZALLALIA.My.MySettings.Default.TA_UNIT = unit
            Utilities.Dist_Overlay.Markers.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub ConvenienceRatingsAsTheCrowFlies()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
        ' Clears the three tables for tactic 9411 first, so a run that failed earlier doesn't
        ' leave extra pairs.
        For Each t In {"CR", "OUTL_TAC", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID=9411")
        Next
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, ROUTING_METHOD) values (9411, 'Core two new sites', 'OSM')")
        ' Two new sites about 1.5 miles apart under the same tactic, both with location type 0.
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, TACTIC_ID, Tac_Type, LATY_NUM, LONX_NUM, TYPE_LOCATION) values (9411, 9411, 2, 4.6480, -74.1000, 0), (9412, 9411, 2, 4.6660, -74.1150, 0)")
        Funciones_Distancia.Create_CR_withoutProduct(Nothing, Nothing, New ToolStripLabel, 9411, False, "English")
        ' 9411 + 9412 = 18823, so the sum picks out the one pair in either direction, and the
        ' inequality drops the rows that link a site to itself.
        Dim dt = BD.QueryView("select FR_OUTL_ID, TO_OUTL_ID, CONV_RATE from CR where TACTIC_ID=9411 and FR_OUTL_ID<>TO_OUTL_ID and FR_OUTL_ID+TO_OUTL_ID=18823 order by FR_OUTL_ID")
        Assert.Equal(2, dt.Rows.Count) ' both directions of the one pair (SETTINGS.AsTheCrowFlies: no routing)
        ' Ole_Operations.Distance takes longitude before latitude for each point, and its result
        ' is what the CR rows must hold as the rate.
        Dim miles = Ole_Operations.Distance(-74.1, 4.648, -74.115, 4.666)
        Assert.Equal(miles, CDbl(dt.Rows(0)("CONV_RATE")), 4)
        Assert.InRange(miles, 1.4, 1.7)
        ' Each site also gets one row to itself with a rate of 0, so there are two such rows for
        ' the two sites.
        Assert.Equal(2, CInt(Scalar("select count(*) from CR where TACTIC_ID=9411 and FR_OUTL_ID=TO_OUTL_ID and CONV_RATE=0")))
        For Each t In {"CR", "OUTL_TAC", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID=9411")
        Next
    End Sub

    <Fact>
    Public Sub ConvexHullKeepsTheOuterPoints()
        Dim dt As New DataTable
        dt.Columns.Add("LAT", GetType(Double))
        dt.Columns.Add("LON", GetType(Double))
        ' Four corners of a 0.1-degree square plus its centre, (4.65, -74.05), which the hull must
        ' drop.
        For Each p In {({4.6, -74.1}), ({4.7, -74.1}), ({4.65, -74.05}), ({4.7, -74.0}), ({4.6, -74.0})}
            dt.Rows.Add(p(0), p(1))
        Next
        Dim n = Utilities.polygons.Polygons.Count
        Dim hull = Utilities.Create__ConvexHull(dt, False)
        Assert.DoesNotContain(New PointLatLng(4.65, -74.05), hull)
        ' Distinct makes sure a repeated point is not counted twice, so exactly the four corners
        ' remain.
        Assert.Equal(4, hull.Distinct().Count())
        ' Each call that builds a hull also adds one polygon to Utilities.polygons.
        Assert.Equal(n + 1, Utilities.polygons.Polygons.Count)
        ' Clone copies the columns without rows, so this call runs on an empty list and reports
        ' it.
        Dim d = Dialogs.Run(Sub() Utilities.Create__ConvexHull(dt.Clone(), True))
        Assert.Equal({"List is empty"}, d.Messages)
    End Sub

    <Fact>
    Public Sub JenksBreaksOfTheBaseVolumes()
        Market.UseDemo()
        ' Base-case volumes far above the seed's, so their gaps are the five largest.
        BD.QueryInsert("insert into VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, CALC_VOL) values (9451, 0, 1, 1000000), (9452, 0, 1, 3000000), (9453, 0, 1, 6000000), (9454, 0, 1, 10000000), (9455, 0, 1, 15000000)")
        Try
            ' Raw gaps lists the class breaks as the five values joined by " -- ".
            Dim d = Dialogs.Run(Sub() Jenks_ClassificationMethod.CreateNatBreaks(Jenks_ClassificationMethod.moRawGaps, "CALC_VOL"))
            Assert.Equal({"1000000 -- 3000000 -- 6000000 -- 10000000 -- 15000000"}, d.Messages)
            d = Dialogs.Run(Sub() Jenks_ClassificationMethod.CreateNatBreaks(Jenks_ClassificationMethod.moJenks, "CALC_VOL"))
            Assert.Equal({"Jenks not yet supported."}, d.Messages)
        Finally
            BD.QueryDelete("delete from VVSR_TAC where OUTL_ID between 9451 and 9455")
        End Try
    End Sub

    <Fact>
    Public Sub KmlOfStationsIsWrittenAndReadBack()
        Market.UseDemo()
        Dim keep = ZALLALIA.My.MySettings.Default.SettingPermissFolder
        Try
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = TempDir()
            ' The aliases give Create_Custom_KML the column names it reads: Label1 and Label2 for
            ' the label, Brand, then longitude and latitude.
            Dim sites = BD.QueryView("Select OUTL_ID as Label1, OUTL_NAME as Label2, P1_BR_NAME as Brand, LONX_NUM, LATY_NUM From OUTL Where OUTL_ID<=6")
            Dim d = Dialogs.Run(Sub() KML_Handling.Create_Custom_KML(sites, True))
            Assert.Equal({"Finished: KML has been successfully created."}, d.Messages)
            Dim file = ZALLALIA.My.MySettings.Default.SettingPermissFolder & "DORVANEX_Custom_kml.kml"
            ' The overlay is emptied first so the count and markers come from this file alone.
            Utilities.KML_Overlay.Markers.Clear()
            Assert.Equal(6, KML_Handling.Load_KML(New GMapControl, file))
            ' A marker's tooltip starts with Label1 and Label2 joined by "/", and outlet 1 sits at
            ' latitude 4.648.
            Assert.Contains(Utilities.KML_Overlay.Markers, Function(m) m.ToolTipText.StartsWith("1/Calle 26") AndAlso Math.Abs(m.Position.Lat - 4.648) < 0.000001)
            ' A folder that does not exist makes the write fail; the last message names the
            ' folder.
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = "/no/such/folder/"
            d = Dialogs.Run(Sub() KML_Handling.Create_Custom_KML(sites, True))
            Assert.Equal("You do not seem to have write priovileges to your default folder: /no/such/folder/", d.Messages.Last)
        Finally
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = keep
        End Try
    End Sub

    ' A station named with "&" is written escaped, so the KML still loads.
    <Fact>
    Public Sub KmlOfAStationNamedWithAnAmpersandLoads()
        Dim keep = ZALLALIA.My.MySettings.Default.SettingPermissFolder
        Try
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = TempDir()
            Dim sites As New DataTable
            ' All columns are plain strings, so the coordinates reach the KML writer as text.
            For Each c In {"Label1", "Label2", "Brand", "LONX_NUM", "LATY_NUM"} : sites.Columns.Add(c) : Next
            sites.Rows.Add("7", "Gas & Go", "", "-74.1", "4.6")
            Dialogs.Run(Sub() KML_Handling.Create_Custom_KML(sites, True))
            Utilities.KML_Overlay.Markers.Clear()
            Assert.Equal(1, KML_Handling.Load_KML(New GMapControl, ZALLALIA.My.MySettings.Default.SettingPermissFolder & "DORVANEX_Custom_kml.kml"))
            ' The "&" must come back unchanged after the write and the load, which needs it
            ' escaped in the file.
            Assert.Equal("7/Gas & Go", Utilities.KML_Overlay.Markers(0).ToolTipText.Trim())
        Finally
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = keep
        End Try
    End Sub

    <Fact>
    Public Sub FindAddressWithoutAServerSaysNotFound()
        Dim map As New GMapControl
        Dim f As New frmFindAddress
        f.ini_(map)
        f.Show()
        f.txtAddress.Text = "Calle 26 Bogota"
        ' No geocoding server answers a street address, so exactly one "could not be found"
        ' message is shown.
        Dim d = Dialogs.Run(Sub() f.btnFind.PerformClick())
        Assert.Single(d.Messages)
        Assert.StartsWith("The address could not be found", d.Messages(0))
        ' A "lat, lon" text is read as coordinates without a lookup, and the map is centred on it.
        f.txtAddress.Text = "4.648, -74.1"
        f.btnFind.PerformClick()
        Assert.Equal(4.648, map.Position.Lat, 6)
        f.Close()
    End Sub

    <Fact>
    Public Sub PriceTacticsArePopulatedFromTheMassTactics()
        Market.UseDemo()
        BD.QueryDelete("delete from VVSR_TAC where TACTIC_ID in (9401, 9402)")
        BD.QueryDelete("delete from TACTIC where TACTIC_ID in (9401, 9402)")
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC) values (9401, 'Core Price -3 at 1'), (9402, 'Core Price -3 at 2')")
        ' Each tactic cuts the price at one outlet (Tac_Type 1, gains) and the other loses.
        BD.QueryInsert("insert into VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, Tac_Type, Diff) values (1, 9401, 1, '1', 500), (2, 9401, 1, '0', -300), (2, 9402, 1, '1', 400), (1, 9402, 1, '0', -200)")
        ' Every question is answered Yes, so the table is filled again from the mass tactics.
        Dim d = Dialogs.Run(Sub() PRICING_UTILS.Populate_Price_Tactics(New ToolStripProgressBar), answer:=DialogResult.Yes)
        Assert.True(d.Messages.All(Function(m) m.StartsWith("You want to re-repopulate")))
        Dim dt = BD.QueryView("select SO_ID, SO, TAC_RES, CO_ID, VOL_CHANGE from PRICE_TACTICS where SO_ID=1 order by SO")
        Assert.Equal(2, dt.Rows.Count)
        ' Under tactic 9402 the cut is at outlet 2, and outlet 1 loses 200, so TAC_RES and
        ' VOL_CHANGE are 200 and CO_ID is 2.
        Assert.Equal({200.0, 2.0, 200.0}, {CDbl(dt.Rows(0)("TAC_RES")), CDbl(dt.Rows(0)("CO_ID")), CDbl(dt.Rows(0)("VOL_CHANGE"))}) ' loses 200 to outlet 2
        ' Under tactic 9401 outlet 1 makes its own cut: TAC_RES takes its Diff of 500, CO_ID is
        ' itself, and VOL_CHANGE holds the fixed 999999 the code writes for such a row.
        Assert.Equal({500.0, 1.0, 999999.0}, {CDbl(dt.Rows(1)("TAC_RES")), CDbl(dt.Rows(1)("CO_ID")), CDbl(dt.Rows(1)("VOL_CHANGE"))}) ' its own cut
        Dialogs.Run(Sub() PRICING_UTILS.Populate_Price_Tactics(New ToolStripProgressBar), answer:=DialogResult.No)
        Assert.Equal(2, BD.QueryView("select SO from PRICE_TACTICS where SO_ID=1").Rows.Count) ' No keeps the rows, adds none
        BD.QueryDelete("delete from TACTIC where TACTIC_ID in (9401, 9402)")
        BD.QueryDelete("delete from VVSR_TAC where TACTIC_ID in (9401, 9402)")
        BD.QueryDelete("delete from PRICE_TACTICS where SO_ID in (1, 2)")
    End Sub

    <Fact>
    Public Sub BadSqlShowsTheErrorOrReturnsZero()
        Market.UseDemo()
        Dim dt As DataTable = Nothing
        ' A failing QueryView shows one error naming the table and still returns a DataTable, only
        ' one with no columns.
        Dim d = Dialogs.Run(Sub() dt = BD.QueryView("select * from NO_SUCH_TABLE"))
        Assert.Single(d.Messages)
        Assert.Contains("no_such_table", d.Messages(0).ToLower)
        Assert.Equal(0, dt.Columns.Count)
        ' ConsultWithOutAlerts hides the same failure: it shows no message and returns 0.
        d = Dialogs.Run(Sub() Assert.Equal(0, BD.ConsultWithOutAlerts("select * from NO_SUCH_TABLE")))
        Assert.Empty(d.Messages)
    End Sub

    ' Local server setup (root, empty password): a select with a user variable, as the JP thematic map runs.
    <Fact>
    Public Sub UserVariablesWorkWithAnEmptyPassword()
        Market.UseUsers()
        Dim dt As DataTable = Nothing
        ' The user-variable assignment must run without an error box and return its single row.
        Dim d = Dialogs.Run(Sub() dt = BD.queryDataTable("SELECT @n := 1 AS n"))
        Assert.Empty(d.Messages)
        Assert.Equal(1, dt.Rows.Count)
    End Sub

    <Fact>
    Public Sub SyncLocalToOnlineOnTheSameServer()
        Market.UseDemo()
        ' With Yes the sync asks once, then reports zero modifications, because the online copy
        ' here is the same database.
        Dim d = Dialogs.Run(Sub() Call New clsSync().localToOnline(), answer:=DialogResult.Yes)
        Assert.Equal({"are you sure?", "Sync Modifications:0"}, d.Messages) ' the online copy is the same database: nothing newer
        ' With No only the confirmation appears, and the sync stops before it counts anything.
        d = Dialogs.Run(Sub() Call New clsSync().localToOnline(), answer:=DialogResult.No)
        Assert.Equal({"are you sure?"}, d.Messages)
    End Sub
End Class
