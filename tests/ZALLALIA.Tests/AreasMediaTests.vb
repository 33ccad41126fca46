Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Test data of the areas/media part: outlets 9101-9104 (distinct ids) with base-case scores and CR rows from 9101.</summary>
Friend Module AreasData
    ''' <summary>
    ''' Each call opens its own connection to the DEMO_MARKET schema and runs one statement only for
    ''' its effect, so seeding and cleanup write there whichever market the program has chosen.
    ''' Allow User Variables lets statement text use @ variables instead of the connector reading
    ''' them as parameters.
    ''' </summary>
    Friend Sub Sql(q As String)
        Using c As New MySql.Data.MySqlClient.MySqlConnection("Server=127.0.0.1;Port=3306;Uid=root;Pwd=;Database=DEMO_MARKET;Allow User Variables=True")
            c.Open()
            ' Call is needed because a VB statement cannot begin with New; the count of affected
            ' rows is discarded.
            Call New MySql.Data.MySqlClient.MySqlCommand(q, c).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>9101 is the centre; 9102/9103/9104 lie 1, 3 and 40 miles away (CR.CONV_RATE).</summary>
    Friend Sub Outlets()
        ' Clear runs before the inserts, so rows left by an earlier run cannot collide with the
        ' fixed ids 9101-9104.
        Market.UseDemo()
        Clear()
        ' Latitudes rise from 4.560 by 0.005, 0.015 and 0.640 degrees at one shared longitude.
        ' 9103 differs in TYPE_OF_OPERATION and 9104 in JEFE_ZONA_ID, and P1_VOL runs from 1000 to
        ' 4000, so averages are easy to check.
        Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID, P1_BR_NAME, P1_OFFR_ANS, P1_VOL) VALUES " &
            "(9101,9101,'TA Centre',4.560,-74.190,1,1,'TERPEL',1,1000),(9102,9102,'TA Near',4.565,-74.190,1,1,'PRIMAX',1,2000)," &
            "(9103,9103,'TA Mid',4.575,-74.190,2,1,'TEXACO',1,3000),(9104,9104,'TA Far',5.200,-74.190,1,2,'MOBIL',1,4000)")
        ' Each outlet is copied into tactic 0, product 1, with all five volume columns set to its
        ' P1_VOL. A trade area of 9101, 9102 and 9103 therefore averages (1000 + 2000 + 3000) / 3
        ' = 2000 in whichever volume column a screen reads.
        Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) " &
            "SELECT OUTL_ID, 0, 1, P1_BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, P1_VOL, P1_VOL, P1_VOL, P1_VOL, P1_VOL, 1 FROM OUTL WHERE OUTL_ID BETWEEN 9101 AND 9104")
        ' The distances come from these CR rows, not from the coordinates: 0.005 degrees of
        ' latitude is about 0.35 miles, yet 9102 is 1 mile away here. With TA_Distance 5 below,
        ' 9104 at 40 miles falls outside any distance-based trade area of 9101.
        Sql("INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, CONV_RATE, ATCF) VALUES (9101,9101,0,0,0),(9101,9102,0,1,1),(9101,9103,0,3,3),(9101,9104,0,40,40)")
        ' These change the shared in-memory settings without saving them. TA_Source 1 is the value
        ' the trade-area tests expect; the defined-area test sets 2 and puts 1 back.
        ZALLALIA.My.MySettings.Default.TA_Source = 1
        ZALLALIA.My.MySettings.Default.TA_UNIT = "MILES"
        ZALLALIA.My.MySettings.Default.TA_Distance = 5
        ' Tactic 0 and product 1 match the VVSR_TAC and CR rows above, so the screens read the
        ' seeded rows.
        Utilities.Active_TACTIC_ID = 0
        Utilities.Active_Product = 1
        Utilities.Model = "LAGAS"
        ' dt_OUTL is read only after the inserts, so the cached table holds 9101-9104; reading it
        ' earlier would leave them out.
        Utilities.dt_OUTL = BD.queryDataTable("Select * From OUTL")
    End Sub

    ' Area 9101 (a square holding outlets 9101 and 9102), as the main window's polygon save writes it.
    Friend Sub Area()
        ' OUTL_ID 0 ties the area to no outlet, and LEVEL1/LEVEL2 place it under Polygons, Tests
        ' in the areas tree.
        Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (9101, 0, 1, 'Test Area', 'Polygons', 'Tests', 0)")
        ' There are four corners and the ring is not closed. The square spans latitude 4.555-4.570
        ' and longitude -74.195 to -74.185, so it holds 9101 (4.560) and 9102 (4.565) but not 9103
        ' (4.575) or 9104.
        Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,4.555,-74.195,9101),(2,4.570,-74.195,9101),(3,4.570,-74.185,9101),(4,4.555,-74.185,9101)")
    End Sub

    ''' <summary>
    ''' Deletes every row the tests write in the 9101-9199 range, both by outlet id and by area id
    ''' (AREAS_OUTL is cleared both ways), so a test can seed fixed ids after any earlier one.
    ''' </summary>
    Friend Sub Clear()
        For Each t In {"OUTL", "VVSR_TAC", "AREAS_OUTL"}
            Sql("DELETE FROM " & t & " WHERE OUTL_ID BETWEEN 9101 AND 9199")
        Next
        Sql("DELETE FROM CR WHERE FR_OUTL_ID BETWEEN 9101 AND 9199")
        For Each t In {"AREAS", "AREAS_COORDINATES", "AREAS_OUTL"}
            Sql("DELETE FROM " & t & " WHERE AREA_ID BETWEEN 9101 AND 9199")
        Next
        Sql("DELETE FROM D WHERE DMD_ID BETWEEN 9101 AND 9199")
        Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 9101 AND 9199")
        ' TEMPLATE_ALTER goes first because its subquery needs the TEMPLATES rows to still exist.
        ' Test templates are matched by their 'Test tpl' name prefix, since their ids come from
        ' AUTO_INCREMENT.
        Sql("DELETE FROM TEMPLATE_ALTER WHERE Template_ID IN (SELECT template_id FROM TEMPLATES WHERE Template_Name LIKE 'Test tpl%')")
        Sql("DELETE FROM TEMPLATES WHERE Template_Name LIKE 'Test tpl%'")
        ' MySQL never sets AUTO_INCREMENT below the highest id in use, so 1 makes it one past the
        ' largest remaining id, and the ids of the deleted test templates are given out again.
        Sql("ALTER TABLE TEMPLATES AUTO_INCREMENT = 1") ' the next id as the seed's
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row; a query with no rows makes Rows(0) throw, so
    ''' callers ask for aggregates or for ids known to exist.
    ''' </summary>
    Friend Function Scalar(q As String) As Object
        Return BD.queryDataTable(q).Rows(0)(0)
    End Function
End Module

