Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The price screens of the earlier main window (report, chart by brand, thematic labels, chart by zone) and the
''' zone competitors editor, on price zones of their own in the seed market: own stations 7300 (manager 1, zone
''' 7300) and 7302 (manager 2, zone 7301), each with a competitor (7301, 7303), and their prices.
''' </summary>
<Collection("ui")>
Public Class PriceReportsTests
    Implements IDisposable

    ' The map overlays these screens draw on (globals), put back after each test.
    Private ReadOnly kept As List(Of GMap.NET.WindowsForms.GMapMarker)() = {Utilities.Outlet_Overlay, Utilities.objects, Utilities.objectsSquare}.Select(Function(o) o.Markers.ToList()).ToArray()
    Private ReadOnly keptPolygons As List(Of GMap.NET.WindowsForms.GMapPolygon) = Utilities.polygons.Polygons.ToList()

    Public Sub New()
        TacData.Planner()
        Clear()
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, ADDRESS, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID, P1_BR_NAME, P1_VOL, CLNT_OUTL_ID) values " &
                       "(7300, 7300, 'Own A', 'Calle 1', 4.60, -74.10, 1, 1, 'TERPEL', 1000, 1), (7301, 7301, 'Comp A', 'Calle 2', 4.61, -74.09, 2, 1, 'PRIMAX', 1000, 2), " &
                       "(7302, 7302, 'Own B', 'Calle 3', 4.65, -74.05, 1, 2, 'TERPEL', 1000, 3), (7303, 7303, 'Comp B', 'Calle 4', 4.66, -74.04, 3, 2, 'MOBIL', 0, 4)")
        BD.QueryInsert("insert into PZ (ID, ZONE_ID, CIA_ID, Competitor_ID, SO, type_comp, ref_prod, active, KC, Distance, vol_SO_EFFECT) values " &
                       "(7300, 7300, 7300, 7300, 7300, 'SO', 1, 1, 0, 0, 0), (7301, 7300, 7300, 7301, 7300, 'PRIM', 1, 1, 1, 1, -50), " &
                       "(7302, 7301, 7302, 7302, 7302, 'SO', 1, 1, 0, 0, 0), (7303, 7301, 7302, 7303, 7302, 'PRIM', 1, 1, 1, 2, -80)")
        BD.QueryInsert("insert into ZONES (ZONE_ID, Zone_Name) values (7300, 'Centro'), (7301, 'Sur')")
        ' The own station A answered 1 h 30 m after its competitor (late); B's competitor moved 27 h 15 m after B.
        BD.QueryInsert("insert into PRICE (outl_id, PRODUCT_ID, price, DATE1) values " &
                       "(7300, 1, 110, '2026-11-15'), (7301, 1, 108, '2026-11-15'), (7303, 1, 107, '2026-11-15'), " &
                       "(7300, 1, 100, '2026-12-01 10:00'), (7301, 1, 98, '2026-12-01 08:30'), (7302, 1, 105, '2026-11-30 09:00'), (7303, 1, 101, '2026-12-01 12:15')")
    End Sub

    Private Shared Sub Clear()
        BD.QueryDelete("delete from PZ where ID between 7300 and 7399 or SO between 7300 and 7399")
        BD.QueryDelete("delete from PRICE where outl_id between 7300 and 7399")
        BD.QueryDelete("delete from OUTL where OUTL_ID between 7300 and 7399")
        BD.QueryDelete("delete from ZONES where ZONE_ID between 7300 and 7399")
        BD.QueryDelete("delete from ZONES_COORDINATES where zone_id between 7300 and 7399")
        BD.QueryDelete("delete from PRICE_ZONES where ZONE_ID between 7300 and 7399")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name <> "FrmStart" Then f.Dispose()
        Next
        Dim overlays = {Utilities.Outlet_Overlay, Utilities.objects, Utilities.objectsSquare}
        For i = 0 To 2
            overlays(i).Markers.Clear()
            For Each m In kept(i) : overlays(i).Markers.Add(m) : Next
        Next
        Utilities.polygons.Polygons.Clear()
        For Each p In keptPolygons : Utilities.polygons.Polygons.Add(p) : Next
    End Sub

    Private Shared Function Rows(g As DataGridView) As List(Of DataGridViewRow)
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ' frmReportePrecios, as the earlier main window's report handler opens it (New, Show).
    <Fact>
    Public Sub ResponseReportShowsTheLatestDifferencesAndFiltersByManager()
        Dim f As New frmReportePrecios
        f.Show()
        Dim g = f.DataGridView1
        Assert.Equal({"7300", "7301", "7302", "7303"}, Rows(g).Select(Function(r) CStr(r.Cells("DORVANEX ID").Value)))
        Dim a = Rows(g)(1)
        Assert.Equal("- 1 H 30 M ", a.Cells("Tiempo Respuesta").Value) ' the own station answered later: red
        Assert.Equal(Color.Red, a.Cells("Tiempo Respuesta").Style.ForeColor)
        Assert.Equal(-2.0, CDbl(a.Cells("GAS 93").Value)) ' 98 - 100
        Assert.Equal(Color.LightBlue, Rows(g)(0).DefaultCellStyle.BackColor) ' the own station's row
        Assert.Equal("1 d 3 H 15 M ", Rows(g)(3).Cells("Tiempo Respuesta").Value)
        Assert.Equal("Centro", Rows(g)(0).Cells("Zone_Name").Value)
        ' Manager 2 ("Sur"): only station B's zone, distance hidden; B's competitor has moved again, 10 days after B.
        BD.QueryInsert("insert into PRICE (outl_id, PRODUCT_ID, price, DATE1) values (7303, 1, 101, '2026-12-10 09:00')")
        f.ComboDORVANEX1.SelectedValue = "2"
        Assert.Equal({"7302", "7303"}, Rows(g).Select(Function(r) CStr(r.Cells("DORVANEX ID").Value)))
        Assert.Equal("10 d 0 H 0 M ", Rows(g)(1).Cells("Tiempo Respuesta").Value)
        Assert.False(g.Columns("Distance").Visible)
    End Sub

    <Fact>
    Public Sub ReportAllToExcelWritesASheetPerManager()
        Dim f As New frmReportePrecios
        f.Show()
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"done"}, d.Messages)
        ' Station B and its competitor with no manager: they still get a sheet of their own.
        BD.QueryUpdate("update OUTL set JEFE_ZONA_ID = null where OUTL_ID in (7302, 7303)")
        Assert.Equal({"done"}, Dialogs.Run(Sub() f.Button1.PerformClick()).Messages)
    End Sub

    ' frmPricesChart, as ToolStripButton18 opens it.
    <Fact>
    Public Sub PriceChartDrawsABrandPerCurveOnTheChosenDay()
        Dim f As New frmPricesChart
        f.Show()
        Assert.Equal("1", f.cboProducto.SelectedValue) ' preselected product 1 (Mono: the ids are text)
        f.cboDate.SelectedIndex = f.cboDate.Items.Cast(Of DataRowView).ToList().FindIndex(Function(x) CDate(x(0)) = #11/15/2026#)
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick()) ' "All Market"
        Assert.Empty(d.Messages)
        Dim curves = f.zg1.GraphPane.CurveList
        Assert.Equal({"MOBIL", "PRIMAX", "TERPEL"}, curves.Select(Function(c) c.Label.Text).OrderBy(Function(s) s))
        Assert.Equal(110.0, curves.First(Function(c) c.Label.Text = "TERPEL").Points(0).Y)
        Assert.Equal("Price - GASOLINE 93 - Demo Market", f.zg1.GraphPane.Title.Text)
    End Sub

    ' The chart menu's "Remove Label" takes the brand names off the chart.
    <Fact>
    Public Sub PriceChartRemoveLabelTakesTheBrandNamesOff()
        Dim f As New frmPricesChart
        f.Show()
        f.cboDate.SelectedIndex = f.cboDate.Items.Cast(Of DataRowView).ToList().FindIndex(Function(x) CDate(x(0)) = #11/15/2026#)
        Dialogs.Run(Sub() f.Button1.PerformClick())
        Dim labels = Function() f.zg1.GraphPane.GraphObjList.OfType(Of ZedGraph.TextObj).Count()
        Assert.Equal(3, labels())
        Invoke(f, "AddBetaPoint", Nothing, EventArgs.Empty)
        Assert.Equal(0, labels())
    End Sub

    <Fact>
    Public Sub PriceChartZoneOutlinesItsHull()
        BD.QueryInsert("insert into PRICE_ZONES (ZONE_ID) values (7300)")
        BD.QueryInsert("insert into ZONES_COORDINATES (lat, lon, zone_id, ID) values (4.6, -74.1, 7300, 1), (4.7, -74.1, 7300, 2), (4.7, -74.0, 7300, 3)")
        Dim f As New frmPricesChart
        f.Show()
        f.cboLocation.SelectedValue = "7300"
        Utilities.polygons.Polygons.Clear()
        f.Button1.PerformClick()
        Assert.Equal("My boundary", Utilities.polygons.Polygons.Single().Name)
        Assert.Equal(4, Utilities.polygons.Polygons(0).Points.Count) ' the three corners, closed
        Assert.Empty(f.zg1.GraphPane.CurveList)
    End Sub

    ' frmPricesAdjust: Ini_(CIA_ID, description), then Show.
    Private Shared Function Adjust() As frmPricesAdjust
        Dim f As New frmPricesAdjust
        f.Ini_(7300, "Own A")
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub AdjustSavesEditedAndNewCompetitors()
        Dim f = Adjust()
        Dim g = f.DataGridView1
        Assert.EndsWith(" - Own A", f.Text)
        Assert.Equal({"7300", "7301"}, Rows(g).Select(Function(r) CStr(r.Cells("ID").Value)).OrderBy(Function(s) s))
        Dim r1 = Rows(g).First(Function(r) CStr(r.Cells("ID").Value) = "7301")
        r1.Cells("KC").Value = 0 : r1.Cells("COMMENTS").Value = "closed"
        Invoke(f, "DataGridView1_CellEndEdit", g, New DataGridViewCellEventArgs(g.Columns("KC").Index, r1.Index))
        ' A new competitor row, every cell filled.
        Dim t = CType(g.DataSource, DataTable)
        t.Rows.Add(DBNull.Value, 7399, 7303, "SEC", 1, -10, 1, 5, "new")
        Dim r2 = g.Rows(g.RowCount - 2)
        r2.Cells("ACTIVE1").Value = 1
        Invoke(f, "DataGridView1_CellEndEdit", g, New DataGridViewCellEventArgs(1, r2.Index))
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"Data has been saved."}, d.Messages)
        Assert.Equal("0,closed", String.Join(",", BD.QueryView("select KC, COMMENTS from PZ where ID=7301").Rows(0).ItemArray))
        Assert.Equal("7303,SEC,-10,1,5,new", String.Join(",", BD.QueryView("select Competitor_ID, type_comp, vol_SO_EFFECT, active, KC, COMMENTS from PZ where SO=7399").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub AdjustRefusesANewRowWithAnEmptyCell()
        Dim f = Adjust()
        Dim g = f.DataGridView1
        CType(g.DataSource, DataTable).Rows.Add(DBNull.Value, 7399, DBNull.Value, "SEC", 1, -10, 1, 5, "new")
        Invoke(f, "DataGridView1_CellEndEdit", g, New DataGridViewCellEventArgs(1, g.RowCount - 2))
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"you can't leave an empty cell in the new row number 3"}, d.Messages)
        Assert.Equal(0L, CLng(TacData.Scalar("select count(*) from PZ where SO=7399")))
    End Sub

    <Fact>
    Public Sub AdjustDeletesOrExcludesARowOnlyWhenConfirmed()
        Dim f = Adjust()
        Dim g = f.DataGridView1
        Dim row = Rows(g).First(Function(r) CStr(r.Cells("ID").Value) = "7301")
        Dim d = Dialogs.Run(Sub() Invoke(f, "DataGridView1_UserDeletingRow", g, New DataGridViewRowCancelEventArgs(row)), answer:=DialogResult.No)
        Assert.Equal({"Are you sure you want to delete this row?"}, d.Messages)
        Assert.Equal(1L, CLng(TacData.Scalar("select count(*) from PZ where ID=7301")))
        ' Exclude the current row: it moves to a zone of its own (the highest ZONE_ID + 1).
        g.CurrentCell = row.Cells("SO")
        d = Dialogs.Run(Sub() f.Button3.PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"Are you sure you want to exclude the row?"}, d.Messages)
        Assert.Equal(7302, CInt(TacData.Scalar("select ZONE_ID from PZ where ID=7301")))
        Dialogs.Run(Sub() Invoke(f, "DataGridView1_UserDeletingRow", g, New DataGridViewRowCancelEventArgs(row)), answer:=DialogResult.Yes)
        Assert.Equal(0L, CLng(TacData.Scalar("select count(*) from PZ where ID=7301")))
    End Sub

    ' frmLabelPricing, as Btn_Tematic_Click opens it (setParentForm(map, main window), Show).
    Private Shared Function Labels() As frmLabelPricing
        Dim main As New Form
        main.Show()
        Dim f As New frmLabelPricing
        f.setParentForm(New GMap.NET.WindowsForms.GMapControl, main)
        f.Show(main)
        Return f
    End Function

    <Fact>
    Public Sub PriceThemeColoursEveryOutletAndOpensTheLegend()
        Dim f = Labels()
        Assert.Equal(#12/1/2026#, CDate(f.cboDate.SelectedValue)) ' the newest day first
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Empty(d.Messages)
        Dim n = CInt(TacData.Scalar("select count(*) from OUTL where LATY_NUM<>0 and LONX_NUM<>0"))
        Assert.Equal(n, Utilities.Outlet_Overlay.Markers.Count)
        ' Four distinct latest prices (100, 98, 105, 101): fewer than five, so every threshold is the highest.
        Dim legend = Application.OpenForms.OfType(Of frmThematic1).Last()
        Assert.Equal("Theme Variable: Price GAS 93 of Date " & f.cboDate.Text, legend.Text)
        Assert.Equal({"> 105", "<= 105"}, {legend.lbl1.Text, legend.lbl5.Text})
        ' With logos: the operation-type squares captioned with the price and the outlet, for every outlet.
        Utilities.objectsSquare.Markers.Clear()
        d = Dialogs.Run(Sub() f.Button2.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal(n, Utilities.objectsSquare.Markers.Count)
        Dim sq As Object = Utilities.objectsSquare.Markers.First(Function(m) CStr(CObj(m).Captions_BOT) = "7301")
        Assert.Equal("98", CStr(sq.Captions_TOP))
        Assert.Equal(Color.DarkBlue, CType(sq.Pen, Pen).Color) ' type of operation 2
    End Sub

    <Fact>
    Public Sub PriceThemeWithoutPricesLeavesTheMap()
        Dim f = Labels()
        f.cboProducto.SelectedValue = "4" ' diesel: no prices
        Dim before = Utilities.Outlet_Overlay.Markers.Count
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"no hay rangos"}, d.Messages)
        Assert.Equal(before, Utilities.Outlet_Overlay.Markers.Count)
    End Sub

    ' Frm_TA_PRICES, as ToolStripButton19 opens it (New, INI(map), Show).
    Private Shared Function Zones() As Frm_TA_PRICES
        Dim f As New Frm_TA_PRICES
        f.INI(New GMap.NET.WindowsForms.GMapControl)
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub ZonePriceChartDrawsTheMarketFromTheFirstToTheLastPriceDate()
        Dim f = Zones()
        Assert.Equal("Demo Market", f.TreeView1.Nodes(0).Text)
        ' The date row holds the first and the last price date: From shows the first, To the last.
        Assert.Equal(#11/15/2026#, CDate(f.cboFrom.Text))
        Assert.Equal(#12/1/2026 12:15:00 PM#, CDate(f.cboTO.SelectedValue))
        Dim click = Sub() Invoke(f, "TreeView1_NodeMouseClick", f.TreeView1, New TreeNodeMouseClickEventArgs(f.TreeView1.Nodes(0), MouseButtons.Left, 1, 0, 0))
        Dim d = Dialogs.Run(click)
        Assert.Empty(d.Messages)
        Dim curves = f.zg1.GraphPane.CurveList
        ' The own brand (TERPEL) averaged per day, and a line per competitor brand, up to the last date's midnight
        ' (the dates go to SQL without their time, so the prices later on Dec 1 stay out).
        Dim pts = Function(name As String) String.Join(";", Enumerable.Range(0, curves(name).Points.Count).Select(Function(i) Date.FromOADate(curves(name).Points(i).X).ToString("MM-dd") & "=" & curves(name).Points(i).Y))
        Assert.Equal("11-15=110;11-30=105", pts("Price TERPEL (2)"))
        Assert.Equal("11-15=107", pts("MOBIL(1)"))
        Assert.Equal("11-15=108", pts("PRIMAX(1)"))
        Assert.Equal(#11/15/2026#.ToOADate, f.zg1.GraphPane.XAxis.Scale.Min)
        Assert.Equal("Price Trend & Performance -  - GAS 93", f.zg1.GraphPane.Title.Text)
        ' The same date chosen twice is refused.
        f.cboFrom.Text = f.cboTO.Text
        d = Dialogs.Run(click)
        Assert.Equal({"Two diferents dates must be selected!"}, d.Messages)
    End Sub

    <Fact>
    Public Sub ZoneHullsAreShownSavedAndReadBack()
        Dim f = Zones()
        ' Show Hull: a hull per price zone, of its active competitors.
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"finish"}, d.Messages)
        Assert.Equal({"Zone", "Zone"}, Utilities.polygons.Polygons.Select(Function(p) p.Name))
        ' Save Hull to Zones.
        d = Dialogs.Run(Sub() f.Button2.PerformClick())
        Assert.Equal({"finish"}, d.Messages)
        Assert.Equal({"7300,Zona 7300", "7301,Zona 7301"}, BD.QueryView("select ZONE_ID, Zone_Name from ZONES where ZONE_ID between 7300 and 7399 order by ZONE_ID").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
        ' Each outline encloses its two competitors with a 0.0007 margin.
        Dim c = BD.QueryView("select min(lat), max(lat), count(*) from ZONES_COORDINATES where zone_id=7300").Rows(0)
        Assert.Equal(4.5993, CDbl(c(0)), 4)
        Assert.Equal(4.6107, CDbl(c(1)), 4)
        Assert.Equal(Utilities.polygons.Polygons.First(Function(p) CInt(p.Tag) = 7300).Points.Count, CInt(c(2)))
        Assert.Equal(2, Utilities.polygons.Polygons.Count)
        ' Show from Zones: the outlines read back, one polygon per zone.
        f.Button3.PerformClick()
        Assert.Equal(2, Utilities.polygons.Polygons.Count)
        Assert.Equal(CInt(c(2)), Utilities.polygons.Polygons(0).Points.Count)
    End Sub
End Class
