Imports System.Windows.Forms
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' Jobs that run on the seed once db/ holds what they read: the production layers, trade-area bounds,
''' demand areas, traffic counts, photos, classification, trend, templates and the cleared C-store, on DEMO_MARKET
''' (and the trend on DEMO_JAPAN), as the main window and its screens open them.
''' </summary>
<Collection("ui")>
Public Class SchemaSeedTests
    Implements IDisposable

    Public Sub New()
        TacData.Planner()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Utilities.Demographics_Overlay_areas.Polygons.Clear()
        Utilities.polygons.Polygons.Clear()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
    End Sub

    Private Shared Function Main() As DORVANEX_MAINFORM_2020
        Return New DORVANEX_MAINFORM_2020 ' its handlers, as the ribbon's buttons call them (the window is not shown: licence)
    End Function

    ' Production ▸ Save DORVANEX_POLY: one polygon per demand area of areaspoligonos2, its points in the order of their ID (area 2's stored out of it).
    <Fact>
    Public Sub DemandAreaPointsAreSavedAsAPolygon()
        Try
            BD.QueryInsert("insert into AREASPOLIGONOS2 (ID, DMD_ID, Lat, Lon) values (4, 2, 1, 1), (1, 2, 1, 1), (2, 2, 2, 1), (3, 2, 2, 2)")
            TacData.Invoke(Main(), "SaveBCGPOLYToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Equal("1 POLYGON((4.67 -74.09,4.69 -74.09,4.69 -74.07,4.67 -74.07,4.67 -74.09))", CStr(TacData.Scalar("select concat(Name, ' ', ST_AsText(Area)) from DORVANEX_POLY where Name = '1'")))
            Assert.Equal("POLYGON((1 1,2 1,2 2,1 1))", CStr(TacData.Scalar("select ifnull(ST_AsText(Area), '') from DORVANEX_POLY where Name = '2'")))
        Finally
            BD.QueryDelete("delete from DORVANEX_POLY")
            BD.QueryDelete("delete from AREASPOLIGONOS2 where DMD_ID = 2")
        End Try
    End Sub

    ' Segments button: a polygon per Segmentos row, "lat lon" pairs split by commas.
    <Fact>
    Public Sub SegmentsAreDrawnFromTheirTable()
        Dim d = Dialogs.Run(Sub() TacData.Invoke(Main(), "Display_Segments_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Dim p = Utilities.Demographics_Overlay_areas.Polygons.Single()
        Assert.Equal({"1", "4", "4.64 -74.11"}, {p.Name, CStr(p.Points.Count), p.Points(0).Lat & " " & p.Points(0).Lng})
    End Sub

    ' Segments button on a machine whose culture writes decimals with a comma: the stored "4.64 -74.11" stays 4.64, -74.11.
    <Fact>
    Public Sub SegmentsAreReadWithTheirDecimalPointUnderACommaCulture()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CO")
        Try
            Dialogs.Run(Sub() TacData.Invoke(Main(), "Display_Segments_Click", Nothing, EventArgs.Empty))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim p = Utilities.Demographics_Overlay_areas.Polygons.Single()
        Assert.Equal({4.64, -74.11}, {p.Points(0).Lat, p.Points(0).Lng})
    End Sub

    ' Production ▸ DrawPolies: the strata of D_Estratos2, "lon lat" pairs split by ";", named by Localidad.
    <Fact>
    Public Sub StrataAreDrawnWithTheirNames()
        Dim d = Dialogs.Run(Sub() TacData.Invoke(Main(), "DrawPoliesToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Dim p = Utilities.polygons.Polygons.Single()
        Assert.Equal({"Chapinero", "4", "4.63 -74.07"}, {p.Name, CStr(p.Points.Count), p.Points(0).Lat & " " & p.Points(0).Lng})
    End Sub

    ' Tactics compare ▸ trade area: the hull is saved as an area and Fill_Bounds_Areas makes its BOUNDS.
    <Fact>
    Public Sub TradeAreaOfTheComparedOutletsGetsItsBounds()
        Dim f As New frmCompare2tactics
        Try
            Dim d = Dialogs.Run(Sub() f.savePoly("2424", New List(Of PointLatLng) From {New PointLatLng(4.6, -74.15), New PointLatLng(4.7, -74.15), New PointLatLng(4.7, -74.05), New PointLatLng(4.6, -74.05)}))
            Assert.Equal({"Finished creating Trade Area"}, d.Messages)
            ' Outlet 1 (4.648, -74.100) lies inside, outlet 6 (4.720, -74.030) outside.
            Assert.Equal("1", CStr(TacData.Scalar("select group_concat(OUTL_ID) from OUTL where OUTL_ID in (1, 6) and ST_CONTAINS((select BOUNDS from AREAS where OUTL_ID=2424), point(LATY_NUM, LONX_NUM))")))
        Finally
            BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID in (select AREA_ID from AREAS where OUTL_ID=2424)")
            BD.QueryDelete("delete from AREAS where OUTL_ID=2424")
        End Try
    End Sub

    ' Demographics ▸ Update to Rectangle: the factors of D_Update_FACTORS go to each demand area inside the ALT-drag selection.
    <Fact>
    Public Sub RectangleUpdateWritesTheFactorsToTheDemandArea()
        Dim m = Main()
        Dim map As GMapControl = TacData.Ctl(m, "DORVANEXMap")
        map.SelectedArea = New RectLatLng(4.7, -74.1, 0.04, 0.04)
        Dim mk As New Markers.GMarkerCross(New PointLatLng(4.68, -74.08)) With {.Tag = "DEMOGRAPHICS|1|0"}
        Utilities.Demographics_Overlay.Markers.Add(mk)
        Try
            Dim d = Dialogs.Run(Sub() TacData.Invoke(m, "ChangesToRectangleToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"All demand areas have been updated!"}, d.Messages)
            Dim r = BD.QueryView("select MED_HH_INC_AMT, HSEHLD_CNT, POPULATION_CNT, AUTO_CNT from D where DMD_ID=1").Rows(0)
            ' Income band 6 (median factor 0.93): autos = 60 households x 0.93 + up to 4 at random.
            Assert.Equal({6.0, 60, 200}, {CDbl(r(0)), CDbl(r(1)), CDbl(r(2))})
            Assert.InRange(CInt(r(3)), 56, 60)
        Finally
            Utilities.Demographics_Overlay.Markers.Remove(mk)
            BD.QueryUpdate("update D set MED_HH_INC_AMT=40000, HSEHLD_CNT=50, POPULATION_CNT=0, AUTO_CNT=20 where DMD_ID=1")
        End Try
    End Sub

    ' Traffic entry ▸ traffic from counts: the vehicles adjusted with FLUJOS_SETTINGS, then the daily traffic.
    <Fact>
    Public Sub TrafficFromCountsGivesGasolineAndDiesel()
        BD.QueryInsert("insert into FLUJOS_INPUT_DATA (ID, MONTH, DAY, TCT_NUM, TrafficID, SiteID_1, ST_TYPE, TYPE_COUNT, START_TIME, END_TIME, GAS_COUNT, CAMPEROS_COUNT, DSL_COUNT, TAXIS_COUNT, MOTOS_COUNT, READY_TO_USE, USE_IN_AVG) " &
                       "values (2401, 3, 2, 24, 2401, 1, 1, 1, 800, 900, 600, 100, 80, 150, 200, 1, 1), (2402, 3, 2, 24, 2402, 1, 1, 1, 1430, 1630, 600, 100, 80, 150, 200, 1, 1)")
        Try
            Dim d = Dialogs.Run(Sub() Call New TrafficCountsCurves().Calculate_Traffic())
            Assert.Equal({"Finished satisfactorily"}, d.Messages)
            Dim r = BD.QueryView("select GAS_Vehicles_Adjusted, DSL_Vehicles_Adjusted, GASOLINE_TRAFFIC, DSL_TRAFFIC from FLUJOS_INPUT_DATA where ID=2401").Rows(0)
            ' Gasoline: 600 cars + 200 motorcycles / 5 + 150 taxis + 100 pick-ups x 0.7; diesel: 80 trucks + 30 pick-ups.
            Assert.Equal({860.0, 110}, {CDbl(r(0)), CDbl(r(1))})
            Assert.True(CInt(r(2)) > CInt(r(3)) AndAlso CInt(r(3)) > 0)
            ' 14:30 to 16:30: half of hour 14 read at 14:45, hour 15, half of hour 16 read at 16:15 give a factor of 1155.7.
            Assert.Equal(6980, CInt(BD.QueryView("select GASOLINE_TRAFFIC from FLUJOS_INPUT_DATA where ID=2402").Rows(0)(0)))
        Finally
            BD.QueryDelete("delete from FLUJOS_INPUT_DATA where ID in (2401, 2402)")
        End Try
    End Sub

    ' The photo buttons ask ExistWebPic first: the seed's photo folder (a file: address) holds outlet 1's photo, not outlet 2's.
    <Fact>
    Public Sub SeedPhotoFolderAnswersWhichOutletsHaveAPhoto()
        Dim dir = CStr(TacData.Scalar("select PHOTOS_DIR from SETTINGS"))
        Assert.True(Production_Routines.ExistWebPic(dir & "1A.JPG"))
        Assert.False(Production_Routines.ExistWebPic(dir & "2A.JPG"))
    End Sub

    ' Production ▸ Check Photos: the local photo folder of the seed preferences holds outlet 1's front and layout photos (db/setup.sh).
    <Fact>
    Public Sub CheckPhotosFindsTheSeedOutletsPhoto()
        Dim s = ZALLALIA.My.MySettings.Default, kept = {s.SettingPermissFolder, s.LOCAL_PHOTOS_DIR, Utilities.Photos_Dir, Utilities.Market_Name}
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "seed_photos_" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir)
        Try
            s.SettingPermissFolder = dir
            s.LOCAL_PHOTOS_DIR = CStr(TacData.Scalar("select LOCAL_PHOTOS_DIR from DORVANEX_USERS.USER_PREFERENCES where USER_ID=1")) ' as the login loads it
            Utilities.Photos_Dir = CStr(TacData.Scalar("select PHOTOS_DIR from SETTINGS")) : Utilities.Market_Name = "Demo Market"
            Dim d = Dialogs.Run(Sub() TacData.Invoke(Main(), "TS_BTN_CheckFotos_Click", Nothing, EventArgs.Empty))
            Assert.Single(d.Messages)
            Dim lines = IO.File.ReadAllLines(dir & "Missing Photos Demo Market.txt")
            Assert.EndsWith("|CODO|||", lines.Single(Function(l) l.StartsWith("1|")))
            Assert.Contains("|sin Foto|", lines.Single(Function(l) l.StartsWith("2|")))
        Finally
            s.SettingPermissFolder = kept(0) : s.LOCAL_PHOTOS_DIR = kept(1) : Utilities.Photos_Dir = kept(2) : Utilities.Market_Name = kept(3)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    ' Demographics ▸ the market's demand areas in view: D_POLYGONS rows inside the area, coloured by income band.
    <Fact>
    Public Sub DemandAreasInViewAreDrawn()
        Dim d = Dialogs.Run(Sub() Utilities.Display_SOCIODEMOG_AREAS(New List(Of PointLatLng) From {New PointLatLng(4.7, -74.1), New PointLatLng(4.66, -74.1), New PointLatLng(4.66, -74.06), New PointLatLng(4.7, -74.06), New PointLatLng(4.7, -74.1)},
                                                                   New GMapControl, New ToolStripProgressBar))
        Assert.Empty(d.Messages)
        Dim p = Utilities.Demographics_Overlay_areas.Polygons.Single()
        Assert.Equal({"1", "4"}, {p.Name, CStr(p.Points.Count)})
        Assert.StartsWith("Chico", CStr(p.Tag))
    End Sub

    ' Tactics ▸ NP classification: the market average of the base case (tactic 0, gasoline + diesel per outlet).
    <Fact>
    Public Sub NpClassificationTakesTheBaseCaseAverage()
        Dim f As New NP_Classification
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("153214", CStr(TacData.Ctl(f, "TS_TX_MKT_AVG").Text)) ' (1435000 + 710000) / 14 outlets
    End Sub

    ' Trend on the Japanese market: its two periods (TREND_ANALYSIS) and the ten stores of its brand at the default minimum.
    <Fact>
    Public Sub JapaneseTrendOpensOnTheBrandWithTenStores()
        Market.UseDemo("DEMO_JAPAN") : Utilities.Model = "JPCST" : Utilities.Market_Name = "Demo Japan"
        Dim f As New frmTrend
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal({"CVS (10-10)"}, f.zg1.MasterPane.PaneList(0).XAxis.Scale.TextLabels)
    End Sub

    ' Analyzer ▸ Store template: a row with a specific value writes it, a row without one applies its rule.
    <Fact>
    Public Sub TemplateValueAndRuleAreAppliedToTheOutlet()
        Utilities._AppID = 1 : Utilities.Version1 = 11
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where DORVANEX_PRODUCT=0")
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
        BD.QueryInsert("insert into TEMPLATES (template_id, Template_Name, New_tactica, For_Tactics, Area_RO) values (2424, 'Seed store', 0, 0, 'Store')")
        BD.QueryInsert("insert into TEMPLATE_ALTER (Template_ID, field, SpecificValue, Rule) values (2424, 'CST_STORE_TYPE', '1', ''), (2424, 'CST_SELLING_AREA', NULL, 'CST_SELLING_AREA+2')")
        Dim f As New frmGasLatNew2analyzer
        Try
            f.iniID(5, New GMapControl)
            Dialogs.Run(Sub() f.Show())
            Dim pick As New Timer With {.Interval = 50}
            AddHandler pick.Tick, Sub()
                                      Dim t = Application.OpenForms.OfType(Of frmApplyTemplaresRO).FirstOrDefault()
                                      If t Is Nothing OrElse Not t.Visible Then Return
                                      pick.Stop() : t.btnLoad.PerformClick()
                                  End Sub
            pick.Start()
            Dim d = Dialogs.Run(Sub() f.applyTemplates("Store"))
            Assert.Empty(d.Messages)
            Dim r = BD.QueryView("select CST_STORE_TYPE, CST_SELLING_AREA from OUTL where OUTL_ID=5").Rows(0)
            Assert.Equal({1.0, 2}, {CDbl(r(0)), CDbl(r(1))})
        Finally
            BD.QueryUpdate("update OUTL set CST_STORE_TYPE=0, CST_SELLING_AREA=0 where OUTL_ID=5")
            BD.QueryDelete("delete from TEMPLATE_ALTER where Template_ID=2424")
            BD.QueryDelete("delete from TEMPLATES where template_id=2424")
        End Try
    End Sub

    ' Start-up schema update of an LA database at version 41: the pedestrian rates get their own labels, English as their codes.
    <Fact>
    Public Sub Version42GivesThePedestrianRatesTheirLabels()
        BD.ChangeBD("DEMO_MARKET", "127.0.0.1", "root", "", 3306)
        BD.QueryUpdate("CREATE DATABASE ZT_V42")
        Try
            BD.ChangeBD("ZT_V42", "127.0.0.1", "root", "", 3306) : Utilities.Model = "LAGAS"
            BD.QueryUpdate("CREATE TABLE BD_VERSION SELECT 41 AS BD_VERSION1") : BD.QueryUpdate("CREATE TABLE OUTL (ID INT)") : BD.QueryUpdate("CREATE TABLE LK LIKE DEMO_MARKET.LK")
            Dialogs.Run(Sub() BD_Version_Adjustments.AdjustDBfields_to_CurrentDBVersion())
            Assert.Equal("Some Negative Impact/Some Negative Impact/Some Negative Impact, None/None/Sin tráfico peatonal, RS + 3 Traff Gen/RS + 3 Traff Gen/TP + 3 Gen Tráfico",
                         CStr(TacData.Scalar("select group_concat(CODE_NAME, '/', English, '/', Spanish order by BASE_CODE separator ', ') from LK where BASE_CODE in (2, 3, 7)")))
        Finally
            BD.QueryUpdate("DROP DATABASE ZT_V42")
        End Try
    End Sub

    ' Survey (frmLA_GAS_SURVEY) ▸ Clear TC, then Save: the cleared free-text gondola size is saved, with its history row.
    <Fact>
    Public Sub ClearedCStoreIsSavedWithItsHistoryRow()
        Utilities._AppID = 4 : Utilities.version_RO_FORM = 1 : Utilities.Market_Name = "Demo Market"
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where DORVANEX_PRODUCT=0")
        Dim cols = String.Join(",", BD.QueryView("select * from OUTL limit 0").Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName <> "OUTL_ID" And c.ColumnName <> "ID").Select(Function(c) "`" & c.ColumnName & "`"))
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, " & cols & ") select 2424, 2424, " & cols & " from OUTL where OUTL_ID=3")
        Dim f As New frmLA_GAS_SURVEY
        Try
            f.iniID(2424, New GMapControl)
            Dialogs.Run(Sub() f.Show())
            Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "Button1_Click_1", Nothing, EventArgs.Empty), answer:=DialogResult.Yes) ' Clear TC
            Assert.Equal({"Are you sure you want to clear the C-Store data?"}, d.Messages)
            d = Dialogs.Run(Sub() f.Save.PerformClick())
            Assert.Equal({"Store attributes have been saved"}, d.Messages)
            Assert.Equal("", CStr(TacData.Scalar("select CST_GONDOLAS_SIZE from OUTL where OUTL_ID=2424")))
            Assert.Equal("", CStr(TacData.Scalar("select CST_GONDOLAS_SIZE from OUTL_HISTORIC where OUTL_ID=2424")))
        Finally
            Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
            BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=2424")
            BD.QueryDelete("delete from OUTL where OUTL_ID=2424")
        End Try
    End Sub
End Class
