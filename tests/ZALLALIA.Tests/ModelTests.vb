Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The scoring models on the seed market DEMO_MARKET (LAGAS, Colombia, MKT version 1) of db/seed.sql:
''' the tactic run, the LA scorer, demand, market averages, the rule-table checks and the trade-area grid.
''' Tactics made here use ids 601-609 and the new outlet 601; each test's tactic rows are removed after it.
''' </summary>
<Collection("ui")>
Public Class ModelTests
    Implements IDisposable

    Sub New()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
        Utilities.DmdDsl100 = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each db In {"DEMO_JAPAN", "DEMO_MARKET"}
            Market.UseDemo(db)
            For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
                BD.QueryUpdate("DELETE FROM " & t & " WHERE TACTIC_ID BETWEEN 601 AND 609")
            Next
            For Each t In {"VVSR_PROCESSING", "Logs", "X_Comp", "To_Table", "COM_IMP", "LatLon_Reference"} ' the run's working rows
                BD.QueryUpdate("DELETE FROM " & t)
            Next
        Next
    End Sub

    ''' <summary>A tactic that opens outlet outlId (TERPEL, gasoline only) at the seed demand point (4.68, -74.08).</summary>
    Private Shared Sub MakeNewOutletTactic(id As Integer, outlId As Integer, typeOfOperation As Integer)
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryUpdate("DELETE FROM " & t & " WHERE TACTIC_ID=" & id)
        Next
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (" & id & ", 'Models test " & id & "', NOW(), 'Models', 'Tests', 1, 0)")
        BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, P1_OFFR_ANS, P2_OFFR_ANS, P1_BR_NAME, P2_BR_NAME) VALUES (" &
                       outlId & ", " & outlId & ", " & id & ", 2, 'Carrera 15', 4.68, -74.08, " & typeOfOperation & ", 1, 0, 'TERPEL', 'TERPEL')")
    End Sub

    ''' <summary>Runs tactic id from the tactic tree (Ejecutar_Estrategia's Run button), answering Yes.</summary>
    Friend Shared Function RunFromTree(id As Integer) As Dialogs
        Dim f As New Ejecutar_Estrategia
        f.Show()
        f.TreeView1.SelectedNode = AllNodes(f.TreeView1.Nodes).First(Function(n) n.Level = 3 AndAlso CStr(n.Tag) = CStr(id))
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
        Dim d = Dialogs.Run(Sub() f.ToolStripButton4.PerformClick(), answer:=DialogResult.Yes)
        f.Close()
        Return d
    End Function

    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    Private Shared Function Value(sql As String) As Double
        Return CDbl(BD.QueryView(sql).Rows(0)(0))
    End Function

    <Fact>
    Public Sub TacticRunScoresTheNewOutletIntoVVSR_TAC()
        MakeNewOutletTactic(601, 601, 1)
        Dim d = RunFromTree(601)
        Assert.Equal({"Do you want to run Models test 601", "Tactic ran successfully."}, d.Messages)
        Dim rows = BD.queryDataTable("SELECT * FROM VVSR_TAC WHERE TACTIC_ID=601")
        Assert.Equal(29, rows.Rows.Count) ' 14 outlets x 2 products + the new outlet's gasoline
        Dim r = rows.Select("OUTL_ID=601")(0)
        ' Demand 2000 at distance 0 x b14 1 / b15 4000 x 100 = 50; the LA scores of a bare row hit the floor 10;
        ' brand and brand coefficient come from the TERPEL outlets (25, 1); operation defaults to 100.
        Assert.Equal({50.0, 10, 10, 10, 10, 25, 1, 100}, {"DMD_SCR", "FAC_SCR", "MERCH_SCR", "PRICE_SCR", "TRAFFIC_SCR", "BA_SCR", "BC_SCR", "OPER_SCR"}.Select(Function(c) CDbl(r(c))))
        Assert.True(CDbl(r("CALC_VOL")) > 0)
        ' The nearest outlet (1, Calle 26, 2.1 km) loses volume to the new one.
        Assert.True(Value("SELECT CALC_AFT_CIERRE FROM VVSR_TAC WHERE TACTIC_ID=601 AND OUTL_ID=1 AND Ref_Prod=1") < 120000)
        Assert.Equal(1.0, Value("SELECT RAN FROM TACTIC WHERE TACTIC_ID=601"))
    End Sub

    <Fact>
    Public Sub NewOutletOfOperationTypeFiveGetsNoScoreRow()
        MakeNewOutletTactic(602, 601, 5)
        Dim d = RunFromTree(602)
        Assert.Equal("Tactic ran successfully.", d.Messages.Last)
        Assert.Equal(0.0, Value("SELECT COUNT(*) FROM VVSR_TAC WHERE TACTIC_ID=602 AND OUTL_ID=601"))
    End Sub

    <Fact>
    Public Sub NewUnitThatIsAlreadyOpenStopsTheRun()
        MakeNewOutletTactic(603, 1, 1) ' outlet 1 is open in VVSR
        Dim d = RunFromTree(603)
        Assert.Equal({"Do you want to run Models test 603",
                      "Error: cannot simulate a new unit that is open in the database.  Program is exiting...",
                      "Tactic Models test 603 did not run successfully.",
                      "Tactic did not execute properly...  Please review inputs and run it again."}, d.Messages)
        Assert.Equal(0.0, Value("SELECT COUNT(*) FROM VVSR_TAC WHERE TACTIC_ID=603"))
        Assert.Equal(0.0, Value("SELECT RAN FROM TACTIC WHERE TACTIC_ID=603"))
    End Sub

    ' A tactic holding an outlet with no change leaves it at about its surveyed volume, as in a calibrated market
    ' (LA outlet 2 and JP store 3: each model has its own scorer and closure impact).
    <Theory>
    <InlineData("DEMO_MARKET", "LAGAS", 2, 2)>
    <InlineData("DEMO_JAPAN", "JPCST", 3, 1)>
    Public Sub UnchangedOutletKeepsItsSurveyedVolume(db As String, model As String, outlId As Integer, products As Integer)
        Market.UseDemo(db)
        Utilities.Model = model
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (604, 'Models test 604', NOW(), 'Models', 'Tests', 1, 0)")
        BD.QueryInsert("INSERT INTO OUTL_TAC SELECT 604, OUTL.* FROM OUTL WHERE OUTL_ID=" & outlId)
        BD.QueryUpdate("UPDATE OUTL_TAC SET Tac_Type=1 WHERE TACTIC_ID=604")
        Assert.Equal("Tactic ran successfully.", RunFromTree(604).Messages.Last)
        Dim rows = BD.QueryView("SELECT Survey_Vol, CALC_AFT_CIERRE FROM VVSR_TAC WHERE TACTIC_ID=604 AND OUTL_ID=" & outlId).Rows.Cast(Of DataRow)
        Assert.Equal(products, rows.Count)
        Assert.All(rows, Sub(r) Assert.InRange(CDbl(r(1)), 0.85 * CDbl(r(0)), 1.15 * CDbl(r(0))))
    End Sub

    ' An open outlet without survey volume (outlet 2's gasoline here) has no working row; altering it still runs.
    <Fact>
    Public Sub AlteredOutletWithoutSurveyVolumeRuns()
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (607, 'Models test 607', NOW(), 'Models', 'Tests', 1, 0)")
        BD.QueryInsert("INSERT INTO OUTL_TAC SELECT 607, OUTL.* FROM OUTL WHERE OUTL_ID=2")
        BD.QueryUpdate("UPDATE OUTL_TAC SET Tac_Type=1 WHERE TACTIC_ID=607")
        BD.QueryUpdate("UPDATE VVSR SET Survey_Vol=0 WHERE OUTL_ID=2 AND Ref_Prod=1")
        Try
            Assert.Equal("Tactic ran successfully.", RunFromTree(607).Messages.Last)
        Finally
            BD.QueryUpdate("UPDATE VVSR SET Survey_Vol=150000 WHERE OUTL_ID=2 AND Ref_Prod=1")
        End Try
    End Sub

    ' Closure impact, one source after another (MKT version 8): source 9001 (curve 1, limit 4) gives 1000 to neighbour 9002,
    ' capped at 40; 9003 has no neighbour and keeps its own 500; 9004 (curve 5: limit 12) reaches 9005 at 4.5.
    <Fact>
    Public Sub ClosureImpactStartsEachSourceAfresh()
        Dim keepVersion = Utilities.Version1
        Utilities.Version1 = 8
        Try
            For Each v In {"9001, 1, 1000, 0", "9002, 0, 100, 100", "9003, 5, 500, 0", "9004, 5, 300, 0", "9005, 0, 10000, 10000"}
                Dim f = v.Split(","c)
                BD.QueryInsert("INSERT INTO VVSR_PROCESSING (OUTL_ID, Ref_Prod, TACTIC_ID, Tac_Type, CALC_VOL, Survey_VOL) VALUES (" & f(0) & ", 1, 605, " & If(CInt(f(1)) > 0, 1, 0) & ", " & f(2) & ", " & f(3) & ")")
                If CInt(f(1)) > 0 Then BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID, TACTIC_ID, P1_CI_CURVE) VALUES (" & f(0) & ", 605, " & f(1) & ")")
            Next
            BD.QueryInsert("INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, CONV_RATE) VALUES (9001, 9002, 605, 1), (9004, 9005, 605, 4.5)")
            Dim d = Dialogs.Run(Sub() Cierre.Competitive_Impact_V5_Fuels(605, New ToolStripProgressBar, New ToolStripLabel))
            Assert.Empty(d.Messages)
            Assert.Equal(-40.0, Value("SELECT CI_9001 FROM VVSR_PROCESSING WHERE OUTL_ID=9002"))
            Assert.Equal(500.0, Value("SELECT CI_9003 FROM VVSR_PROCESSING WHERE OUTL_ID=9003"))
            Assert.Equal(-300.0, Value("SELECT CI_9004 FROM VVSR_PROCESSING WHERE OUTL_ID=9005"))
        Finally
            Utilities.Version1 = keepVersion
            BD.QueryUpdate("DELETE FROM VVSR_PROCESSING WHERE TACTIC_ID=605")
            BD.ConsultWithOutAlerts("ALTER TABLE VVSR_PROCESSING DROP COLUMN IF EXISTS CI_9001, DROP COLUMN IF EXISTS CI_9003, DROP COLUMN IF EXISTS CI_9004, ADD COLUMN IF NOT EXISTS `CI_` DOUBLE NULL DEFAULT 0 AFTER Ref_Prod")
        End Try
    End Sub

    <Fact>
    Public Sub TacticZeroIsRefused()
        Dim d = Dialogs.Run(Sub() Assert.False(Modelo.Run_INI_Convenience_ratings(New Form, New ToolStripProgressBar, New ToolStripStatusLabel, 0, False, 0, "English")))
        Assert.Equal({"Tactic ID cannot be zero"}, d.Messages)
    End Sub

    ''' <summary>A bare OUTL_TAC row (every attribute 0) with the given C-store price.</summary>
    Private Shared Function OutletRow(Optional cstPrice1 As Object = Nothing) As DataRow
        Dim t = BD.queryDataTable("SELECT * FROM OUTL_TAC WHERE 1=0")
        Dim r = t.NewRow()
        r("OUTL_ID") = 601
        r("P1_OFFR_ANS") = 0
        If cstPrice1 IsNot Nothing Then r("CST_PRICE_1") = cstPrice1
        t.Rows.Add(r)
        Return r
    End Function

    ' C-store price below version 6: base 100 (no gasoline offered) x MKT CST_PRICE_1_AVG 2000 / the outlet's price;
    ' a missing or zero price counts as ratio 1; the result is held to 10..599.
    <Theory>
    <InlineData(Nothing, 100)>
    <InlineData(2500, 80)>
    <InlineData(1600, 125)>
    <InlineData(40000, 10)>
    Public Sub CStorePriceScoreFollowsTheMarketAverage(cstPrice1 As Object, expected As Integer)
        Dim s = LatinAmerica.Calc_LA_Scores_2012(OutletRow(cstPrice1), 3)
        Assert.Equal(expected, s(3, 3))
    End Sub

    ' Gasoline price at the market average (attended grade 1, 161): exp(1.164) = 3.2 gives 100.
    <Fact>
    Public Sub GasolinePriceAtTheMarketAverageScores100()
        Dim r = OutletRow()
        r("GAS_ATTD_GRD1_PRICE") = 161
        Assert.Equal(100, LatinAmerica.Calc_LA_Scores_2012(r, 1)(1, 3))
    End Sub

    ' CNG priced at the market average in a market with no CNG product or service ratio (the seed's 0) scores 100, not 0/0.
    <Fact>
    Public Sub CngPriceScoresWithoutMarketRatios()
        Dim old = BD.QueryView("SELECT CNG_PRICE_AVG, CNG_HI_PCT, CNG_LO_PCT FROM MKT").Rows(0)
        BD.QueryUpdate("UPDATE MKT SET CNG_PRICE_AVG=2, CNG_HI_PCT=1.1, CNG_LO_PCT=0.9")
        Try
            Dim r = OutletRow()
            r("CNG_PRICE") = 2
            Dim s As Integer(,) = Nothing
            Dim d = Dialogs.Run(Sub() s = LatinAmerica.Calc_LA_Scores_2012(r, 4))
            Assert.Empty(d.Messages)
            Assert.Equal(100, s(4, 3))
        Finally
            BD.QueryUpdate("UPDATE MKT SET CNG_PRICE_AVG=" & old(0) & ", CNG_HI_PCT=" & old(1) & ", CNG_LO_PCT=" & old(2))
        End Try
    End Sub

    ' The supermarket scorer (ChileSuper, the tactic run's CLSUPER branch) on a bare row of the columns it reads: the price
    ' position 1-5 maps to 50/70/100/120/150, any other value to 0, held up to the floor 10.
    <Theory>
    <InlineData(4, 120)>
    <InlineData(9, 10)>
    Public Sub SupermarketPriceFollowsThePricePosition(position As Integer, expected As Integer)
        Dim r = SupermarketRow()
        r("RATING_PRICE_POSITION") = position
        Dim s = ChileSuper.Calc_SUPERMARKET_Scores_2012(r)
        Assert.Equal(expected, s(1, 3))
    End Sub

    ' Its facility score counts cooler doors (3: 22), open cases (2: 10), gondolas (1: 2), external selling area (5: 4)
    ' and external parking (20: sqrt(20 x 0.2) x 20 = 40), plus 1 for a zero sales area.
    <Fact>
    Public Sub SupermarketFacilityCountsCoolersCasesGondolasAndExternalAreaAndParking()
        Dim r = SupermarketRow()
        r("COOLER_DOORS") = 3 : r("OPEN_CASE") = 2 : r("GONDOLAS") = 1 : r("EXTERNAL_SELLING_AREA") = 5 : r("PARK_SPACES_EXTERNAL") = 20
        Assert.Equal(79, ChileSuper.Calc_SUPERMARKET_Scores_2012(r)(1, 1))
    End Sub

    Private Shared Function SupermarketRow() As DataRow
        Dim t As New DataTable
        For Each c In ("OUTL_ID OUTL_NAME PROD_OFFR_WINE_LIQUOR PROD_OFFR_TOBBACO PROD_OFFR_PAY_CENTER PROD_OFFR_PHONE PROD_OFFR_LOTTO PROD_OFFR_ATM " &
                "PARKING_DEDICATED_CNT PARK_SPACES_EXTERNAL HOURS_MON_FRI HOURS_SAT HOURS_SUN DAY_CLOSED_PER_WEEK TRAFFIC_PRIMARY TRAFFIC_SECONDARY BARRIER_PRIMARY " &
                "BARRIER_SECONDARY STREET_LANE_CNT_FRONT STREET_LANE_CNT_SIDE ADDRESS1_SEMAFORO ADDRESS2_SEMAFORO NEAR_FAR_CORNER RATING_PRICE_POSITION " &
                "RATING_INSIDE_APPEARANCE RATING_BUILDING_APPEARANCE RATING_ACC RATING_VISIBILITY RATING_CLEANNESS RATING_INSIDE_PROMO_MERCH " &
                "TYPE_OF_OPERATION TYPE_LOCATION SITE_LOCATION EXTERNAL_SELLING_AREA NO_CLERKS REGISTER_CNT_REGULAR SHELVES GONDOLAS_SIZE GONDOLAS OPEN_CASE COOLER_DOORS " &
                "P1_VOL P1_OFFR_ANS FORMAT SALES_AREA_SIZE").Split(" "c)
            t.Columns.Add(c, GetType(Integer))
        Next
        Return t.Rows.Add()
    End Function

    <Fact>
    Public Sub ProductOutsideOneToFourScoresNothing()
        Dim s = LatinAmerica.Calc_LA_Scores_2012(OutletRow(), 5)
        Assert.True(s.Cast(Of Integer).All(Function(v) v = 0))
    End Sub

    ' The NA scorer's two-way choice gives back the chosen value itself.
    <Fact>
    Public Sub NaChoiceGivesTheChosenValue()
        Assert.Equal(Of Object)(5, NA_VAR_SCRS.IIf_Renamed(True, 5, 0))
        Assert.Equal(Of Object)("no", NA_VAR_SCRS.IIf_Renamed(False, "yes", "no"))
    End Sub

    ' Demand at a point: the sum of D demand / e^(distance x att) within 10; att 1 for LAGAS, 2.8 for JPCST (CST_Demand).
    <Theory>
    <InlineData("LAGAS", 4.68, -74.08, 1, 2000)>
    <InlineData("LAGAS", 4.68, -74.08, 2, 447.21)>
    <InlineData("JPCST", 4.68, -74.08, 1, 10200)>
    <InlineData("LAGAS", 5.0, -74.08, 1, 0)>
    Public Sub DemandAtAPoint(model As String, lat As Double, lon As Double, prod As Integer, expected As Double)
        Utilities.Model = model
        Assert.Equal(expected, Demand.Calcular_Demand_Tactica(601, lat, lon, prod), 2)
    End Sub

    <Fact>
    Public Sub LaDemandColumnsAreComputedFromTheCensusCounts()
        BD.QueryUpdate("UPDATE D SET GAS_DEMAND=0, DSL_Demand=0, CST_DEMAND=0 WHERE DMD_ID=1")
        LA_DEMAND.Calc_LA_DMD(New ToolStripProgressBar)
        Dim r = BD.QueryView("SELECT GAS_DEMAND, DSL_Demand, CST_DEMAND FROM D WHERE DMD_ID=1").Rows(0)
        ' MKT version 1: 20 autos x 100; (5 x 40000)^0.5; 40000^0.5 x 50 households + 10 x 20 autos.
        Assert.Equal(2000.0, CDbl(r(0)))
        Assert.Equal(447.2136, CDbl(r(1)), 4)
        Assert.Equal(10200.0, CDbl(r(2)))
    End Sub

    ' A market row without its country fit still gets its demand (the version 1 formulas).
    <Fact>
    Public Sub LaDemandRunsWithoutACountryFit()
        Dim fit = BD.QueryView("SELECT COUNTRY_FIT FROM MKT").Rows(0)(0)
        BD.QueryUpdate("UPDATE D SET GAS_DEMAND=0 WHERE DMD_ID=1")
        BD.QueryUpdate("UPDATE MKT SET COUNTRY_FIT=NULL")
        Try
            LA_DEMAND.Calc_LA_DMD(New ToolStripProgressBar)
        Finally
            BD.QueryUpdate("UPDATE MKT SET COUNTRY_FIT=" & fit)
        End Try
        Assert.Equal(2000.0, CDbl(BD.QueryView("SELECT GAS_DEMAND FROM D WHERE DMD_ID=1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub LaMarketAveragesAreWrittenToMKT()
        BD.QueryUpdate("UPDATE MKT SET GAS_PRICE_ATTD_GRD1_AVG=0, WSH_VOL_AVG=0, GAS_OBS_VOL_AVG=0")
        LAMKTAVG.CalcLaMktAverages()
        Dim r = BD.QueryView("SELECT GAS_PRICE_ATTD_GRD1_AVG, WSH_VOL_AVG, GAS_OBS_VOL_AVG, QSR_SALES_AVG FROM MKT").Rows(0)
        ' Prices 150, 160, 175 and the eight TERPEL outlets' 1288 -> 161 (rounded); wash 300 and 500 -> 400; gasoline volumes 1435000 / 14; no QSR sales -> 0.
        Assert.Equal({161.0, 400, 102500, 0}, {CDbl(r(0)), CDbl(r(1)), Math.Round(CDbl(r(2)), 2), CDbl(r(3))})
    End Sub

    ''' <summary>The main window's Error Checks button (market quality-control file), with the rules it loads at start (analyzer).</summary>
    <Fact>
    Public Sub ErrorChecksWriteTheMatchingRuleForEachOutlet()
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0  Union  Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=1")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "modeltests_qc") & IO.Path.DirectorySeparatorChar
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        Dim m As New DORVANEX_MAINFORM_2020
        Dim handler = GetType(DORVANEX_MAINFORM_2020).GetMethod("TS_BTNB_CheckMarketErrors_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim d = Dialogs.Run(Sub() handler.Invoke(m, {Nothing, EventArgs.Empty}))
        Assert.Equal({"Error cheched has finished."}, d.Messages)
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetFiles(dir).Single())
        ' Outlet 4 (DODO, diesel 30000) is the only one a rule matches: row 3, id 4, message | field.
        Assert.Equal({"sep=,", "3, 4, Warning: DODO outlet with a diesel volume below 35000| P2_VOL"}, lines)
    End Sub

    ' The rules run on the outlet's table: a NULL volume matches the missing-value rule; a bad formula stops the
    ' pass with its message and the outlet id.
    <Fact>
    Public Sub RuleChecksOnOneOutlet()
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA ORDER BY ID")
        Dim t = BD.queryDataTable("SELECT * FROM OUTL WHERE OUTL_ID=1")
        t.Rows(0)("P1_VOL") = DBNull.Value
        QCONTROL_LA.LogicChecks_Lat(t)
        Assert.Equal(1, QCONTROL_LA.Error_Index_Lat)
        Assert.Equal({"Warning: Gasoline offered but its volume is 0", "P1_VOL"}, {QCONTROL_LA.Errorlist_Lat(0, 1), QCONTROL_LA.Errorlist_Lat(0, 2)})

        Utilities.errorTable.Rows(0)("formula") = "P1_VOL >"
        Dim d = Dialogs.Run(Sub() QCONTROL_LA.LogicChecks_Lat(t))
        Assert.Single(d.Messages)
        Assert.EndsWith(" - 1", d.Messages(0))
        Assert.Equal(0, QCONTROL_LA.Error_Index_Lat)
    End Sub

    ''' <summary>The trade-area grid (Entor_Gen, opened with an outlet id as the planner's TA button opens it).</summary>
    <Fact>
    Public Sub TradeAreaListsTheCompetitorsAroundTheOutlet()
        ZALLALIA.My.MySettings.Default.TA_UNIT = "KM" ' 5 km = 3.1 miles
        ZALLALIA.My.MySettings.Default.TA_Distance = 5
        ZALLALIA.My.MySettings.Default.TA_Source = 0
        Dim f As New Entor_Gen
        f.iniID(1)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Trade Area - EDS: 1 - Gasoline  3.1 Ml.", f.Text)
        ' Outlet 1 itself, outlets 8, 3 and 13 within 5 km (CR.ATCF), then the averages row (gasoline volumes 120000, 110000, 90000 and 105000).
        Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(1).Value) & "/" & Convert.ToString(r.Cells(2).Value) & "/" & Convert.ToString(r.Cells(10).Value))
        Assert.Equal({"1/TERPEL/120000", "8/TERPEL/110000", "3/BIOMAX/90000", "13/TERPEL/105000", "/Averages/106250"}, rows)
        f.Close()
    End Sub
End Class

''' <summary>
''' The Japan model on DEMO_JAPAN (JPCST, MKT version 1) of db/seed.sql: market averages milk 200, egg 250, freezer doors 4,
''' refrigerator doors 10, open case 6, sales area 100 (other price averages 0); one error rule (P1_VOL &lt; 4500).
''' Tactics made here use ids 9301-9309.
''' </summary>
<Collection("ui")>
Public Class JapanModelTests
    Implements IDisposable

    Sub New()
        Market.UseDemo("DEMO_JAPAN")
        Utilities.Model = "JPCST"
        Utilities.Language = "English"
        Utilities.DmdDsl100 = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryUpdate("DELETE FROM " & t & " WHERE TACTIC_ID=9301")
        Next
        Market.UseDemo()
        Utilities.Model = "LAGAS"
    End Sub

    ''' <summary>A tactic that alters store 2 (its OUTL row copied into OUTL_TAC) with the given SQL SET list.</summary>
    Private Shared Sub MakeAlterTactic(id As Integer, changes As String)
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryUpdate("DELETE FROM " & t & " WHERE TACTIC_ID=" & id)
        Next
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (" & id & ", 'Japan test " & id & "', NOW(), 'Models', 'Japan', 3, 0)")
        BD.QueryInsert("INSERT INTO OUTL_TAC SELECT " & id & ", OUTL.* FROM OUTL WHERE OUTL_ID=2")
        BD.QueryUpdate("UPDATE OUTL_TAC SET Tac_Type=1, TACTIC_DESC='Japan test', " & changes & " WHERE TACTIC_ID=" & id)
    End Sub

    <Fact>
    Public Sub JapanTacticRunRescoresTheChangedStore()
        MakeAlterTactic(9301, "PRICE_MILK=180, SALES_AREA_SIZE=100, FREEZER_DOOR_CNT=4, REFRIGERATOR_DOOR_CNT=10, OPEN_CASE_WIDTH=6")
        Dim d = ModelTests.RunFromTree(9301)
        Assert.Equal({"Do you want to run Japan test 9301", "Tactic ran successfully."}, d.Messages)
        Dim r = BD.QueryView("SELECT FAC_SCR, MERCH_SCR, PRICE_SCR, TRAFFIC_SCR FROM VVSR_TAC WHERE TACTIC_ID=9301 AND OUTL_ID=2").Rows(0)
        ' Facility: sales area at the average 19 x 1.25 = 23.75, fixtures at the averages 10, rice (type 1) 0.75, + 25.5 = 60.
        ' Price: milk 10% below its average, (0.1 x 29.6 + 38.97654) x 3.6184 + 0.5 -> 152. Merchandise and traffic of a
        ' bare store hit the floor 10.
        Assert.Equal({60.0, 10, 152, 10}, {CDbl(r(0)), CDbl(r(1)), CDbl(r(2)), CDbl(r(3))})
        Assert.Equal(1.0, CDbl(BD.QueryView("SELECT RAN FROM TACTIC WHERE TACTIC_ID=9301").Rows(0)(0)))
    End Sub

    ' JP planner ▸ Create Tactic (Rebrand) on store 2: its alternative holds only the planner's fields (Create_Alter_EDS);
    ' the run rescores it as an open store, not a closed one.
    <Fact>
    Public Sub JapanPlannerAlternativeRunsAsAnOpenStore()
        MakeAlterTactic(9301, "Tac_Type=1")
        BD.QueryUpdate("DELETE FROM OUTL_TAC WHERE TACTIC_ID=9301")
        Dim app = Utilities._AppID
        Utilities._AppID = 2 : Utilities.Active_TACTIC_ID = 0 : Utilities.Tipo_de_Tactica = 1 : Utilities.New_Tactic_id = 9301
        Dim f As New frmRO_JP_Planner
        f.iniID(2)
        Dialogs.Run(Sub() f.Show())
        Assert.Empty(Dialogs.Run(Sub() TacData.Invoke(f, "Create_Alter_EDS")).Messages)
        Utilities._AppID = app
        Assert.Equal("Tactic ran successfully.", ModelTests.RunFromTree(9301).Messages.Last())
        Assert.True(CDbl(BD.QueryView("SELECT CALC_AFT_CIERRE FROM VVSR_TAC WHERE TACTIC_ID=9301 AND OUTL_ID=2 AND Ref_Prod=1").Rows(0)(0)) > 0)
    End Sub

    Private Shared Function StoreRow(column As String, value As Double) As DataRow
        Dim t = BD.queryDataTable("SELECT * FROM OUTL_TAC WHERE 1=0")
        Dim r = t.NewRow()
        r("OUTL_ID") = 9301
        r(column) = value
        t.Rows.Add(r)
        Return r
    End Function

    ' Each price is weighed against its market average: a missing price counts as the average (141, the base),
    ' a dearer one lowers the score (egg 10% above: -0.1 x 8.7 -> 138), an item with no market average counts nothing.
    ' Rows 1 and 2 (both products) get the same scores.
    <Theory>
    <InlineData("PRICE_MILK", 0, 141)>
    <InlineData("PRICE_EGG", 275, 138)>
    <InlineData("PRICE_BREAD", 50, 141)>
    Public Sub JapanPriceScoreFollowsTheMarketAverages(column As String, price As Double, expected As Integer)
        Dim s = Japan.Calc_JP_Scores_2012(StoreRow(column, price))
        Assert.Equal({expected, expected}, {s(1, 3), s(2, 3)})
    End Sub

    ' A value the scores cannot hold (an open case 10^12 wide) shows the error and passes it on: no grid of zeros is returned.
    <Fact>
    Public Sub JapanScoreOverflowShowsTheErrorAndPassesItOn()
        Dim d = Dialogs.Run(Sub() Assert.Throws(Of OverflowException)(Function() Japan.Calc_JP_Scores_2012(StoreRow("OPEN_CASE_WIDTH", 1000000000000.0))))
        Assert.StartsWith("System.OverflowException", d.Messages.Single())
    End Sub

    ''' <summary>The main window's Error Checks button on a JPCST market (QCONTROL_JP.LogicChecks_Japan per store).</summary>
    <Fact>
    Public Sub JapanErrorChecksWriteTheMatchingRule()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "modeltests_qc_jp") & IO.Path.DirectorySeparatorChar
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        Dim m As New DORVANEX_MAINFORM_2020
        Dim handler = GetType(DORVANEX_MAINFORM_2020).GetMethod("TS_BTNB_CheckMarketErrors_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim d = Dialogs.Run(Sub() handler.Invoke(m, {Nothing, EventArgs.Empty}))
        Assert.Equal({"Error cheched has finished."}, d.Messages)
        ' Of the seed stores 1-4, store 4 (sales 4000) is the one the rule P1_VOL < 4500 matches; store 3 (business type 3)
        ' is not checked. (Stores other tests add have longer ids.)
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetFiles(dir).Single())
        Assert.Equal("sep=,", lines(0))
        Assert.Equal({"3,4,,4,Warning: store sales below 4500,P1_VOL"}, lines.Skip(1).Where(Function(l) l.Split(","c)(1).Length = 1))
    End Sub

    ''' <summary>A store with no sales, operation or business type recorded is passed over; the run goes on to the end.</summary>
    <Fact>
    Public Sub JapanErrorChecksPassOverAStoreWithNullFields()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "modeltests_qc_jpnull") & IO.Path.DirectorySeparatorChar
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        BD.QueryUpdate("UPDATE OUTL SET P1_VOL=NULL, TYPE_OF_OPERATION=NULL, Type_Business_LK=NULL WHERE OUTL_ID=1")
        Try
            Dim handler = GetType(DORVANEX_MAINFORM_2020).GetMethod("TS_BTNB_CheckMarketErrors_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim d = Dialogs.Run(Sub() handler.Invoke(New DORVANEX_MAINFORM_2020, {Nothing, EventArgs.Empty}))
            Assert.Equal({"Error cheched has finished."}, d.Messages)
            Assert.Contains("3,4,,4,Warning: store sales below 4500,P1_VOL", IO.File.ReadAllLines(IO.Directory.GetFiles(dir).Single()))
        Finally
            BD.QueryUpdate("UPDATE OUTL SET P1_VOL=5000, TYPE_OF_OPERATION=1, Type_Business_LK=1 WHERE OUTL_ID=1")
        End Try
    End Sub

    ' A missing rule table gives no entries; a rule that does not parse ends the pass with its message and the store id,
    ' keeping what was found.
    <Fact>
    Public Sub JapanRuleChecksOnOneStore()
        Dim stores = BD.queryDataTable("SELECT * FROM OUTL ORDER BY OUTL_ID")
        QCONTROL_JP.LogicChecks_Japan(4, Nothing, stores)
        Assert.Equal(0, QCONTROL_JP.Error_Index_JP)
        Dim rules = BD.queryDataTable("SELECT formula, focusField, ErrorMessage FROM DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP WHERE ID=1")
        rules.Rows.Add("P1_VOL >", "P1_VOL", "Bad rule")
        rules.Rows.Add("P1_VOL > 0", "P1_VOL", "After the bad rule")
        Dim d = Dialogs.Run(Sub() QCONTROL_JP.LogicChecks_Japan(4, rules, stores))
        Assert.EndsWith(" - 4", d.Messages.Single())
        Assert.Equal(1, QCONTROL_JP.Error_Index_JP)
        Assert.Equal({"Warning: store sales below 4500", "P1_VOL"}, {QCONTROL_JP.Errorlist_JP(0, 1), QCONTROL_JP.Errorlist_JP(0, 2)})
    End Sub

    ''' <summary>Hokkaido demand (Demand_Hokkaido, called only by Demand.Calculate_Demand_Scores, which nothing calls).</summary>
    <Fact>
    Public Sub HokkaidoDemandComesFromTheZoneCounts()
        BD.QueryUpdate("UPDATE D SET CST_DEMAND=0 WHERE DMD_ID=1")
        Demand_Hokkaido.CalcHokkaidoDemand()
        ' (900 households + 0.06 x 1000 + 0.16 x 250 enrolments + 0 employees)^0.4 = 1000^0.4.
        Assert.Equal(15.8489, CDbl(BD.QueryView("SELECT CST_DEMAND FROM D WHERE DMD_ID=1").Rows(0)(0)), 4)
    End Sub
End Class
