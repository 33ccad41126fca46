Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The earlier main window (FrmDORVANEXMain): nothing in the program opens it, so it is built as its own code
''' expects (New, setUserID, Show) on the local-server path (app_for_JPsurvey, a JPCST market: DEMO_JAPAN).
''' </summary>
<Collection("ui")>
Public Class OldMainWindowTests
    Private Shared Function Open(Optional userType As Integer = 1, Optional survey As Boolean = True, Optional db As String = "DEMO_JAPAN", Optional answer As DialogResult = DialogResult.OK, Optional app As Integer = 2) As (f As FrmDORVANEXMain, d As Dialogs)
        Market.UseDemo(db)
        Utilities.app_for_JPsurvey = survey
        Utilities._AppID = app
        Utilities.ApplicationUserTypeID = userType
        Dim f As New FrmDORVANEXMain()
        f.setUserID(3, survey) ' as FrmStart passes chbLocalServer.Checked
        ' Show runs Load; then the window's timerLoad loads the outlets (My.Settings.LOAD_OUTL_atSTART).
        Dim d = Dialogs.Run(Sub()
                                Try
                                    f.Show()
                                Catch ex As ObjectDisposedException ' Mono: Show goes on after Load has closed the window
                                End Try
                                Dim t0 = Now
                                While Not f.IsDisposed AndAlso (f.timerLoad.Enabled OrElse f.Visible And (Now - t0).TotalSeconds < 0.3) AndAlso (Now - t0).TotalSeconds < 20
                                    Application.DoEvents()
                                End While
                            End Sub, answer, {"frmLicense"})
        Utilities.app_for_JPsurvey = False
        Return (f, d)
    End Function

    Private Shared Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Sub CloseAll(f As Form)
        For Each o In Application.OpenForms.Cast(Of Form).ToList()
            If o IsNot f AndAlso o.GetType.Assembly Is f.GetType.Assembly AndAlso o.GetType.Name <> "FrmStart" Then o.Dispose()
        Next
        f.Dispose()
    End Sub

    ''' <summary>Two mass price tactics ("Price -3 ..."): in 7101 store 1 cuts its price (+500), store 2 loses 300;
    ''' in 7102 store 2 cuts (+400) and store 1 loses 300.</summary>
    Private Shared Sub MassPriceTactics()
        NoMassPriceTactics()
        BD.QueryUpdate("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (7101, 'Price -3 Odori', NOW(), '', '', 3, 1), (7102, 'Price -3 Susukino', NOW(), '', '', 3, 1)")
        BD.QueryUpdate("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, BR_NAME, Tac_Type, Type_Of_Operation, Diff) VALUES " &
                       "(7101, 1, 1, 'CVS', '1', 1, 500), (7101, 2, 1, 'CVS', '0', 1, -300), (7102, 2, 1, 'CVS', '1', 1, 400), (7102, 1, 1, 'CVS', '0', 1, -300)")
    End Sub

    Private Shared Sub NoMassPriceTactics()
        BD.QueryUpdate("DELETE FROM VVSR_TAC WHERE TACTIC_ID IN (7101, 7102)")
        BD.QueryUpdate("DELETE FROM TACTIC WHERE TACTIC_ID IN (7101, 7102)")
        BD.QueryUpdate("DELETE FROM PRICE_TACTICS")
        BD.QueryUpdate("DELETE FROM PRICE_PZ") ' the zones that Create Price Zones builds from them
    End Sub

    <Fact>
    Public Sub OpensOnTheLocalServerMarket()
        Dim r = Open()
        Assert.Equal({"No internet connection avaible, going to CacheOnly mode."}, r.d.Messages)
        Assert.True(r.f.Visible)
        Assert.Contains("Demo Japan", r.f.Text)
        Assert.Equal(10, Utilities.Outlet_Overlay.Markers.Count) ' the seed stores of DEMO_JAPAN
        r.f.cboOutlets.Text = "Sato's" ' a typed name with an apostrophe is looked up, not a broken filter
        MainWindowTests.CallProtected(r.f, "cboOutlets_KeyUp", r.f.cboOutlets, New KeyEventArgs(Keys.S))
        Assert.Equal(0, r.f.ListBox1.Items.Count)
        Assert.Contains("PLANNER.JPG", Utilities.PhotoListName) ' the logos load the Planner image with the brands'
        CloseAll(r.f)
        ' The TALDEFEN company starts on map type 1, the survey edition on its first, whatever the last session saved.
        Dim s = ZALLALIA.My.MySettings.Default, kept = {Utilities.ApplicationEmpresaUser, s.Last_Session_Maptype}
        Try
            Utilities.ApplicationEmpresaUser = "TALDEFEN" : s.Last_Session_Maptype = "0"
            Dim t = Open().f
            Assert.Equal(1, t.cboMapType.SelectedIndex)
            CloseAll(t)
            Utilities.ApplicationEmpresaUser = kept(0) : s.Last_Session_Maptype = "2"
            Dim sv = Open(app:=4)
            Assert.Equal(0, sv.f.cboMapType.SelectedIndex)
            CloseAll(sv.f)
        Finally
            Utilities.ApplicationEmpresaUser = kept(0) : s.Last_Session_Maptype = kept(1)
        End Try
    End Sub

    ''' <summary>Opens a window that its Load closes: the closing asks to exit (answered Yes) and saves the
    ''' session; the settings it saves are put back.</summary>
    Private Shared Function OpenRefused(survey As Boolean) As (f As FrmDORVANEXMain, d As Dialogs)
        Dim s = ZALLALIA.My.MySettings.Default
        Dim kept As Object() = {s.Last_Lat, s.Last_Lon, s.Last_Session_Zoom, s.Last_Session_Maptype, s.Setting_Language, s.DORVANEX_APP_COLOR}
        Utilities.ApplicationUserID = 0 ' no USER_PREFERENCES row is rewritten
        Try
            Return Open(survey:=survey, db:="DEMO_MARKET", answer:=DialogResult.Yes)
        Finally
            s.Last_Lat = kept(0) : s.Last_Lon = kept(1) : s.Last_Session_Zoom = kept(2)
            s.Last_Session_Maptype = kept(3) : s.Setting_Language = kept(4) : s.DORVANEX_APP_COLOR = kept(5)
            s.Save()
        End Try
    End Function

    <Fact>
    Public Sub UnregisteredCopyClosesAtTheLicence()
        Dim r = OpenRefused(survey:=False)
        Assert.Equal({"frmLicense"}, r.d.Shown)
        Assert.Equal({"Are you sure you want to close Demo Market and exit the application?"}, r.d.Messages)
        Assert.True(r.f.IsDisposed)
    End Sub

    <Fact>
    Public Sub LocalServerRefusesANonJapaneseMarket()
        Dim r = OpenRefused(survey:=True)
        Assert.Equal("Local server mode isn't for this market", r.d.Messages(0))
        Assert.True(r.f.IsDisposed)
    End Sub

    <Fact>
    Public Sub UserTypeTwoLosesTheTacticsButtons()
        Dim one = Open(userType:=1).f
        Assert.True(one.butTactics.Available And one.tsAutomaticTactic.Available)
        CloseAll(one)
        Dim two = Open(userType:=2).f
        Assert.False(two.butTactics.Available Or two.tsAutomaticTactic.Available)
        Assert.Equal("BASE CASE", two.TS_TXT_ACTIVE_CASE.Text) ' SETTINGS.MAIN_TACTIC_ID 0
        CloseAll(two)
    End Sub

    <Fact>
    Public Sub PopulatePriceTacticsWritesWhatEachCutWinsAndCosts()
        Dim f = Open().f
        MassPriceTactics()
        Try
            Dim d = Dialogs.Run(Sub() f.TSB_Pop_Tactics.PerformClick())
            Assert.Equal({"PriceTactics have been successfully populated..."}, d.Messages)
            Dim rows = BD.QueryView("SELECT SO_ID, SO, TAC_RES, CO_ID, VOL_CHANGE FROM PRICE_TACTICS ORDER BY SO_ID, SO").Rows.Cast(Of DataRow).
                Select(Function(x) String.Join(",", x.ItemArray)).ToArray()
            ' each store loses 300 to the other's cut and keeps its own gain (VOL_CHANGE 999999)
            Assert.Equal({"1,0,300,2,300", "1,1,500,1,999999", "2,0,300,1,300", "2,1,400,2,999999"}, rows)
        Finally
            NoMassPriceTactics()
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub PopulatePriceTacticsWithoutMassTacticsAborts()
        Dim f = Open().f
        NoMassPriceTactics()
        Dim d = Dialogs.Run(Sub() f.TSB_Pop_Tactics.PerformClick())
        Assert.StartsWith("Process aborted by user.", d.Messages(0))
        Assert.Equal("PriceTactics have been successfully populated...", d.Messages(1))
        Assert.Equal(0L, CLng(BD.QueryView("SELECT COUNT(*) FROM PRICE_TACTICS").Rows(0)(0)))
        CloseAll(f)
    End Sub

    <Fact>
    Public Sub CreatePriceZonesBuildsAZonePerClientStore()
        Dim f = Open().f
        MassPriceTactics()
        Try
            Dim d = Dialogs.Run(Sub() f.TSB_CREATE_PZS.PerformClick(), answer:=DialogResult.Yes)
            Assert.Equal({"Are you sure you want to create Price Zones? "}, d.Messages)
            Dim pz = Shown(Of FRM_RUN_PZ)()
            Assert.Equal(10D, pz.NumericUpDown1.Value) ' PRICE_ZONES_SETTINGS.MIN_NUM_KC
            d = Dialogs.Run(Sub() pz.Run.PerformClick())
            Assert.Equal({"Finished creating the Price Areas"}, d.Messages)
            Dim rows = BD.QueryView("SELECT SO, Competitor_ID, Type_Comp, Vol_Change, ZONE_ID FROM PRICE_PZ ORDER BY SO, SORT_ORDER").Rows.Cast(Of DataRow).
                Select(Function(x) String.Join(",", x.ItemArray)).ToArray()
            ' both stores are the client's (CVS): each one's list holds itself and the store that hurts it most;
            ' with "Consider Overlaps" (ticked by default) the two lists share their stores, so both fall in one zone
            Assert.Equal({"1,1,SO,999999,1", "1,2,PRIM,-300,1", "1,1,SO,500,1", "2,2,SO,999999,1", "2,1,PRIM,-300,1", "2,2,SO,400,1"}, rows)
        Finally
            NoMassPriceTactics()
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub HighwayReportOpensWithoutADatabaseError()
        Dim f = Open().f
        Utilities.ghighwayId = 0 ' no highway chosen yet (the whole market)
        Dim d = Dialogs.Run(Sub() f.TS_BTN_HIWAY_RPT1.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Contains("All Market", Shown(Of frmHighway)().Text)
        CloseAll(f)
    End Sub

    <Fact>
    Public Sub ZoneScreensShowTheZones()
        Dim f = Open().f
        f.ToolStripButton18.PerformClick()
        Assert.Contains("All Market", Shown(Of frmPricesChart)().cboLocation.Items.Cast(Of DataRowView).Select(Function(x) CStr(x(1))))
        f.ToolStripButton19.PerformClick()
        Assert.Equal("Demo Japan", Shown(Of Frm_TA_PRICES)().TreeView1.Nodes(0).Text)
        f.ToolStripButton20.PerformClick()
        Dim zones = Shown(Of frmEditZone)().dgvZones.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) CStr(x.Cells("Zone_Name").Value))
        Assert.Equal({"Chuo", "Kita"}, zones)
        CloseAll(f)
    End Sub

    <Fact>
    Public Sub TacticResultScreensListTheTactics()
        Dim f = Open().f
        MassPriceTactics()
        Try
            f.ToolStripButton14.PerformClick()
            Assert.Contains("Price -3 Odori", Shown(Of Frm_View_tactic_Results)().cbo_Tactics.Items.Cast(Of DataRowView).Select(Function(x) CStr(x(1))))
            Dim d = Dialogs.Run(Sub() f.TSBtn_ProcessTac.PerformClick())
            Assert.Empty(d.Messages)
            Assert.Contains("Price -3 Susukino", Flatten(Shown(Of Ejecutar_Estrategia)().TreeView1.Nodes))
            f.ToolStripButton39.PerformClick()
            Assert.Contains("Price -3 Odori", Shown(Of frmViewTactic)().cboTactic.Items.Cast(Of DataRowView).Select(Function(x) CStr(x(1))))
        Finally
            NoMassPriceTactics()
            CloseAll(f)
        End Try
    End Sub

    ' Logo menu "Data" on a JPCST store in the planner with a case active: the planner opens on that case.
    <Fact>
    Public Sub DataOpensThePlannerOnTheActiveCase()
        Dim f = Open().f
        GetType(FrmDORVANEXMain).GetField("Outlet_Clicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "1")
        Utilities.Active_TACTIC_ID = 7101
        Try
            Dialogs.Run(Sub() MainWindowTests.CallProtected(f, "DataToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Dim p = Shown(Of frmRO_JP_Planner)()
            Assert.True(p.Save.Visible And Not p.CreateTactic.Visible) ' a case's sheet saves, it doesn't create a case
        Finally
            Utilities.Active_TACTIC_ID = 0
            CloseAll(f)
        End Try
    End Sub

    ' Logo menu "Demand Rpt" on a tactic's new store, whose id is in OUTL_TAC and not in OUTL: the message, not a crash.
    <Fact>
    Public Sub DemandReportOnAStoreNotInOutlSaysSo()
        Dim f = Open().f
        GetType(FrmDORVANEXMain).GetField("Outlet_Clicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "9901")
        Try
            Dim d = Dialogs.Run(Sub() MainWindowTests.CallProtected(f, "DemandRptToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"No coordinates found for this Outlet"}, d.Messages)
        Finally
            CloseAll(f)
        End Try
    End Sub

    ' KML option prompt (ToolStripButton58) answered with text: the message, not a cast error.
    <Fact>
    Public Sub KmlOptionThatIsNotANumberIsRefused()
        Dim f = Open().f
        Try
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType Is GetType(Form) AndAlso x.Visible)
                                   If box Is Nothing Then Return
                                   t.Stop()
                                   box.Controls.OfType(Of TextBox).First().Text = "two"
                                   box.DialogResult = DialogResult.OK
                               End Sub
            t.Start()
            Dim d = Dialogs.Run(Sub() MainWindowTests.CallProtected(f, "ToolStripButton58_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"Value was neither 1 nor 2..."}, d.Messages)
        Finally
            CloseAll(f)
        End Try
    End Sub

    Private Shared Function Flatten(nodes As TreeNodeCollection) As IEnumerable(Of String)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n.Text}.Concat(Flatten(n.Nodes)))
    End Function
End Class
