Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Test data of the quads/polygons screens: outlets 7401-7403, area 7401 round 7401/7402, highway 7401.</summary>
Friend Module QuadData
    Friend Sub Sql(q As String)
        Using c As New MySql.Data.MySqlClient.MySqlConnection("Server=127.0.0.1;Port=3306;Uid=root;Pwd=;Database=DEMO_MARKET")
            c.Open()
            Call New MySql.Data.MySqlClient.MySqlCommand(q, c).ExecuteNonQuery()
        End Using
    End Sub

    Friend Function Scalar(q As String) As Object
        Return BD.queryDataTable(q).Rows(0)(0)
    End Function

    ''' <summary>7401 (1000 real, 1000 location), 7402 (500000, 10000), 7403 (600000, 900000) on product 1, base case; area 7401 holds 7401 and 7402.</summary>
    Friend Sub Make()
        TacData.Planner()
        Clear()
        Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID, P1_BR_NAME, P1_OFFR_ANS, P1_VOL, CLIENT_ANS) VALUES " &
            "(7401,7401,'Q Centre',4.560,-74.190,1,1,'TERPEL',1,100,1),(7402,7402,'Q Near',4.565,-74.190,1,1,'PRIMAX',1,500,1),(7403,7403,'Q Mid',4.575,-74.190,2,2,'TEXACO',1,600,1)")
        For Each t In {"VVSR_TAC", "VVSR"}
            Sql("INSERT INTO " & t & " (OUTL_ID, " & If(t = "VVSR_TAC", "TACTIC_ID, ", "") & "Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, FAC_SCR, MERCH_SCR, PRICE_SCR, ACTIVE) VALUES " &
                String.Join(",", {"(7401,", "(7402,", "(7403,"}.Select(Function(o, i) o & If(t = "VVSR_TAC", "0,", "") & "1,'" & {"TERPEL", "PRIMAX", "TEXACO"}(i) & "','" & {"Q Centre", "Q Near", "Q Mid"}(i) & "'," & {1, 1, 2}(i) & "," & {4.56, 4.565, 4.575}(i) & ",-74.19," & {1000, 500000, 600000}(i) & "," & {1000, 500000, 600000}(i) & "," & {1000, 10000, 900000}(i) & "," & {1000, 500000, 600000}(i) & ",5,5,5,1)")))
        Next
        Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (7401, 7401, 1, 'Quad Area', 'Polygons', 'Tests', 0)")
        Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,4.555,-74.195,7401),(2,4.570,-74.195,7401),(3,4.570,-74.185,7401),(4,4.555,-74.185,7401)")
        Sql("UPDATE AREAS SET Bounds = ST_PolygonFromText('POLYGON((4.555 -74.195,4.570 -74.195,4.570 -74.185,4.555 -74.185,4.555 -74.195))') WHERE AREA_ID = 7401")
        Sql("INSERT INTO AREAS_OUTL (OUTL_ID, AREA_ID) VALUES (7401, 7401), (7402, 7401)")
        Utilities.dt_OUTL = BD.queryDataTable("Select * From OUTL")
    End Sub

    Friend Sub Clear()
        For Each t In {"OUTL", "VVSR_TAC", "VVSR", "AREAS_OUTL", "HIGHWAY_OUTL"}
            Sql("DELETE FROM " & t & " WHERE OUTL_ID BETWEEN 7400 AND 7499")
        Next
        For Each t In {"AREAS", "AREAS_COORDINATES", "AREAS_OUTL"}
            Sql("DELETE FROM " & t & " WHERE AREA_ID BETWEEN 7400 AND 7499")
        Next
        Sql("DELETE FROM HIGHWAY WHERE HIGHWAY_ID BETWEEN 7400 AND 7499")
    End Sub

    Friend Function Column(g As DataGridView, name As String) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToList()
    End Function

    Friend Function Map() As GMap.NET.WindowsForms.GMapControl
        Return New GMap.NET.WindowsForms.GMapControl
    End Function
End Module

''' <summary>Market tree, quadrants (outlet, tactic, zone manager), quad list and smart quad.</summary>
<Collection("ui")>
Public Class QuadsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        QuadData.Clear()
        Utilities.Active_TACTIC_ID = 0 : Utilities._AppID = 0
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' TreeViewCST1 (nothing opens it): ini_(0) + Show builds market -> product -> MARKET/brand -> outlet.
    <Fact>
    Public Sub MarketTreeListsOutletsByProductAndBrandAndFillsTheGrid()
        QuadData.Make()
        Dim f As New TreeViewCST1
        f.ini_(0)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim root = f.TreeView1.Nodes(0)
        Assert.Contains("Gasoline", root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Dim gas = root.Nodes("Gasoline")
        Assert.Contains("7402/Q Near CODO", gas.Nodes("MARKET").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' Brand nodes of one product need a Brand volume (TOTAL_Vol); G&D lists every brand of products 1 and 2.
        Assert.Contains("7402/Q Near CODO", root.Nodes("G&D").Nodes("PRIMAX").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        d = Dialogs.Run(Sub() TacData.Invoke(f, "TreeView1_NodeMouseClick", f.TreeView1, New TreeNodeMouseClickEventArgs(gas, MouseButtons.Left, 1, 0, 0)))
        Assert.Empty(d.Messages)
        Assert.True(f.DataGridView1.Rows.Count > 0)
        ' Automatic tactics: with no outlet ticked it says so; with 7402 ticked it opens frmAutoTactics2.
        TacData.Invoke(f, "ToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
        Assert.True(f.TreeView1.CheckBoxes)
        d = Dialogs.Run(Sub() TacData.Invoke(f, "AutomaticTacticsToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"No nodes selected"}, d.Messages)
        gas.Nodes("MARKET").Nodes("7402").Checked = True
        d = Dialogs.Run(Sub() TacData.Invoke(f, "AutomaticTacticsToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Dim auto = Application.OpenForms.OfType(Of frmAutoTactics2).Single()
        auto.Close()
        f.Close()
    End Sub

    ' frmQuad1 from the main window's logo action "QUAD" on an outlet with an area: set_is_an_Area + INI + INI_OUTL rings the outlet.
    <Fact>
    Public Sub QuadrantOnAnOutletRingsThatOutlet()
        QuadData.Make()
        Dim f As New frmQuad1
        Dim d = Dialogs.Run(Sub()
                                f.set_is_an_Area(7401)
                                f.INI(QuadData.Map())
                                f.INI_OUTL(7402)
                                f.Show()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim rings = f.zg1.GraphPane.CurveList.Where(Function(c) c.Color = Drawing.Color.DarkGreen).ToList()
        Assert.Single(rings)
        ' Brands: "Unselect" then Refresh asks for one, and the last chart stays.
        Dim curves = f.zg1.GraphPane.CurveList.Count
        TacData.Invoke(f, "Button2_Click_1", Nothing, EventArgs.Empty)
        d = Dialogs.Run(Sub() f.TS_btn_Refresh.PerformClick())
        Assert.Equal({"You must select at least one brand in order to generate this graph"}, d.Messages)
        Assert.Equal(curves, f.zg1.GraphPane.CurveList.Count)
        f.Close()
    End Sub

    ' frmQuadArea (nothing opens it): ini(tactic, map) + Show + Refresh plots the outlets the tactic changed (Diff <> 0),
    ' a curve per brand, over the market average lines.
    <Fact>
    Public Sub TacticQuadrantPlotsTheOutletsTheTacticChanged()
        QuadData.Make()
        QuadData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, FAC_SCR, MERCH_SCR, PRICE_SCR, ACTIVE, Diff) " &
                     "SELECT OUTL_ID, 7401, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, FAC_SCR, MERCH_SCR, PRICE_SCR, ACTIVE, CALC_VOL - 1000 FROM VVSR_TAC WHERE TACTIC_ID = 0 AND OUTL_ID BETWEEN 7401 AND 7403")
        Dim f As New frmQuadArea
        f.ini(7401, QuadData.Map())
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.btn_Refresh.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim labels = f.zg1.GraphPane.CurveList.Select(Function(c) c.Label.Text).ToList()
        Assert.Contains("Avg Actual Vol- 149,176", labels) ' (1435000 seed + 1101000) / 17 outlets of product 1
        ' 7402 (PRIMAX) and 7403 (TEXACO) changed; 7401 did not.
        Dim plotted = f.zg1.GraphPane.CurveList.Where(Function(c) c.Label.Text = "" AndAlso c.Points.Count > 0).Sum(Function(c) c.Points.Count)
        Assert.Equal(2, plotted)
        f.Close()
    End Sub

    ' frmQuadTM (nothing opens it): ini(map) + Show, a bubble variable chosen, Refresh draws the zone manager's quadrant.
    <Fact>
    Public Sub ZoneManagerQuadrantDrawsTheBrands()
        QuadData.Make()
        Dim f As New frmQuadTM
        f.ini(QuadData.Map())
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                CType(TacData.Ctl(f, "cbo_BUBBLE"), ToolStripComboBox).SelectedIndex = 0 ' Fac (Load leaves none chosen)
                                f.TS_btn_Refresh.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        ' The whole market (manager "Market"): the product 1 average and the curve of the first brand, TERPEL (seed 1, 5, 7-14 and 7401).
        Assert.Contains("Avg Actual Vol- 149,176", f.zg1.GraphPane.CurveList.Select(Function(c) c.Label.Text))
        Dim terpel = f.zg1.GraphPane.CurveList(0)
        ' (Its query reads every tactic's rows of the brand, so only the outlets are compared.)
        Assert.Equal({"1", "5", "7", "8", "9", "10", "11", "12", "13", "14", "7401"}, Enumerable.Range(0, terpel.Points.Count).Select(Function(i) CStr(terpel.Points(i).Tag)).Distinct().OrderBy(Function(t) CInt(t)))
        ' Logos with the labels set to None: the brands are drawn, unlabelled.
        TacData.Ctl(f, "TS_CKBX_LOGO").Checked = True
        CType(TacData.Ctl(f, "cbo_Labels"), ToolStripComboBox).SelectedIndex = 0
        Assert.Empty(Dialogs.Run(Sub() f.TS_btn_Refresh.PerformClick()).Messages)
        f.Close()
    End Sub

    ' FrmQuadList from frmQuadAllBrands Button1 (low potential / high performance); "Map" centres the map on the row.
    <Fact>
    Public Sub QuadListShowsTheQuadrantOutletsAndCentresTheMap()
        QuadData.Make()
        Dim map = QuadData.Map()
        Dim a As New frmQuadAllBrands
        Dim d = Dialogs.Run(Sub()
                                a.ini_(map, 0)
                                a.Show()
                                a.TS_cbo_Products.ComboBox.SelectedIndex = -1
                                a.TS_cbo_Products.ComboBox.SelectedIndex = a.TS_cbo_Products.ComboBox.FindStringExact("Gasoline")
                                a.Button1.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim l = Application.OpenForms.OfType(Of FrmQuadList).Single()
        Assert.Equal("Low Potencial / High Performance", l.Text)
        Dim dt = CType(l.GridDataBoundGrid1.DataSource, DataTable)
        Assert.Contains(7402, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("OUTL_ID"))))
        GetType(FrmQuadList).GetField("MY_ID", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(l, 7402)
        TacData.Invoke(l, "MapaToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(4.565, map.Position.Lat, 3)
        l.Close() : a.Close()
    End Sub

    ' Main window TS_btn_Smart_Quad_Click: IniMap + Quadini(4, area, 0) + Show pre-ticks only the product's client brand (none
    ' on the seed), so it asks for a brand; ticking brands and Refresh draws a bubble per outlet of those brands.
    <Fact>
    Public Sub SmartQuadAsksForABrandThenDrawsABubblePerOutlet()
        QuadData.Make()
        Dim f As New Frm_Smart_Quad2
        Dim d = Dialogs.Run(Sub()
                                f.IniMap(QuadData.Map())
                                f.Quadini(4, 0, 0)
                                f.Show()
                            End Sub)
        Assert.Equal({"At least one Brand must be selected..."}, d.Messages)
        Dim brands = CType(TacData.Ctl(f, "LV_BRANDS"), ListView)
        For Each it As ListViewItem In brands.Items
            it.Checked = it.Text = "PRIMAX" OrElse it.Text = "TEXACO"
        Next
        d = Dialogs.Run(AddressOf f.TS_btn_Refresh.PerformClick)
        Assert.Empty(d.Messages)
        ' The zone manager combo starts on North (1): PRIMAX 2, TEXACO 4 and 7402; 7403 is South.
        Dim ids = CType(GetType(Frm_Smart_Quad2).GetField("ID_ARRAY", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Integer())
        Assert.Equal({2, 4, 7402}, ids.Where(Function(i) i > 0).OrderBy(Function(i) i))
        Assert.Equal(3, f.ChartControl1.Series(0).Points.Count)
        f.Close()
    End Sub

    ' Main window marker action "NEW QUAD": Quadini(1, the outlet's area, outlet) rings the outlet at its own volumes, read back
    ' from the table under the x-axis label the query gives them.
    <Fact>
    Public Sub SmartQuadOfAnOutletRingsItInItsArea()
        QuadData.Make()
        Dim f As New Frm_Smart_Quad2
        Dim d = Dialogs.Run(Sub()
                                f.Quadini(1, 7401, 7402)
                                f.IniMap(QuadData.Map())
                                f.Show()
                            End Sub)
        Assert.Empty(d.Messages)
        Dim ids = CType(GetType(Frm_Smart_Quad2).GetField("ID_ARRAY", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Integer())
        Assert.Contains(7402, ids)
        f.Close()
    End Sub
End Class

''' <summary>Areas screens (new and deprecated), outlets control, highway segments.</summary>
<Collection("ui")>
Public Class PolygonsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        QuadData.Clear()
        Utilities._AppID = 0
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' FRM_AREAS_POLYGONS_NEW "Delete" on a clicked area: confirmed, the area, its vertices and links go.
    <Fact>
    Public Sub AreasScreenDeletesADeletableArea()
        QuadData.Make()
        For Each k In {"FOLDER.PNG", "SUBFOLDER.PNG", "FOLDER_OPEN.PNG", "SUBFOLDER_OPEN.PNG", "DORVANEXLogo.PNG"}
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16))
        Next
        Dim f As New FRM_AREAS_POLYGONS_NEW
        f.INI(QuadData.Map(), Nothing, Utilities.photoList)
        Dim node = GetType(FRM_AREAS_POLYGONS_NEW).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                node.SetValue(f, 7401)
                                TacData.Invoke(f, "TSM_Delete_Click", Nothing, EventArgs.Empty)
                            End Sub, answer:=DialogResult.Yes)
        Assert.Equal({"You want to delete this area?", "Deleted"}, d.Messages.Take(2))
        Assert.Equal(0L, CLng(QuadData.Scalar("SELECT (SELECT COUNT(*) FROM AREAS WHERE AREA_ID=7401)+(SELECT COUNT(*) FROM AREAS_COORDINATES WHERE AREA_ID=7401)+(SELECT COUNT(*) FROM AREAS_OUTL WHERE AREA_ID=7401)")))
        f.Close()
    End Sub

    Private Shared Function Walk(n As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return n.Cast(Of TreeNode).SelectMany(Function(x) {x}.Concat(Walk(x.Nodes)))
    End Function

    ' Frm_Polygons_Areas_Deprecated (nothing opens it): INI(map, form) + Show lists the area; Load with none ticked asks
    ' for one, with the area ticked draws it; a non-deletable area is refused.
    <Fact>
    Public Sub OldAreasScreenDrawsTheTickedAreaAndKeepsAFixedOne()
        QuadData.Make()
        Dim before = Utilities.polygons.Polygons.Count
        Dim f As New Frm_Polygons_Areas_Deprecated
        f.INI(QuadData.Map(), Nothing)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim tree = CType(TacData.Ctl(f, "TreeView1"), TreeView)
        Dim area = Walk(tree.Nodes).Single(Function(n) n.Level = 3 AndAlso CStr(n.Tag) = "7401")
        d = Dialogs.Run(Sub() f.ToolStripButton1.PerformClick())
        Assert.Equal({"please select at least one zone"}, d.Messages)
        area.Checked = True
        Try
            d = Dialogs.Run(Sub() f.ToolStripButton1.PerformClick())
            Assert.Empty(d.Messages)
            Assert.Equal(before + 1, Utilities.polygons.Polygons.Count)
            Assert.Equal("Quad Area", Utilities.polygons.Polygons.Last().Name)
        Finally
            While Utilities.polygons.Polygons.Count > before : Utilities.polygons.Polygons.RemoveAt(before) : End While
        End Try
        QuadData.Sql("UPDATE AREAS SET Deletable = 0 WHERE AREA_ID = 7401")
        GetType(Frm_Polygons_Areas_Deprecated).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 7401)
        d = Dialogs.Run(Sub() TacData.Invoke(f, "TSM_Delete_Click", Nothing, EventArgs.Empty), answer:=DialogResult.Yes)
        Assert.Equal({"This area cannot be deleted..."}, d.Messages)
        Assert.Equal(1L, CLng(QuadData.Scalar("SELECT COUNT(*) FROM AREAS WHERE AREA_ID = 7401")))
        f.Close()
    End Sub

    ' Old main Load_Polygon_Click (frmLoadPolygonos): on a trade area, "Update" links the outlets inside it and "Delete"
    ' removes it once confirmed; a general area that is not deletable is refused.
    <Fact>
    Public Sub LoadPolygonsLinksTheOutletsOfATradeAreaAndDeletesIt()
        QuadData.Make()
        QuadData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (7402, 0, 0, 'Fixed Area', 'Polygons', 'Tests', 0)")
        QuadData.Sql("DELETE FROM AREAS_OUTL WHERE AREA_ID = 7401")
        Dim f As New frmLoadPolygonos
        f.INI(QuadData.Map(), Nothing)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.RadioButton2.Checked = True
                                f.cboAreas.SelectedValue = "7402"
                                f.but_Delete.PerformClick()
                            End Sub, answer:=DialogResult.Yes)
        Assert.Equal({"you can't delete this area"}, d.Messages)
        d = Dialogs.Run(Sub()
                            f.RadioButton1.Checked = True
                            f.cboAreas.SelectedValue = "7401"
                            f.Update_Bnt.PerformClick()
                        End Sub)
        Assert.Equal({"2 outlets were found within Area 7401"}, d.Messages)
        Assert.Equal("7401,7402", String.Join(",", BD.QueryView("SELECT OUTL_ID FROM AREAS_OUTL WHERE AREA_ID = 7401 ORDER BY OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        d = Dialogs.Run(Sub() f.but_Delete.PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"You want to delete this area?", "Deleted"}, d.Messages)
        Assert.Equal(0L, CLng(QuadData.Scalar("SELECT (SELECT COUNT(*) FROM AREAS WHERE AREA_ID=7401)+(SELECT COUNT(*) FROM AREAS_COORDINATES WHERE AREA_ID=7401)+(SELECT COUNT(*) FROM AREAS_OUTL WHERE AREA_ID=7401)")))
        Assert.Equal(1L, CLng(QuadData.Scalar("SELECT COUNT(*) FROM AREAS WHERE AREA_ID = 7402")))
        f.Close()
    End Sub

    ' Main window ShapeFilesToolStripMenuItem1_Click -> LoadShapfile("Census"): it opens one fixed file (no file is asked for),
    ' U:\DORVANEX_WORK_AREA\...\PAN_adm2.shp, which under Mono is a file of that name in the working folder. A one-ring
    ' polygon written there (with its .dbf) becomes a polygon of the "Shapes" overlay, tagged with its first attribute.
    <Fact>
    Public Sub ShapeFileImportDrawsThePolygonsOfTheFixedFile()
        Const shp = "U:\DORVANEX_WORK_AREA\Markets2014\Panama\Administrative Areas\PAN_adm\PAN_adm2"
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "shapefile_import"), cwd = Environment.CurrentDirectory
        IO.Directory.CreateDirectory(dir)
        Dim m As New DORVANEX_MAINFORM_2020
        Try
            Environment.CurrentDirectory = dir
            Dim pts = {(0.0, 0.0), (0.0, 10.0), (10.0, 10.0), (0.0, 0.0)}
            Using w As New IO.BinaryWriter(IO.File.Create(shp & ".shp"))
                Dim big = Sub(v As Integer) w.Write(BitConverter.GetBytes(v).Reverse().ToArray())
                big(9994) : w.Write(New Byte(19) {}) : big(50 + 4 + 22 + 32) : w.Write(1000) : w.Write(5) : w.Write(New Byte(63) {})
                big(1) : big(22 + 32) : w.Write(5) : w.Write(New Byte(31) {}) : w.Write(1) : w.Write(pts.Length) : w.Write(0)
                For Each pt In pts : w.Write(pt.Item1) : w.Write(pt.Item2) : Next
            End Using
            ' dBASE: header 32 + 2 fields of 32 + 0x0D, rows of 1 + 3 + 10 bytes.
            Dim dbf As New List(Of Byte)({3, 0, 0, 0}) : dbf.AddRange(BitConverter.GetBytes(1)) : dbf.AddRange(BitConverter.GetBytes(CUShort(97))) : dbf.AddRange(BitConverter.GetBytes(CUShort(14))) : dbf.AddRange(New Byte(19) {})
            For Each fld In {("GID_0", 3), ("NAME_2", 10)}
                Dim d(31) As Byte : Text.Encoding.ASCII.GetBytes(fld.Item1).CopyTo(d, 0) : d(11) = Asc("C"c) : d(16) = CByte(fld.Item2) : dbf.AddRange(d)
            Next
            dbf.Add(&HD) : dbf.AddRange(Text.Encoding.ASCII.GetBytes(" PANColon     "))
            IO.File.WriteAllBytes(shp & ".dbf", dbf.ToArray())
            m.LoadShapfile("Census")
            Dim layer = m.DORVANEXMap.Overlays.Single(Function(o) o.Id = "Shapes")
            Assert.Single(layer.Polygons)
            Assert.Equal("PAN", layer.Polygons(0).Tag)
            Assert.Equal(4, layer.Polygons(0).Points.Count)
        Finally
            Environment.CurrentDirectory = cwd
            IO.Directory.Delete(dir, True)
            m.Dispose()
        End Try
    End Sub

    ' Old main MapToolStripMenuItem_Click: INI(map) + Show; choosing an outlet centres the map on it.
    <Fact>
    Public Sub OutletsControlCentresTheMapOnTheChosenOutlet()
        QuadData.Make()
        Dim map = QuadData.Map()
        QuadData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (7402, 0, 1, 'Other Area', 'Polygons', 'Tests', 0)")
        Dim f As New frmOutletsControl_deprecated
        f.INI(map)
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim outlets = CType(f.MultiColumnComboBox1.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
        f.MultiColumnComboBox1.SelectedIndex = outlets.FindIndex(Function(r) CInt(r("DORVANEX ID")) = 7403)
        Assert.Equal(4.575, map.Position.Lat, 3)
        ' Load polygons: the ticked area is drawn; in edit mode two ticked areas are refused.
        Dim list = CType(TacData.Ctl(f, "cklistPolygons"), CheckedListBox)
        list.SetItemChecked(list.Items.IndexOf("7401 / Quad Area"), True)
        Dim before = Utilities.polygons.Polygons.Count
        Try
            d = Dialogs.Run(Sub() TacData.Invoke(f, "btn_Load_Poly_Click", Nothing, EventArgs.Empty))
            Assert.Empty(d.Messages)
            Assert.Equal(before + 1, Utilities.polygons.Polygons.Count)
            Assert.Equal("Quad Area", Utilities.polygons.Polygons.Last().Name)
        Finally
            While Utilities.polygons.Polygons.Count > before : Utilities.polygons.Polygons.RemoveAt(before) : End While
        End Try
        list.SetItemChecked(list.Items.IndexOf("7402 / Other Area"), True)
        CType(TacData.Ctl(f, "CkBxEditPoly"), CheckBox).Checked = True
        d = Dialogs.Run(Sub() TacData.Invoke(f, "btn_Load_Poly_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"Only one area can be edited at a time.  Function ends..."}, d.Messages)
        f.Close()
    End Sub

    ' Loading ticked areas (edit off): an area keeps its stored colour, one without vertices is passed over.
    <Fact>
    Public Sub OutletsControlDrawsEachAreaInItsColour()
        QuadData.Make()
        QuadData.Sql("UPDATE AREAS SET Color = '#00FF00' WHERE AREA_ID = 7401")
        QuadData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (7402, 0, 1, 'Other Area', 'Polygons', 'Tests', 0)")
        Dim f As New frmOutletsControl_deprecated
        f.INI(QuadData.Map())
        Dialogs.Run(AddressOf f.Show)
        Dim list = CType(TacData.Ctl(f, "cklistPolygons"), CheckedListBox)
        list.SetItemChecked(list.Items.IndexOf("7401 / Quad Area"), True)
        list.SetItemChecked(list.Items.IndexOf("7402 / Other Area"), True)
        Dim before = Utilities.polygons.Polygons.Count
        Try
            TacData.Invoke(f, "btn_Load_Poly_Click", Nothing, EventArgs.Empty)
            Dim p = Utilities.polygons.Polygons.Skip(before).Single()
            Assert.Equal(Drawing.Color.FromArgb(40, 0, 255, 0).ToArgb(), CType(p.Fill, Drawing.SolidBrush).Color.ToArgb())
        Finally
            While Utilities.polygons.Polygons.Count > before : Utilities.polygons.Polygons.RemoveAt(before) : End While
            f.Close()
        End Try
    End Sub

    ' Main window TrechosToolStripMenuItem_Click: ini_(map) + Show lists the highway's outlets; the same outlet twice is refused.
    <Fact>
    Public Sub HighwaySegmentListsTheHighwayOutletsAndRefusesOneOutletTwice()
        QuadData.Make()
        QuadData.Sql("INSERT INTO HIGHWAY (HIGHWAY_ID, NAME) VALUES (7401, 'Test Road')")
        QuadData.Sql("INSERT INTO HIGHWAY_OUTL (HIGHWAY_ID, OUTL_ID) VALUES (7401, 7401), (7401, 7403)")
        Dim f As New frmHighwayNew
        f.ini_(QuadData.Map())
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        f.cboHighway.SelectedIndex = f.cboHighway.FindStringExact("Test Road")
        Assert.Equal(2, f.ComboBox1.Items.Count)
        f.ComboBox1.SelectedValue = 7401 : f.ComboBox2.SelectedValue = 7401
        d = Dialogs.Run(Sub() TacData.Invoke(f, "Button1_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"the two outlet can't be the same"}, d.Messages)
        ' Two outlets: the route service (Google Directions) gives no route here, so nothing is drawn and nothing said.
        f.ComboBox2.SelectedValue = 7403
        Dim routes = Utilities.routesOverlay.Routes.Count
        d = Dialogs.Run(Sub() TacData.Invoke(f, "Button1_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal(routes, Utilities.routesOverlay.Routes.Count)
        f.Close()
    End Sub
End Class

''' <summary>Area jobs (outlets 8001-8003, area 8001 holding 8001/8002, highway 8000-8001).</summary>
<Collection("ui")>
Public Class AreaJobsTests
    Implements IDisposable

    Private Shared Sub Make()
        TacData.Planner()
        Clean()
        QuadData.Sql("INSERT INTO OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION, JEFE_ZONA_ID, P1_BR_NAME, P1_OFFR_ANS, P1_VOL) VALUES " &
            "(8001,8001,'J Centre',3.060,-76.490,1,1,'TERPEL',1,100),(8002,8002,'J Near',3.065,-76.490,1,1,'PRIMAX',1,500),(8003,8003,'J Mid',3.075,-76.490,2,2,'TEXACO',1,600)")
        For Each t In {"VVSR_TAC", "VVSR"}
            QuadData.Sql("INSERT INTO " & t & " (OUTL_ID, " & If(t = "VVSR_TAC", "TACTIC_ID, ", "") & "Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, ACTIVE) VALUES " &
                "(8001," & If(t = "VVSR_TAC", "0,", "") & "1,'TERPEL','J Centre',1,3.06,-76.49,1000,1000,1000,1),(8002," & If(t = "VVSR_TAC", "0,", "") & "1,'PRIMAX','J Near',1,3.065,-76.49,500000,500000,10000,1)")
        Next
        QuadData.Sql("INSERT INTO AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, LEVEL1, LEVEL2, TACTIC_ID) VALUES (8001, 8001, 1, 'J Area', 'Polygons', 'J Tests', 0)")
        QuadData.Sql("INSERT INTO AREAS_COORDINATES (SeqNum, Lat, Lon, Area_ID) VALUES (1,3.055,-76.495,8001),(2,3.070,-76.495,8001),(3,3.070,-76.485,8001),(4,3.055,-76.485,8001)")
        QuadData.Sql("UPDATE AREAS SET Bounds = ST_PolygonFromText('POLYGON((3.055 -76.495,3.070 -76.495,3.070 -76.485,3.055 -76.485,3.055 -76.495))') WHERE AREA_ID = 8001")
        Utilities.Active_Product = 1
        Utilities.dt_OUTL = BD.queryDataTable("Select * From OUTL")
    End Sub

    Private Shared Sub Clean()
        For Each t In {"OUTL", "VVSR_TAC", "VVSR", "AREAS_OUTL", "HIGHWAY_OUTL"}
            QuadData.Sql("DELETE FROM " & t & " WHERE OUTL_ID BETWEEN 8000 AND 8049")
        Next
        For Each t In {"AREAS", "AREAS_COORDINATES", "AREAS_OUTL"}
            QuadData.Sql("DELETE FROM " & t & " WHERE AREA_ID BETWEEN 8000 AND 8049")
        Next
        QuadData.Sql("DELETE FROM HIGHWAY_OUTL WHERE HIGHWAY_ID BETWEEN 8000 AND 8049")
        QuadData.Sql("DELETE FROM HIGHWAY_OUTL WHERE HIGHWAY_ID IN (SELECT HIGHWAY_ID FROM HIGHWAY WHERE NAME = 'J Road')")
        QuadData.Sql("DELETE FROM HIGHWAY WHERE HIGHWAY_ID BETWEEN 8000 AND 8049 OR NAME = 'J Road'")
        QuadData.Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 8000 AND 8049")
        QuadData.Sql("DELETE FROM CR WHERE FR_OUTL_ID BETWEEN 8000 AND 8049")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clean()
        Utilities.Active_TACTIC_ID = 0 : Utilities._AppID = 0
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Function Walk(n As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection) As IEnumerable(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        Return n.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).SelectMany(Function(x) {x}.Concat(Walk(x.Nodes)))
    End Function

    ' FRM_AREAS_POLYGONS_NEW (main window TS_DD_AreasPoly_display_Click): Load with no area ticked asks for one; "Set colour" then
    ' Load draws the ticked area in that colour; "Centre" centres the map; traffic counts inside; network classification.
    <Fact>
    Public Sub AreasScreenColoursDrawsCentresCountsTrafficAndClassifiesTheArea()
        Make()
        QuadData.Sql("INSERT INTO FLUJOS (ID, LatiY, LongX) VALUES (8001, 3.06, -76.49), (8002, 3.10, -76.49)")
        For Each k In {"FOLDER.PNG", "SUBFOLDER.PNG", "FOLDER_OPEN.PNG", "SUBFOLDER_OPEN.PNG", "DORVANEXLogo.PNG"}
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16))
        Next
        Dim map = QuadData.Map(), before = Utilities.polygons.Polygons.Count, marks = Utilities.objects.Markers.Count
        Dim f As New FRM_AREAS_POLYGONS_NEW
        f.INI(map, Nothing, Utilities.photoList)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TS_btn_LOAD.PerformClick()
                            End Sub)
        Assert.Equal({"Please select at least one region."}, d.Messages)
        GetType(FRM_AREAS_POLYGONS_NEW).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 8001)
        f.ColorPickerButton1.SelectedColor = Drawing.Color.Orange
        TacData.Invoke(f, "SetColorToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim alpha = CInt(f.TS_CBO_TRANSPARENCY.ComboBox.SelectedValue)
        Assert.Equal("#FFA500", CStr(QuadData.Scalar("SELECT Color FROM AREAS WHERE AREA_ID = 8001")))
        Dim area = Walk(f.MultiColumnTreeView1.Nodes).Single(Function(n) CStr(n.Tag) = "8001")
        area.Checked = True
        Try
            d = Dialogs.Run(Sub() f.TS_btn_LOAD.PerformClick())
            Assert.Empty(d.Messages)
            Assert.Equal(before + 1, Utilities.polygons.Polygons.Count)
            Dim p = Utilities.polygons.Polygons.Last()
            Assert.Equal("J Area", p.Name)
            Assert.Equal(Drawing.Color.FromArgb(alpha, Drawing.Color.Orange).ToArgb(), CType(p.Fill, Drawing.SolidBrush).Color.ToArgb())
            ' The area's marker stands inside it.
            Dim m = Utilities.objects.Markers.Last()
            Assert.Equal("8001", m.ToolTipText)
            Assert.InRange(m.Position.Lat, 3.055, 3.07)
            Assert.InRange(m.Position.Lng, -76.495, -76.485)
        Finally
            While Utilities.polygons.Polygons.Count > before : Utilities.polygons.Polygons.RemoveAt(before) : End While
            While Utilities.objects.Markers.Count > marks : Utilities.objects.Markers.RemoveAt(marks) : End While
        End Try
        TacData.Invoke(f, "CenterAreaInMapToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(3.0625, map.Position.Lat, 3)
        Assert.Equal(-76.49, map.Position.Lng, 3)
        d = Dialogs.Run(Sub() TacData.Invoke(f, "UpdateFlujosToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"1 Traffic counts were found within Area 8001"}, d.Messages)
        ' Area of outlet 8001: area averages 250500 real / 5500 location; 8001 (1000/1000) is below both: blue.
        d = Dialogs.Run(Sub() TacData.Invoke(f, "NetworkClassificationToolStripMenuItem_Click_1", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal("Blue", CStr(QuadData.Scalar("SELECT Color FROM AREAS WHERE AREA_ID = 8001")))
        f.Close()
    End Sub
    Private Shared Function Ids(c As ComboBox) As List(Of String)
        Return c.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("ID"))).ToList()
    End Function

    ' OUTLET_REVIEW (main window OutReviewToolStripMenuItem_Click): choosing a brand lists that brand's outlets; "zone manager"
    ' lists the managers instead, and a manager lists the outlets of the zone.
    <Fact>
    Public Sub OutletReviewListsTheOutletsOfTheChosenBrandOrZoneManager()
        Make()
        Dim f As New OUTLET_REVIEW
        Dim d = Dialogs.Run(Sub()
                                f.setselectedEDS_ID(8001)
                                f.iniID(8001, Nothing)
                                f.Show()
                                f.cbo_Brand.SelectedIndex = f.cbo_Brand.FindStringExact("PRIMAX")
                            End Sub)
        Assert.Empty(d.Messages)
        Dim ids = AreaJobsTests.Ids(f.Cbo_OUTL_ID)
        Assert.Contains("8002", ids)
        Assert.DoesNotContain("8001", ids)
        d = Dialogs.Run(Sub()
                            f.Marca.Checked = False
                            f.cbo_Brand.SelectedIndex = f.cbo_Brand.FindStringExact("South")
                        End Sub)
        Assert.Empty(d.Messages)
        Assert.Contains("North", f.cbo_Brand.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Display"))))
        ids = AreaJobsTests.Ids(f.Cbo_OUTL_ID)
        Assert.Contains("8003", ids)
        Assert.DoesNotContain("8002", ids)
        f.Close()
    End Sub

    ' Frm_Create_HiWay_Boundary (main window TS_BTN_CREATE_BUFFER_Click) "Create area": the named highway takes the outlets inside
    ' the buffer polygon; the same name again, not replaced, changes nothing, and replaced, links each outlet once, or none
    ' when no outlet lies inside.
    <Fact>
    Public Sub HighwaySavesTheOutletsInsideTheBufferAndKeepsAnExistingName()
        Make()
        QuadData.Sql("INSERT INTO HIGHWAY (HIGHWAY_ID, NAME) VALUES (8000, 'J Old Road')")
        Dim kept = Utilities.polygonHighway
        Utilities.polygonHighway = New GMap.NET.WindowsForms.GMapPolygon(New List(Of GMap.NET.PointLatLng) From {
            New GMap.NET.PointLatLng(3.055, -76.495), New GMap.NET.PointLatLng(3.07, -76.495), New GMap.NET.PointLatLng(3.07, -76.485), New GMap.NET.PointLatLng(3.055, -76.485), New GMap.NET.PointLatLng(3.055, -76.495)}, "hw")
        Dim f As New Frm_Create_HiWay_Boundary
        f.ini_(QuadData.Map())
        Try
            Dialogs.Run(AddressOf f.Show)
            AnswerInputBox("J Road")
            Dim d = Dialogs.Run(Sub() f.btn_Create_Area.PerformClick())
            Assert.Equal({"Finished"}, d.Messages)
            ' (Its id is the next after the highest; other runs may hold higher ones, so it is found by name.)
            Dim linked = "SELECT GROUP_CONCAT(OUTL_ID ORDER BY OUTL_ID) FROM HIGHWAY_OUTL WHERE HIGHWAY_ID = (SELECT HIGHWAY_ID FROM HIGHWAY WHERE NAME = 'J Road')"
            Assert.Equal("8001,8002", CStr(QuadData.Scalar(linked)))
            AnswerInputBox("J Road")
            d = Dialogs.Run(Sub() f.btn_Create_Area.PerformClick(), answer:=DialogResult.No)
            Assert.Equal({"this highway already exist, You want to replace it? J Road"}, d.Messages)
            Assert.Equal(1L, CLng(QuadData.Scalar("SELECT COUNT(*) FROM HIGHWAY WHERE NAME = 'J Road'")))
            Assert.Equal("8001,8002", CStr(QuadData.Scalar(linked)))
            AnswerInputBox("J Road")
            d = Dialogs.Run(Sub() f.btn_Create_Area.PerformClick(), answer:=DialogResult.Yes)
            Assert.Equal({"this highway already exist, You want to replace it? J Road", "Finished"}, d.Messages)
            Assert.Equal("8001,8002", CStr(QuadData.Scalar(linked)))
            ' A buffer with no outlet inside: the highway is replaced with no outlets, and no insert is tried.
            Utilities.polygonHighway = New GMap.NET.WindowsForms.GMapPolygon(New List(Of GMap.NET.PointLatLng) From {
                New GMap.NET.PointLatLng(3.155, -76.495), New GMap.NET.PointLatLng(3.17, -76.495), New GMap.NET.PointLatLng(3.17, -76.485), New GMap.NET.PointLatLng(3.155, -76.485), New GMap.NET.PointLatLng(3.155, -76.495)}, "hw")
            AnswerInputBox("J Road")
            d = Dialogs.Run(Sub() f.btn_Create_Area.PerformClick(), answer:=DialogResult.Yes)
            Assert.Equal({"this highway already exist, You want to replace it? J Road", "Finished"}, d.Messages)
            Assert.Equal("", Convert.ToString(QuadData.Scalar(linked)))
        Finally
            Utilities.polygonHighway = kept
            f.Close()
        End Try
    End Sub

    ''' <summary>Types text into Mono's InputBox (a plain Form with a TextBox) and presses OK, once.</summary>
    Private Shared Sub AnswerInputBox(text As String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType Is GetType(Form) AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               f.Controls.OfType(Of TextBox).First().Text = text
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
    End Sub

    ' FRM_RUN_PZ (old main TSB_CREATE_PZS_Click) "One site model": an outlet id that is not a number is refused.
    <Fact>
    Public Sub OneSitePriceModelNeedsANumericOutlet()
        TacData.Planner()
        Dim f As New FRM_RUN_PZ
        Dialogs.Run(AddressOf f.Show)
        AnswerInputBox("abc")
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"Input Must be numeric"}, d.Messages)
        f.Close()
    End Sub
    ' FRM_RUN_PZ "Run" with the volume-change box cleared stops at the message.
    <Fact>
    Public Sub PriceZonesRunNeedsANumericVolumeChange()
        TacData.Planner()
        Dim f As New FRM_RUN_PZ
        Dialogs.Run(AddressOf f.Show)
        f.TextBox2.Text = ""
        Dim d = Dialogs.Run(Sub() f.Run.PerformClick())
        Assert.Equal({"Input Must be numeric"}, d.Messages)
        f.Close()
    End Sub
    ' FRM_AREAS_POLYGONS_NEW "Rename" (InputBox) renames the clicked area and reloads the tree; a blank name is ignored.
    ' "Filter" saves the outlet filter of that area.
    <Fact>
    Public Sub AreasScreenRenamesTheAreaAndSavesItsOutletFilter()
        Make()
        For Each k In {"FOLDER.PNG", "SUBFOLDER.PNG", "FOLDER_OPEN.PNG", "SUBFOLDER_OPEN.PNG", "DORVANEXLogo.PNG"}
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16))
        Next
        Dim s = ZALLALIA.My.MySettings.Default, filter = s.OUTL_FILTER
        Dim f As New FRM_AREAS_POLYGONS_NEW
        f.INI(QuadData.Map(), Nothing, Utilities.photoList)
        Try
            Dialogs.Run(AddressOf f.Show)
            GetType(FRM_AREAS_POLYGONS_NEW).GetField("Clicked_Polygon_Node", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 8001)
            AnswerInputBox("   ")
            Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "TSM_RENAME_Click", Nothing, EventArgs.Empty))
            Assert.Empty(d.Messages)
            Assert.Equal("J Area", CStr(QuadData.Scalar("SELECT Area_Name FROM AREAS WHERE AREA_ID = 8001")))
            AnswerInputBox("J Renamed")
            d = Dialogs.Run(Sub() TacData.Invoke(f, "TSM_RENAME_Click", Nothing, EventArgs.Empty))
            Assert.Equal("J Renamed", CStr(QuadData.Scalar("SELECT Area_Name FROM AREAS WHERE AREA_ID = 8001")))
            Assert.Equal("J Renamed", Walk(f.MultiColumnTreeView1.Nodes).Single(Function(n) CStr(n.Tag) = "8001").Text)
            TacData.Invoke(f, "FilterAreaToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.EndsWith("AREAS_OUTL.AREA_ID =8001)", s.OUTL_FILTER)
        Finally
            s.OUTL_FILTER = filter : s.Save()
            f.Close()
        End Try
    End Sub
    ' Outlet_ViewerCST (main window logo action "Outlet Review", models other than LAGAS/NAGAS): setselectedEDS_ID + iniID + Show
    ' lists the outlets within the trade-area radius (5 miles of CR; 8003 is 8 away) with the area average row.
    <Fact>
    Public Sub OutletViewerListsTheTradeAreaWithinTheRadius()
        Make()
        QuadData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) VALUES (8003,0,1,'TEXACO','J Mid',2,3.075,-76.49,600,600,600,600,1)")
        QuadData.Sql("UPDATE VVSR_TAC SET OPER_VOL = CALC_VOL, FAC_SCR = IF(OUTL_ID = 8001, 10, 30) WHERE OUTL_ID BETWEEN 8001 AND 8003")
        QuadData.Sql("INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, CONV_RATE, ATCF) VALUES (8001,8001,0,0,0),(8001,8002,0,1,1),(8001,8003,0,8,8)")
        Dim s = ZALLALIA.My.MySettings.Default, kept = {s.TA_Source, s.TA_Distance}, unit = s.TA_UNIT
        s.TA_Source = 1 : s.TA_Distance = 5 : s.TA_UNIT = "MILES"
        ' Photos come from the photo web server: a closed local port here, so none is found.
        Dim photos = Utilities.Photos_Dir : Utilities.Photos_Dir = "http://127.0.0.1:9/"
        Dim f As New Outlet_ViewerCST
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.setselectedEDS_ID(8001)
                                    f.iniID(8001, QuadData.Map())
                                    f.Show()
                                End Sub)
            Assert.Empty(d.Messages)
            Dim names = QuadData.Column(f.DataGridView1, "NAME")
            Assert.Equal({"J Centre", "J Near", "T. Area"}, names.OrderBy(Function(x) x))
            Assert.StartsWith("8001 / STORE:", f.Text)
            ' Var Inver (FAC_SCR 10 and 30) is coloured against the area average (20), not against another store.
            Dim g = f.DataGridView1
            Assert.Equal({Drawing.Color.Red, Drawing.Color.Empty}, {"J Centre", "T. Area"}.Select(Function(n) g.Rows(names.IndexOf(n)).Cells("Var Inver").Style.ForeColor))
            ' Also after a header click has sorted the average row last (by name).
            g.Sort(g.Columns("NAME"), System.ComponentModel.ListSortDirection.Ascending)
            TacData.Invoke(f, "DataGridView1_ColumnHeaderMouseClick", g, New DataGridViewCellMouseEventArgs(0, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.Equal({Drawing.Color.Red, Drawing.Color.Blue, Drawing.Color.Empty}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Var Inver").Style.ForeColor))
        Finally
            s.TA_Source = CInt(kept(0)) : s.TA_Distance = kept(1) : s.TA_UNIT = unit : s.Save()
            Utilities.Photos_Dir = photos
            f.Close()
        End Try
    End Sub
    ' The same list holds a nearby store's product 2 (diesel) row beside its product 1 row.
    <Fact>
    Public Sub OutletViewerListsTheProductTwoRowsOfNearbyStores()
        Make()
        QuadData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) VALUES (8002,0,2,'PRIMAX','J Near',1,3.065,-76.49,700,700,700,700,1)")
        QuadData.Sql("INSERT INTO CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, CONV_RATE, ATCF) VALUES (8001,8001,0,0,0),(8001,8002,0,1,1),(8001,8002,8040,2,2)") ' 8040: another tactic's row, not listed
        Dim s = ZALLALIA.My.MySettings.Default, kept = {s.TA_Source, s.TA_Distance}, unit = s.TA_UNIT
        s.TA_Source = 1 : s.TA_Distance = 5 : s.TA_UNIT = "MILES"
        Dim photos = Utilities.Photos_Dir : Utilities.Photos_Dir = "http://127.0.0.1:9/"
        Dim f As New Outlet_ViewerCST
        Try
            Dim d = Dialogs.Run(Sub()
                                    f.setselectedEDS_ID(8001)
                                    f.iniID(8001, QuadData.Map())
                                    f.Show()
                                End Sub)
            Assert.Empty(d.Messages)
            Assert.Equal({"J Centre", "J Near", "J Near", "T. Area"}, QuadData.Column(f.DataGridView1, "NAME").OrderBy(Function(x) x))
        Finally
            s.TA_Source = CInt(kept(0)) : s.TA_Distance = kept(1) : s.TA_UNIT = unit : s.Save()
            Utilities.Photos_Dir = photos
            f.Close()
        End Try
    End Sub
    ' frm_Quad_Rank_List (main window TS_BTN_QuadRank_Click) "Map" on the row under the mouse centres the map on that outlet.
    <Fact>
    Public Sub QuadRankListCentresTheMapOnTheRowUnderTheMouse()
        Make()
        QuadData.Sql("UPDATE OUTL SET CLIENT_ANS = 1 WHERE OUTL_ID BETWEEN 8001 AND 8003")
        QuadData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, OPER_VOL, ACTIVE) VALUES " &
                     "(8001,8001,1,'TERPEL','J Centre',1,100,100,100,100,1),(8002,8001,1,'PRIMAX','J Near',1,500,500,100,500,1),(8003,8001,1,'TEXACO','J Mid',2,600,600,900,600,1)")
        Dim map = QuadData.Map()
        Dim f As New frm_Quad_Rank_List
        Dim d = RunRankList(f, map)
        Assert.Empty(d.Messages)
        Dim row = QuadData.Column(f.DataGridView1, "DORVANEX ID").IndexOf("8003")
        TacData.Invoke(f, "dataGridView_CellMouseEnter", f.DataGridView1, New DataGridViewCellEventArgs(0, row))
        d = Dialogs.Run(Sub() TacData.Invoke(f, "MapaToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal(3.075, map.Position.Lat, 3)
        Assert.Equal(-76.49, map.Position.Lng, 3)
        f.Close()
    End Sub
    ' Opens the list on tactic 8001 and runs it on "GAS & DSL".
    Private Shared Function RunRankList(f As frm_Quad_Rank_List, map As GMap.NET.WindowsForms.GMapControl) As Dialogs
        Return Dialogs.Run(Sub()
                               f.ini("8001", "", map)
                               f.Show()
                               f.CBO_TM.ComboBox.Text = ""
                               f.cboProducts.ComboBox.SelectedIndex = f.cboProducts.ComboBox.FindStringExact("GAS & DSL")
                               f.TS_RUN.PerformClick()
                           End Sub)
    End Function
    ' The same list on "GAS & DSL" for a tactic where no outlet has volume: an empty list.
    <Fact>
    Public Sub QuadRankListOfATacticWithoutVolumeIsEmpty()
        Make()
        Dim f As New frm_Quad_Rank_List
        Dim d = RunRankList(f, QuadData.Map())
        Assert.Empty(d.Messages)
        Assert.Empty(QuadData.Column(f.DataGridView1, "DORVANEX ID"))
        f.Close()
    End Sub
End Class
