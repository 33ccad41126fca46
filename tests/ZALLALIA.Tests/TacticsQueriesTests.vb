Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Test data of the tactics and queries screens: tactics 95xx and outlets 95xx of their own on the seed market.</summary>
Friend Module TacData
    ''' <summary>
    ''' Returns the first cell of the first row of the view BD.QueryView gives for the statement. A
    ''' statement that yields no rows makes Rows(0) throw an IndexOutOfRangeException, so callers
    ''' pass aggregates such as max, count or group_concat, or select a row the test has just
    ''' written.
    ''' </summary>
    Friend Function Scalar(sql As String) As Object
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    ''' <summary>A control of a form declared Private in its designer.</summary>
    Friend Function Ctl(f As Object, name As String) As Object
        ' Designer controls declared WithEvents are compiled as properties over a hidden backing
        ' field, so the lookup goes through GetProperty with NonPublic included. A name with no
        ' such property makes GetProperty return Nothing, and then GetValue throws a
        ' NullReferenceException.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Return f.GetType.GetProperty(name, flags).GetValue(f)
    End Function

    ''' <summary>Runs a Private method of a form (a handler, as its control would).</summary>
    Friend Sub Invoke(f As Object, name As String, ParamArray args As Object())
        ' The method is found by name alone, so a name with several overloads makes GetMethod
        ' throw an AmbiguousMatchException. The args are passed by position: event handlers get
        ' (Nothing, EventArgs.Empty) for sender and e, and the right-click handler gets the single
        ' tree node.
        f.GetType.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>The globals the main window sets for a planner (LA) market, as DORVANEX_MAINFORM_2020.FormLoad does.</summary>
    Friend Sub Planner()
        ' Every test class calls this first in its constructor, before any form is created,
        ' because the forms read these shared values as they load. Active_TACTIC_ID starts at 0,
        ' and the tests that need a current tactic set it themselves.
        Market.UseDemo()
        Utilities.Model = "LAGAS" : Utilities._AppID = 2 : Utilities.Version1 = 1
        Utilities.Language = "English" : Utilities.ApplicationEmpresaUser = "DORVANEX" : Utilities.ApplicationUserID = 1
        Utilities.Active_TACTIC_ID = 0 : Utilities.Active_Product = 1 : Utilities.Market_Name = "Demo Market"
        ' The tree's icons: the main window loads the logos into photoList at login (one is enough, Key_Num falls back to 0).
        If Utilities.photoList.Images.Count = 0 Then Utilities.photoList.Images.Add("MARKET", New Drawing.Bitmap(22, 22))
    End Sub

    ''' <summary>Removes the 95xx tactics and outlets of these tests.</summary>
    Friend Sub Clear()
        ' The TACTIC row goes last, after the tables that carry its TACTIC_ID. The range 9500 to
        ' 9599 covers every fixed tactic ID that TacticsTests and QueriesTests write, and it also
        ' covers the 9531 and 9532 the mass-tactics test expects.
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 9500 and 9599")
        Next
    End Sub

    ''' <summary>A tactic 95xx in folder Tests/Tactics, with outlets placed at the given coordinates.</summary>
    Friend Sub Tactic(id As Integer, name As String, ParamArray outlets As Integer())
        ' The name is put into a single-quoted literal as it stands, so the test names passed here
        ' contain no apostrophe. LEVEL1 and LEVEL2 place every tactic under the folders Tests and
        ' Tactics, which the tree test reads back as the tactic node's parents.
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, UserID) values (" & id & ", '" & name & "', 'Tests', 'Tactics', 1)")
        ' An empty outlets list leaves the tactic with no OUTL_TAC rows, as the compare test's
        ' first tactic and the seed tactics of the mass and move tests have.
        For Each o In outlets
            ' Mod binds tighter than &, so the latitude text is "4.6" followed by the outlet ID
            ' modulo 100. Outlet 9510 gives 4.610, 9601 gives 4.61 and 9600 gives 4.60, which
            ' keeps the outlets of one tactic at distinct points while the longitude stays -74.1.
            BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, TACTIC_ID, Tac_Type, LATY_NUM, LONX_NUM) values (" & o & ", " & id & ", 2, 4.6" & o Mod 100 & ", -74.1)")
        Next
    End Sub

    ''' <summary>Result rows of a tactic (VVSR_TAC), as a run writes them: outlet, product, type, brand, survey and calculated volume.</summary>
    Friend Sub Result(tac As Integer, outl As Integer, prod As Integer, type As Integer, brand As String, survey As Double, calc As Double)
        ' Each derived volume is a fixed multiple of calc: LOC_VOL 1.3, FL_VOL 1.2, BRD_VOL 1.1,
        ' PRICE_VOL 1.05 and OPER_VOL 1.0. Diff is calc minus survey, so calc 40000 gives 52000,
        ' 48000, 44000, 42000 and 40000, the figures the charts assert. The & operator formats the
        ' doubles with the current culture, so rows are written while a period is the decimal
        ' separator; the radar test changes culture only after its rows exist.
        BD.QueryInsert("insert into VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, Tac_Type, BR_NAME, OUTL_NAME, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, CALC_AFT_CIERRE, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, Diff, ACTIVE, DMD_SCR, TRAFFIC_SCR, FAC_SCR, BA_SCR, BC_SCR, PRICE_SCR, MERCH_SCR, AREA_SCR, OPER_SCR) values (" &
                       outl & "," & tac & "," & prod & "," & type & ",'" & brand & "','Site " & outl & "',1,4.65,-74.1," & survey & "," & calc & "," & calc & "," & calc * 1.3 & "," & calc * 1.2 & "," & calc * 1.1 & "," & calc * 1.05 & "," & calc & "," & calc - survey & ",1,5,5,5,5,1,5,5,50,50)")
    End Sub
End Module

''' <summary>Creating, listing and comparing tactics (TACTIC_MAIN and the windows it opens).</summary>
<Collection("ui")>
Public Class TacticsTests
    Implements IDisposable
    ''' <summary>
    ''' Both tables are snapshotted by Market.Keep when the instance is built, before any test
    ''' writes brand summaries, and are given back to Market.Restore in Dispose. xUnit builds a new
    ''' instance for each test, so every test starts from the seed's rows.
    ''' </summary>
    Private ReadOnly seeded As DataTable = Market.Keep("DEMO_MARKET.BRAND"), seededTac As DataTable = Market.Keep("DEMO_MARKET.BRAND_TAC") ' the compare's brand summaries (product 5)

    ''' <summary>
    ''' Clear also removes rows left by a run that stopped before Dispose, so a test never meets
    ''' another run's 95xx tactics.
    ''' </summary>
    Public Sub New()
        TacData.Planner()
        TacData.Clear()
    End Sub

    ''' <summary>
    ''' Rows are removed first, then every open form is disposed from a copied list, because
    ''' disposing a form removes it from the live OpenForms collection. The brand snapshots are
    ''' restored last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TacData.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Market.Restore("DEMO_MARKET.BRAND", seeded) : Market.Restore("DEMO_MARKET.BRAND_TAC", seededTac)
    End Sub

    <Fact>
    Public Sub NewTacticIsCreatedInTheChosenFolder()
        ' The expected ID is read before the dialog saves, so the test relies on nothing else
        ' adding a tactic in between. The row it creates can fall outside 9500 to 9599, so the
        ' test deletes it itself.
        Dim nextId = CInt(TacData.Scalar("select max(TACTIC_ID) from TACTIC")) + 1
        Dim f As New Save_Tac_Frm
        f.setLatLon(4.65F, -74.1F)
        f.Show()
        f.TS_CKBX_NEW_TAC.Checked = True
        Ctl(f, "cboFolder").Text = "Tests" : Ctl(f, "cboSubfolder").Text = "Tactics"
        Ctl(f, "Save_Name_Box").Text = "Tac new site"
        ' The save runs inside Dialogs.Run so that its messages can be checked. An empty list,
        ' New_Tactic_id equal to the predicted ID and NB_Cancel_Early left False together mean the
        ' save went through.
        Dim d = Dialogs.Run(Sub() f.Btn_SaveTac.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal(nextId, Utilities.New_Tactic_id)
        Assert.False(Utilities.NB_Cancel_Early)
        ' The row is read and then removed before its values are compared, so a wrong description
        ' or folder still leaves no tactic behind.
        Dim r = BD.QueryView("select TACTIC_DESC, LEVEL1, LEVEL2 from TACTIC where TACTIC_ID=" & nextId).Rows(0)
        BD.QueryDelete("delete from TACTIC where TACTIC_ID=" & nextId)
        Assert.Equal({"Tac new site", "Tests", "Tactics"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
    End Sub

    <Fact>
    Public Sub ViewResultsListsTheChangedOutletsBiggestChangeFirst()
        ' Outlet 9510 is both the tactic's OUTL_TAC entry and the new site in its Tac_Type 2
        ' result rows. Outlets 1 and 2 are base outlets of the seed.
        TacData.Tactic(9510, "Tac view", 9510)
        TacData.Result(9510, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(9510, 2, 1, 0, "PRIMAX", 150000, 150000) ' unchanged base outlet: not listed
        TacData.Result(9510, 9510, 1, 2, "TERPEL", 0, 40000)
        TacData.Result(9510, 9510, 2, 2, "TERPEL", 0, 9000) ' other product
        Dim f As New frmViewTactic
        ' Tactic 9510 is passed by ID. The window's title is built from the tactic's LEVEL1,
        ' LEVEL2 and description, joined by slashes.
        f._INI(Nothing, 9510, 255)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Tactic Results: Tests/Tactics/Tac view", f.Text)
        Dim g As DataGridView = Ctl(f, "DataGridView1")
        ' Each row becomes "STORE S Diff". Outlet 9510 shows N with 40000 (survey 0, calc 40000)
        ' and outlet 1 shows B with 110000 - 120000 = -10000. Outlet 2, whose Diff is 0, and the
        ' product 2 row are left out, and 40000 comes first as the larger change.
        Dim rows = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("STORE").Value & " " & r.Cells("S").Value & " " & r.Cells("Diff").Value).ToArray()
        Assert.Equal({"9510 N 40000", "1 B -10000"}, rows)
    End Sub

    <Fact>
    Public Sub ViewResultsNebOfGasAndDieselPutsTheBaseCaseBeforeTheTactic()
        TacData.Tactic(9515, "Tac view NEB", 9515)
        TacData.Result(9515, 9515, 1, 2, "MOBIL", 0, 60000)
        Dim f As New frmViewTactic
        f._INI(Nothing, 9515, 255)
        ' Show, the product change, the NEB choice and Button1 all run in one Dialogs.Run, so
        ' messages from both the load and the refresh are recorded.
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.cboProduct.SelectedValue = "5" ' GASOLINE & DIESEL
                                Ctl(f, "rbNEB").Checked = True
                                f.Button1.PerformClick()
                            End Sub)
        Assert.Empty(d.Messages)
        ' The grid's DataSource is read back as the DataTable the screen built, so the before and
        ' after volume columns can be selected by name and filtered by brand.
        Dim g As DataTable = Ctl(f, "DataGridView1").DataSource
        ' MOBIL's base outlets (gas 100000, diesel 50000) before, the tactic's MOBIL outlet after.
        Assert.Equal({"100000 60000", "50000 60000"}, g.Select("Brand = 'MOBIL'", "[Tot Vol Bef] desc").Select(Function(r) r("Tot Vol Bef") & " " & r("Tot Vol Aft")).ToArray())
        ' The MARKET total row closes the table, so its first column is read from the last row.
        Assert.Equal("MARKET", g.Rows(g.Rows.Count - 1)(0))
    End Sub

    <Fact>
    Public Sub CompareTwoTacticsShowsTheSecondMinusTheFirst()
        ' Tactic 9520 has no outlet of its own and only changes base outlet 1. Tactic 9521 changes
        ' the same outlet further and adds the new outlet 9521.
        TacData.Tactic(9520, "Tac compare A") : TacData.Tactic(9521, "Tac compare B", 9521)
        TacData.Result(9520, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(9521, 1, 1, 0, "TERPEL", 120000, 100000)
        TacData.Result(9521, 9521, 1, 2, "PRIMAX", 0, 30000)
        Dim f As New frmCompare2tactics
        f.Show()
        ' The tactic pickers are toolstrip combos, so their inner ComboBox takes the selected
        ' value, given as text.
        f.cboTactic1.ComboBox.SelectedValue = "9520" : f.cboTactic2.ComboBox.SelectedValue = "9521"
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Empty(d.Messages)
        ' New outlet 9521 has 30000 in the second tactic against nothing in the first, so both
        ' columns show 30000. Outlet 1's calculated volume drops from 110000 to 100000, so both
        ' columns show -10000, and rows come in that order.
        Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("EDS").Value & " " & r.Cells("Tactic Volume").Value & " " & r.Cells("Diff").Value).ToArray()
        Assert.Equal({"9521 30000 30000", "1 -10000 -10000"}, rows)
        ' Shares of gasoline and diesel together (product 5, in a market that models it): TERPEL has 1 of 2 outlets, 100000 of 130000.
        BD.QueryInsert("insert into PRODS (Ref_Prod, Abreviacion, Modeled) values (5, 'GAS & DSL', 1)")
        ' The PRODS row is removed in Finally, so a failed assertion does not leave product 5
        ' modeled for the tests that follow.
        Try
            Dim f5 As New frmCompare2tactics
            f5.Show()
            ' This second window is built only after the PRODS insert, and both tactics and
            ' product 5 are chosen before the shares option and the run.
            f5.cboTactic1.ComboBox.SelectedValue = "9520" : f5.cboTactic2.ComboBox.SelectedValue = "9521" : f5.cboProduct.ComboBox.SelectedValue = "5"
            f5.rbShares.Checked = True
            d = Dialogs.Run(Sub() f5.Button1.PerformClick())
            Dim t = f5.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Brand").Value = "TERPEL")
            ' The first tactic has the brand's single outlet and all of its volume, so its shares
            ' are 100. The second has 1 of 2 outlets (50, diff -50) and 100000 of 130000, which is
            ' 76.923 and rounds to 76.92, a diff of 76.92 - 100 = -23.08.
            Assert.Equal("50 -50 76.92 -23.08", t.Cells("OS").Value & " " & t.Cells("OS Diff").Value & " " & t.Cells("MS").Value & " " & t.Cells("MS Diff").Value)
        Finally
            BD.QueryDelete("delete from PRODS where Ref_Prod=5")
        End Try
    End Sub

    <Fact>
    Public Sub MassTacticsMakeOneClosureTacticPerTickedOutlet()
        ' The seed tactic makes the created tactics expected as 9531 and 9532, the next IDs after
        ' it, which keeps them inside the range Clear removes.
        TacData.Tactic(9530, "Tac mass seed")
        Dim f As New frmAutoTactics2
        ' The where text selects seed outlets 1 and 2, and the grid lists both of them ticked.
        f.Ini_(" ( OUTL_ID = 1 Or OUTL_ID = 2 )")
        f.Show()
        Assert.Equal(2, f.DataGridView1.RowCount) ' both ticked
        f.RadioButton3.Checked = True
        f.cboTactics.SelectedIndex = 1 ' Closure
        f.txtName.Text = "Tac close"
        f.cboFolder.Text = "Tests" : f.cboSubfolder.Text = "Mass"
        ' Button5 creates one tactic per ticked outlet, and its only message is the success text.
        Dim d = Dialogs.Run(Sub() f.Button5.PerformClick())
        Assert.Equal({"Tactics have been created"}, d.Messages)
        ' Each new tactic is joined to its outlet row and ordered by ID. Each expected row reads
        ' description, LEVEL2, outlet, Tac_Type, TYPE_OF_OPERATION and P1_OFFR_ANS, and each
        ' description is txtName followed by the outlet's ID and name.
        Dim t = BD.QueryView("select t.TACTIC_DESC, t.LEVEL2, o.OUTL_ID, o.Tac_Type, o.TYPE_OF_OPERATION, o.P1_OFFR_ANS from TACTIC t join OUTL_TAC o on o.TACTIC_ID=t.TACTIC_ID where t.TACTIC_ID in (9531, 9532) order by t.TACTIC_ID")
        Assert.Equal({"Tac close 1 Calle 26|Mass|1|3|5|0", "Tac close 2 Autopista Norte|Mass|2|3|5|0"},
                     t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    ' frmAutoTactics2: an outlet whose name has an apostrophe is copied into the tactic.
    <Fact>
    Public Sub OutletWithAnApostropheIsCopiedIntoTheTactic()
        TacData.Tactic(9535, "Tac apostrophe")
        ' The doubled apostrophe is the SQL escape, so the stored OUTL_NAME is O'Hara. The Finally
        ' removes this outlet even when an assertion fails.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME) values (9535, 9535, 'O''Hara')")
        Try
            Dim f As New frmAutoTactics2
            f.Show()
            f.cboTactics.SelectedIndex = 1 ' Closure
            ' runOneTacticTemplate is called directly with tactic 9535 and outlet 9535, without
            ' the grid. The concat joins name and Tac_Type, so one value checks both.
            Dim d = Dialogs.Run(Sub() f.runOneTacticTemplate(9535, 9535))
            Assert.Empty(d.Messages)
            Assert.Equal("O'Hara|3", TacData.Scalar("select concat(OUTL_NAME, '|', Tac_Type) from OUTL_TAC where TACTIC_ID=9535"))
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=9535")
        End Try
    End Sub

    <Fact>
    Public Sub MassTacticsNeedATemplate()
        Dim f As New frmAutoTactics2
        f.Show()
        f.RadioButton1.Checked = True
        ' Clearing the template selection makes Button5 stop at the prompt, and the single message
        ' recorded is that prompt.
        f.cboTactics.SelectedIndex = -1
        Dim d = Dialogs.Run(Sub() f.Button5.PerformClick())
        Assert.Equal({"Please select the tactic template"}, d.Messages)
    End Sub

    ''' <summary>The node of TACTIC_MAIN's tree with this tag under the given parent nodes (depth first).</summary>
    Private Shared Function Node(nodes As IEnumerable, tag As String) As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        ' Searches depth first, checking each node before its children, and returns the first
        ' match or Nothing. Tag goes through CStr, so a node with no tag compares as an empty
        ' string and never matches a numeric tag.
        For Each n As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
            If CStr(n.Tag) = tag Then Return n
            ' The recursion descends every level of the tree, whatever its depth, and a miss in
            ' one branch falls through to the next sibling.
            Dim c = Node(n.Nodes, tag)
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TacticTreeListsTheTacticInItsFoldersAndDeletesIt()
        TacData.Tactic(9540, "Tac tree", 9540)
        ' The result row gives VVSR_TAC a 9540 row, so the delete can be seen to clear results as
        ' well as the tactic.
        TacData.Result(9540, 9540, 1, 2, "TERPEL", 0, 1000)
        Dim f As New TACTIC_MAIN
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim t = Node(f.MultiColumnTreeView1.Nodes, "9540")
        Assert.Equal({"Tac tree", "Tactics", "Tests"}, {t.Text, t.Parent.Text, t.Parent.Parent.Text})
        ' Level 4 places the tactic node below its two folder nodes and the nodes above them. The
        ' outlet is the tactic node's first child, and its text is the outlet ID.
        Assert.Equal(4, t.Level)
        Assert.Equal("9540", t.Nodes(0).Text) ' its outlet
        f.MultiColumnTreeView1.SelectedNode = t
        ' The right-click handler is invoked by reflection with the node, as a right-click on it
        ' would, before its Delete menu item is clicked. answer Yes confirms the deletion prompt.
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", t)
        d = Dialogs.Run(Sub() Ctl(f, "EliminarToolStripMenuItem1").PerformClick(), answer:=DialogResult.Yes)
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from TACTIC where TACTIC_ID=9540")))
        Assert.Equal(0, CInt(TacData.Scalar("select count(*) from VVSR_TAC where TACTIC_ID=9540")))
        ' Searching the tree again shows the node is gone from the tree, not only from the tables.
        Assert.Null(Node(f.MultiColumnTreeView1.Nodes, "9540"))
    End Sub

    <Fact>
    Public Sub TacticIsMovedToAnotherFolder()
        TacData.Tactic(9570, "Tac move")
        Dim f As New TACTIC_MAIN
        Dialogs.Run(Sub() f.Show())
        Invoke(f, "MCTV_DORVANEX_RightClick_Handle", Node(f.MultiColumnTreeView1.Nodes, "9570"))
        ' The folder dialog (frmTacticChangeFolder): type a new subfolder and save.
        Dim t As New Timer With {.Interval = 50}
        ' The menu click does not return until the folder dialog closes, so the dialog is filled
        ' from this Tick handler, which runs on the message loop while the dialog is up. Ticks are
        ' skipped until the dialog exists and is visible, and the timer is stopped first so no
        ' later tick repeats the save.
        AddHandler t.Tick, Sub()
                               Dim c = Application.OpenForms.OfType(Of frmTacticChangeFolder).FirstOrDefault()
                               If c Is Nothing OrElse Not c.Visible Then Return
                               t.Stop()
                               Ctl(c, "cboFolder").Text = "Tests" : Ctl(c, "cboSubfolder").Text = "Moved"
                               Ctl(c, "Save").PerformClick()
                           End Sub
        t.Start()
        ' The click returns only once the dialog has saved and closed. After that, both the TACTIC
        ' row and the reloaded tree show the new subfolder.
        Ctl(f, "ChangeFolderToolStripMenuItem").PerformClick()
        Assert.Equal("Moved", CStr(TacData.Scalar("select LEVEL2 from TACTIC where TACTIC_ID=9570")))
        Assert.Equal("Moved", Node(f.MultiColumnTreeView1.Nodes, "9570").Parent.Text) ' the tree is reloaded
        ' A folder named with an underscore lists its own subfolders only, not those of Tests.
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, UserID) values (9571, 'Tac odd', 'Te_ts', 'Odd', 1)")
        ' In a SQL LIKE pattern an underscore matches any single character, so the folder Te_ts is
        ' a name that pattern matching could confuse with Tests and its subfolders.
        Dim g As New frmTacticChangeFolder
        g.Show()
        Ctl(g, "cboFolder").SelectedValue = "Te_ts"
        ' Column 1 of the subfolder table holds the names. The first row is the blank choice, and
        ' Odd is the only real subfolder.
        Assert.Equal({"", "Odd"}, CType(Ctl(g, "cboSubfolder").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))))
    End Sub

    <Fact>
    Public Sub QueryOutletDataListsTheTacticsOutlets()
        TacData.Tactic(9580, "Tac query")
        TacData.Result(9580, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(9580, 9580, 1, 2, "PRIMAX", 0, 30000)
        TacData.Result(9580, 9580, 2, 2, "PRIMAX", 0, 9000) ' diesel: one row per outlet
        ' Restore runs right after Show and before any assertion, so the seed's field list comes
        ' back even when an assertion fails.
        Dim seeded = Market.Keep("DEMO_MARKET.QUERY_FIELDS") ' Load lists the grid's fields there the first time
        Dim f As New Frm_Query_Tactic With {._TACTIC_ID = 9580} ' as TACTIC_MAIN's "Query Outlet Data" opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Market.Restore("DEMO_MARKET.QUERY_FIELDS", seeded)
        Assert.Empty(d.Messages)
        Assert.Equal("Tac query", f.Text)
        Dim t As DataTable = f.GridGroupingControl1.DataSource
        ' Rows read ID, brand and calculated volume in outlet order. The base row of outlet 1
        ' shows its 110000, and the new outlet shows 30000; its 9000 diesel row does not get a row
        ' of its own.
        Assert.Equal({"1 TERPEL 110000", "9580 PRIMAX 30000"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("DORVANEX ID") & " " & r("Brand") & " " & r("Calc Vol")).ToArray())
    End Sub

    <Fact>
    Public Sub QueryOutletDataOfATacticWithoutCalculatedVolumesFinishesItsSetup()
        TacData.Tactic(9581, "Tac zero")
        ' A zero calc volume leaves no row above zero to average, which is the path the setup must
        ' still finish.
        TacData.Result(9581, 9581, 1, 2, "PRIMAX", 0, 0) ' no Calc Vol above zero: no average
        Dim seeded = Market.Keep("DEMO_MARKET.QUERY_FIELDS")
        Dim f As New Frm_Query_Tactic With {._TACTIC_ID = 9581}
        Dim d = Dialogs.Run(Sub() f.Show())
        Market.Restore("DEMO_MARKET.QUERY_FIELDS", seeded)
        Assert.Empty(d.Messages)
        Assert.Equal(Cursors.Default, f.Cursor) ' the wait cursor goes once the grid is set up
    End Sub

    <Fact>
    Public Sub ViewResultsWithoutATacticNodeSaysSo()
        Dim f As New TACTIC_MAIN
        Dialogs.Run(Sub() f.Show())
        ' Nodes(0) is the tree's first top-level node, not a tactic, so the view button answers
        ' with the prompt instead of opening results.
        f.MultiColumnTreeView1.SelectedNode = f.MultiColumnTreeView1.Nodes(0)
        Dim d = Dialogs.Run(Sub() Ctl(f, "TSBtn_View_results").PerformClick())
        Assert.Equal({"Must select a tactic node"}, d.Messages)
    End Sub
End Class

''' <summary>The query generator and the reports and charts of the seed market.</summary>
<Collection("ui")>
Public Class QueriesTests
    Implements IDisposable

    Public Sub New()
        TacData.Planner()
        TacData.Clear()
        ' Saved queries 9500 to 9599 are cleared both before and after each test, since the
        ' saved-query test writes ID 9550.
        BD.QueryDelete("delete from QUERIES where ID between 9500 and 9599")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TacData.Clear()
        BD.QueryDelete("delete from QUERIES where ID between 9500 and 9599")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub QueryIsBuiltAndRunOverTheOutlets()
        Dim f As New Frm_NewQuery
        Dialogs.Run(Sub() f.Show())
        ' The four clause boxes are filled directly. Running the query lists outlets 1 to 3 in
        ' descending ID order.
        f.Select_str_RT.Text = "OUTL_ID, OUTL_NAME" : f.FROM_STR_RT.Text = "OUTL"
        f.Where_str.Text = "OUTL_ID <= 3" : f.Orderby_str.Text = "OUTL_ID desc"
        Dim d = Dialogs.Run(Sub() f.TS_btn_Run_Query.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal({"3 Avenida Boyaca", "2 Autopista Norte", "1 Calle 26"},
                     f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("OUTL_ID").Value & " " & r.Cells("OUTL_NAME").Value).ToArray())
        ' The outlet picker receives the IDs in the same order as the grid's OUTL_ID column.
        Assert.Equal({3, 2, 1}, f.TS_CBO_SITES.Items.Cast(Of Object).Select(Function(o) CInt(o)).ToArray()) ' the outlet picker
    End Sub

    <Fact>
    Public Sub SavedQueryIsLoadedEditedAndSaved()
        ' select, from, where and having are reserved words, so those column names are
        ' backtick-quoted. The saved query groups by P1_BR_NAME and has empty where, order and
        ' having parts.
        BD.QueryInsert("insert into QUERIES (ID, Name, `select`, `from`, `where`, order_by, group_by, SET_VARS, `having`) values (9550, 'Tac brands', 'P1_BR_NAME, count(*) as N', 'OUTL', '', '', 'P1_BR_NAME', '0', '')")
        Dim f As New Frm_NewQuery
        Dialogs.Run(Sub() f.Show())
        ' The load dialog (FrmQueryLoad): choose the query and press Load.
        Dim t As New Timer With {.Interval = 50}
        ' This uses the same timer approach as the folder dialog. The row with ID 9550 is made
        ' current through its Name cell and Load is pressed, and the timer is stopped first so no
        ' later tick loads again.
        AddHandler t.Tick, Sub()
                               Dim q = Application.OpenForms.OfType(Of FrmQueryLoad).FirstOrDefault()
                               If q Is Nothing OrElse Not q.Visible Then Return
                               t.Stop()
                               q.dgvQueries.CurrentCell = q.dgvQueries.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ID").Value) = 9550).Cells("Name")
                               q.btnLoad.PerformClick()
                           End Sub
        t.Start()
        f.TS_mnu_load.PerformClick()
        ' After loading, the title carries a leading space and the query's name, and the three
        ' boxes hold the stored select, from and group-by text.
        Assert.Equal(" QUERY : Tac brands", f.Text)
        Assert.Equal({"P1_BR_NAME, count(*) as N", "OUTL", "P1_BR_NAME"}, {f.Select_str_RT.Text, f.FROM_STR_RT.Text, Ctl(f, "Groupby_str").Text})
        f.Where_str.Text = "P2_OFFR_ANS = 1"
        ' Only the where box has changed, and Save writes over row 9550 because the query was
        ' loaded from it.
        Dim d = Dialogs.Run(Sub() f.TS_Mnu_Save.PerformClick())
        Assert.Empty(d.Messages)
        Assert.Equal("P2_OFFR_ANS = 1", TacData.Scalar("select `where` from QUERIES where ID=9550"))
    End Sub

    <Fact>
    Public Sub UnsavedQueryCannotBeSavedOver()
        Dim f As New Frm_NewQuery
        Dialogs.Run(Sub() f.Show())
        f.Select_str_RT.Text = "OUTL_ID" : f.FROM_STR_RT.Text = "OUTL"
        ' The query was typed in, never loaded or saved, so Save has no row to write over. Exactly
        ' one message is expected, and only its start is compared.
        Dim d = Dialogs.Run(Sub() f.TS_Mnu_Save.PerformClick())
        Assert.Equal(1, d.Messages.Count)
        Assert.StartsWith("This query may be a regional query or it has not been previously saved.", d.Messages(0))
    End Sub

    <Fact>
    Public Sub NonBaseSummaryListsTheTacticsChangedAndNewOutlets()
        TacData.Tactic(9560, "Tac summary", 9560)
        ' Outlet 1 has Tac_Type 1 here, so it is listed with new outlet 9560, while outlet 2, with
        ' Tac_Type 0, is not.
        TacData.Result(9560, 1, 1, 1, "TERPEL", 120000, 100000)
        TacData.Result(9560, 2, 1, 0, "PRIMAX", 150000, 140000) ' base outlet: not listed
        TacData.Result(9560, 9560, 1, 2, "TERPEL", 0, 40000)
        Dim f As New FRM_NB_SUMMARY
        ' ini_ receives a condition on VVSR_TAC.TACTIC_ID, in parentheses, as the text the summary
        ' filters its rows by.
        f.ini_("(VVSR_TAC.TACTIC_ID = 9560)") ' as TACTIC_MAIN's Tactic Analysis > Summary passes it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim g As DataGridView = Ctl(f, "DataGridView1")
        ' Both rows carry TOT CALC 140000, which is outlet 1's 100000 plus outlet 9560's 40000.
        ' Outlet 1's DIFF is shown as 20000, while its Diff column holds 100000 - 120000.
        Assert.Equal({"Tac summary 1 20000 140000", "Tac summary 9560 40000 140000"},
                     g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("TACTIC NAME").Value & " " & r.Cells("ID").Value & " " & r.Cells("DIFF").Value & " " & r.Cells("TOT CALC").Value).ToArray())
    End Sub

    <Fact>
    Public Sub QueryFieldIsHiddenAndReorderedAndSaved()
        ' The backslash escapes the underscore in the LIKE pattern, so only names that start with
        ' the literal TAC_ are removed. This leaves the test owning every such row.
        BD.QueryDelete("delete from QUERY_FIELDS where VAR_NAME like 'TAC\_%'")
        ' Two available fields with sort orders 1 and 2 give the grid known rows to edit.
        BD.QueryInsert("insert into QUERY_FIELDS (VAR_NAME, Available, SORT_ORDER) values ('TAC_LOC_VOL', 1, 1), ('TAC_CALC_VOL', 1, 2)")
        Dim f As New frmTASummaryFields ' as Frm_Query_Tactic's "Choose Fields" opens it
        Dialogs.Run(Sub() f.Show())
        Dim g As DataGridView = Ctl(f, "DataGridViewLabels")
        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(0).Value) = "TAC_LOC_VOL")
        Assert.Equal(1, CInt(r.Cells("Select").Value)) ' ticked: available
        r.Cells("changed").Value = 1 ' as CellBeginEdit marks an edited row
        r.Cells("Select").Value = 0 : r.Cells("SORT_ORDER").Value = 7
        Dim d = Dialogs.Run(Sub() Ctl(f, "Button1").PerformClick())
        Assert.Equal({"Have been saved.?"}, d.Messages)
        Dim t = BD.QueryView("select VAR_NAME, Available, SORT_ORDER from QUERY_FIELDS where VAR_NAME like 'TAC\_%' order by VAR_NAME")
        ' TAC_CALC_VOL is untouched at available 1 and order 2, while the edited TAC_LOC_VOL is
        ' now 0 and 7.
        Assert.Equal({"TAC_CALC_VOL 1 2", "TAC_LOC_VOL 0 7"}, t.Rows.Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        ' A rename saved, then the same row edited and saved again without reloading: both land.
        r.Cells(1).Value = "TAC_LOC_V2" : r.Cells("changed").Value = 1
        ' The rename is saved first. The same row is then marked and saved again without
        ' reloading, and the final SORT_ORDER 8 is looked up under the new name TAC_LOC_V2.
        Dialogs.Run(Sub() Ctl(f, "Button1").PerformClick())
        r.Cells("changed").Value = 1 : r.Cells("SORT_ORDER").Value = 8
        Dialogs.Run(Sub() Ctl(f, "Button1").PerformClick())
        Assert.Equal("8", CStr(BD.QueryView("select SORT_ORDER from QUERY_FIELDS where VAR_NAME = 'TAC_LOC_V2'").Rows(0)(0)))
        ' The TAC_ rows are removed after the assertions, and the constructor's own delete covers
        ' a run that stopped before this line.
        BD.QueryDelete("delete from QUERY_FIELDS where VAR_NAME like 'TAC\_%'")
    End Sub

    <Fact>
    Public Sub ExecutiveSummaryChartsTheBaseCaseByBrand()
        Dim seeded = Market.Keep("DEMO_MARKET.BRAND_COLORS") ' Load gives the brands their first colours
        Dim f As New FrmExecSummary
        Dim d = Dialogs.Run(Sub() f.Show())
        ' Restore runs right after Show and before any assertion, so the seed's colours come back
        ' even when one fails.
        Market.Restore("DEMO_MARKET.BRAND_COLORS", seeded)
        Assert.Empty(d.Messages)
        Dim zg As ZedGraph.ZedGraphControl = Ctl(f, "zg1")
        ' The first pane's CurveList holds the brand bars at index 0 and the market average line
        ' at index 1.
        Dim curves = zg.MasterPane.PaneList(0).CurveList
        Assert.Equal("Average Volume GAL", f.TS_CBO_VARIABLE.Text.Trim) ' the first variable: bars of the average volume per brand
        Assert.Equal({150000.0, 101500, 100000, 90000, 80000}, Enumerable.Range(0, curves(0).Points.Count).Select(Function(i) curves(0).Points(i).Y)) ' PRIMAX, TERPEL (10 sites), MOBIL, BIOMAX, TEXACO
        ' The seed's 14 sites total 1,435,000: the ten-site brand's 1,015,000 plus 150000, 100000,
        ' 90000 and 80000. So the per-site average is 1,435,000 / 14 = 102,500, not the 104,300
        ' mean of the five bars. The ten-site bar is 1,015,000 / 10 = 101,500.
        Assert.StartsWith("Market Average - 102,500", curves(1).Label.Text)
    End Sub

    <Fact>
    Public Sub ExecutiveSummaryTotalVolumeBarsStartAtTheLargestBrand()
        Dim seeded = Market.Keep("DEMO_MARKET.BRAND_COLORS")
        Dim f As New FrmExecSummary
        Dialogs.Run(Sub() f.Show())
        Market.Restore("DEMO_MARKET.BRAND_COLORS", seeded)
        f.TS_CBO_VARIABLE.SelectedIndex = 2 ' Total Volume
        ' Refresh redraws the chart for the variable chosen just before.
        Dim d = Dialogs.Run(Sub() f.TS_btn_Refresh.PerformClick())
        Assert.Empty(d.Messages)
        ' With totals, the ten-site brand's 1,015,000 leads, and each single-site brand keeps the
        ' value its average had in the previous test.
        Dim bars = CType(Ctl(f, "zg1"), ZedGraph.ZedGraphControl).MasterPane.PaneList(0).CurveList(0)
        Assert.Equal({1015000.0, 150000, 100000, 90000, 80000}, Enumerable.Range(0, bars.Points.Count).Select(Function(i) bars.Points(i).Y)) ' TERPEL's 1,015,000 first
    End Sub

    ' The data by type of operation that the summary charts (Utilities.Create_ByTypeOP_Data): TERPEL's Market Share is
    ' its volume over the market's 1,435,000, 905,000 in CODO (type 1) and 110,000 in OTHER (type 4).
    <Fact>
    Public Sub TypeOpMarketShareIsTheBrandsFractionOfTheVolume()
        ' Both tables that Create_ByTypeOP_Data writes are kept before it runs and restored in
        ' Finally, even when an assertion fails.
        Dim kept = {"DEMO_MARKET.TYPE_OP_DATA", "DEMO_MARKET.N_OUTLETS_TYPE_OP"}.Select(AddressOf Market.Keep).ToArray()
        Try
            Dialogs.Run(Sub() Utilities.Create_ByTypeOP_Data())
            ' The rounding is done in the query, so the doubles compare exactly. 905,000 /
            ' 1,435,000 = 0.63066 rounds to 0.6307, 110,000 / 1,435,000 = 0.07666 rounds to
            ' 0.0767, and the brand's 1,015,000 / 1,435,000 = 0.70732 rounds to 0.7073.
            Dim r = BD.QueryView("select round(CODO, 4), round(OTHER, 4), round(`Brand Total`, 4) from TYPE_OP_DATA where Brand = 'TERPEL' and Data = 'Market Share'").Rows(0)
            Assert.Equal({0.6307, 0.0767, 0.7073}, r.ItemArray.Select(Function(x) CDbl(x)))
        Finally
            Market.Restore("DEMO_MARKET.TYPE_OP_DATA", kept(0)) : Market.Restore("DEMO_MARKET.N_OUTLETS_TYPE_OP", kept(1))
        End Try
    End Sub
End Class

''' <summary>Merging, shares, overrides and charts of tactics (TACTIC_MAIN's other windows): tactics and outlets 96xx.</summary>
<Collection("ui")>
Public Class TacticReportsTests
    Implements IDisposable
    ''' <summary>
    ''' The two table names are listed once, so Keep and Restore walk them in the same order;
    ''' seededRows(i) is the snapshot of seeded(i).
    ''' </summary>
    Private ReadOnly seeded As String() = {"DEMO_MARKET.BRAND", "DEMO_MARKET.BRAND_TAC"} ' the shares' brand summaries
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so seeded exists
    ''' when this array is built, and both are ready before Clear.
    ''' </summary>
    Private ReadOnly seededRows As DataTable() = seeded.Select(AddressOf Market.Keep).ToArray()

    ''' <summary>
    ''' All these classes share the "ui" collection, so xUnit runs their tests one after another,
    ''' never in parallel, over the same shared forms and tables.
    ''' </summary>
    Public Sub New()
        TacData.Planner()
        Clear()
    End Sub

    ''' <summary>
    ''' This does the same as TacData.Clear over 9600 to 9699, the range this class's tactics use.
    ''' </summary>
    Private Shared Sub Clear()
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 9600 and 9699")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' Each snapshot is restored by index into the table it was taken from.
        For i = 0 To seeded.Length - 1 : Market.Restore(seeded(i), seededRows(i)) : Next
    End Sub

    ''' <summary>
    ''' Works like TacticsTests.Node but also requires the level. Only the node at the given depth
    ''' is returned, and a same-tagged node at another depth is passed over.
    ''' </summary>
    Private Shared Function Node(nodes As IEnumerable, tag As String, level As Integer) As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        For Each n As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
            If CStr(n.Tag) = tag AndAlso n.Level = level Then Return n
            Dim c = Node(n.Nodes, tag, level)
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub CheckedOutletsAreMergedIntoAnExistingTacticSkippingTheOnesItHas()
        ' Source tactic 9600 has outlets 9600 and 9601. Destination tactic 9602 already has 9601,
        ' which the merge has to skip.
        TacData.Tactic(9600, "Tac merge A", 9600, 9601) : TacData.Tactic(9602, "Tac merge dest", 9601)
        Dim f As New TACTIC_MAIN
        Dialogs.Run(Sub() f.Show())
        Dim src = Node(f.MultiColumnTreeView1.Nodes, "9600", 4)
        ' Every outlet child of the source tactic node is ticked.
        For Each o In src.Nodes : o.Checked = True : Next
        ' The merge dialog (Save_Merged_Tacs_Frm): an existing tactic of folder Tests.
        Dim t As New Timer With {.Interval = 50}
        ' This uses the same timer approach: it picks an existing tactic in folder Tests, selects
        ' the destination by its description and saves.
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.OfType(Of Save_Merged_Tacs_Frm).FirstOrDefault()
                               If m Is Nothing OrElse Not m.Visible Then Return
                               t.Stop()
                               m.Táctica_Existente.Checked = True
                               Ctl(m, "cboFolder").SelectedValue = "Tests"
                               m.ListBox1.SelectedItem = "Tac merge dest"
                               m.TS_SAVE.PerformClick()
                           End Sub
        t.Start()
        Application.DoEvents() ' let the window settle: a message left queued would close the first message box
        ' The menu handler is invoked with sender and e, and answer Yes confirms. The three
        ' messages are the confirmation, the notice that 9601 is skipped, and the success text.
        Dim d = Dialogs.Run(Sub() Invoke(f, "MergeSelectedToolStripMenuItem_Click", Nothing, EventArgs.Empty), answer:=DialogResult.Yes)
        Assert.Equal({"Do you want to merge these tactics?  ", "Outlet 9601 is already in the destinationa tactic.  It will not be merged.",
                      "Tactics have been successfully merged.  Please proceed to visually verify your tactic.."}, d.Messages)
        ' The destination ends with 9600 added and 9601 listed once.
        Assert.Equal("9600 9601", String.Join(" ", BD.QueryView("select OUTL_ID from OUTL_TAC where TACTIC_ID=9602 order by OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub

    <Fact>
    Public Sub MergeWithoutACheckedOutletSaysSo()
        Dim f As New TACTIC_MAIN
        Dialogs.Run(Sub() f.Show())
        Application.DoEvents()
        ' With nothing ticked, the handler stops after the same Yes with the prompt to select an
        ' outlet.
        Dim d = Dialogs.Run(Sub() Invoke(f, "MergeSelectedToolStripMenuItem_Click", Nothing, EventArgs.Empty), answer:=DialogResult.Yes)
        Assert.Equal({"Do you want to merge these tactics?  ", "Please select at least 1 outlet or Store"}, d.Messages)
    End Sub

    <Fact>
    Public Sub DistanceOverrideIsSavedForTheEditedPair()
        TacData.Tactic(9610, "Tac override")
        ' Two distance rows of tactic 9610 run from outlet 1 to outlets 2 and 3.
        BD.QueryInsert("insert into CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) values (9610, 1, 2, 1.5), (9610, 1, 3, 2.5)")
        Dim f As New tacticCROverride
        ' Ini_ passes the tactic and its name, and the title becomes the name followed by " -
        ' Dist. Override".
        f.Ini_(9610, "Tac override") ' as TACTIC_MAIN's Distance Override opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Equal("Tac override - Dist. Override", f.Text)
        ' The grid's blank new-entry row is excluded, leaving the two CR rows.
        Assert.Equal(2, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("TO_OUTL_ID").Value) = 3)
        row.Cells("OVR_CR").Value = 0.8 : row.Cells("OVR_Description").Value = "river"
        row.Tag = "Change" ' as CellEndEdit marks an edited row
        ' Only the row tagged Change carries edits, and its override and description are the ones
        ' expected in the table.
        d = Dialogs.Run(Sub() f.btn_save.PerformClick())
        Assert.Equal({"Overrides have been saved..."}, d.Messages)
        Dim t = BD.QueryView("select TO_OUTL_ID, OVR_CR, OVR_Description from CR where TACTIC_ID=9610 order by TO_OUTL_ID")
        ' String.Join turns DBNull into an empty string, so the untouched pair to outlet 2 reads
        ' "2" followed by two empty fields. The edited pair reads 3 0.8 river.
        Assert.Equal({"2  ", "3 0.8 river"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub DistanceOverrideOfATacticWithoutDistancesSaysSo()
        Dim f As New tacticCROverride
        ' No rows exist for 9611 in any table, so the load finds the distance table empty.
        f.Ini_(9611, "Tac empty")
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Equal({"CR is empty, you cannot do an override"}, d.Messages)
    End Sub

    <Fact>
    Public Sub SharesCompareTheTacticsBrandsWithTheBaseCase()
        TacData.Tactic(9620, "Tac shares", 9620)
        TacData.Result(9620, 1, 1, 0, "TERPEL", 120000, 100000)
        TacData.Result(9620, 9620, 1, 2, "PRIMAX", 0, 50000)
        Dim f As New Frm_TACTIC_SHARES
        f.INI(Nothing, 9620, 255, New ImageList)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' Here the title is the description alone, unlike frmViewTactic's, which puts the folders
        ' in front.
        Assert.Equal("Tactic Results: Tac shares", f.Text)
        Dim g As DataTable = f.GridDataBoundGrid1.DataSource
        ' The MARKET row has 2 outlets against the seed's 14, which gives -12. The market total of
        ' 150000 splits into 100000 / 150000 = 66.67 and 50000 / 150000 = 33.33.
        Dim rows = g.Rows.Cast(Of DataRow).Select(Function(r) r("Brand") & " " & r("# OUTL") & " " & r("OUTL Diff") & " " & r("Tot Vol") & " " & r("MS")).ToArray()
        ' TERPEL keeps 1 of its 10 base outlets; the new PRIMAX outlet replaces its base one; brands without outlets show 0; then the market.
        Assert.Equal({"TERPEL 1 -9 100000 66.67", "PRIMAX 1 0 50000 33.33", "BIOMAX 0 -1 0 0", "TEXACO 0 -1 0 0", "MOBIL 0 -1 0 0", "MARKET 2 -12 150000 100"}, rows)
        ' Gasoline and diesel together (product 5): TERPEL keeps 1 of the 2 outlets, with 100000 of 150000.
        Dialogs.Run(Sub()
                        ' The product change and the refresh run in one Dialogs.Run.
                        f.TS_CBO_PRODUCT.ComboBox.SelectedValue = "5"
                        f.ToolStripPanelItem1.PerformClick() ' its refresh button
                    End Sub)
        ' With both products together, the brand keeps 1 of 2 outlets, so OS is 50, while its
        ' share of volume stays 66.67.
        Dim t = CType(f.GridDataBoundGrid1.DataSource, DataTable).Select("Brand = 'TERPEL'")(0)
        Assert.Equal("50 66.67", t("OS") & " " & t("MS"))
    End Sub

    <Fact>
    Public Sub SharesNebOfGasAndDieselPutsTheBaseCaseBeforeTheTactic()
        TacData.Tactic(9621, "Tac NEB both", 9621)
        TacData.Result(9621, 9621, 1, 2, "MOBIL", 0, 60000)
        Dim f As New Frm_TACTIC_SHARES
        f.INI(Nothing, 9621, 255, New ImageList)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TS_CBO_PRODUCT.ComboBox.SelectedValue = "5" ' GAS & DSL
                                f.TS_RADIO_NEB.Checked = True
                                f.ToolStripPanelItem1.PerformClick() ' its refresh button
                            End Sub)
        Assert.Empty(d.Messages)
        Dim g As DataTable = f.GridDataBoundGrid1.DataSource
        ' MOBIL's base outlets (gas 100000, diesel 50000) before, the tactic's MOBIL outlet after; the market row counts the 28 base outlets.
        Assert.Equal({"100000 60000", "50000 60000"}, g.Select("Brand = 'MOBIL'", "[Tot Vol Bef] desc").Select(Function(r) r("Tot Vol Bef") & " " & r("Tot Vol Aft")).ToArray())
        ' The last row is the market total. 28 is twice the 14 base outlets of the single-product
        ' shares, matching the two products combined.
        Dim m = g.Rows(g.Rows.Count - 1)
        Assert.Equal("MARKET 28", m(0) & " " & Convert.ToString(m("EDS Bef")))
    End Sub

    <Fact>
    Public Sub NewBuildsChartShowsGasAndDieselPerNewOutletBiggestFirst()
        ' Two new outlets each get a gas row (product 1) and a diesel row (product 2). Outlet 1 is
        ' a base outlet and must not appear.
        TacData.Tactic(9630, "Tac chart", 9630, 9631)
        TacData.Result(9630, 9630, 1, 2, "TERPEL", 0, 40000) : TacData.Result(9630, 9630, 2, 2, "TERPEL", 0, 9000)
        TacData.Result(9630, 9631, 1, 2, "PRIMAX", 0, 20000) : TacData.Result(9630, 9631, 2, 2, "PRIMAX", 0, 30000)
        TacData.Result(9630, 1, 1, 0, "TERPEL", 120000, 100000) ' base outlet: not a new build
        Dim f As New frmGraphicStrategia
        ' setWhere takes the row condition and the volume column to plot.
        f.setWhere("tactic_id=9630", "CALC_VOL") ' as TACTIC_MAIN's Real Vol opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim p = f.zg1.MasterPane.PaneList(0)
        ' Outlet 9631 totals 20000 + 30000 = 50000 and 9630 totals 40000 + 9000 = 49000, so 9631
        ' comes first although its gas bar is smaller. Labels join the tactic ID and the outlet
        ' name.
        Assert.Equal({"9630-Site 9631", "9630-Site 9630"}, p.XAxis.Scale.TextLabels)
        ' Curve 0 holds gas and curve 1 holds diesel, each in label order.
        Assert.Equal({20000.0, 40000}, Enumerable.Range(0, 2).Select(Function(i) p.CurveList(0).Points(i).Y))
        Assert.Equal({30000.0, 9000}, Enumerable.Range(0, 2).Select(Function(i) p.CurveList(1).Points(i).Y))
    End Sub

    ' frmGraphicStrategia: the chart's "Remove Label" menu item runs on the chart shown.
    <Fact>
    Public Sub NewBuildsChartRemovesItsLabels()
        Dim f As New frmGraphicStrategia
        f.setWhere("tactic_id=9630", "CALC_VOL")
        Dialogs.Run(Sub() f.Show())
        ' The constructor's Clear has removed any 9630 rows, so this runs on a tactic with no
        ' results. AddBetaPoint is invoked with sender and e and must raise no message.
        Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "AddBetaPoint", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
    End Sub
End Class

''' <summary>The charts and reports the main window and TACTIC_MAIN open: tactics and outlets 97xx.</summary>
<Collection("ui")>
Public Class ChartsTests
    Implements IDisposable

    Public Sub New()
        TacData.Planner()
        Clear()
    End Sub

    Private Shared Sub Clear()
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 9700 and 9799")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        ' Tests here set Active_TACTIC_ID, so it goes back to 0 before the next test.
        Utilities.Active_TACTIC_ID = 0
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub VolumeChartShowsTheOutletsVolumeComponentsInThousands()
        TacData.Tactic(9700, "Tac vol chart", 9700)
        TacData.Result(9700, 9700, 1, 2, "TERPEL", 0, 40000)
        Utilities.Active_TACTIC_ID = 9700
        Dim f As New Volume_Chart
        f.iniID(9700, Nothing) ' as the main window's Vol Chart (Utilities.Graph_Tooltip) opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("9700 | Site 9700", f.Text)
        ' The Benchmark labels are the result row's components in thousands. With calc 40000, 1.3,
        ' 1.2, 1.1, 1.05 and 1 give 52, 48, 44, 42 and 40, and the calc itself gives the last 40.
        Dim s = f.Chart1.Series("Benchmark")
        Assert.Equal({"52", "48", "44", "42", "40", "40"}, s.Points.Select(Function(p) p.Label).ToArray()) ' Loc, F/L, BRD, Price, Ops, Calc
    End Sub
    <Fact>
    Public Sub VolChartTooltipPutsAChartMarkerOnTheOutlet()
        TacData.Tactic(9701, "Tac tooltip", 9701)
        TacData.Result(9701, 9701, 1, 2, "TERPEL", 0, 40000)
        Utilities.Active_TACTIC_ID = 9701
        ' The count is taken first, so the new marker sits at index n and its tag carries n + 1.
        Dim n = Utilities.objects.Markers.Count
        Try
            ' Graph_Tooltip gets outlet 9701 and a new map control. It must add one marker and
            ' leave no chart window open.
            Dim d = Dialogs.Run(Sub() Utilities.Graph_Tooltip(9701, New GMap.NET.WindowsForms.GMapControl))
            Assert.Empty(d.Messages)
            Assert.Equal(n + 1, Utilities.objects.Markers.Count)
            Dim m = Utilities.objects.Markers(n)
            Assert.Equal({"CHART|" & (n + 1), "9701:  -/- Site 9701"}, {CStr(m.Tag), m.ToolTipText})
            ' 4.65 is the latitude Result writes in VVSR_TAC, not the 4.61 that Tactic gives the
            ' OUTL_TAC row. It is compared to four decimals.
            Assert.Equal(4.65, m.Position.Lat, 4)
            Assert.Empty(Application.OpenForms.OfType(Of Volume_Chart)) ' the hidden chart is closed
        Finally
            ' Markers from index n on are removed in Finally, because the overlay is shared
            ' Utilities state that outlives the test.
            While Utilities.objects.Markers.Count > n : Utilities.objects.Markers.RemoveAt(n) : End While
        End Try
    End Sub

    <Fact>
    Public Sub TrendChartsTheAverageVolumePerBrandAgainstTheMarket()
        Dim f As New frmTrend ' as the main window's Trend opens it; TREND_ANALYSIS names one period (the seed's own VVSR)
        Ctl(f, "TS_MIN_EDS_BRAND").Text = "1" ' brands with at least one site (10 by default: TERPEL alone on the seed)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        d = Dialogs.Run(Sub() Ctl(f, "TS_CBO_VARIABLE").SelectedIndex = 1) ' Volume
        Assert.Empty(d.Messages)
        Dim p = f.zg1.MasterPane.PaneList(0)
        ' Each label is the brand with its site count in parentheses. With a minimum of one site,
        ' all five seed brands appear.
        Assert.Equal({"PRIMAX (1)", "TERPEL (10)", "MOBIL (1)", "BIOMAX (1)", "TEXACO (1)"}, p.XAxis.Scale.TextLabels)
        Dim avg = p.CurveList.First(Function(c) c.Label.Text = "AVG 2024")
        ' 1,435,000 over 14 sites gives 102,500, the same market average the executive summary
        ' labels.
        Assert.Equal(102500, avg.Points(0).Y, 2)
        Dim bars = p.CurveList.First(Function(c) c.Label.Text = "2024") ' the period's bars
        Assert.Equal({150000.0, 101500, 100000, 90000, 80000}, Enumerable.Range(0, bars.Points.Count).Select(Function(i) bars.Points(i).Y))
        d = Dialogs.Run(Sub() Ctl(f, "TS_CBO_VARIABLE").SelectedIndex = 7) ' BA: the seed's BA_SCR 25 (its BC_SCR is 1)
        Assert.Equal(25.0, f.zg1.MasterPane.PaneList(0).CurveList.First(Function(c) c.Label.Text = "2024").Points(0).Y)
        ' A fifth period, more than the brand query is built for: BD shows why the empty query fails, and the chart is drawn empty.
        BD.QueryInsert("insert into TREND_ANALYSIS (BD, id, alias) values ('DEMO_MARKET', 2, '2025'), ('DEMO_MARKET', 3, '2026'), ('DEMO_MARKET', 4, '2027'), ('DEMO_MARKET', 5, '2028')")
        Try
            ' Exactly one message is expected, and the x axis is left with no labels.
            d = Dialogs.Run(Sub() Ctl(f, "TS_REFRESH").PerformClick())
            Assert.Single(d.Messages)
            Assert.Empty(f.zg1.MasterPane.PaneList(0).XAxis.Scale.TextLabels)
        Finally
            ' BD.QueryInsert carries the delete here. The Finally takes the four added periods out
            ' even when an assertion fails, so later tests see one period again.
            BD.QueryInsert("delete from TREND_ANALYSIS where id between 2 and 5")
        End Try
        ' The region view over a stored query that fails (BD shows why): no chart, and the screen goes on.
        BD.QueryInsert("insert into DORVANEX_GENERIC_TBLS.REGIONAL_QUERIES_ (ID, `QUERY`) values (1, 'select * from NO_SUCH_TABLE')")
        Try
            ' The region option and the refresh run together. The stored query names a table that
            ' does not exist, so one message is recorded and the pane list is empty.
            d = Dialogs.Run(Sub()
                                Ctl(f, "TS_rb_Region").Checked = True
                                Ctl(f, "TS_REFRESH").PerformClick()
                            End Sub)
            Assert.Single(d.Messages)
            Assert.Empty(f.zg1.MasterPane.PaneList)
        Finally
            ' The regional query row is removed in Finally, whatever the assertions found.
            BD.QueryInsert("delete from DORVANEX_GENERIC_TBLS.REGIONAL_QUERIES_ where ID = 1")
        End Try
    End Sub
    <Fact>
    Public Sub RadarComparesTheTradeAreaAverageWithTheNearestOutlet()
        TacData.Tactic(9703, "Tac radar", 9703)
        TacData.Result(9703, 9703, 1, 2, "TERPEL", 0, 40000)
        TacData.Result(9703, 1, 1, 0, "TERPEL", 120000, 100000)
        ' Outlet 1 gives 100000 / 80000 = 1.25 and outlet 9703 gives 40000 / 40000 = 1, the 125
        ' and 100 the trade-area average draws on.
        BD.QueryInsert("update VVSR_TAC set OPER_VOL = 80000 where TACTIC_ID = 9703 and OUTL_ID = 1") ' operating efficiency 125, beside 9703's 100
        BD.QueryInsert("insert into CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, ATCF) values (9703, 9703, 9703, 0), (9703, 9703, 1, 2.5), (9707, 9703, 1, 2.5)") ' 9707: another tactic's row for outlet 1, not averaged
        Utilities.Active_TACTIC_ID = 9703
        Dim f As New Frm_RADAR_Chart
        f.Ini(9703) ' as the main window's outlet menu "Radar" opens it (trade area: ATCF within the set distance)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Dim c = f.ChartControl1.Series
        Assert.Equal({"Trade Area", "9703-Site 9703"}, {c(0).Name, c(1).Name})
        ' The average of the two volumes is (40000 + 100000) / 2 = 70000, charted as 70. Point 8
        ' is (100 + 125) / 2 = 112.5.
        Assert.Equal(70.0, c(0).Points(0).YValues(0)) ' average volume in thousands
        Assert.Equal(112.5, c(0).Points(8).YValues(0)) ' average operating efficiency
        Assert.Equal(40.0, c(1).Points(0).YValues(0))
        ' The same radius in kilometres where the decimal separator is a comma.
        Dim s = ZALLALIA.My.MySettings.Default, unit = s.TA_UNIT, culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The unit setting and the thread culture are saved first and put back in Finally, so the
        ' comma culture and the KM unit do not reach later tests.
        s.TA_UNIT = "KM" : Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            f = New Frm_RADAR_Chart : f.Ini(9703)
            ' Under a comma decimal separator, only a load with no message is checked.
            Assert.Empty(Dialogs.Run(Sub() f.Show()).Messages)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture : s.TA_UNIT = unit
        End Try
    End Sub

    <Fact>
    Public Sub RadarOfAnOutletWithoutATradeAreaSaysSo()
        Dim f As New Frm_RADAR_Chart
        ' Outlet 9704 has no distance rows, so its trade area is empty.
        f.Ini(9704)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Equal({"TA not set..."}, d.Messages)
    End Sub
End Class

''' <summary>TACTIC_MAIN's result grid, gap analysis, benchmark chart and growth windows: tactics and outlets 98xx.</summary>
<Collection("ui")>
Public Class MoreTacticScreensTests
    Implements IDisposable

    Public Sub New()
        TacData.Planner()
        Clear()
    End Sub

    Private Shared Sub Clear()
        For Each t In {"OUTL_TAC", "VVSR_TAC", "CR", "TACTIC"}
            BD.QueryDelete("delete from " & t & " where TACTIC_ID between 9800 and 9899")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        ' Both shared values go back to 0, so each test starts from the same globals.
        Utilities.Active_TACTIC_ID = 0 : Utilities.Called_From_ProcessTactic = 0
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub TacticResultsGridListsTheChangedOutletsOfTheProduct()
        TacData.Tactic(9800, "Tac grid", 9800)
        TacData.Result(9800, 9800, 1, 2, "TERPEL", 0, 40000)
        TacData.Result(9800, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(9800, 2, 1, 0, "PRIMAX", 150000, 150000) ' unchanged base outlet: not listed
        Dim f As New frm_TACTIC_SYNFUSION
        f._INI(Nothing, 9800, 255, New ImageList) ' as TACTIC_MAIN's Tactic Results opens it
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Tactic Results: Tac grid", f.Text)
        Dim g As DataTable = f.GridDataBoundGrid1.DataSource
        ' The rows come in the same order as the view screen's: new 9800 with 40000 before base
        ' outlet 1 with -10000, and unchanged outlet 2 left out.
        Assert.Equal({"9800 N 40000", "1 B -10000"}, g.Rows.Cast(Of DataRow).Select(Function(r) r("DORVANEX") & " " & r("S") & " " & r("Diff")).ToArray())
    End Sub

    <Fact>
    Public Sub GapAnalysisSplitsTheVolumeIntoGapsAndQuadrants()
        TacData.Tactic(9810, "Tac gaps", 9810)
        TacData.Result(9810, 9810, 1, 2, "TERPEL", 0, 40000)
        TacData.Result(9810, 1, 1, 0, "TERPEL", 120000, 110000)
        Dim f As New frm_TacticReportSyncGapAnalysis With {._TACTIC_ID = 9810, ._ImageList = New ImageList}
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' For outlet 1, the Loc gap is 110000 - 143000 = -33000 and the brand gap is 110000 -
        ' 121000 = -11000, negated to 11000. For outlet 9810 they are 40000 - 52000 = -12000 and
        ' 40000 - 44000 = -4000. The average of 110000 and 40000 is 75000, which puts them in
        ' HPot-HPer and LPot-LPer.
        Dim g As DataTable = f.GridGroupingControl2.DataSource
        ' Loc Vol is 1.3 x Calc, Fac 1.2, Brand 1.1: gaps -0.1 each; the GAS average is 75000.
        Assert.Equal({"1 GAS Base -33000 11000 HPot-HPer", "9810 GAS New BUILD -12000 4000 LPot-LPer"},
                     g.Rows.Cast(Of DataRow).Select(Function(r) r("DORVANEX ID") & " " & r("Prod") & " " & r("Strat") & " " & r("Loc Gap") & " " & r("Brand Gap") * -1 & " " & r("QUAD")).ToArray())
        ' A tactic not run yet opens with no rows.
        TacData.Tactic(9811, "Tac not run")
        ' Tactic 9811 has no result rows, yet the load still finishes: the table is empty and the
        ' context menu is set.
        Dim notRun As New frm_TacticReportSyncGapAnalysis With {._TACTIC_ID = 9811, ._ImageList = New ImageList}
        Assert.Empty(Dialogs.Run(Sub() notRun.Show()).Messages)
        Assert.Equal(0, CType(notRun.GridGroupingControl2.DataSource, DataTable).Rows.Count)
        Assert.NotNull(notRun.GridGroupingControl2.ContextMenuStrip) ' set at the end of the load
    End Sub

    <Fact>
    Public Sub TacticResultsViewShowsTheChosenTacticBiggestChangeFirst()
        TacData.Tactic(9812, "Tac view results", 9812)
        TacData.Result(9812, 1, 1, 0, "TERPEL", 120000, 119000)
        TacData.Result(9812, 9812, 1, 2, "TERPEL", 0, 40000)
        Dim f As New Frm_View_tactic_Results ' as the main window's tactic results button opens it
        ' The tactic is chosen after Show, inside the same run, so the rows it loads are recorded
        ' with any messages.
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.cbo_Tactics.SelectedValue = "9812"
                            End Sub)
        Assert.Empty(d.Messages)
        ' The new-entry row is excluded. 9812's 40000 comes before outlet 1's 119000 - 120000 =
        ' -1000.
        Assert.Equal({"9812 N", "1 B"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("STORE").Value & " " & r.Cells("S").Value).ToArray())
    End Sub

    <Fact>
    Public Sub BenchmarkGraphShowsTheOutletsVolumeComponentsPerProduct()
        TacData.Tactic(9820, "Tac bench", 9820)
        TacData.Result(9820, 9820, 1, 2, "TERPEL", 0, 40000) : TacData.Result(9820, 9820, 2, 2, "TERPEL", 0, 10000)
        Dim f As New frmGraphTacticResults
        f.ini_(9820, 9820) ' as TACTIC_MAIN's Benchmark Graph opens it
        f.Show()
        ' Timer1_Tick is invoked directly, so the chart is drawn at once instead of waiting for
        ' the form's timer.
        Dim d = Dialogs.Run(Sub() Invoke(f, "Timer1_Tick", Nothing, EventArgs.Empty))
        Assert.Empty(d.Messages)
        Dim p = f.zg1.GraphPane
        Assert.Equal("Performance Analysis - 9820  - Tac bench", p.Title.Text)
        Assert.Equal({"GAS", "DSL"}, p.XAxis.Scale.TextLabels)
        Assert.Equal({"Loc", "Inver", "Brand", "Price", "Oper", "Real"}, p.CurveList.Select(Function(c) c.Label.Text).ToArray())
        ' For the Loc curve, GAS is 40000 × 1.3 = 52000 and DSL is 10000 × 1.3 = 13000. The last
        ' curve, Real, equals each product's calc.
        Assert.Equal({52000.0, 13000}, {p.CurveList(0).Points(0).Y, p.CurveList(0).Points(1).Y})
        Assert.Equal({40000.0, 10000}, {p.CurveList(5).Points(0).Y, p.CurveList(5).Points(1).Y})
    End Sub

    <Fact>
    Public Sub AddGrowthCreatesADemandSourceAtTheMapCentreForTheTactic()
        TacData.Tactic(9830, "Tac growth")
        Utilities.Active_TACTIC_ID = 9830
        ' The map's centre, 4.7 and -74.05, is where the new demand source is expected.
        Dim map As New GMap.NET.WindowsForms.GMapControl With {.Position = New GMap.NET.PointLatLng(4.7, -74.05)}
        Dim n = Utilities.Demographics_Overlay.Markers.Count
        Try
            Dim f As New FrmTacDemographic
            f.INI(map, "Tac growth") ' as TACTIC_MAIN's Add Growth opens it
            Dim d = Dialogs.Run(Sub() f.Show())
            Assert.Empty(d.Messages)
            Ctl(f, "txtAUTO_CNT").Text = "2" : f.txtMED_HH_INC_AMT.Text = "100" : f.txtHSEHLD_CNT.Text = "50" : f.txtPOPULATION_CNT.Text = "200"
            d = Dialogs.Run(Sub() Invoke(f, "Btn_create_Click", Nothing, EventArgs.Empty)) ' the Create button
            Assert.Empty(d.Messages)
            ' Gas demand is 2 × 1,435,000 / 20 = 143,500. C-store demand is sqrt(100) × 50 + 2 ×
            ' 10 = 500 + 20 = 520. DMD_ID 1 is the first source of the tactic.
            Dim r = BD.QueryView("select DMD_ID, LATY_NUM, LONX_NUM, GAS_DEMAND, CST_DEMAND from D where TACTIC_ID=9830").Rows
            Assert.Equal(1, r.Count)
            ' Gas demand: autos x (market volume / base autos) = 2 x 1435000/20; C-store: sqrt(income) x households + autos x 10.
            Assert.Equal({1.0, 4.7, -74.05, 143500, 520}, r(0).ItemArray.Select(Function(v) CDbl(v)).ToArray())
            Assert.Equal(n + 1, Utilities.Demographics_Overlay.Markers.Count)
        Finally
            ' The D rows of every 98xx tactic and any markers past n are removed in Finally, even
            ' when an assertion fails.
            BD.QueryDelete("delete from D where TACTIC_ID between 9800 and 9899")
            While Utilities.Demographics_Overlay.Markers.Count > n : Utilities.Demographics_Overlay.Markers.RemoveAt(n) : End While
        End Try
    End Sub

    <Fact>
    Public Sub DeletingTheFirstOfTwoNewGrowthAreasRemovesItAndItsMarker()
        TacData.Tactic(9831, "Tac growth two")
        Utilities.Active_TACTIC_ID = 9831
        Dim map As New GMap.NET.WindowsForms.GMapControl With {.Position = New GMap.NET.PointLatLng(4.7, -74.05)}
        Dim n = Utilities.Demographics_Overlay.Markers.Count
        Try
            Dim f As New FrmTacDemographic
            f.INI(map, "Tac growth two")
            Dialogs.Run(Sub() f.Show())
            Ctl(f, "txtAUTO_CNT").Text = "2" : f.txtMED_HH_INC_AMT.Text = "100" : f.txtHSEHLD_CNT.Text = "50"
            Dialogs.Run(Sub() Invoke(f, "Btn_create_Click", Nothing, EventArgs.Empty))
            ' Two presses of Create give growth areas with DMD_ID 1 and 2.
            Dialogs.Run(Sub() Invoke(f, "Btn_create_Click", Nothing, EventArgs.Empty))
            f.cbo_DMD_ID.SelectedIndex = 1 ' the first one (0 is the blank entry)
            Dim d = Dialogs.Run(Sub() f.Delete_Btn.PerformClick())
            Assert.Equal({"Growth area has been deleted!!!!"}, d.Messages)
            ' group_concat lists the remaining IDs joined by commas, and only 2 is left. If none
            ' were left, Convert.ToString would turn the DBNull into an empty string.
            Assert.Equal("2", Convert.ToString(TacData.Scalar("select group_concat(DMD_ID) from D where TACTIC_ID=9831")))
            ' Two markers were added and one was removed with its area, so the overlay holds n +
            ' 1.
            Assert.Equal(n + 1, Utilities.Demographics_Overlay.Markers.Count)
        Finally
            BD.QueryDelete("delete from D where TACTIC_ID between 9800 and 9899")
            While Utilities.Demographics_Overlay.Markers.Count > n : Utilities.Demographics_Overlay.Markers.RemoveAt(n) : End While
        End Try
    End Sub
End Class
