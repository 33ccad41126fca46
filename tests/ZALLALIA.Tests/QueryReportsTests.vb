Imports System.Windows.Forms
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Xunit
Imports ZALLALIA

''' <summary>Outlet history, survey progress, trade-area summary, brand chart and the query screens: rows and outlets 72xx.</summary>
<Collection("ui")>
Public Class QueryReportsTests
    Implements IDisposable

    ''' <summary>
    ''' Captures the shared territory when the instance is built so Dispose can put it back; xUnit
    ''' creates a new instance per test, so the value is saved and restored around every test,
    ''' including the survey tests that change it.
    ''' </summary>
    Private ReadOnly savedTerritory As Integer = Utilities.ApplicationUserTerritory
    ''' <summary>
    ''' Saved for the same reason: the trade-area save test replaces the shared outlet table with a
    ''' fresh query result.
    ''' </summary>
    Private ReadOnly savedOutl As DataTable = Utilities.dt_OUTL

    Public Sub New()
        ' Runs before every test, followed by Clear, so rows left in the 72xx range by an earlier
        ' aborted run cannot leak into assertions.
        TacData.Planner()
        Clear()
    End Sub

    Private Shared Sub Clear()
        ' The area IDs are collected into a list first, so their coordinate and membership rows
        ' are deleted before the parent AREAS rows go.
        For Each a In BD.QueryView("select AREA_ID from AREAS where OUTL_ID between 7200 and 7299").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToList()
            BD.QueryDelete("delete from AREAS_COORDINATES where AREA_ID=" & a)
            BD.QueryDelete("delete from AREAS_OUTL where AREA_ID=" & a)
        Next
        ' The second condition also catches area 7230, which AreaQuery inserts with OUTL_ID 0 and
        ' which the outlet filter alone would miss.
        BD.QueryDelete("delete from AREAS where OUTL_ID between 7200 and 7299 or AREA_ID between 7200 and 7299")
        ' Filtered by Area_ID because the survey test links its outlets to territory area 7210.
        BD.QueryDelete("delete from TERRITORY_OUTL where Area_ID between 7200 and 7299")
        BD.QueryDelete("delete from OUTL_HISTORIC where ID between 7200 and 7299")
        ' Outlets go last, after the history, territory and area rows that refer to them.
        BD.QueryDelete("delete from OUTL where OUTL_ID between 7200 and 7299")
        BD.QueryDelete("delete from QUERY_FIELDS where ID between 7200 and 7299")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cleans the database first, then restores the shared values that the constructor
        ' captured.
        Clear()
        Utilities.ApplicationUserTerritory = savedTerritory
        Utilities.dt_OUTL = savedOutl
        ' The open forms are copied to a list before the loop, because disposing a form removes it
        ' from Application.OpenForms while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Sub Outlet(id As Integer, name As String, Optional surveyor As String = "")
        ' The latitude is built as text: "4.6" followed by id Mod 100. So 7211 gives 4.611, 7220
        ' gives 4.620 and 7200 gives 4.60. Remainders below 10 append a single digit, so 7205
        ' would give 4.65. The brand column is fixed and the longitude is always -74.1.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, SURVEYOR, LATY_NUM, LONX_NUM) values (" & id & "," & id & ",'" & name & "','TERPEL','" & surveyor & "',4.6" & id Mod 100 & ",-74.1)")
    End Sub

    <Fact>
    Public Sub HistoryDiffShowsOnlyTheColumnsThatChangedOldestFirst()
        ' The current row plus two dated snapshots differ only in OUTL_NAME. The brand and
        ' coordinates match in all three, so those columns must drop out of the diff.
        Outlet(7200, "Hist now")
        BD.QueryInsert("insert into OUTL_HISTORIC (OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, Fecha) values (7200, 7200, 'Hist 2020', 'TERPEL', 4.6, -74.1, '2020-01-01'), (7200, 7200, 'Hist 2022', 'TERPEL', 4.6, -74.1, '2022-01-01')")
        Dim f As New frmCompararHistoricos ' as the earlier main window's "Comparar Historicos" opens it
        ' Dialogs.Run wraps each UI action so the message boxes it raises can be checked
        ' afterwards through Messages.
        Dialogs.Run(Sub() f.Show())
        ' The combo is keyed by the outlet ID as a string, not as an integer.
        f.ComboBox1.SelectedValue = "7200"
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Empty(d.Messages)
        Dim t As DataTable = f.DataGridView1.DataSource
        Assert.Contains("OUTL_NAME", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.DoesNotContain("P1_BR_NAME", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)) ' unchanged
        ' The two historic rows come first, ordered by their Fecha values, and the current outlet
        ' row comes last.
        Assert.Equal({"Hist 2020", "Hist 2022", "Hist now"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("OUTL_NAME"))).ToArray())
    End Sub

    <Fact>
    Public Sub SurveyReportListsTheTerritorysStoresAndWhichAreSurveyed()
        ' Only 7210 gets a surveyor name, which is what separates a surveyed store from an open
        ' one in the report.
        Outlet(7210, "Survey done", "Ana") : Outlet(7211, "Survey open")
        ' Both outlets belong to territory area 7210, which becomes the current user's territory
        ' on the next line.
        BD.QueryInsert("insert into TERRITORY_OUTL (OUTL_ID, Area_ID) values (7210, 7210), (7211, 7210)")
        Utilities.ApplicationUserTerritory = 7210
        Dim map As New GMapControl
        ' The square count is recorded before the report opens, so the Finally block removes
        ' exactly the squares this test added to the shared overlay.
        Dim n = Utilities.objectsSquare.Markers.Count
        Try
            Dim f As New frm_SurveyReport
            f.INI(map) ' as the main window's Survey Report opens it
            Dim d = Dialogs.Run(Sub() f.Show())
            Assert.Empty(d.Messages)
            Dim g = f.DataGridView1
            ' Each row becomes "id finished-value" and the list is sorted, so the grid's own row
            ' order does not matter. The store with a surveyor shows the first marker and the
            ' store without one shows the second.
            Assert.Equal({"7210 はい", "7211 いいえ"}, g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("OUTL_ID").Value & " " & r.Cells("Finished").Value).OrderBy(Function(s) s).ToArray())
            Assert.Equal(n + 2, Utilities.objectsSquare.Markers.Count) ' a square per store
            ' Row action "Map": centres the map on the row's store.
            Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells("OUTL_ID").Value) = 7211)
            ' The handler is invoked directly to mimic the pointer entering the 7211 row. The
            ' context menu actions then work on that row's index.
            Invoke(f, "dataGridView_CellMouseEnter", g, New DataGridViewCellEventArgs(0, row.Index))
            d = Dialogs.Run(Sub() f.MapaToolStripMenuItem.PerformClick())
            Assert.Empty(d.Messages)
            ' 4.611 is the latitude the Outlet helper gives 7211 (4.6 followed by 11), compared to
            ' three decimals.
            Assert.Equal(4.611, map.Position.Lat, 3)
            ' The menu opened with the pointer last on a column header: "Photo" does nothing.
            Invoke(f, "dataGridView_CellMouseEnter", g, New DataGridViewCellEventArgs(0, -1))
            Assert.Empty(Dialogs.Run(Sub() f.FotoToolStripMenuItem.PerformClick()).Messages)
        Finally
            ' Markers are removed at index n until the count is back to n, which drops only the
            ' ones added after the snapshot.
            While Utilities.objectsSquare.Markers.Count > n : Utilities.objectsSquare.Markers.RemoveAt(n) : End While
        End Try
    End Sub

    <Fact>
    Public Sub SurveyReportOfATerritoryWithoutStoresSaysSo()
        ' Territory 7299 has no TERRITORY_OUTL rows after Clear, so the report finds no stores.
        Utilities.ApplicationUserTerritory = 7299
        Dim f As New frm_SurveyReport
        f.INI(New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        ' The message embeds the current user name, so the expected text is built from the same
        ' shared value.
        Assert.Equal({"The territory of " & Utilities.ApplicationUserName & " does not have Stores assigned in list"}, d.Messages)
    End Sub

    ''' <summary>A trade-area table as the main window's "Trade Area" action builds it.</summary>
    Private Shared Function TradeArea() As DataTable
        ' The Row column is Long and both rows carry the value 1. The summary must renumber them
        ' rather than copy the value through.
        Dim t As New DataTable
        t.Columns.Add("Row", GetType(Long)) : t.Columns.Add("OUTL_ID", GetType(Integer)) : t.Columns.Add("OUTL_NAME", GetType(String))
        t.Columns.Add("CALC_VOL", GetType(Integer)) : t.Columns.Add("SCORE", GetType(Double)) : t.Columns.Add("Dist", GetType(Double))
        ' Outlets 1 and 3, with volumes 110000 and 90000, scores 5.5 and 4.5, and distances 0 and
        ' 1.8.
        t.Rows.Add(1, 1, "Calle 26", 110000, 5.5, 0) : t.Rows.Add(1, 3, "Avenida Boyaca", 90000, 4.5, 1.8)
        Return t
    End Function

    <Fact>
    Public Sub TradeAreaSummaryNumbersTheRowsAndSumsTheVolumes()
        Dim f As New frm_TRADE_AREA_Summary
        ' The first argument is the outlet ID and the second is the caption, which the form
        ' appends to its title.
        f.ini_(1, "1 | Calle 26", TradeArea())
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("TRADE AREA SUMMARY: 1 | Calle 26", f.Text)
        Dim g As DataGridView = Ctl(f, "DataGridView1")
        ' The first cell reads 1 and 2 even though both input rows hold Row = 1, which shows the
        ' summary renumbers them.
        Assert.Equal({"1 1", "2 3"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells("OUTL_ID").Value).ToArray())
        ' Totals for the volume and score; none for the row number, outlet id or distance.
        Dim s = f.GridGroupingControl2.TableDescriptor.SummaryRows(0).SummaryColumns
        ' Only the volume and score columns get summary columns, in that order.
        Assert.Equal({"CALC_VOL", "SCORE"}, s.Select(Function(c) c.DataMember).ToArray())
    End Sub

    <Fact>
    Public Sub TradeAreaSummaryWithoutRowsSaysSo()
        Dim f As New frm_TRADE_AREA_Summary
        ' Clone copies the columns but no rows, which yields the empty-table message.
        f.ini_(1, "1 | Calle 26", TradeArea().Clone())
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Equal({"market Summary doesn't have any fields selected."}, d.Messages)
    End Sub

    <Fact>
    Public Sub SaveTradeAreaWritesTheCircleAndTheOutletsInside()
        Outlet(7220, "TA centre")
        ' The outlet table is reloaded after 7220 is inserted, so the save step sees the new
        ' outlet's coordinates when it lists the outlets inside the shape.
        Utilities.dt_OUTL = BD.queryDataTable("select OUTL_ID, LATY_NUM, LONX_NUM from OUTL")
        ' The shape is a diamond spanning latitudes 4.58 to 4.67 and longitudes -74.13 to -74.07.
        ' Outlet 7220 sits at 4.620, -74.1, inside it. The tag's number is what ties the polygon
        ' to outlet 7220; a tag for another outlet gives "Area not found", as the last test shows.
        Dim p As New GMapPolygon(New List(Of PointLatLng) From {New PointLatLng(4.58, -74.1), New PointLatLng(4.625, -74.13), New PointLatLng(4.67, -74.1), New PointLatLng(4.625, -74.07)}, "ta") With {.Tag = "T.A.|7220"}
        Utilities.Circle_Overlay.Polygons.Add(p)
        Try
            ' Setting _AppID to 1 makes the Save Area button available. The Finally block sets it
            ' back to 2.
            Utilities._AppID = 1 ' the Analyzer shows "Save Area"
            Dim f As New frm_TRADE_AREA_Summary
            f.ini_(7220, "7220 | TA centre", TradeArea())
            Dialogs.Run(Sub() f.Show())
            Dim d = Dialogs.Run(Sub() Ctl(f, "ToolStripButton3").PerformClick())
            Assert.Equal({"Done"}, d.Messages)
            ' The new area is found by its outlet, since its ID is assigned by the save.
            Dim a = CInt(TacData.Scalar("select AREA_ID from AREAS where OUTL_ID=7220"))
            Assert.Equal("T.A 7220", CStr(TacData.Scalar("select Area_Name from AREAS where AREA_ID=" & a)))
            ' Four drawn points plus a repeat of the first point give five coordinate rows.
            Assert.Equal(5, CInt(TacData.Scalar("select count(*) from AREAS_COORDINATES where AREA_ID=" & a))) ' closed: the first point again
            ' The check is limited to seed outlets up to 6 plus 7220. Of those, only seed outlet 1
            ' falls inside the diamond, together with the centre outlet itself.
            Assert.Equal("1 7220", String.Join(" ", BD.QueryView("select OUTL_ID from AREAS_OUTL where AREA_ID=" & a & " and (OUTL_ID <= 6 or OUTL_ID = 7220) order by OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0)))) ' of the seed outlets and its own
            ' The save also writes the Bounds geometry, and not only the coordinate rows.
            Assert.Equal(1, CInt(TacData.Scalar("select count(*) from AREAS where AREA_ID=" & a & " and Bounds is not null")))
            ' Saved again with a last point on the first one's latitude: the ring is still closed and the shape kept.
            p.Points(3) = New PointLatLng(4.58, -74.07)
            Assert.Equal({"Done"}, Dialogs.Run(Sub() Ctl(f, "ToolStripButton3").PerformClick()).Messages)
            Assert.Equal(5, CInt(TacData.Scalar("select count(*) from AREAS_COORDINATES where AREA_ID=" & a)))
            Assert.Equal(1, CInt(TacData.Scalar("select count(*) from AREAS where AREA_ID=" & a & " and Bounds is not null")))
        Finally
            ' The polygon is removed from the shared overlay even if an assertion failed, so later
            ' tests do not find a stale trade-area circle.
            Utilities.Circle_Overlay.Polygons.Remove(p)
            Utilities._AppID = 2
        End Try
    End Sub
    <Fact>
    Public Sub BrandGraphChartsTheQueryRowsAgainstTheMarketAverage()
        Dim q As New Frm_NewQuery
        Dialogs.Run(Sub() q.Show())
        ' The constant MKT column feeds the market-average series and the constant U column feeds
        ' the unit label in each category.
        q.Select_str_RT.Text = "P1_BR_NAME, count(*) as N, 1.5 as MKT, 'sites' as U" : q.FROM_STR_RT.Text = "OUTL"
        ' Seed outlets 1 to 6 give five brands; one of them has two outlets.
        q.Where_str.Text = "OUTL_ID <= 6" : q.Groupby_str.Text = "P1_BR_NAME" : q.Orderby_str.Text = "P1_BR_NAME"
        ' The query must run first; without a run the graph button only reports "Query must be
        ' run".
        Dialogs.Run(Sub() q.TS_btn_Run_Query.PerformClick())
        Dim d = Dialogs.Run(Sub() q.ToolStripButton1.PerformClick()) ' "Generate by Brand Graph"
        Assert.Empty(d.Messages)
        ' Single also proves the button opened exactly one chart window.
        Dim f = Application.OpenForms.OfType(Of Frm_Generic_Chart_SF).Single()
        Dim brands = f.Chart.Series(0), avg = f.Chart.Series(1)
        Assert.Equal({"Brands", "Mkt Avg"}, {brands.Name, avg.Name})
        ' Each category reads "brand / unit", and its Y value is that brand's count from the N
        ' column.
        Assert.Equal({"BIOMAX / sites 1", "MOBIL / sites 1", "PRIMAX / sites 1", "TERPEL / sites 2", "TEXACO / sites 1"},
                     Enumerable.Range(0, brands.Points.Count).Select(Function(i) brands.Points(i).Category & " " & brands.Points(i).YValues(0)).ToArray())
        ' The average series takes its value from the MKT column, 1.5.
        Assert.Equal(1.5, avg.Points(0).YValues(0))
    End Sub

    <Fact>
    Public Sub BrandGraphBeforeAQueryRunSaysSo()
        Dim q As New Frm_NewQuery
        Dialogs.Run(Sub() q.Show())
        Dim d = Dialogs.Run(Sub() q.ToolStripButton1.PerformClick())
        Assert.Equal({"Query must be run"}, d.Messages)
    End Sub
    ''' <summary>The area generator's preset, as FRM_AREAS_POLYGONS_NEW's "Query Generator" opens it: outlets inside area 7230 (around outlets 1 and 3).</summary>
    Private Shared Function AreaQuery() As frmQueryGeneratorProd
        ' The polygon is written as latitude-then-longitude pairs (4.6 to 4.67 by -74.13 to
        ' -74.09). The WHERE clause builds point(LATY_NUM, LONX_NUM) in the same order, so
        ' containment compares like with like.
        BD.QueryInsert("insert into AREAS (AREA_ID, OUTL_ID, Area_Name, Bounds) values (7230, 0, 'Q area', ST_PolygonFromText('POLYGON((4.6 -74.13, 4.67 -74.13, 4.67 -74.09, 4.6 -74.09, 4.6 -74.13))'))")
        Dim f As New frmQueryGeneratorProd
        f.FROM_STR_RT.Text = "OUTL"
        ' The area's bounds are read by a subquery on AREA_ID 7230, which Clear removes after each
        ' test.
        f.Where_str.Text = "ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=7230), point(OUTL.LATY_NUM, OUTL.LONX_NUM))"
        Dialogs.Run(Sub() f.Show())
        Return f
    End Function

    <Fact>
    Public Sub AreaQueryListsTheOutletsInsideWithColumnStats()
        Dim f = AreaQuery()
        f.Select_str_RT.Text = "OUTL_ID, OUTL_NAME, LATY_NUM"
        ' The run button's click handler is called by reflection with a null sender.
        Dim d = Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty)) ' the run button
        Assert.Empty(d.Messages)
        ' Of the seed outlets, 1, 3 and 13 fall inside the area.
        Assert.Equal({"1 Calle 26", "3 Avenida Boyaca", "13 Calle 13"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("OUTL_ID").Value & " " & r.Cells("OUTL_NAME").Value).ToArray())
        Dim stats = f.DataGridView2.Rows(0)
        ' The stats grid's first row holds per-column figures: cell 0 is the row count.
        Assert.Equal(3, CInt(stats.Cells(0).Value)) ' outlets counted
        ' The three latitudes total 13.949, and 13.949 / 3 ≈ 4.650 rounds to 5.0 in the cell,
        ' while the tooltip keeps the total.
        Assert.Equal(5.0, CDbl(stats.Cells(2).Value)) ' mean latitude, rounded
        Assert.Equal(13.949, CDbl(stats.Cells(2).ToolTipText), 3) ' its total
    End Sub

    <Fact>
    Public Sub AreaQueryWithAWrongColumnSaysSo()
        Dim f = AreaQuery()
        f.Select_str_RT.Text = "OUTL_ID, NO_SUCH_COL"
        Dim d = Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty))
        Assert.Single(d.Messages)
        ' One message is raised, and it names the bad column.
        Assert.Contains("NO_SUCH_COL", d.Messages(0))
        ' No rows are loaded after the failing query.
        Assert.Equal(0, f.DataGridView1.RowCount)
    End Sub
    <Fact>
    Public Sub AreaQueryAddsIdAndNameBeforeTheTypedFields()
        Dim f = AreaQuery()
        f.Select_str_RT.Text = "LATY_NUM"
        ' With this box ticked, ID and Name columns are put in front of the typed SELECT fields.
        f.TS_CKBX_Add_ID.Checked = True
        Dim d = Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal({"ID", "Name", "LATY_NUM"}, f.DataGridView1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToArray())
    End Sub
    <Fact>
    Public Sub AreaQueryLayerPutsTheTickedOutletsOnTheMap()
        Dim f = AreaQuery()
        ' A map control is attached so the layer action has a map to draw on.
        f.INI(New GMapControl)
        ' A constant BRAND column is supplied along with both coordinates.
        f.Select_str_RT.Text = "OUTL_ID, OUTL_NAME, 'RED' as BRAND, LATY_NUM, LONX_NUM"
        f.TS_CKBX_Columns.Checked = True ' the tick column
        Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty))
        ' Only the first row is ticked, so exactly one marker is expected.
        f.DataGridView1.Rows(0).Cells("Selected_Item").Value = 1
        ' Both overlay counts are recorded; the Finally block trims each overlay back to its
        ' count.
        Dim n = Utilities.objectsMark.Markers.Count, sq = Utilities.objectsSquare.Markers.Count
        Try
            Dim d = Dialogs.Run(Sub() Invoke(f, "CreateLayerToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"New Layer has been created..."}, d.Messages)
            Assert.Equal(n + 1, Utilities.objectsMark.Markers.Count)
            ' The new marker's tag is "TEMP||0".
            Assert.Equal("TEMP||0", CStr(Utilities.objectsMark.Markers(n).Tag))
        Finally
            While Utilities.objectsMark.Markers.Count > n : Utilities.objectsMark.Markers.RemoveAt(n) : End While
            While Utilities.objectsSquare.Markers.Count > sq : Utilities.objectsSquare.Markers.RemoveAt(sq) : End While
        End Try
    End Sub
    <Fact>
    Public Sub QueryGeneratorRunsThePickedFieldsWithTheirAverages()
        Dim f As New frmQueryGenerator ' nothing opens it: as its own Load expects
        Dialogs.Run(Sub() f.Show())
        f.CheckBox2.Checked = True ' "Add Id, Name"
        f.Selectable.SelectedIndex = 0 ' OUTL: the field picker lists its labels
        f.SelectItems.SelectedIndex = 0 ' Gasoline volume (already the shown item after the fill: picked as a click on it does)
        Invoke(f, "SelectItems_SelectedValueChanged", f.SelectItems, EventArgs.Empty)
        ' With "Add Id, Name" ticked, the ID and name columns come first with their aliases. The
        ' picked field follows, aliased by its quoted label.
        Assert.Equal("OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, OUTL.P1_VOL as 'Gasoline volume'", f.Select_str.Text)
        f.Where_str.Text = "OUTL_ID <= 2"
        Dim d = Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        ' Seed outlets 1 and 2 match "OUTL_ID <= 2"; the empty new row at the bottom is skipped.
        Assert.Equal({"1 Calle 26", "2 Autopista Norte"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("ID").Value & " " & r.Cells("Name").Value).ToArray())
        Dim vol = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Sum(Function(r) CDbl(r.Cells(2).Value))
        ' Column 2 is the volume, after ID and Name. The footer shows its average over the two
        ' rows, rounded, so the expected value is computed the same way from the grid.
        Assert.Equal(Math.Round(vol / 2), CDbl(f.DataGridView2.Rows(0).Cells(2).Value)) ' the footer: average volume
    End Sub
    <Fact>
    Public Sub TickingAQueryFieldMakesItAvailable()
        ' One field is stored as available and one as not; the high sort orders place them after
        ' the seed fields.
        BD.QueryInsert("insert into QUERY_FIELDS (ID, VAR_NAME, ENGLISH, Available, SORT_ORDER) values (7240, 'QF_ON', 'Field on', 1, 90), (7241, 'QF_OFF', 'Field off', 0, 91)")
        Dim f As New Frm_ChooseQueryFields ' nothing opens it: as its own Load expects
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim l = f.SfListView1
        ' The list items are Variable_Detail objects, and they are found by their English label,
        ' not by position.
        Dim label = Function(i As Integer) CType(l.Items(i), Variable_Detail).English
        Dim onI = Enumerable.Range(0, l.Items.Count).First(Function(i) label(i) = "Field on")
        Dim offI = Enumerable.Range(0, l.Items.Count).First(Function(i) label(i) = "Field off")
        Assert.Equal({True, False}, {l.GetItemChecked(onI), l.GetItemChecked(offI)}) ' as stored
        ' Swapping the two ticks is enough: the table is updated at once, with no save action.
        l.SetItemChecked(offI, True) : l.SetItemChecked(onI, False)
        ' Ordered by ID, 7240 now reads 0 and 7241 reads 1.
        Assert.Equal("0 1", String.Join(" ", BD.QueryView("select Available from QUERY_FIELDS where ID between 7240 and 7241 order by ID").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub
    <Fact>
    Public Sub DashboardNeedsTheIsochroneServiceAndSaysWhyItStops()
        Dim n = Utilities.objectsMark.Markers.Count
        Try
            Dim f As New Frm_Dashboard ' nothing opens it: as its own INI/Load expects
            ' The form is given a fresh map and the value 1 before it loads.
            f.INI(New GMapControl, 1)
            Dim d = Dialogs.Run(Sub() f.Show())
            Assert.Single(d.Messages) ' the 3000 m isochrone comes from a web service: no network here
            Assert.Equal(n + 1, Utilities.objectsMark.Markers.Count) ' the needle on the outlet is placed first
            ' The marker added first carries the ISOCHRONE tooltip, so it is the one placed before
            ' the failing service call.
            Assert.Equal("ISOCHRONE", Utilities.objectsMark.Markers(n).ToolTipText)
        Finally
            While Utilities.objectsMark.Markers.Count > n : Utilities.objectsMark.Markers.RemoveAt(n) : End While
        End Try
    End Sub
    ''' <summary>Answers Mono's save dialog once it shows: types the file name and presses Save.</summary>
    Private Shared Sub SaveAs(file As String)
        ' The timer must be started before the save dialog opens, because the dialog blocks the
        ' caller. A Windows Forms timer still ticks while the modal dialog runs its message loop,
        ' polling every 50 ms.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The dialog is recognised by its type name ending, and only once
                               ' it is visible.
                               Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType.FullName.EndsWith("CommonDialog+DialogForm"))
                               If dlg Is Nothing Then Return
                               ' The timer is stopped before the controls are filled, so the
                               ' dialog is answered once only.
                               t.Stop()
                               ' Flattens the whole control tree depth-first, since the name box
                               ' and buttons sit inside nested containers.
                               Dim walk As Func(Of Control, IEnumerable(Of Control)) = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(walk(x)))
                               ' Only a combo of exactly the ComboBox type qualifies, and the one
                               ' whose text starts with "Files" is skipped because it is the file
                               ' type filter.
                               walk(dlg).OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso Not c.Text.StartsWith("Files")).Text = file ' the file name box
                               ' Ampersands are stripped so an accelerator such as "&Save" still
                               ' matches.
                               walk(dlg).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub TradeAreaSummaryIsExportedToTheChosenFile()
        ' A GUID in the name keeps parallel or repeated runs from sharing a file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "ta7260_" & Guid.NewGuid().ToString("N") & ".XLS")
        Try
            Dim f As New frm_TRADE_AREA_Summary
            f.ini_(1, "1 | Calle 26", TradeArea())
            Dialogs.Run(Sub() f.Show())
            ' The dialog answerer is armed before the Export click that opens it.
            SaveAs(file)
            ' The answer No declines opening the exported file, so nothing else is launched.
            Dim d = Dialogs.Run(Sub() Ctl(f, "ToolStripButton4").PerformClick(), answer:=DialogResult.No) ' "Export"
            Assert.Equal({"Want to open the file?"}, d.Messages)
            Using st = IO.File.OpenRead(file), wb As New ClosedXML.Excel.XLWorkbook(st)
                Dim ws = wb.Worksheet(1)
                ' Column 3 is OUTL_NAME: its header, then the two outlets in table order.
                Assert.Equal({"OUTL_NAME", "Calle 26", "Avenida Boyaca"}, ws.Column(3).CellsUsed().Select(Function(c) c.GetString()).ToArray())
            End Using
        Finally
            ' The temporary file is deleted whether or not the assertions passed.
            If IO.File.Exists(file) Then IO.File.Delete(file)
        End Try
    End Sub
    <Fact>
    Public Sub SaveTradeAreaOfAnOutletWithoutItsCircleSaysSo()
        ' The circle is tagged for outlet 7222, while the form below is opened for 7221.
        Dim p As New GMapPolygon(New List(Of PointLatLng) From {New PointLatLng(4.6, -74.1), New PointLatLng(4.7, -74.1), New PointLatLng(4.7, -74.0)}, "ta") With {.Tag = "T.A.|7222"}
        Utilities.Circle_Overlay.Polygons.Add(p)
        Try
            Dim f As New frm_TRADE_AREA_Summary
            f.ini_(7221, "7221 | other", TradeArea()) ' the circle on the map is another outlet's
            Dialogs.Run(Sub() f.Show())
            Dim d = Dialogs.Run(Sub() Ctl(f, "ToolStripButton3").PerformClick())
            Assert.Equal({"Area not found"}, d.Messages)
            ' Nothing is written for either outlet when no circle matches.
            Assert.Equal(0, CInt(TacData.Scalar("select count(*) from AREAS where OUTL_ID in (7221, 7222)")))
        Finally
            Utilities.Circle_Overlay.Polygons.Remove(p)
        End Try
    End Sub
End Class

''' <summary>Frm_NewQuery's save-as, syntax check, grid save and map selection: outlets and queries 795x.</summary>
<Collection("ui")>
Public Class NewQueryMoreTests
    Implements IDisposable

    ''' <summary>
    ''' The company user is saved because the Save Table, New Site Search and Insert tests change
    ''' it.
    ''' </summary>
    Private ReadOnly savedUser As String = Utilities.ApplicationEmpresaUser
    Private ReadOnly savedOutl As DataTable = Utilities.dt_OUTL

    Public Sub New()
        TacData.Planner()
        Clear()
        ' Two fixture outlets at latitudes 4.61 and 4.62. The tests below edit 7950 and check that
        ' 7951 keeps its name.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM) values (7950, 7950, 'NQ one', 'TERPEL', 4.61, -74.1), (7951, 7951, 'NQ two', 'TERPEL', 4.62, -74.1)")
    End Sub

    Private Shared Sub Clear()
        BD.QueryDelete("delete from OUTL where OUTL_ID between 7950 and 7999")
        ' Every query name used below starts with "NQ 795", so this pattern removes them all.
        BD.QueryDelete("delete from QUERIES where Name like 'NQ 795%'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        Utilities.ApplicationEmpresaUser = savedUser
        Utilities.dt_OUTL = savedOutl
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Function Query(where As String) As Frm_NewQuery
        Dim f As New Frm_NewQuery
        Dialogs.Run(Sub() f.Show())
        ' The boxes are filled after Show, which leaves the shown form holding these values.
        f.Select_str_RT.Text = "OUTL_ID, OUTL_NAME" : f.FROM_STR_RT.Text = "OUTL" : f.Where_str.Text = where
        Return f
    End Function

    ''' <summary>Types text into Mono's InputBox (a plain Form with a TextBox) and presses OK, once.</summary>
    Private Shared Sub AnswerInputBox(text As String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' Only a visible form of exactly the Form type matches, which
                               ' excludes the application's own form subclasses.
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType Is GetType(Form) AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               f.Controls.OfType(Of TextBox).First().Text = text
                               ' Setting DialogResult on a modal form closes it with OK, as
                               ' pressing the button would.
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub SaveAsStoresTheQueryThenSaveUpdatesIt()
        Dim f = Query("OUTL_ID = 7950")
        AnswerInputBox("NQ 7950 saved")
        Dim d = Dialogs.Run(Sub() f.TS_Mnu_SAVE_AS.PerformClick())
        Assert.Empty(d.Messages)
        ' The title becomes "QUERY : " followed by the saved name.
        Assert.Equal("QUERY : NQ 7950 saved", f.Text)
        Dim id = CInt(TacData.Scalar("select ID from QUERIES where Name='NQ 7950 saved'"))
        ' The new ID is the table's highest, so Save As assigns max plus one.
        Assert.Equal(id, CInt(TacData.Scalar("select max(ID) from QUERIES"))) ' max+1
        ' The columns are named select, from and where, so they are quoted with backticks; the
        ' stored text is joined with "|" to check all three at once.
        Assert.Equal("OUTL_ID, OUTL_NAME|OUTL|OUTL_ID = 7950", CStr(TacData.Scalar("select concat(`select`, '|', `from`, '|', `where`) from QUERIES where ID=" & id)))
        f.Where_str.Text = "OUTL_ID = 7951"
        ' After Save As the form keeps the new ID, so Save updates that row instead of adding one.
        d = Dialogs.Run(Sub() f.TS_Mnu_Save.PerformClick()) ' now saved over
        Assert.Empty(d.Messages)
        Assert.Equal("OUTL_ID = 7951", CStr(TacData.Scalar("select `where` from QUERIES where ID=" & id)))
    End Sub

    <Fact>
    Public Sub SaveAsWithoutANameSaysSo()
        Dim f = Query("")
        Dim n = CInt(TacData.Scalar("select count(*) from QUERIES"))
        AnswerInputBox("")
        Dim d = Dialogs.Run(Sub() f.TS_Mnu_SAVE_AS.PerformClick())
        Assert.Equal({"Please do not leave this field empty."}, d.Messages)
        ' The row count is unchanged, so an empty name stores nothing.
        Assert.Equal(n, CInt(TacData.Scalar("select count(*) from QUERIES")))
    End Sub

    <Fact>
    Public Sub SyntaxCheckSaysOkayOrNamesTheError()
        Dim f = Query("OUTL_ID = 7950")
        Dim d = Dialogs.Run(Sub() f.TS_Mnu_SyntaxT.PerformClick())
        Assert.Equal({"Syntax is okay"}, d.Messages)
        f.Select_str_RT.Text = "OUTL_ID, NQ_NO_COL"
        d = Dialogs.Run(Sub() f.TS_Mnu_SyntaxT.PerformClick())
        ' Only the server's error is shown, and there is no "okay" after it.
        Assert.Equal({"Unknown column 'NQ_NO_COL' in 'SELECT'"}, d.Messages) ' BD's query shows the server's error and returns no table: no "okay"
    End Sub

    <Fact>
    Public Sub TypingInTheFromBoxReachesEveryQuoteOfTheSelectBoxFromTheFirst()
        Dim f = Query("")
        f.Select_str_RT.Text = "'NQ' as Tag, OUTL_NAME"
        ' Typing in the FROM box re-colours the SELECT box's quotes last. The trailing space is
        ' the edit that raises the change.
        f.FROM_STR_RT.Text = "OUTL " ' re-colours the SELECT box's quotes last
        ' The private counter is read by reflection. "'NQ'" has two quotes, and counting from the
        ' first character finds both.
        Assert.Equal(2, CInt(GetType(Frm_NewQuery).GetField("_Occurences", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
    End Sub

    <Fact>
    Public Sub SaveTableWritesTheEditedCellBackToTheQueriedTable()
        Utilities.ApplicationEmpresaUser = "DORVANEX" ' the company's users have "Save Table"
        Dim f = Query("OUTL_ID = 7950")
        Dim d = Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
        Assert.Empty(d.Messages)
        ' Only 7950's name is edited; 7951 stays as a control row.
        f.DataGridView1.Rows(0).Cells("OUTL_NAME").Value = "NQ edited"
        d = Dialogs.Run(Sub() f.TS_MENUItem_SAVE_TABLE.PerformClick())
        Assert.Empty(d.Messages)
        ' Success is reported in the status bar, not in a message box.
        Assert.Equal("Table Has been saved...", f.TS_StatusLabel1.Text)
        Assert.Equal("NQ edited", CStr(TacData.Scalar("select OUTL_NAME from OUTL where OUTL_ID=7950")))
        Assert.Equal("NQ two", CStr(TacData.Scalar("select OUTL_NAME from OUTL where OUTL_ID=7951")))
    End Sub

    <Fact>
    Public Sub ShowSelectionPutsTheTickedOutletsOnTheMap()
        ' The outlet table is loaded after the constructor's inserts, so 7950 and 7951 are in it.
        Utilities.dt_OUTL = BD.queryDataTable("select * from OUTL")
        Dim f = Query("OUTL_ID between 7950 and 7951")
        f.Orderby_str.Text = "OUTL_ID"
        Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
        f.TS_CKBX_GEO.Checked = True ' "Georeference": the tick column and the map menu
        Dim n = Utilities.Outlet_Overlay.Markers.Count
        Try
            ' The first call has no row ticked and only warns.
            Dim d = Dialogs.Run(Sub() Invoke(f, "ShowToolStripMenuItem_Click", Nothing, EventArgs.Empty), answer:=DialogResult.No)
            Assert.Equal({"At least one row must be selected to display the respective(s) logos"}, d.Messages)
            ' Ordered by OUTL_ID, row 1 is 7951.
            f.DataGridView1.Rows(1).Cells("Selected_Item").Value = 1
            d = Dialogs.Run(Sub() Invoke(f, "ShowToolStripMenuItem_Click", Nothing, EventArgs.Empty), answer:=DialogResult.No) ' keep the map's logos
            Assert.Equal({"Do you wish to clear the existing map logos?", "Outlet/Stores have been plotted..."}, d.Messages)
            Assert.Equal(n + 1, Utilities.Outlet_Overlay.Markers.Count)
            Dim m = Utilities.Outlet_Overlay.Markers(n)
            ' The marker's tag is "OUTLET|7951|0" and its latitude is 4.62, the fixture value for
            ' 7951.
            Assert.Equal("OUTLET|7951|0", CStr(m.Tag))
            Assert.Equal(4.62, m.Position.Lat, 4)
        Finally
            While Utilities.Outlet_Overlay.Markers.Count > n : Utilities.Outlet_Overlay.Markers.RemoveAt(n) : End While
        End Try
    End Sub

    ''' <summary>The area query generator (frmQueryGeneratorProd) on outlet 7950, as FRM_AREAS_POLYGONS_NEW presets it (From OUTL).</summary>
    Private Shared Function AreaQuery() As frmQueryGeneratorProd
        Dim f As New frmQueryGeneratorProd
        f.FROM_STR_RT.Text = "OUTL" : f.Where_str.Text = "OUTL_ID = 7950"
        Dialogs.Run(Sub() f.Show())
        ' The SELECT box is filled after Show, while the FROM and WHERE presets are set before it.
        f.Select_str_RT.Text = "OUTL_ID, OUTL_NAME"
        Return f
    End Function

    <Fact>
    Public Sub AreaQueryIsSavedAsThenSavedOverButNotBefore()
        Dim f = AreaQuery()
        ' A query never saved has no row to update, so Save refuses.
        Dim d = Dialogs.Run(Sub() Invoke(f, "SaveToolStripMenuItem_Click", Nothing, EventArgs.Empty)) ' not yet saved
        Assert.Equal({"You cannot make changes in this query"}, d.Messages)
        AnswerInputBox("NQ 7952 area")
        d = Dialogs.Run(Sub() Invoke(f, "SaveAsToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal("QUERY : NQ 7952 area", f.Text)
        f.Where_str.Text = "OUTL_ID = 7951"
        d = Dialogs.Run(Sub() Invoke(f, "SaveToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        ' The later Save updates the row created by Save As instead of adding another.
        Assert.Equal("OUTL|OUTL_ID = 7951", CStr(TacData.Scalar("select concat(`from`, '|', `where`) from QUERIES where Name='NQ 7952 area'")))
    End Sub

    <Fact>
    Public Sub AreaQueryGridEditIsSavedToTheTable()
        Dim f = AreaQuery()
        Dim d = Dialogs.Run(Sub() Invoke(f, "PictureBox1_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        f.DataGridView1.Rows(0).Cells("OUTL_NAME").Value = "NQ area edit"
        d = Dialogs.Run(Sub() Invoke(f, "ToolStripMenuItem2_Click", Nothing, EventArgs.Empty)) ' "Save Table"
        Assert.Empty(d.Messages)
        ' The status label is reached through Ctl and cast to ToolStripItem.
        Assert.Equal("Table Has been saved...", CType(Ctl(f, "TS_StatusLabel1"), ToolStripItem).Text)
        Assert.Equal("NQ area edit", CStr(TacData.Scalar("select OUTL_NAME from OUTL where OUTL_ID=7950")))
    End Sub

    <Fact>
    Public Sub AreaQueryTypingInTheFromBoxRestylesTheSelectBoxAndGoesOn()
        Dim f = AreaQuery()
        f.Select_str_RT.Text = "'NQ' as Tag, OUTL_NAME"
        f.FROM_STR_RT.Text = "OUTL " ' re-colours the SELECT box's quotes last
        ' Same counting as the Frm_NewQuery check, here on the area generator's private counter.
        Assert.Equal(2, CInt(GetType(frmQueryGeneratorProd).GetField("_Occurences", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
    End Sub

    <Fact>
    Public Sub NewSiteSearchWritesTheTacticAndOutletScriptsForTheTickedRows()
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        Dim keep = ZALLALIA.My.MySettings.Default.SettingPermissFolder
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "nss7954_" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir)
        ' The script output folder is pointed at a fresh temporary directory and restored in the
        ' Finally block.
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        Try
            Dim f = Query("OUTL_ID = 7950")
            ' The row supplies the address, barrier, region and traffic columns along with both
            ' coordinates. DIESEL_TRAFFIC is deliberately not numeric.
            f.Select_str_RT.Text = "OUTL_ID, 'Calle 1' as ADDRESS, 1 as BARRIER, 'Cund' as Departamento, 'Bogota' as Municipio, 900 as GASOLINE_TRAFFIC, 'n/a' as DIESEL_TRAFFIC, LATY_NUM, LONX_NUM"
            Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
            f.TS_CKBX_GEO.Checked = True
            f.DataGridView1.Rows(0).Cells("Selected_Item").Value = 1
            ' Renaming the template hides it and produces the empty-template message. The Finally
            ' block renames it back in case an assertion stops the test first.
            BD.QueryUpdate("update OUTL_TEMPLATE set Plantilla_NAME='NSS off' where Plantilla_NAME='NEW SITE SEARCH'") ' without the seed's template
            Dim d = Dialogs.Run(Sub() Invoke(f, "NewSiteSearchToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"The New Site Search Template is empty. Please populate it before running this option."}, d.Messages)
            BD.QueryUpdate("update OUTL_TEMPLATE set Plantilla_NAME='NEW SITE SEARCH' where Plantilla_NAME='NSS off'")
            ' The expected IDs are computed before the click as one past the highest outlet ID
            ' across OUTL and OUTL_TAC, and one past the highest tactic ID.
            Dim o = CInt(TacData.Scalar("select max(OUTL_ID) from (select OUTL_ID from OUTL union select OUTL_ID from OUTL_TAC) t")) + 1
            Dim t = CInt(TacData.Scalar("select max(TACTIC_ID) from TACTIC")) + 1
            d = Dialogs.Run(Sub() Invoke(f, "NewSiteSearchToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"get new msgbox"}, d.Messages)
            ' Script files are named by prefix plus the shared market name, with a .csv extension.
            Dim tac = IO.File.ReadAllLines(dir & "NSS_TACTIC " & Utilities.Market_Name & ".csv")
            Assert.Equal({"Replace Into TACTIC (UserID, TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values ", "(" & Utilities.ApplicationUserID & ", " & t & ", 'NSS_" & o & "', 'NewSiteSearch','NSS')"}, tac)
            Dim outl = IO.File.ReadAllLines(dir & "NSS_OUTL_TAC " & Utilities.Market_Name & ".csv")
            Assert.Equal(2, outl.Length)
            Assert.StartsWith(" Insert Into OUTL_TAC (", outl(0))
            Assert.EndsWith("OUTL_ID,TACTIC_ID, LONX_NUM, LATY_NUM) Values ", outl(0))
            ' The values end with the new outlet ID, the tactic ID, then longitude before
            ' latitude: -74.1, 4.61.
            Assert.EndsWith("," & o & "," & t & ",-74.1,4.61)", outl(1))
            Assert.Contains("'Calle 1',", outl(1)) ' the grid's address, traffic and barrier
            ' The numeric traffic 900 is written as is, while 'n/a' becomes NULL.
            Assert.Contains("900, ", outl(1)) : Assert.Contains("NULL, ", outl(1)) ' a traffic that is not a number
            Assert.Contains("'TERPEL',", outl(1)) ' the template's own values
        Finally
            BD.QueryUpdate("update OUTL_TEMPLATE set Plantilla_NAME='NEW SITE SEARCH' where Plantilla_NAME='NSS off'")
            ZALLALIA.My.MySettings.Default.SettingPermissFolder = keep
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub InsertOutletFromARowPutsItAtTheMapCentre()
        Utilities.ApplicationEmpresaUser = "DORVANEX"
        ' The map is centred away from outlet 7950 (4.61, -74.1), so the stored coordinates show
        ' where the new outlet came from.
        Dim map As New GMapControl With {.Position = New PointLatLng(4.63, -74.05)}
        Dim f = Query("OUTL_ID = 7950")
        f.INI(map) ' as the main window's Query opens it
        Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
        ' The pointer is placed on row 0, which is the row the menu action reads.
        Invoke(f, "dataGridView_CellMouseEnter", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Dim d = Dialogs.Run(Sub() Invoke(f, "InsertNewOutletstoreToolStripMenuItem_Click", Nothing, EventArgs.Empty)) ' no coordinates in the grid
        Assert.Equal({"This function requires LATY_NUM and LONX_NUM to be part of the DGV..."}, d.Messages)
        ' The second SELECT supplies an address, a brand and both coordinate columns.
        f.Select_str_RT.Text = "OUTL_ID, 'NQ 7955 addr' as Address, 'MOBIL' as Brand, LATY_NUM, LONX_NUM"
        Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
        ' The expected new ID is one past the highest ID before the insert.
        Dim id = CInt(TacData.Scalar("select max(ID) from OUTL")) + 1
        Dim n = Utilities.Outlet_Overlay.Markers.Count
        Try
            d = Dialogs.Run(Sub() Invoke(f, "InsertNewOutletstoreToolStripMenuItem_Click", Nothing, EventArgs.Empty))
            Assert.Empty(d.Messages)
            Assert.Equal("Outlet/Store " & id & " was added successfully", f.TS_StatusLabel1.Text)
            ' The row's brand fills both brand columns, and the position is the map centre, 4.63
            ' and -74.05, not the row's own coordinates.
            Assert.Equal(id & " MOBIL MOBIL 4.63 -74.05", String.Join(" ", BD.QueryView("select OUTL_ID, P1_BR_NAME, P2_BR_NAME, LATY_NUM, LONX_NUM from OUTL where Address='NQ 7955 addr'").Rows(0).ItemArray))
            ' The tag's last part is the marker's index in the overlay, n.
            Assert.Equal("OUTLET|" & id & "|" & n, CStr(Utilities.Outlet_Overlay.Markers(n).Tag))
        Finally
            ' The new outlet's ID lies outside 7950–7999, so Clear would miss it; it is deleted by
            ' its address.
            BD.QueryDelete("delete from OUTL where Address='NQ 7955 addr'")
            While Utilities.Outlet_Overlay.Markers.Count > n : Utilities.Outlet_Overlay.Markers.RemoveAt(n) : End While
        End Try
    End Sub
End Class
