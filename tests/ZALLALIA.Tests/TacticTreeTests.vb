Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' TACTIC_MAIN's Tactic Analysis tree (TreeViewCSTtactic), rename and copy of a tactic, the tactics
''' compare (Frm_Shares_Compare_SF) and the results grid nothing opens (Frm_Tactic_Results): tactics 71xx.
''' </summary>
<Collection("ui")>
Public Class TacticTreeTests
    Implements IDisposable

    ''' <summary>
    ''' The range 7100-7199, the named copies and tactic 921's results are cleared both here and in
    ''' Dispose, so a test that stopped half-way still leaves the next one an empty range.
    ''' </summary>
    Public Sub New()
        TacData.Planner()
        Clear()
    End Sub

    ''' <summary>
    ''' A copy takes max(TACTIC_ID) + 1, which can fall outside 7100-7199, so copies are found by
    ''' their 'TT copy' description. The appended "7100" keeps the IN list from being empty: with no
    ''' copies the filter reads "in (7100)", and with copies 7201 and 7202 it reads "in
    ''' (7201,7202,7100)".
    ''' </summary>
    Private Shared Sub Clear()
        ' Copies get the next free id: found by name.
        Dim ids = String.Join(",", BD.QueryView("select TACTIC_ID from TACTIC where TACTIC_DESC like 'TT copy%'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).Concat({"7100"}))
        ' The same filter runs on each table that the tests write per tactic: outlets, results,
        ' demand growth (D), distances (CR), and last the tactic rows themselves.
        For Each t In {"OUTL_TAC", "VVSR_TAC", "D", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 7100 and 7199 or TACTIC_ID in (" & ids & ")")
        Next
        ' Tactic 921 has no TACTIC row of its own and lies outside the range, so only the results
        ' that TacticResultsGridShowsTheChangedOutletsOfItsTactic writes for it are removed.
        BD.QueryDelete("delete from VVSR_TAC where TACTIC_ID=921") ' the results grid's own tactic
    End Sub

    ''' <summary>
    ''' Shared state is reset for the next test, and every open form is disposed. ToList takes a
    ''' copy first, because disposing a form changes Application.OpenForms while it is being
    ''' enumerated.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        Utilities.gTreeCheckNodeWhere = ""
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>Types text into Mono's InputBox (a plain Form with a TextBox) and presses OK, once.</summary>
    Private Shared Sub AnswerInputBox(text As String)
        ' Call this before the click that opens the input box. That click blocks inside the modal
        ' box, so the answer has to come from this timer, whose ticks run every 50 ms on the UI
        ' message loop while the box is shown.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The exact type test matches only a plain Form such as the
                               ' InputBox. Every subclassed window, TACTIC_MAIN included, fails
                               ' it.
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType Is GetType(Form) AndAlso x.Visible)
                               If f Is Nothing Then Return
                               ' The timer is stopped before the answer is written, so it answers
                               ' one box only. Setting DialogResult closes the modal box as an OK
                               ' press would.
                               t.Stop()
                               f.Controls.OfType(Of TextBox).First().Text = text
                               f.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Collects every node of the multi-column tree depth first, then keeps the level-4 node whose
    ''' Tag matches. Outlet nodes sit below their tactic and carry the outlet id as Tag: outlet 7175
    ''' under tactic 7175 shares the tag "7175" but not the level. Returns Nothing when no tactic
    ''' node matches.
    ''' </summary>
    Friend Shared Function TacNode(f As TACTIC_MAIN, tag As String) As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        Dim all As New List(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        ' The lambda calls itself through the variable it is assigned to, and the closure captures
        ' that variable, so the recursion reaches nested Nodes collections at any depth.
        Dim walk As Action(Of IEnumerable) = Sub(ns)
                                                 For Each n As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In ns
                                                     all.Add(n) : walk(n.Nodes)
                                                 Next
                                             End Sub
        walk(f.MultiColumnTreeView1.Nodes)
        Return all.FirstOrDefault(Function(n) CStr(n.Tag) = tag AndAlso n.Level = 4)
    End Function

    ''' <summary>TACTIC_MAIN on the tactic's node, its tactic menu set as a right click sets it.</summary>
    Friend Shared Function MainOn(tactic As Integer) As TACTIC_MAIN
        ' Shared with TacticMainJobsTests. Pending messages are processed after Show and before
        ' the tree is searched. The node is then selected and the right-click handler is invoked
        ' with it, so the tactic menu items act on this tactic.
        Dim f As New TACTIC_MAIN
        Dialogs.Run(Sub() f.Show())
        Application.DoEvents()
        Dim n = TacNode(f, CStr(tactic))
        f.MultiColumnTreeView1.SelectedNode = n
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", n)
        Return f
    End Function

    ''' <summary>Opens the Tactic Analysis tree of the tactic as TACTIC_MAIN's menu does.</summary>
    Private Shared Function Analysis(tactic As Integer) As TreeViewCSTtactic
        ' The menu click must raise no message and leave exactly one Tactic Analysis window open,
        ' or Single throws.
        Dim m = MainOn(tactic)
        Dim d = Dialogs.Run(Sub() Invoke(m, "MarketAnalisysToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Return Application.OpenForms.OfType(Of TreeViewCSTtactic).Single()
    End Function

    ''' <summary>
    ''' Calls the private handler directly with a one-click event at (0, 0). Tests pass another
    ''' button only when a non-left click is meant.
    ''' </summary>
    Private Shared Sub Click(f As TreeViewCSTtactic, n As TreeNode, Optional button As MouseButtons = MouseButtons.Left)
        Invoke(f, "TreeView1_NodeMouseClick", Nothing, New TreeNodeMouseClickEventArgs(n, button, 1, 0, 0))
    End Sub

    Private Shared Function Grid(f As TreeViewCSTtactic) As DataGridView
        Return Ctl(f, "DataGridView1")
    End Function

    ''' <summary>
    ''' Builds tactic 7100: seed outlets 1 (TERPEL, 120000 to 110000) and 2 (PRIMAX, 150000), plus
    ''' new outlet 7100 (TERPEL, 40000 of product 1 and 9000 of product 2). Outlet 2 is then set to
    ''' operation type 2, which the tree shows as COCO while the others show CODO.
    ''' </summary>
    Private Shared Function Results() As Integer
        TacData.Tactic(7100, "TT analysis", 7100)
        TacData.Result(7100, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(7100, 2, 1, 0, "PRIMAX", 150000, 150000)
        TacData.Result(7100, 7100, 1, 2, "TERPEL", 0, 40000)
        TacData.Result(7100, 7100, 2, 2, "TERPEL", 0, 9000)
        BD.QueryUpdate("update VVSR_TAC set TYPE_OF_OPERATION=2 where TACTIC_ID=7100 and OUTL_ID=2")
        Return 7100
    End Function

    <Fact>
    Public Sub TacticAnalysisTreeListsEachProductsOutletsAndTheBrandGrid()
        Dim f = Analysis(Results())
        Dim tv As TreeView = Ctl(f, "TreeView1")
        Dim root = tv.Nodes(0)
        Assert.Equal("TT analysis", root.Text)
        Assert.Equal({"Gasoline", "Diesel", "G&D"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Dim gas = root.Nodes(0)
        ' Outlet nodes read "id/Site id type". They are sorted here because the test does not fix
        ' the tree's own order.
        Assert.Equal({"1/Site 1 CODO", "2/Site 2 COCO", "7100/Site 7100 CODO"}, gas.Nodes("MARKET").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(x) x).ToArray())
        ' A click on the product: one row per brand, then the market row.
        Dim d = Dialogs.Run(Sub() Click(f, gas))
        Assert.Empty(d.Messages)
        Assert.Equal("TT analysis | Gasoline", f.Text.Trim)
        Dim g = Grid(f)
        ' TERPEL sums outlets 1 and 7100, 110000 + 40000 = 150000. PRIMAX has outlet 2 with
        ' 150000. The market row counts all 3 outlets with 300000. The product 2 volume of 9000 is
        ' left out.
        Assert.Equal({"TERPEL 2 150000", "PRIMAX 1 150000", "Market 3 300000"},
                     g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Brand").Value & " " & r.Cells(1).Value & " " & r.Cells("Tot Vol").Value).ToArray())
        ' A click on the market node: its outlets, biggest first.
        Dialogs.Run(Sub() Click(f, gas.Nodes("MARKET")))
        ' By volume the order is 2 (150000), 1 (110000), 7100 (40000). Rows with a null or DBNull
        ' STORE ID are skipped before comparing.
        Assert.Equal({"2", "1", "7100"}, Grid(f).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not IsDBNull(r.Cells("STORE ID").Value) AndAlso r.Cells("STORE ID").Value IsNot Nothing).Select(Function(r) CStr(r.Cells("STORE ID").Value)).ToArray())
    End Sub

    <Fact>
    Public Sub CheckedOutletsOpenMassTacticsWithThemTicked()
        Dim f = Analysis(Results())
        Dim tv As TreeView = Ctl(f, "TreeView1")
        Dim market = tv.Nodes(0).Nodes(0).Nodes("MARKET")
        market.Nodes("1").Checked = True ' outlet 1 (CODO)
        ' Checking the market node then checks only its outlets of the same type of operation.
        market.Checked = True
        ' Outlets 1 and 7100 are both CODO, so they end up checked. Outlet 2 is COCO and stays
        ' unchecked.
        Assert.Equal({"1 True", "2 False", "7100 True"}, market.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name & " " & n.Checked).OrderBy(Function(x) x).ToArray())
        Dim d = Dialogs.Run(Sub() Invoke(f, "AutomaticTacticsToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        ' The mass tactics window receives the checked outlets and must be the only one open.
        Dim at = Application.OpenForms.OfType(Of frmAutoTactics2).Single()
        Assert.Equal({"1"}, at.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("OUTL_ID").Value)).ToArray()) ' 7100 is new: not in OUTL
    End Sub

    <Fact>
    Public Sub MassTacticsWithoutACheckedOutletSaysSo()
        Dim f = Analysis(Results())
        Dim d = Dialogs.Run(Sub() Invoke(f, "AutomaticTacticsToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        ' With nothing checked, the click only shows this message and opens no window.
        Assert.Equal({"No nodes selected"}, d.Messages)
        Assert.Empty(Application.OpenForms.OfType(Of frmAutoTactics2))
    End Sub

    <Fact>
    Public Sub TacticIsRenamed()
        TacData.Tactic(7110, "TT rename")
        Dim f = MainOn(7110)
        AnswerInputBox("TT renamed")
        ' The Yes answer confirms the rename. The input box is a form, not a message, so only the
        ' confirmation is recorded.
        Dim d = Dialogs.Run(Sub() Ctl(f, "CambiarNombreToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"Are you sure you want to Rename this Tactic?  This action cannot be undone... "}, d.Messages)
        Assert.Equal("TT renamed", CStr(TacData.Scalar("select TACTIC_DESC from TACTIC where TACTIC_ID=7110")))
        Assert.Equal("TT renamed", TacNode(f, "7110").Text) ' the tree is reloaded
    End Sub

    <Fact>
    Public Sub RenameToATakenOrEmptyNameSaysSo()
        TacData.Tactic(7111, "TT rename A") : TacData.Tactic(7112, "TT rename B")
        Dim f = MainOn(7111)
        ' The first attempt reuses tactic 7112's name and the second gives an empty name. Last()
        ' skips the confirmation that comes before each refusal, and the final check shows that
        ' neither attempt changed the description.
        AnswerInputBox("TT rename B")
        Dim d = Dialogs.Run(Sub() Ctl(f, "CambiarNombreToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal("Chosen File Name already exist. Please choose a different name", d.Messages.Last())
        AnswerInputBox("")
        d = Dialogs.Run(Sub() Ctl(f, "CambiarNombreToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal("Invalid file name", d.Messages.Last())
        Assert.Equal("TT rename A", CStr(TacData.Scalar("select TACTIC_DESC from TACTIC where TACTIC_ID=7111")))
    End Sub

    <Fact>
    Public Sub TacticIsCopiedWithItsOutletsAndGrowth()
        ' The source holds new outlets 7120 and 7121 and one demand growth row with DMD_ID 1 and
        ' GAS_DEMAND 65000.
        TacData.Tactic(7120, "TT source", 7120, 7121)
        BD.QueryInsert("insert into D (TACTIC_ID, DMD_ID, AUTO_CNT, POPULATION_CNT, MED_HH_INC_AMT, HSEHLD_CNT, GAS_DEMAND, CST_DEMAND) values (7120, 1, 2, 200, 100, 50, 65000, 520)")
        ' Read before the copy, because the copy takes the current max + 1.
        Dim nextId = CInt(TacData.Scalar("select max(TACTIC_ID) from TACTIC")) + 1
        Dim f = MainOn(7120)
        AnswerInputBox("TT copy")
        Dim d = Dialogs.Run(Sub() Ctl(f, "CopiarToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        ' The one Yes answer confirms the copy and also accepts copying the demand growth.
        Assert.Equal({"This tactica has demand growth. Do you want to copy the demand Growth as well? ", "Tactic successfully copied..."}, d.Messages)
        Dim t = BD.QueryView("select TACTIC_DESC, LEVEL1, LEVEL2 from TACTIC where TACTIC_ID=" & nextId).Rows(0)
        Assert.Equal({"TT copy", "Tests", "Tactics"}, t.ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal("7120 7121", String.Join(" ", BD.QueryView("select OUTL_ID from OUTL_TAC where TACTIC_ID=" & nextId & " order by OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        ' The copied growth row keeps GAS_DEMAND 65000, but its expected DMD_ID is 100, not the
        ' source's 1.
        Assert.Equal("100 65000", String.Join(" ", BD.QueryView("select DMD_ID, GAS_DEMAND from D where TACTIC_ID=" & nextId).Rows(0).ItemArray))
        Assert.NotNull(TacNode(f, CStr(nextId)))
    End Sub

    <Fact>
    Public Sub DeletedTacticTakesItsGrowthAndDistancesWithIt()
        TacData.Tactic(7125, "TT delete", 7125)
        BD.QueryInsert("insert into D (TACTIC_ID, DMD_ID, GAS_DEMAND) values (7125, 1, 65000)")
        BD.QueryInsert("insert into CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) values (7125, 7125, 1, 1.5)")
        Dim f = MainOn(7125)
        ' The menu Delete is confirmed with Yes. The test then checks the growth and distance rows
        ' left under the deleted id.
        Dialogs.Run(Sub() Ctl(f, "EliminarToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        ' A later tactic that gets this id (copies and new tactics take max + 1) must not inherit them.
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from D where TACTIC_ID=7125")))
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from CR where TACTIC_ID=7125")))
    End Sub

    <Fact>
    Public Sub CopyToATakenNameSaysSo()
        TacData.Tactic(7130, "TT copy taken")
        ' The count taken before the attempt shows that the refused copy adds no TACTIC row.
        Dim n = CInt(TacData.Scalar("select count(*) from TACTIC"))
        Dim f = MainOn(7130)
        AnswerInputBox("TT copy taken")
        Dim d = Dialogs.Run(Sub() Ctl(f, "CopiarToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"Chosen File Name Already exist. Please choose a different name"}, d.Messages)
        Assert.Equal(n, CInt(TacData.Scalar("select count(*) from TACTIC")))
    End Sub

    <Fact>
    Public Sub CompareTwoTacticsOutletsShowsTheFirstAgainstTheSecond()
        ' Tactic 7140 has outlet 1 at 110000 and new outlet 7140 at 30000. Tactic 7141 has outlet
        ' 1 at 100000. Only 7140 has the product 2 volume of 8000.
        TacData.Tactic(7140, "TT cmp A", 7140) : TacData.Tactic(7141, "TT cmp B")
        TacData.Result(7140, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(7140, 7140, 1, 2, "PRIMAX", 0, 30000)
        TacData.Result(7141, 1, 1, 0, "TERPEL", 120000, 100000)
        TacData.Result(7140, 1, 2, 0, "TERPEL", 0, 8000) ' product 2 (DSL), only in the first
        Dim f As New Frm_Shares_Compare_SF ' as TACTIC_MAIN's "Compare 2 Tactics" opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' The two combos pick the tactics, and the Outlets box switches the compare from brands to
        ' outlets.
        f.TS_CBO_TAC1.ComboBox.SelectedValue = "7140" : f.TS_CBO_TAC2.ComboBox.SelectedValue = "7141"
        f.ToolStripCheckBox1.Checked = True ' Outlets
        d = Dialogs.Run(Sub() Invoke(f, "ToolStripButton1_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal("7140 Vs. 7141", f.Text)
        Dim g As DataTable = f.GridGroupingControl1.DataSource
        ' Outlet 1 is 10000 better in the first tactic; the new outlet is only in the first.
        Assert.Equal({"PRIMAX 7140 30000 30000", "TERPEL 1 110000 10000"},
                     g.Rows.Cast(Of DataRow).Select(Function(r) r("Brand") & " " & r("EDS") & " " & r("Calc Vol") & " " & r("Diff")).ToArray())
        ' In the DSL view only tactic 7140 has a volume, so its 8000 is also the whole Diff.
        f.TS_cbo_PROD.SelectedIndex = 1 ' DSL
        d = Dialogs.Run(Sub() Invoke(f, "ToolStripButton1_Click", Nothing, EventArgs.Empty))
        g = f.GridGroupingControl1.DataSource
        Assert.Equal({"TERPEL 1 8000 8000"}, g.Rows.Cast(Of DataRow).Select(Function(r) r("Brand") & " " & r("EDS") & " " & r("Calc Vol") & " " & r("Diff")).ToArray())
    End Sub

    <Fact>
    Public Sub CompareTwoTacticsSharesShowsTheBrandDifferences()
        TacData.Tactic(7150, "TT shr A") : TacData.Tactic(7151, "TT shr B")
        ' Tactic 7150 splits 200000 evenly, 100000 each. Tactic 7151 gives TERPEL 50000 and PRIMAX
        ' 150000.
        TacData.Result(7150, 1, 1, 0, "TERPEL", 120000, 100000) : TacData.Result(7150, 2, 1, 0, "PRIMAX", 150000, 100000)
        TacData.Result(7151, 1, 1, 0, "TERPEL", 120000, 50000) : TacData.Result(7151, 2, 1, 0, "PRIMAX", 150000, 150000)
        Dim f As New Frm_Shares_Compare_SF
        Dialogs.Run(Sub() f.Show())
        f.TS_CBO_TAC1.ComboBox.SelectedValue = "7150" : f.TS_CBO_TAC2.ComboBox.SelectedValue = "7151"
        Dim d = Dialogs.Run(Sub() Invoke(f, "ToolStripButton1_Click", Nothing, EventArgs.Empty)) ' Brands
        Assert.Empty(d.Messages)
        ' TERPEL: T Vol Diff is 100000 - 50000 = 50000, and MS goes from 50 to 25, a diff of 25.
        ' PRIMAX: -50000 and 50 - 75 = -25. The "ZZZ" sort key keeps Market last whatever row
        ' order the grid holds.
        Dim g As DataTable = f.GridGroupingControl1.DataSource
        ' Each Diff is the first tactic minus the second; the Market row closes the list.
        Assert.Equal({"PRIMAX 1 100000 -50000 50 -25", "TERPEL 1 100000 50000 50 25", "Market 2"},
                     g.Rows.Cast(Of DataRow).OrderBy(Function(r) If(CStr(r("Brand")) = "Market", "ZZZ", CStr(r("Brand")))).Select(Function(r) r("Brand") & " " & CInt(r("N. Outlets")) & If(CStr(r("Brand")) = "Market", "", " " & CDbl(r("T Vol")) & " " & CDbl(r("T Vol Diff")) & " " & CDbl(r("MS")) & " " & CDbl(r("MS Diff")))).ToArray())
        ' Market: 200000 over 2 outlets in both tactics; all of the shares.
        Dim m = g.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Brand")) = "Market")
        ' A Vol is 200000 over 2 outlets, 100000. Every market Diff is 0 because both tactics have
        ' the same total and outlet count.
        Assert.Equal({2, 0, 200000, 0, 100000, 0, 100, 0, 100, 0, 1, 0},
                     {"N. Outlets", "OUTL Diff", "T Vol", "T Vol Diff", "A Vol", "A Vol Diff", "MS", "MS Diff", "OS", "OS Diff", "ME", "ME Diff"}.Select(Function(c) CDbl(m(c))).ToArray())
    End Sub

    <Fact>
    Public Sub TacticResultsGridShowsTheChangedOutletsOfItsTactic()
        ' Frm_Tactic_Results reads tactic 921, product 1 (set in its Load); nothing opens it.
        TacData.Result(921, 7160, 1, 2, "TERPEL", 0, 40000)
        ' Outlet 1 is expected as 110000 against its base 120000: Diff -10000, and -10000 / 120000
        ' is -8.33%, shown as -8. New outlet 7160 has its whole 40000 as Diff, which is 100%.
        TacData.Result(921, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(921, 2, 1, 0, "PRIMAX", 150000, 150000) ' unchanged base outlet: not listed
        TacData.Result(921, 7160, 2, 2, "TERPEL", 0, 9000) ' other product
        Dim f As New Frm_Tactic_Results
        ' The results form gets a map control of its own before it is shown, and showing it must
        ' raise no message.
        f.ini(New GMap.NET.WindowsForms.GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim g As DataTable = f.GridDataBoundGrid1.DataSource
        Assert.Equal({"7160 N 40000 40000 100", "1 B 110000 -10000 -8"}, g.Rows.Cast(Of DataRow).Select(Function(r) r("STORE") & " " & r("S") & " " & r("Calc Vol") & " " & r("Diff") & " " & r("%")).ToArray())
    End Sub

    <Fact>
    Public Sub EarlierTacticTreeListsATacticInAFolderNamedWithAnApostrophe()
        ' The doubled quote is SQL escaping, so the stored LEVEL1 is O'Neil. The tactic sits under
        ' the folder and then under LEVEL2 'Tests', hence Nodes(0).Nodes(0).
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, UserID) values (7190, 'TT quote', 'O''Neil', 'Tests', 1)")
        Dim f As New Ejecutar_Estrategia ' the earlier main window's tactic tree
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim folder = f.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "O'Neil")
        Assert.Equal("TT quote", folder.Nodes(0).Nodes(0).Text)
    End Sub

    <Fact>
    Public Sub TacticTreeListsATacticInAFolderNamedWithAnApostrophe()
        ' Same apostrophe folder, loaded this time by TACTIC_MAIN's multi-column tree.
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, UserID) values (7191, 'TT quote main', 'O''Neil', 'Tests', 1)")
        Dim f As New TACTIC_MAIN
        Dim d = Dialogs.Run(Sub() f.Show())
        Application.DoEvents()
        Assert.Empty(d.Messages)
        Assert.Equal("TT quote main", TacNode(f, "7191").Text)
    End Sub

    <Fact>
    Public Sub TacticTreeListsATacticWithoutARunError()
        TacData.Tactic(7192, "TT no run error")
        ' The tree must still list a tactic whose RUN_ERROR is NULL, without a message.
        BD.QueryUpdate("update TACTIC set RUN_ERROR=NULL where TACTIC_ID=7192")
        Dim f As New TACTIC_MAIN
        Dim d = Dialogs.Run(Sub() f.Show())
        Application.DoEvents()
        Assert.Empty(d.Messages)
        Assert.Equal("TT no run error", TacNode(f, "7192").Text)
    End Sub

    <Fact>
    Public Sub OutletIsCopiedIntoAnotherTacticAndItsDistancesFlushed()
        ' The destination already has a distance row. Pasting the outlet is expected to remove it,
        ' and the pasted row keeps OUTL_ID 7170.
        TacData.Tactic(7170, "TT paste src", 7170) : TacData.Tactic(7171, "TT paste dest", 7171)
        BD.QueryInsert("insert into CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) values (7171, 7171, 1, 1.5)")
        Dim f = MainOn(7170)
        ' The right click on the outlet node sets the Copy item, and the right click on the
        ' destination tactic sets Paste, in that order.
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", TacNode(f, "7170").Nodes(0)) ' the outlet's menu: Copy
        Ctl(f, "TSM_COPY_OUTL").PerformClick()
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", TacNode(f, "7171")) ' the target tactic's menu: Paste
        Dim d = Dialogs.Run(Sub() Invoke(f, "Paste_TSM_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"STORE was added"}, d.Messages)
        Assert.Equal("7170 7171", String.Join(" ", BD.QueryView("select OUTL_ID from OUTL_TAC where TACTIC_ID=7171 order by OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from CR where TACTIC_ID=7171")))
        ' Pasted again: same place.
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", TacNode(f, "7170").Nodes(0))
        Ctl(f, "TSM_COPY_OUTL").PerformClick()
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", TacNode(f, "7171"))
        d = Dialogs.Run(Sub() Invoke(f, "Paste_TSM_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"Error: You are trying to add an outlet with duplicate coordinates...Outlet 7170 was not pasted."}, d.Messages)
    End Sub

    <Fact>
    Public Sub OutletIsDeletedFromTheTactic()
        TacData.Tactic(7175, "TT del outlet", 7175, 7176)
        ' RAN is set to 1 first, so that the delete can be seen resetting it to 0.
        BD.QueryUpdate("update TACTIC set RAN=1 where TACTIC_ID=7175")
        Dim f = MainOn(7175)
        ' The outlet node is found by Tag among tactic 7175's children, so the one deleted is 7176
        ' and 7175 is kept.
        Dim o = TacNode(f, "7175").Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).First(Function(n) CStr(n.Tag) = "7176")
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", o)
        Dim d = Dialogs.Run(Sub() Ctl(f, "TSM_Delete_OUTL").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal({"Are you sure you want to delete this outlet?  This action cannot be undone... "}, d.Messages)
        Assert.Equal("7175", String.Join(" ", BD.QueryView("select OUTL_ID from OUTL_TAC where TACTIC_ID=7175").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        Assert.Equal(0, CInt(TacData.Scalar("select RAN from TACTIC where TACTIC_ID=7175")))
    End Sub

    <Fact>
    Public Sub VolumeLimitIsSetAndMustBeANumber()
        TacData.Tactic(7180, "TT limit")
        Dim f = MainOn(7180)
        ' A number is stored without a message. "lots" is refused, and the earlier 250 stays.
        AnswerInputBox("250")
        Dim d = Dialogs.Run(Sub() Ctl(f, "ChangeTacticVolumeLimitToolStripMenuItem").PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal(250, CInt(TacData.Scalar("select VOLUME_LIMIT from TACTIC where TACTIC_ID=7180")))
        AnswerInputBox("lots")
        d = Dialogs.Run(Sub() Ctl(f, "ChangeTacticVolumeLimitToolStripMenuItem").PerformClick())
        Assert.Equal({"Limit should an integer. Change was not performed..."}, d.Messages)
        Assert.Equal(250, CInt(TacData.Scalar("select VOLUME_LIMIT from TACTIC where TACTIC_ID=7180")))
    End Sub
End Class

''' <summary>TACTIC_MAIN's run lock, Distance Flush and default view: tactics 7900-7949.</summary>
<Collection("ui")>
Public Class TacticMainJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The SETTINGS row as it stood before the test. Its run lock and default tactic are written
    ''' back in Dispose.
    ''' </summary>
    Private ReadOnly saved As DataRow

    Public Sub New()
        TacData.Planner()
        saved = BD.QueryView("select RUNNNG_TACTIC, MAIN_TACTIC_ID from SETTINGS").Rows(0)
        Clear()
    End Sub

    ''' <summary>
    ''' Only tactics 7900-7949 and their outlets and distances are cleared, before each test and
    ''' after it.
    ''' </summary>
    Private Shared Sub Clear()
        For Each t In {"OUTL_TAC", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 7900 and 7949")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        ' Restores both settings values that the tests change: RUNNNG_TACTIC and MAIN_TACTIC_ID.
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=" & CInt(saved(0)) & ", MAIN_TACTIC_ID=" & CInt(saved(1)))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub RunIsRefusedWhileLockedAndUnlockClearsTheLock()
        TacData.Tactic(7900, "TT run lock", 7900)
        ' With the lock set to 1, a run is first confirmed with Yes and then refused, which makes
        ' two messages.
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=1")
        Dim f = TacticTreeTests.MainOn(7900)
        Dim d = Dialogs.Run(Sub() Invoke(f, "ToolStripButton4_Click", Nothing, EventArgs.Empty), answer:=DialogResult.Yes)
        Assert.Equal(2, d.Messages.Count)
        Assert.Equal("Do you want to run TT run lock", d.Messages(0))
        Assert.StartsWith("Either another user may be running a tactic", d.Messages(1))
        ' Unlock has to bring RUNNNG_TACTIC back to 0 before the menu run below. That run is then
        ' refused only because an outlet node is selected.
        Invoke(f, "ToolStripButton3_Click_1", Nothing, EventArgs.Empty) ' Unlock
        Assert.Equal(0, CInt(TacData.Scalar("select RUNNNG_TACTIC from SETTINGS")))
        ' Run from the menu on an outlet node.
        f.MultiColumnTreeView1.SelectedNode = TacticTreeTests.TacNode(f, "7900").Nodes(0)
        d = Dialogs.Run(Sub() Invoke(f, "EjecutarToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"Must select a tactic node"}, d.Messages)
    End Sub

    <Fact>
    Public Sub DistanceFlushDeletesTheTacticsDistances()
        TacData.Tactic(7910, "TT flush", 7910) : TacData.Tactic(7911, "TT flush other", 7911)
        ' Tactic 7910 has distances in both directions with outlet 1, and tactic 7911 has one of
        ' its own. The flush must remove both 7910 rows and leave 7911's.
        BD.QueryInsert("insert into CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) values (7910, 7910, 1, 1.5), (7910, 1, 7910, 1.2), (7911, 7911, 1, 1.1)")
        Dim f = TacticTreeTests.MainOn(7910)
        Dim d = Dialogs.Run(Sub() Invoke(f, "DistanceFlushToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"Done"}, d.Messages)
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from CR where TACTIC_ID=7910")))
        Assert.Equal(1, CInt(TacData.Scalar("select count(*) from CR where TACTIC_ID=7911")))
    End Sub

    <Fact>
    Public Sub SetAsDefaultViewStoresTheTactic()
        TacData.Tactic(7920, "TT default view")
        Dim f = TacticTreeTests.MainOn(7920)
        ' The menu item writes the selected tactic into SETTINGS.MAIN_TACTIC_ID without a message.
        Dim d = Dialogs.Run(Sub() Invoke(f, "SetAsDefaultViewToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Assert.Equal(7920, CInt(TacData.Scalar("select MAIN_TACTIC_ID from SETTINGS")))
    End Sub
End Class