''' <summary>Part "areas": outlet review, trade area, quads, areas/polygons, highways.</summary>
<Collection("ui")>
Public Class AreasTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, passed or failed, so
    ''' every test starts with the 91xx rows cleared. The shared "ui" collection keeps these classes
    ''' from running in parallel over the same database and globals.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        AreasData.Clear()
    End Sub

    ' Main window OutReviewToolStripMenuItem_Click: setselectedEDS_ID + iniID + Show.
    <Fact>
    Public Sub OutletReviewListsTheTradeAreaOfTheOutlet()
        AreasData.Outlets()
        Dim f As New OUTLET_REVIEW
        ' The screen is opened in the main window's order, inside Dialogs.Run, whose Messages must
        ' stay empty.
        Dim d = Dialogs.Run(Sub()
                                f.setselectedEDS_ID(9101)
                                f.iniID(9101, Nothing)
                                f.Show()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim names = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("OUTL_NAME").Value)).ToList()
        ' A "T. Area" summary row comes first, then the outlets within 5 miles by CR (0, 1, 3
        ' miles); 9104 at 40 miles is left out.
        Assert.Equal({"T. Area", "TA Centre", "TA Near", "TA Mid"}, names)
        Assert.StartsWith("DORVANEX ID: ", f.Text)
        ' The averages its cells are coloured against are those of the listed outlets (Vol Real: 1000, 2000, 3000).
        Dim averages = CType(GetType(OUTLET_REVIEW).GetField("Grid_Averages", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Double())
        ' Grid_Averages is a private instance field, hence the reflection flags. Index 6 holds Vol
        ' Real: (1000 + 2000 + 3000) / 3 = 2000; had 9104 been counted, it would be 2500.
        Assert.Equal(2000.0, averages(6))
        f.Close()
    End Sub

    ' The same list over the outlet's defined area (TA_Source 2, area 9105 holding 9101 and 9102): the area average
    ' counts each listed outlet once, also where another tactic (9150) holds its own conversion row for the outlet.
    <Fact>
    Public Sub OutletReviewAveragesTheDefinedAreaOverTheListedOutlets()
        AreasData.Outlets()
        ' Area 9105 belongs to outlet 9101 (OUTL_ID 9101) and is the same square as Area, so it
        ' holds 9101 and 9102 but not 9103.
        AreasData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (9105, 9101, 1, 'TA 9101', 'Polygons', 'Tests', 0)")
        AreasData.Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,4.555,-74.195,9105),(2,4.570,-74.195,9105),(3,4.570,-74.185,9105),(4,4.555,-74.185,9105)")
        ' The stored procedure runs on 9105 only after its coordinates exist, since these rows are
        ' written directly rather than through the areas screen.
        AreasData.Sql("CALL Fill_Bounds_Areas(9105)")
        ' This adds a second conversion row for the pair 9101-9102, under tactic 9150. If it
        ' doubled 9102, the average would be (1000 + 2000 + 2000) / 3 = 1667 instead of 1500.
        AreasData.Sql("INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, CONV_RATE, ATCF) VALUES (9101,9102,9150,1,1)")
        ' The setting is shared, so the Finally block puts 1 back for the tests that follow.
        ZALLALIA.My.MySettings.Default.TA_Source = 2
        Dim f As New OUTLET_REVIEW
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.setselectedEDS_ID(9101)
                                    f.iniID(9101, Nothing)
                                    f.Show()
                                End Sub)
            Assert.Empty(d.Messages)
            Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
            Assert.Equal({"T. Area", "TA Centre", "TA Near"}, rows.Select(Function(r) CStr(r.Cells("OUTL_NAME").Value)))
            ' rows(0) is the summary row.
            Assert.Equal(1500, CInt(rows(0).Cells("Vol Real").Value)) ' (1000 + 2000) / 2
        Finally
            ZALLALIA.My.MySettings.Default.TA_Source = 1
            f.Close()
        End Try
    End Sub

    ' Main window logo action "Trade Area": IniID + TA_LIST(outlets of the area) + Show.
    <Fact>
    Public Sub TradeAreaReviewListsTheAreaOutletsNearestFirstWithAverages()
        AreasData.Outlets()
        Dim f As New FRM_Trade_AREA_VV
        Dim d = Dialogs.Run(Sub()
                                f.IniID(9101)
                                ' TA_LIST takes a SQL condition on OUTL; here the three ids stand
                                ' for the outlets of 9101's trade area.
                                f.TA_LIST("OUTL_ID In (9101,9102,9103)")
                                f.Show()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim g = f.DataGridView1
        ' Three outlet rows ordered by CR distance 0, 1, 3 (the same as id order here), then a
        ' summary row with an empty STORE ID.
        Assert.Equal({"9101", "9102", "9103", ""}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("STORE ID").Value)))
        ' The last row, index 3, is the averages row.
        Assert.Equal("Averages", g.Rows(3).Cells("Brand").Value)
        Assert.Equal(2000, CInt(g.Rows(3).Cells("Vol Real").Value)) ' mean of 1000, 2000, 3000
        f.Close()
    End Sub

    ' The view combo's Facility view: the distances are the General view's (CR, here in miles).
    <Fact>
    Public Sub TradeAreaFacilityViewShowsTheGeneralViewsDistances()
        AreasData.Outlets()
        Dim f As New FRM_Trade_AREA_VV
        Dim d = Dialogs.Run(Sub()
                                f.IniID(9101)
                                f.TA_LIST("OUTL_ID In (9101,9102,9103)")
                                f.Show()
                                ' Index 1 of Entornos is the Facility view; the change is made
                                ' inside the run, so any message it raises is caught too.
                                f.Entornos.SelectedIndex = 1
                            End Sub)
        Assert.Empty(d.Messages)
        ' Rows with an empty EDS ID, such as the averages row, are skipped before the rows are
        ' keyed by id.
        Dim dist = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Convert.ToString(r.Cells("EDS ID").Value) <> "").ToDictionary(Function(r) CInt(r.Cells("EDS ID").Value), Function(r) CDbl(r.Cells("Dist").Value))
        ' 0, 1 and 3 are the CR values; from the coordinates, 9102 would be about 0.35 miles away,
        ' so the view reads CR.
        Assert.Equal({0.0, 1, 3}, {dist(9101), dist(9102), dist(9103)})
        f.Close()
    End Sub

    ' Main window logo action "QUAD" / areas screen "Quadrant": set_is_an_Area + INI + Show draws the matrix.
    <Fact>
    Public Sub QuadrantOfAnAreaPlotsTheAreaOutlets()
        AreasData.Outlets()
        AreasData.Area()
        ' The quadrant reads VVSR, which Clear does not cover, so only 9101 and 9102 get rows
        ' there, copied from VVSR_TAC.
        AreasData.Sql("INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE) " &
                      "SELECT OUTL_ID, 1, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_VOL, LOC_VOL, 1 FROM VVSR_TAC WHERE OUTL_ID IN (9101, 9102)")
        ' Links 9101 and 9102 to the area, as the areas screen's outlet update would.
        AreasData.Sql("INSERT INTO AREAS_OUTL (OUTL_ID, AREA_ID) VALUES (9101, 9101), (9102, 9101)")
        ' The WKT ring repeats its first point to close itself, with latitude as x and longitude
        ' as y, the same order the point checks in the areas test use.
        AreasData.Sql("UPDATE AREAS SET Bounds = ST_PolygonFromText('POLYGON((4.555 -74.195,4.570 -74.195,4.570 -74.185,4.555 -74.185,4.555 -74.195))') WHERE AREA_ID = 9101")
        Dim f As New frmQuad1
        Dim d = Dialogs.Run(Sub()
                                f.set_is_an_Area(9101)
                                f.INI(New GMap.NET.WindowsForms.GMapControl)
                                f.Show()
                            End Sub)
        ' Deleted straight after the run and before any assertion, so a failing check does not
        ' leave VVSR rows behind.
        AreasData.Sql("DELETE FROM VVSR WHERE OUTL_ID IN (9101, 9102)")
        Assert.Empty(d.Messages)
        Assert.Equal("Quadrant - Area : Test Area", f.Text)
        ' Only checks that some curve was drawn, not where the outlets fall.
        Assert.True(f.zg1.GraphPane.CurveList.Count > 0)
        f.Close()
    End Sub

    ''' <summary>
    ''' Builds the areas screen as the main window does, handing it the shared image list.
    ''' </summary>
    Private Shared Function AreasScreen() As FRM_AREAS_POLYGONS_NEW
        ' The screen reads the main window's logo list (Utilities.photoList, filled from Images/ at its load).
        For Each k In {"FOLDER.PNG", "SUBFOLDER.PNG", "FOLDER_OPEN.PNG", "SUBFOLDER_OPEN.PNG", "DORVANEXLogo.PNG"}
            ' Blank 16x16 images under the keys the screen reads, added only when missing, because
            ' photoList is shared across tests.
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16))
        Next
        Dim f As New FRM_AREAS_POLYGONS_NEW
        f.INI(New GMap.NET.WindowsForms.GMapControl, Nothing, Utilities.photoList)
        Return f
    End Function

    ' Main window TS_DD_AreasPoly_display_Click: INI + Show lists the areas; "Update outlets" and "Save to bounds" on area 9101.
    <Fact>
    Public Sub AreasScreenListsTheAreaFindsItsOutletsAndSavesItsBounds()
        AreasData.Outlets()
        AreasData.Area()
        Dim f = AreasScreen()
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                ' UpdateAREA looks for the outlets inside area 9101. SaveBounds
                                ' acts on the node in the private Clicked_Polygon_Node field,
                                ' normally set by a click on the tree, so the test writes that
                                ' field by reflection.
                                f.UpdateAREA(9101)
                                GetType(FRM_AREAS_POLYGONS_NEW).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 9101)
                                f.SaveBounds()
                            End Sub)
        ' The root's children are the LEVEL1 groups; Polygons comes from Area.
        Dim level1 = f.MultiColumnTreeView1.Nodes(0).Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).Select(Function(n) n.Text)
        Assert.Contains("Polygons", level1)
        ' The 2 are 9101 and 9102, the only outlets inside the square.
        Assert.Equal({"2 outlets were found within Area 9101"}, d.Messages)
        Assert.Equal(2L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM AREAS_OUTL WHERE AREA_ID = 9101 AND OUTL_ID IN (9101, 9102)")))
        ' N_OUTLETS on the area row must match the two links.
        Assert.Equal(2L, CLng(AreasData.Scalar("SELECT N_OUTLETS FROM AREAS WHERE AREA_ID = 9101")))
        ' The ring is closed (a fifth vertex) and the bounds hold outlet 9101, not 9103.
        Assert.Equal(5L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM AREAS_COORDINATES WHERE AREA_ID = 9101")))
        ' POINT(4.560, -74.190) is 9101, with latitude as x as in the bounds; 4.575 is 9103, just
        ' north of the 4.570 edge.
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT ST_CONTAINS(Bounds, POINT(4.560, -74.190)) + 0 FROM AREAS WHERE AREA_ID = 9101")))
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT ST_CONTAINS(Bounds, POINT(4.575, -74.190)) + 0 FROM AREAS WHERE AREA_ID = 9101")))
        f.Close()
    End Sub

    <Fact>
    Public Sub AreaWithNoOutletInsideSaysSoAndLinksNone()
        AreasData.Outlets()
        ' OUTL_ID 0 makes this a general area, like Area.
        AreasData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (9102, 0, 1, 'Empty Area', 'Polygons', 'Tests', 0)")
        ' An open triangle at latitudes 9.0-9.1 and longitudes -70.0 to -69.9, degrees away from
        ' every seeded outlet (4.56-5.2, -74.19).
        AreasData.Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,9.0,-70.0,9102),(2,9.1,-70.0,9102),(3,9.1,-69.9,9102)")
        Dim f = AreasScreen()
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.UpdateAREA(9102)
                            End Sub)
        ' Both the message and the empty AREAS_OUTL show that the search ran and found nothing.
        Assert.Equal({"No outlets were found within the polygon ---"}, d.Messages)
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM AREAS_OUTL WHERE AREA_ID = 9102")))
        f.Close()
    End Sub

    ' Network classification of a ticked trade area (of outlet 9101) that holds no outlet: it keeps its colour.
    <Fact>
    Public Sub ClassificationOfAnAreaWithNoOutletInsideKeepsItsColour()
        AreasData.Outlets()
        ' The same triangle, but OUTL_ID 9101 makes it a trade area of outlet 9101.
        AreasData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (9102, 9101, 1, 'Empty Area', 'Polygons', 'Tests', 0)")
        AreasData.Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,9.0,-70.0,9102),(2,9.1,-70.0,9102),(3,9.1,-69.9,9102)")
        Dim f = AreasScreen()
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                GetType(FRM_AREAS_POLYGONS_NEW).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 9102)
                                ' SaveBounds runs first, on the node id written by reflection, as
                                ' in the areas test.
                                f.SaveBounds()
                                Dim n = f.MultiColumnTreeView1.Nodes(0)
                                ' Walks Polygons > Tests > Empty Area by text; Single throws if a
                                ' level has no node of that text, or more than one.
                                For Each t In {"Polygons", "Tests", "Empty Area"}
                                    n = n.Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).Single(Function(c) c.Text = t)
                                Next
                                n.Checked = True
                                ' The menu handler is private, so TacData.Invoke calls it by name
                                ' with no sender.
                                TacData.Invoke(f, "NetworkClassificationToolStripMenuItem_Click_1", Nothing, EventArgs.Empty)
                            End Sub)
        Assert.Empty(d.Messages)
        ' CStr of a DBNull would throw, so the empty string means the Color column holds an empty
        ' text rather than NULL.
        Assert.Equal("", CStr(AreasData.Scalar("SELECT Color FROM AREAS WHERE AREA_ID = 9102")))
        f.Close()
    End Sub

    ' Main window TS_TRADEAREA_SETTINGS_Click: Show, change the distance and unit, Save; the other choices keep their saved values.
    <Fact>
    Public Sub TradeAreaSettingsAreSaved()
        ' The three values and the unit are kept for the Finally block; the screen then starts
        ' from known values, including the unit MILLAS.
        Dim s = ZALLALIA.My.MySettings.Default, kept = {s.TA_Source, s.TA_Transparency, s.TA_Distance}, unit = s.TA_UNIT
        s.TA_Source = 2 : s.TA_Transparency = 75 : s.TA_Distance = 5 : s.TA_UNIT = "MILLAS"
        Try
            Dim f As New frmTradeAreaSettings
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    ' Only the distance and the unit change; Source 2 and
                                    ' Transparency 75 must come back as they were.
                                    f.nudDistancia.Value = 7
                                    f.rbKM.Checked = True
                                    f.btn_Save.PerformClick()
                                End Sub)
            Assert.Empty(d.Messages)
            ' The screen closes itself after a successful save.
            Assert.True(f.IsDisposed)
            ' Each value is turned into a Double, so one array comparison covers all three
            ' settings.
            Assert.Equal({2.0, 75.0, 7.0}, {CDbl(s.TA_Source), CDbl(s.TA_Transparency), s.TA_Distance})
            Assert.Equal("KM", s.TA_UNIT)
        Finally
            ' Restored and then saved, so the settings store ends with its earlier values,
            ' whatever the screen's Save wrote.
            s.TA_Source = CInt(kept(0)) : s.TA_Transparency = CInt(kept(1)) : s.TA_Distance = kept(2) : s.TA_UNIT = unit
            s.Save()
        End Try
    End Sub

    ' Main window TS_BTN_HIWAY_RPT1_Click: ini_(outlet ids, first outlet) + Show; choosing the product loads the report.
    <Fact>
    Public Sub HighwayReportOrdersOutletsByNearestNeighbour()
        AreasData.Outlets()
        Dim f As New frmHighway
        Dim d = Dialogs.Run(Sub()
                                ' The ids are given out of order. Starting from 9101, the nearest
                                ' is 9102 (0.005 degrees north), then 9103 (0.015), so the report
                                ' must list 9101, 9102, 9103.
                                f.ini_({9101, 9103, 9102}, 9101)
                                f.Show()
                                ' Setting index 1 and then 0 makes the combo raise
                                ' SelectedIndexChanged for index 0 even if it already showed it;
                                ' an assignment to the current index raises nothing.
                                f.Producto.SelectedIndex = 1
                                f.Producto.SelectedIndex = 0
                            End Sub)
        Assert.Empty(d.Messages)
        ' Rows without an id are skipped before the first three are compared.
        Dim ids = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso Not IsDBNull(r.Cells("DORVANEX ID").Value)).Select(Function(r) CInt(r.Cells("DORVANEX ID").Value))
        Assert.Equal({9101, 9102, 9103}, ids.Take(3))
        f.Close()
    End Sub

    ' Main window TS_BTN_CREATE_BUFFER_Click: ini_ + Show; "Create buffer" needs a route, which no route service gives here.
    <Fact>
    Public Sub HighwayBufferWithoutARouteSaysSo()
        Dim f As New Frm_Create_HiWay_Boundary
        ' Show runs outside Dialogs.Run; only Draw_Buffer is expected to give a message.
        f.ini_(New GMap.NET.WindowsForms.GMapControl)
        f.Show()
        ' Both ends are typed as "lat,lon" text.
        f.TXT_FROM.Text = "4.56,-74.19"
        f.TXT_TO.Text = "4.70,-74.05"
        Dim d = Dialogs.Run(Sub() f.Draw_Buffer())
        ' vbCr, not vbCrLf, separates the two lines of the expected message.
        Assert.Equal({"There was a problem generaring the route.." & vbCr & "Program exits."}, d.Messages)
        f.Close()
    End Sub
End Class

''' <summary>Layers, quad rankings and the areas loaded onto the map.</summary>
<Collection("ui")>
Public Class AreasMoreTests
    Implements IDisposable

    ''' <summary>
    ''' Also resets the tactic and _AppID, which tests in this class change in shared state.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        AreasData.Clear()
        Utilities.Active_TACTIC_ID = 0
        Utilities._AppID = 0
    End Sub

    ' Tactic 9101, product 1: 9101 (100 real, 100 loc), 9102 (500, 100), 9103 (600, 900).
    Private Shared Sub QuadTactic()
        ' Builds on Outlets: the tactic 0 rows from there stay, and tactic 9101 gets rows of its
        ' own.
        AreasData.Outlets()
        ' CLIENT_ANS 1 is set on 9101-9103 only; 9104 keeps its default.
        AreasData.Sql("UPDATE OUTL SET CLIENT_ANS = 1 WHERE OUTL_ID BETWEEN 9101 AND 9103")
        ' Tactic 9101 volumes: CALC_VOL 100, 500, 600 (mean 400) and LOC_VOL 100, 100, 900 (mean
        ' 1100 / 3 = 367).
        AreasData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) VALUES " &
                      "(9101,9101,1,'TERPEL','TA Centre',1,100,100,100,100,1),(9102,9101,1,'PRIMAX','TA Near',1,500,500,100,500,1),(9103,9101,1,'TEXACO','TA Mid',2,600,600,900,600,1)")
    End Sub

    Private Shared Function Column(g As DataGridView, name As String) As List(Of String)
        ' Convert.ToString turns DBNull and Nothing into "", so empty cells compare as "" instead
        ' of throwing; the new-row placeholder is skipped.
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToList()
    End Function

    ' Main window Btn_Layer_control_Click: ini_(map) + Show lists the overlays; the Clear button and the check box act on them.
    <Fact>
    Public Sub LayerControlListsOverlaysClearsAndHidesThem()
        Dim map As New GMap.NET.WindowsForms.GMapControl
        Dim outl As New GMap.NET.WindowsForms.GMapOverlay("outlets"), poly As New GMap.NET.WindowsForms.GMapOverlay("areas")
        outl.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerCross(New GMap.NET.PointLatLng(4.5, -74)))
        outl.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerCross(New GMap.NET.PointLatLng(4.6, -74)))
        poly.Polygons.Add(New GMap.NET.WindowsForms.GMapPolygon(New List(Of GMap.NET.PointLatLng) From {New GMap.NET.PointLatLng(4.5, -74), New GMap.NET.PointLatLng(4.6, -74), New GMap.NET.PointLatLng(4.6, -74.1)}, "p"))
        ' Three overlays in this order: 2 markers, an empty one, 1 polygon.
        map.Overlays.Add(outl) : map.Overlays.Add(New GMap.NET.WindowsForms.GMapOverlay("empty")) : map.Overlays.Add(poly)
        Dim f As New Frm_Overlay_Control
        f.ini_(map, Nothing)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim g = f.DataGridView1
        ' The empty overlay gets no row, and the outlets overlay is shown as "Oulets", not under
        ' its id.
        Assert.Equal({"Oulets", "areas"}, Column(g, "Layer Name"))
        Assert.Equal({"Markers", "Polygons"}, Column(g, "SubLayer"))
        Assert.Equal({"2", "1"}, Column(g, "N_items"))
        ' Column 2 is the visibility tick; unticking it hides the overlay at once.
        g.Rows(0).Cells(2).Value = False ' untick "outlets"
        Assert.False(outl.IsVisibile)
        ' The handler is private, so it is found by reflection and invoked with column 3, row 1,
        ' standing for a click on the Clear cell of the polygons row.
        Dim clear = GetType(Frm_Overlay_Control).GetMethod("DataGridView1_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        clear.Invoke(f, {g, New DataGridViewCellEventArgs(3, 1)}) ' "Clear" on the polygons row
        Assert.Empty(poly.Polygons)
        ' Clearing also drops that layer's row.
        Assert.Equal({"Oulets"}, Column(g, "Layer Name"))
        f.Close()
    End Sub

    ' The refresh button rebuilds the rows; each row's tick stays on its own overlay (a hidden layer does not hide the outlets).
    <Fact>
    Public Sub LayerControlRefreshKeepsEachOverlaysVisibility()
        Dim map As New GMap.NET.WindowsForms.GMapControl
        ' poi starts hidden while outlets is visible, so a refresh that applied one row's tick to
        ' another overlay would show.
        Dim outl As New GMap.NET.WindowsForms.GMapOverlay("outlets"), poi As New GMap.NET.WindowsForms.GMapOverlay("poi") With {.IsVisibile = False}
        outl.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerCross(New GMap.NET.PointLatLng(4.5, -74)))
        poi.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerCross(New GMap.NET.PointLatLng(4.6, -74)))
        map.Overlays.Add(outl) : map.Overlays.Add(poi)
        Dim f As New Frm_Overlay_Control
        f.ini_(map, Nothing)
        Dialogs.Run(AddressOf f.Show)
        ' Refresh rebuilds the rows from the overlays; each overlay must keep its own visibility.
        f.TS_btn_refresh.PerformClick()
        Assert.True(outl.IsVisibile)
        Assert.False(poi.IsVisibile)
        f.Close()
    End Sub

    ' Main window TS_BTN_QuadRank_Click: ini(tactic) + Show, then Run on "GAS & DSL" places each outlet against the mean location volume.
    <Fact>
    Public Sub QuadRankListPlacesOutletsAgainstTheMeanLocationVolume()
        QuadTactic()
        Dim f As New frm_Quad_Rank_List
        Dim d = Dialogs.Run(Sub()
                                f.ini("9101", "", New GMap.NET.WindowsForms.GMapControl)
                                f.Show()
                                f.CBO_TM.ComboBox.Text = ""
                                ' FindStringExact picks the product by its caption rather than by
                                ' a position in the list.
                                f.cboProducts.ComboBox.SelectedIndex = f.cboProducts.ComboBox.FindStringExact("GAS & DSL")
                                f.TS_RUN.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        ' Mean of the location sums 100, 100, 900 is 367.
        Assert.Equal({"9101", "9102", "9103"}, Column(f.DataGridView1, "DORVANEX ID"))
        ' Against a mean location of 367 and a mean volume of 400: 9101 (loc 100, vol 100) is
        ' low/low, 9102 (100, 500) is low potential with high performance, and 9103 (900, 600) is
        ' high/high.
        Assert.Equal({"Low Pot-Low Perf", "Low Pot-Hi Perf", "Hi Pot-Hi Perf"}, Column(f.DataGridView1, "QUAD Position"))
        ' Row 1, the low-potential, high-performance outlet 9102, is coloured SteelBlue.
        Assert.Equal(Drawing.Color.SteelBlue, f.DataGridView1.Rows(1).DefaultCellStyle.BackColor)
        f.Close()
    End Sub

    ' Main window TS_BTN_QuadAllBrands_Click: ini_(map, tactic) + Show; choosing a product fills the four quadrant grids by brand.
    <Fact>
    Public Sub QuadByBrandSplitsBrandsIntoTheFourQuadrants()
        QuadTactic()
        Dim f As New frmQuadAllBrands
        Dim d = Dialogs.Run(Sub()
                                f.ini_(New GMap.NET.WindowsForms.GMapControl, 9101)
                                f.Show()
                                ' Clearing the index first makes the next assignment a change,
                                ' even if that product was already selected.
                                f.TS_cbo_Products.ComboBox.SelectedIndex = -1
                                ' The product name is read from PRODS for Ref_PROD 1, matching the
                                ' seeded rows, instead of a fixed caption.
                                f.TS_cbo_Products.ComboBox.SelectedIndex = f.TS_cbo_Products.ComboBox.FindStringExact(CStr(AreasData.Scalar("SELECT PROD_NAME FROM PRODS WHERE Ref_PROD = 1")))
                            End Sub)
        Assert.Empty(d.Messages)
        ' Mean volume 400: PRIMAX sells above it on a poor location, TEXACO above it on a good one, TERPEL below on a poor one.
        Assert.Equal({"PRIMAX"}, Column(f.DataGridView1, "Brand"))
        Assert.Equal({"TEXACO"}, Column(f.DataGridView2, "Brand"))
        Assert.Equal({"TERPEL"}, Column(f.DataGridView3, "Brand"))
        ' Grid 4 stays empty: none of the three outlets has a low volume on a good location.
        Assert.Empty(Column(f.DataGridView4, "Brand"))
        f.Close()
    End Sub

    ' Two brands with the same total both stay listed in their quadrant.
    <Fact>
    Public Sub QuadByBrandListsBrandsWithEqualTotals()
        QuadTactic()
        ' 9104 joins tactic 9101 with 9102's volumes. Mean volume becomes (100 + 500 + 600 + 500)
        ' / 4 = 425 and mean location (100 + 100 + 900 + 100) / 4 = 300, so 9104 lands with 9102
        ' in grid 1.
        AreasData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) VALUES (9104,9101,1,'MOBIL','TA Far',1,500,500,100,500,1)")
        Dim f As New frmQuadAllBrands
        Dialogs.Run(Sub()
                        f.ini_(New GMap.NET.WindowsForms.GMapControl, 9101)
                        f.Show()
                        f.TS_cbo_Products.ComboBox.SelectedIndex = -1
                        f.TS_cbo_Products.ComboBox.SelectedIndex = f.TS_cbo_Products.ComboBox.FindStringExact(CStr(AreasData.Scalar("SELECT PROD_NAME FROM PRODS WHERE Ref_PROD = 1")))
                    End Sub)
        ' Sorted, since the test does not fix the order of the two equal totals.
        Assert.Equal({"MOBIL", "PRIMAX"}, Column(f.DataGridView1, "Brand").OrderBy(Function(b) b))
        f.Close()
    End Sub

    ' Old main window Load_Polygon_Click: INI + Show; a general area chosen and Load draws it on the map.
    <Fact>
    Public Sub LoadAreaDrawsItsPolygonOnTheMap()
        AreasData.Outlets()
        AreasData.Area()
        ' Dispose puts _AppID back to 0.
        Utilities._AppID = 1
        ' polygons and objects are shared overlays, so their counts are kept to check, and then
        ' undo, exactly what the load adds.
        Dim before = Utilities.polygons.Polygons.Count, marks = Utilities.objects.Markers.Count
        Dim f As New frmLoadPolygonos
        f.INI(New GMap.NET.WindowsForms.GMapControl, Nothing)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.RadioButton2.Checked = True
                                ' SelectedValue is the area id as text.
                                f.cboAreas.SelectedValue = "9101"
                                f.but_Load.PerformClick()
                            End Sub)
        Try
            Assert.Empty(d.Messages)
            Assert.True(f.IsDisposed)
            Assert.Equal(before + 1, Utilities.polygons.Polygons.Count)
            Dim p = Utilities.polygons.Polygons.Last()
            Assert.Equal("Test Area", p.Name)
            ' The four stored vertices plus the repeated first one.
            Assert.Equal(5, p.Points.Count) ' the ring is closed
            Assert.Equal("Test Area", Utilities.objects.Markers.Last().ToolTipText) ' the marker shows the area name
        Finally
            ' The added polygon and marker are removed by index, so the shared overlays return to
            ' their earlier state even when an assertion failed.
            If Utilities.polygons.Polygons.Count > before Then Utilities.polygons.Polygons.RemoveAt(before)
            If Utilities.objects.Markers.Count > marks Then Utilities.objects.Markers.RemoveAt(marks)
        End Try
    End Sub

    ' Load pressed on the placeholder row: nothing is drawn and the screen stays open.
    <Fact>
    Public Sub LoadAreaOnThePlaceholderDrawsNothing()
        Market.UseDemo()
        Dim before = Utilities.polygons.Polygons.Count
        Dim f As New frmLoadPolygonos
        f.INI(New GMap.NET.WindowsForms.GMapControl, Nothing)
        Dialogs.Run(Sub()
                        f.Show()
                        f.RadioButton2.Checked = True
                        ' Index 0 is the placeholder entry, not an area.
                        f.cboAreas.SelectedIndex = 0
                        f.but_Load.PerformClick()
                    End Sub)
        Assert.False(f.IsDisposed)
        Assert.Equal(before, Utilities.polygons.Polygons.Count)
        f.Close()
    End Sub
    ' Main window StreetviewToolStripMenuItem_Click: ini_(outlet position, outlet) + Show opens the street view on the WebView2 stand-in.
    <Fact>
    Public Sub StreetViewOpensOnTheOutletPosition()
        AreasData.Outlets()
        Dim f As New NewStreet_View
        ' The coordinates are passed as Single, the type _Latitude and _Longitude hold.
        f.ini_(4.56F, -74.19F, 9101)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Assert.Equal("View for Outlet: 9101 - TA Centre", f.Text)
        Assert.Equal({4.56F, -74.19F}, {f._Latitude, f._Longitude})
        Assert.NotNull(f.WebView21.CoreWebView2) ' the page was loaded
        f.Close()
    End Sub

    ' Old main window "Street View" and the main window's Leaflet: the two WebBrowser screens open with their coordinates.
    <Fact>
    Public Sub GoogleStreetViewAndLeafletOpen()
        AreasData.Outlets()
        Dim g As New FrmStreetViewGoogle
        g.ini_(4.56F, -74.19F, 9101)
        Dim d = Dialogs.Run(AddressOf g.Show)
        ' Mono's WebBrowser has no engine, so the page has no Document: Load leaves the page to DocumentCompleted.
        Assert.Empty(d.Messages)
        ' The toggle starts as HIDE.
        Assert.Equal({"Streetview for Outlet: 9101", "HIDE"}, {g.Text, g.TS_MENU_TOGGLE.Text})
        Assert.True(g.Visible)
        Assert.Equal({4.56F, -74.19F}, {g._Latitudes, g._Longitudes})
        g.Close()
        ' The second screen reuses d; its messages are not checked.
        Dim l As New frm_Leaflet
        d = Dialogs.Run(AddressOf l.Show)
        Assert.Equal("Routing and Maps -- Leaflet", l.Text)
        l.Close()
    End Sub
End Class


' Part "media": demographics, traffic counts, themes, templates, photos.
<Collection("ui")>
Public Class MediaTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        AreasData.Clear()
        ' Resets the photo folder setting, which the photo tests point at a temp folder.
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = ""
        Utilities.ApplicationEmpresaUser = "None"
        Utilities.Active_TACTIC_ID = 0
    End Sub

    ' Main window DORVANEXMap_MouseClick (new demographic): row pre-inserted, setLatLon + Create_New_DMD_AREA, Save.
    <Fact>
    Public Sub DemographicPointIsSaved()
        AreasData.Outlets()
        ' The D row is inserted first, with its position, so Create_New_DMD_AREA works on an
        ' existing row as in the main window.
        AreasData.Sql("INSERT INTO D (DMD_ID, TYPE_OF_D, TACTIC_ID, LATY_NUM, LONX_NUM) VALUES (9101, 0, 0, 4.56, -74.19)")
        Utilities.ApplicationEmpresaUser = "DORVANEX" ' Save shows for the company user with a tactic open
        Utilities.Active_TACTIC_ID = 1
        Dim f As New FrmEditDemographic
        ' setLatLon comes before Create_New_DMD_AREA, in the main window's order.
        f.setLatLon(4.56, -74.19)
        f.Create_New_DMD_AREA("9101")
        f.Show()
        f.txtDMD_TXT.Text = "Block 1"
        f.txtPOPULATION_CNT.Text = "1200"
        f.txtHSEHLD_CNT.Text = "300"
        ' The income box is left blank; the stored value is expected to be 0.
        f.txtMED_HH_INC_AMT.Text = ""
        ' Controls.Find with True also searches nested containers by control name, reaching a box
        ' that has no public field.
        f.Controls.Find("txtAUTO_CNT", True)(0).Text = "80" ' a Private field
        Dim d = Dialogs.Run(Sub() f.Save_btn.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim r = BD.queryDataTable("SELECT DMD_TXT, POPULATION_CNT, HSEHLD_CNT, MED_HH_INC_AMT, AUTO_CNT FROM D WHERE DMD_ID = 9101").Rows(0)
        ' Each column is read as text, so the numbers compare as "1200", "300", "0", "80".
        Assert.Equal({"Block 1", "1200", "300", "0", "80"}, r.ItemArray.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub DemographicWithANonNumberIsNotSaved()
        AreasData.Outlets()
        ' 9102 is edited, not created; POPULATION_CNT 5 is the value that must survive.
        AreasData.Sql("INSERT INTO D (DMD_ID, TYPE_OF_D, TACTIC_ID, POPULATION_CNT) VALUES (9102, 0, 0, 5)")
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        Utilities.Active_TACTIC_ID = 1
        Dim f As New FrmEditDemographic
        f.editDMD("9102")
        f.Show()
        f.txtPOPULATION_CNT.Text = "many"
        Dim d = Dialogs.Run(Sub() f.Save_btn.PerformClick())
        ' The message names the rejected text, and the row keeps 5.
        Assert.Equal({"Invalid number: many"}, d.Messages)
        Assert.Equal(5.0, CDbl(AreasData.Scalar("SELECT POPULATION_CNT FROM D WHERE DMD_ID = 9102")))
        f.Close()
    End Sub

    ' Main window traffic marker click: editFlujo(id) + Show, then Save (company user).
    <Fact>
    Public Sub TrafficCountIsEdited()
        AreasData.Outlets()
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        ' A count row with its site link; SiteID_1 9101 must come through the save unchanged.
        AreasData.Sql("INSERT INTO FLUJOS (ID, TrafficID, Nombre_OUTL, LatiY, LongX, SiteID_1, PrimSec_1, TYPE_OF_COUNT, GASOLINE_TRAFFIC) VALUES (9101, 9101, 'TA Centre', 4.56, -74.19, 9101, 1, 1, 100)")
        Dim f As New frmEditTraffic
        f.editFlujo(9101)
        f.Show()
        f.txtGas.Text = "777"
        Dim d = Dialogs.Run(Sub() f.butsave.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal(777.0, CDbl(AreasData.Scalar("SELECT GASOLINE_TRAFFIC FROM FLUJOS WHERE ID = 9101")))
        ' The save must not change the site the count belongs to.
        Assert.Equal(9101, CInt(AreasData.Scalar("SELECT SiteID_1 FROM FLUJOS WHERE ID = 9101")))

        f.Dispose()
    End Sub

    ' Main window TSB_CREATE_THEMATIC_MAP_Click: Show, then Calculate colours the outlet markers in five bands.
    <Fact>
    Public Sub ThemeColoursEveryOutletWithAVolume()
        AreasData.Outlets()
        ' An empty outlet filter lets every outlet of the schema into the theme, not only
        ' 9101-9104.
        ZALLALIA.My.MySettings.Default.OUTL_FILTER = ""
        Dim f As New frm_Theme
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.Button1.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        ' n counts every outlet with a volume in DEMO_MARKET, so the check holds whatever else the
        ' demo data contains.
        Dim n = CInt(AreasData.Scalar("SELECT COUNT(*) FROM OUTL WHERE P1_VOL > 0"))
        Assert.Equal(n, Utilities.Outlet_Overlay.Markers.Count)
        ' 9104, 40 miles away, is coloured too; marker tags begin with OUTLET|id|.
        Assert.Contains(Utilities.Outlet_Overlay.Markers, Function(m) CStr(m.Tag).StartsWith("OUTLET|9104|"))
        ' The top fifth is red: the largest volume bounds band 1.
        Assert.Equal(CStr(AreasData.Scalar("SELECT MAX(P1_VOL) FROM OUTL")), f.txtMaxRango1.Text)
        ' Each range label begins with its outlet count, followed by a space; together the six
        ' labels must account for every outlet with a volume.
        Dim counted = {f.lblRange0, f.lblRange1, f.lblRange2, f.lblRange3, f.lblRange4, f.lblRange5}.Sum(Function(l) CInt(l.Text.Split(" "c)(0)))
        Assert.Equal(n, counted)
        f.Close()
    End Sub

    ' Main window Theme, another variable picked (VVSR_TAC.CALC_VOL, joined for 9101-9104 only): the markers take its own cutoffs; no value counts as 0.
    <Fact>
    Public Sub ThemeOfAnotherVariableUsesItsOwnCutoffs()
        AreasData.Outlets()
        ZALLALIA.My.MySettings.Default.OUTL_FILTER = ""
        ' Only 9101-9104 get a CALC_VOL for tactic 9101, equal to their P1_VOL: 1000, 2000, 3000,
        ' 4000.
        AreasData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, CALC_VOL) SELECT OUTL_ID, 9101, 1, P1_VOL FROM OUTL WHERE OUTL_ID BETWEEN 9101 AND 9104")
        ' thematic 1 lists the variable in the theme combo, where index 1 is expected to be this
        ' variable.
        AreasData.Sql("INSERT INTO OUTL_LABEL (NameID, English, thematic) VALUES ('VVSR_TAC.CALC_VOL', 'Calc volume', 1)")
        Utilities.Active_TACTIC_ID = 9101
        Dim f As New frm_Theme
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    f.ComboBox1.SelectedIndex = 1
                                End Sub)
            Assert.Empty(d.Messages)
            Assert.Equal("4000", f.txtMaxRango1.Text)
            ' 3 + 1 = 4 are the four outlets with a value; the other 14 counted outlets have none,
            ' count as 0 and fall in band 0.
            Assert.Equal({"14", "3", "1", "0", "0", "0"}, {f.lblRange0, f.lblRange1, f.lblRange2, f.lblRange3, f.lblRange4, f.lblRange5}.Select(Function(l) l.Text.Split(" "c)(0)))
        Finally
            ' Close and the cleanup run even after a failed check; OUTL_LABEL is not covered by
            ' Clear.
            f.Close()
            Utilities.Active_TACTIC_ID = 0
            AreasData.Sql("DELETE FROM OUTL_LABEL WHERE NameID = 'VVSR_TAC.CALC_VOL'")
        End Try
    End Sub

    ' Main window TsbFacMerch_Click: Show gives the facility summary of the first product, by brand, with a MARKET row last.
    <Fact>
    Public Sub FacilitySummaryListsBrandsAndTheMarket()
        AreasData.Outlets()
        Dim f As New Frm_FAC_MERCH
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        ' The summary lists 9103's brand among the brands, and MARKET is the last row.
        Dim brands = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Brand").Value)).ToList()
        Assert.Contains("TEXACO", brands)
        Assert.Equal("MARKET", brands.Last())
        f.Close()
    End Sub

    ''' <summary>
    ''' Opens the editor as FrmTemplates.Insert does, with an empty grid, then types the name.
    ''' </summary>
    Private Shared Function TemplateEditor(name As String) As FrmEntTemplates
        Dim f As New FrmEntTemplates
        ' The caption is set before CargarDatos.
        f.Text = "Insert Template"
        f.CargarDatos(0, New DataGridView, 0, "", False, True, "")
        f.Show()
        f.txtDescription.Text = name
        Return f
    End Function

    ' FrmTemplates.Insert: FrmEntTemplates "Insert Template" + CargarDatos, Save writes the template (no rule rows).
    <Fact>
    Public Sub TemplateIsSavedAndListed()
        AreasData.Outlets()
        Dim f = TemplateEditor("Test tpl A")
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"Data saved."}, d.Messages)
        ' Exactly one template has the typed name, saved with New_tactica 0 and For_Tactics 1.
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE Template_Name = 'Test tpl A' AND New_tactica = 0 AND For_Tactics = 1")))
        ' MAX(template_id) is the template just saved, which must have no rule rows.
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATE_ALTER WHERE Template_ID = (SELECT MAX(template_id) FROM TEMPLATES)")))
        f.Close()
    End Sub

    <Fact>
    Public Sub TemplateNeedsAUniqueName()
        AreasData.Outlets()
        Dim f = TemplateEditor("")
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"you need to fill the name"}, d.Messages)
        f.Close()
        ' The duplicate is written straight into TEMPLATES; its name starts with Test tpl, so
        ' Clear removes it.
        AreasData.Sql("INSERT INTO TEMPLATES (Template_Name) VALUES ('Test tpl B')")
        Dim g = TemplateEditor("Test tpl B")
        d = Dialogs.Run(Sub() g.Save())
        Assert.Equal({"this name is already created. You can not duplicate the name"}, d.Messages)
        ' Still one row: the duplicate was not written.
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE Template_Name = 'Test tpl B'")))
        g.Close()
    End Sub

    ' Main window PhotoToolStripMenuItem_Click: iniID + Show over a local photo folder; Delete (company user) removes the shown photo.
    <Fact>
    Public Sub PhotosOfAnOutletShowAndDelete()
        AreasData.Outlets()
        ' A temp folder ending in a separator, because paths are built by joining the folder and
        ' the file name.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "areasmedia_photos") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir)
        Using b As New Drawing.Bitmap(8, 8)
            ' PNG content under .JPG names, one per letter after the outlet id; Bitmap reads
            ' images by their content, whatever the extension.
            b.Save(dir & "9101A.JPG", Drawing.Imaging.ImageFormat.Png)
            b.Save(dir & "9101L.JPG", Drawing.Imaging.ImageFormat.Png)
        End Using
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = dir
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        Utilities.Photos_Dir = dir
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        ' Keep and Restore bracket the change to PHOTOS_UPLOAD_PATH; Restore runs in Finally,
        ' right after the load.
        Dim seeded = Market.Keep("DEMO_MARKET.SETTINGS")
        AreasData.Sql("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH = '/photos/'")
        Dim f As New MyPhotos1
        ' Declared outside Try, so the asserts after Finally can read it.
        Dim d As Dialogs
        Try
            d = Dialogs.Run(Sub()
                                f.iniID(9101, Nothing)
                                f.Show()
                            End Sub)
        Finally
            Market.Restore("DEMO_MARKET.SETTINGS", seeded)
        End Try
        Assert.Empty(d.Messages)
        Assert.Equal("PHOTOS OF OUTL (9101) TA Centre", f.Text)
        Assert.NotNull(f.tsbX.Image)
        ' answer:=Yes answers the confirmation, so both the question and the result are recorded.
        d = Dialogs.Run(Sub() f.ButDelete.PerformClick(), answer:=DialogResult.Yes)
        ' Load shows A and only makes the L button visible, so A is the one deleted.
        Assert.Equal({"Are you sure you want to delete the pic 'A'? ", "Photo has been eliminated..."}, d.Messages)
        Assert.False(IO.File.Exists(dir & "9101A.JPG"))
        Assert.True(IO.File.Exists(dir & "9101L.JPG"))
        f.Close()
    End Sub

    ' Rotate (cboRotate): the shown photo is rotated and written to the public folder for upload at its full size, not as the fitted copy.
    <Fact>
    Public Sub RotatedPhotoIsSavedAtFullSize()
        AreasData.Outlets()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "areasmedia_rotate") & IO.Path.DirectorySeparatorChar
        ' up is the public folder the rotated copy is written to.
        IO.Directory.CreateDirectory(dir & "up")
        ' A 2000 x 1500 photo; rotated clockwise, the saved copy must be 1500 wide and 2000 high.
        Using b As New Drawing.Bitmap(2000, 1500)
            b.Save(dir & "9101A.JPG", Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ZALLALIA.My.MySettings.Default.LOCAL_PHOTOS_DIR = dir
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir & "up" & IO.Path.DirectorySeparatorChar
        Utilities.Photos_Dir = dir
        Dim seeded = Market.Keep("DEMO_MARKET.SETTINGS")
        AreasData.Sql("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH = '/photos/'")
        Dim f As New MyPhotos1
        Try
            Dialogs.Run(Sub()
                            f.iniID(9101, Nothing)
                            f.Show()
                        End Sub)
        Finally
            Market.Restore("DEMO_MARKET.SETTINGS", seeded)
        End Try
        ' Index 1 is Clockwise; it runs inside Dialogs.Run so any message is caught.
        Dialogs.Run(Sub() f.cboRotate.SelectedIndex = 1) ' Clockwise; the FTP upload then fails here, leaving the saved copy
        Using b As New Drawing.Bitmap(dir & "up" & IO.Path.DirectorySeparatorChar & "9101A.JPG")
            Assert.Equal({1500, 2000}, {b.Width, b.Height})
        End Using
        f.Close()
        ' Deletes the whole temp folder, with the photo and the rotated copy.
        IO.Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub PhotosWithoutAnUploadPathAskForIt()
        AreasData.Outlets()
        Dim seeded = Market.Keep("DEMO_MARKET.SETTINGS")
        AreasData.Sql("UPDATE SETTINGS SET PHOTOS_UPLOAD_PATH = ''")
        Dim f As New MyPhotos1
        Dim d = Dialogs.Run(Sub()
                                f.iniID(9101, Nothing)
                                f.Show()
                            End Sub)
        ' Restored right after the run, outside any Finally.
        Market.Restore("DEMO_MARKET.SETTINGS", seeded)
        Assert.Equal({"Please set the default path..."}, d.Messages)
        f.Close()
    End Sub
End Class

''' <summary>Traffic settings and entry, outlet labels. Rows 98xx.</summary>
<Collection("ui")>
Public Class AreasMediaMoreTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the 98xx rows, which the 91xx Clear does not reach.
        AreasData.Sql("DELETE FROM FLUJOS_INPUT_DATA WHERE ID BETWEEN 9801 AND 9899")
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 9801 AND 9899")
    End Sub

    ' Traffic entry "Settings": Load reads FLUJOS_SETTINGS (adding a row to an empty table), Save writes the boxes back.
    <Fact>
    Public Sub TrafficSettingsAreSaved()
        Market.UseDemo()
        ' had and old record the table before the test, so Finally can either set the row back or
        ' delete the row Load added to an empty table.
        Dim had = CInt(AreasData.Scalar("SELECT COUNT(*) FROM FLUJOS_SETTINGS")) > 0
        Dim old = BD.queryDataTable("SELECT * FROM FLUJOS_SETTINGS LIMIT 1")
        Dim f As New Frm_Traffic_Settings
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    f.txtbox1.Text = "0.25"
                                    f.txtbox5.Text = "6"
                                    f.Save.PerformClick()
                                End Sub)
            Assert.Equal({"Store attributes have been saved"}, d.Messages)
            Assert.True(f.IsDisposed)
            ' txtbox1 maps to Taxis_Per_GNV and txtbox5 to Motos_per_Vehicle.
            Assert.Equal(0.25, CDbl(AreasData.Scalar("SELECT Taxis_Per_GNV FROM FLUJOS_SETTINGS")))
            Assert.Equal(6.0, CDbl(AreasData.Scalar("SELECT Motos_per_Vehicle FROM FLUJOS_SETTINGS")))
        Finally
            If had Then
                Dim r = old.Rows(0)
                ' InvariantCulture keeps a decimal point in the SQL text whatever the thread
                ' culture, so 0.25 is never written as 0,25.
                AreasData.Sql(String.Format(Globalization.CultureInfo.InvariantCulture, "UPDATE FLUJOS_SETTINGS SET Taxis_Per_GNV={0}, Motos_per_Vehicle={1}", r("Taxis_Per_GNV"), r("Motos_per_Vehicle")))
            Else
                AreasData.Sql("DELETE FROM FLUJOS_SETTINGS")
            End If
        End Try
    End Sub

    ' After "Calc traffic", "Assign" lists the counts without a marker; a correction typed there is written to the count.
    <Fact>
    Public Sub TrafficEntryWritesACorrectionToACountListedByAssign()
        Market.UseDemo()
        ' The only count of territory 98 in this test, under TrafficID 9899 and site 9801.
        AreasData.Sql("INSERT INTO FLUJOS_INPUT_DATA (ID, TCT_NUM, DAY_OF_COUNT, TrafficID, SiteID_1, GASOLINE_TRAFFIC, USE_IN_AVG) VALUES (9804,98,1,9899,9801,100,1)")
        Dim f As New Frm_Traffic_Entry
        Dialogs.Run(Sub()
                        f.Show()
                        f.TS_CBO_TERRITORY.Text = "98"
                        f.tsbCalcTraffic.PerformClick()
                        f.tsbAssignTraffic.PerformClick()
                    End Sub)
        ' TableControl is used as a plain DataGridView.
        Dim g As DataGridView = f.GridGroupingControl1.TableControl
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ID").Value) = 9804).Cells("GASOLINE_TRAFFIC")
        ' BeginEdit, text in the editing control and EndEdit take the grid's edit path as typing
        ' would. The value is expected in FLUJOS_INPUT_DATA straight away, with no save.
        g.BeginEdit(False) : g.EditingControl.Text = "777" : g.EndEdit()
        Assert.Equal(777, CInt(AreasData.Scalar("SELECT GASOLINE_TRAFFIC FROM FLUJOS_INPUT_DATA WHERE ID = 9804")))
        f.Close()
    End Sub

    ' Main window DataEntryToolStripMenuItem_Click: Show lists the territories; "Calc traffic" averages the counts marked for use.
    <Fact>
    Public Sub TrafficEntryAveragesTheCountsOfATerritory()
        Market.UseDemo()
        ' TrafficID 9801: days 1 and 2 are used (1000, 1201), while day 3, with 5000, has
        ' USE_IN_AVG 0.
        AreasData.Sql("INSERT INTO FLUJOS_INPUT_DATA (ID, TCT_NUM, DAY_OF_COUNT, TrafficID, SiteID_1, GASOLINE_TRAFFIC, USE_IN_AVG) VALUES " &
                      "(9801,98,1,9801,9801,1000,1),(9802,98,2,9801,9801,1201,1),(9803,98,3,9801,9801,5000,0)")
        Dim f As New Frm_Traffic_Entry
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TS_CBO_TERRITORY.Text = "98"
                                f.tsbCalcTraffic.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        ' A bound combo holds DataRowView items, whose column 1 is the territory; otherwise the
        ' item itself is the text.
        Assert.Contains("98", f.TS_CBO_TERRITORY.Items.Cast(Of Object).Select(Function(i) CStr(If(TypeOf i Is DataRowView, i(1), i))))
        Dim t = CType(f.GridGroupingControl1.DataSource, DataTable)
        ' One row for the one TrafficID.
        Assert.Equal(1, t.Rows.Count)
        ' (1000 + 1201) / 2 = 1100.5, and 1101 means the half is rounded up rather than to the
        ' even 1100.
        Assert.Equal(1101.0, CDbl(t.Rows(0)("GASOLINE_TRAFFIC"))) ' (1000 + 1201) / 2 rounded; 5000 is not used
        f.Close()
    End Sub

    ' Main window TSB_Choose_Label_Click_1: INI(False, map) + Show lists OUTL_LABEL; ticking a variable and OK labels the outlet markers.
    <Fact>
    Public Sub SelectLabelsWritesTheChosenVariableOnTheOutletMarkers()
        Market.UseDemo()
        ' A 98xx outlet with P1_VOL 1234, the value its label must show.
        AreasData.Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, P1_VOL) VALUES (9801,9801,'Label test',4.5,-74.1,1,1234)")
        ' The Tag uses the OUTLET|id| form the theme markers carry, linking the marker to outlet
        ' 9801.
        Dim m As New GMap.NET.WindowsForms.Markers.GMarkerCross(New GMap.NET.PointLatLng(4.5, -74.1)) With {.Tag = "OUTLET|9801|"}
        ' Added to the shared outlet overlay that the labels are written on; removed in Finally.
        Utilities.Outlet_Overlay.Markers.Add(m)
        Dim f As New FrmSelectLabels, lang = Utilities.Language
        f.INI(False, New GMap.NET.WindowsForms.GMapControl)
        ' English is set after INI and before Show, so the first OUTL_LABEL row is captioned in
        ' English.
        Utilities.Language = "English"
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    ' Checked inside the run: row 0 is the gasoline volume
                                    ' variable.
                                    Assert.Equal("Gasoline volume", CStr(f.DataGridView1.Rows(0).Cells(1).Value))
                                    ' Selected_Item 1 ticks the variable.
                                    f.DataGridView1.Rows(0).Cells("Selected_Item").Value = 1
                                    f.btnOk.PerformClick()
                                End Sub)
            Assert.Equal({"Labels have been assigned..."}, d.Messages)
            ' The tooltip text ends with the outlet's P1_VOL.
            Assert.EndsWith("1234", m.ToolTipText)
            Assert.NotNull(m.ToolTip)
            ' No variable ticked: every label is emptied, none stops the others.
            f.DataGridView1.Rows(0).Cells("Selected_Item").Value = 0
            ' With nothing ticked, OK must empty the label rather than keep the old one.
            d = Dialogs.Run(Sub() f.btnOk.PerformClick())
            Assert.Equal({"Labels have been assigned..."}, d.Messages)
            Assert.Equal("", m.ToolTipText)
        Finally
            Utilities.Outlet_Overlay.Markers.Remove(m)
            Utilities.Language = lang
            f.Close()
        End Try
    End Sub
End Class
