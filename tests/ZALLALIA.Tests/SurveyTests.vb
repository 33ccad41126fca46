Imports Xunit
Imports ZALLALIA
Imports GMap.NET.WindowsForms
Imports System.Windows.Forms

''' <summary>The survey, analyzer and planner screens (LA and JP) as the main window opens them, on the seed market.</summary>
<Collection("ui")>
Public Class SurveyTests
    Implements IDisposable
    ''' <summary>
    ''' Shared list of "database|id" entries, filled by MakeOutlet and by tests whose form creates
    ''' the outlet row itself. xUnit builds a new instance for each test and calls Dispose after it,
    ''' so at cleanup the list holds only the entries of the test that just ran.
    ''' </summary>
    Private Shared ReadOnly made As New List(Of String)

    ''' <summary>Each test's outlets go away after it, so that no other test counts them.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each entry's id is used both as an outlet id in the three outlet tables and as a tactic
        ' id, so one entry clears the outlet, its history, its tactic rows and a tactic of the
        ' same number.
        For Each o In made
            ' "demo_market|9101" splits into p(0) = "demo_market" and p(1) = "9101".
            Dim p = o.Split("|"c)
            For Each t In {"OUTL", "OUTL_HISTORIC", "OUTL_TAC"}
                ' Every table is qualified with the recorded database, so DEMO_JAPAN entries are
                ' removed there whichever market was selected last; a DELETE that matches nothing
                ' just removes no rows.
                BD.ConsultWithOutAlerts("DELETE FROM " & p(0) & "." & t & " WHERE OUTL_ID=" & p(1))
            Next
            BD.ConsultWithOutAlerts("DELETE FROM " & p(0) & ".TACTIC WHERE TACTIC_ID=" & p(1)) ' the tactic tests name their tactic as their outlet
        Next
        ' Emptied after cleanup so the next test's Dispose does not delete these ids again.
        made.Clear()
    End Sub
    ''' <summary>The globals the main window sets at login and load for an LA market (DORVANEX_MAINFORM_2020.FormLoad).</summary>
    Private Shared Sub LaMarket(appId As Integer, version As Integer)
        ' UseDemo runs first because the two queries below name tables without a database, so they
        ' read from whatever database it leaves selected.
        Market.UseDemo()
        Utilities.Model = "LAGAS" : Utilities._AppID = appId : Utilities.Version1 = version
        Utilities.Language = "English" : Utilities.ApplicationEmpresaUser = "DORVANEX"
        Utilities.Active_TACTIC_ID = 0 : Utilities.New_EDS = False
        ' Keeps the error rules with Producto 0 (every product) or a product flagged Modeled = 1
        ' in PRODS, restricted to DORVANEX_PRODUCT 0.
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0")
        ' If() returns CODE_NAME when the English text is an empty string, so a code with English
        ' '' and CODE_NAME 'X' lists as 'X'.
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row; a query that returns no rows makes Rows(0) throw
    ''' rather than return Nothing.
    ''' </summary>
    Private Shared Function Scalar(sql As String) As Object
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    ''' <summary>A test outlet of its own (distinct id), copied from seed outlet 3, with no history rows.</summary>
    Private Shared Sub MakeOutlet(db As String, id As Integer, Optional from As Integer = 3)
        ' Recorded before any database change, so Dispose still removes the copy when a later step
        ' or assertion fails.
        made.Add(db & "|" & id)
        ' Clearing rows left by an earlier run keeps the INSERT from colliding and leaves the new
        ' outlet with no history or tactic rows.
        BD.QueryUpdate("DELETE FROM " & db & ".OUTL WHERE OUTL_ID=" & id)
        BD.QueryUpdate("DELETE FROM " & db & ".OUTL_HISTORIC WHERE OUTL_ID=" & id)
        BD.QueryUpdate("DELETE FROM " & db & ".OUTL_TAC WHERE OUTL_ID=" & id)
        ' The source row is read only for its column list.
        Dim t = BD.QueryView("SELECT * FROM " & db & ".OUTL WHERE OUTL_ID=" & from)
        ' Drops ID and OUTL_ID, compared in upper case, and backquotes the rest, e.g. columns ID,
        ' OUTL_ID, OUTL_NAME, P1_VOL give "`OUTL_NAME`,`P1_VOL`".
        Dim cols = String.Join(",", t.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName.ToUpper <> "ID" And c.ColumnName.ToUpper <> "OUTL_ID").Select(Function(c) "`" & c.ColumnName & "`"))
        ' INSERT ... SELECT copies the source row with the new id in both ID and OUTL_ID; if the
        ' source outlet does not exist, no row is inserted.
        BD.QueryUpdate("INSERT INTO " & db & ".OUTL (ID, OUTL_ID, " & cols & ") SELECT " & id & ", " & id & ", " & cols & " FROM " & db & ".OUTL WHERE OUTL_ID=" & from)
    End Sub

    ''' <summary>Closes a screen, answering Yes to its "unsaved changes" question.</summary>
    Private Shared Sub CloseForm(f As Form)
        ' Dialogs.Run answers Yes to the question raised while the form closes.
        Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
    End Sub

    ''' <summary>Two new-site (type 2) rows of tactic tac made by the form's Create_Alter_EDS take two ids above 10000.</summary>
    Private Shared Sub TwoNewSiteTacticRows(f As Form, tac As Integer)
        ' A second connection object on the same connection string, since Create_Alter_EDS takes a
        ' BDindependent.
        Dim bd2 As New BDindependent : bd2.setConnecionString(BD.getConnecionString())
        ' Picks the private overload by its exact parameter types; if the form has no such method,
        ' GetMethod returns Nothing and the Invoke below throws.
        Dim make = f.GetType.GetMethod("Create_Alter_EDS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(BDindependent), GetType(Integer), GetType(Integer)}, Nothing)
        Try
            For i = 1 To 2
                ' Each call passes type 2 and the tactic number and must show exactly the one
                ' message "Tactica creada".
                Assert.Equal({"Tactica creada"}, Dialogs.Run(Sub() make.Invoke(f, {bd2, 2, tac})).Messages)
            Next
            ' Two calls must give two different outlet ids above 10000 in the tactic, not one id
            ' written twice.
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(DISTINCT OUTL_ID) FROM OUTL_TAC WHERE OUTL_ID>10000 AND TACTIC_ID=" & tac)))
        Finally
            ' Runs even when an assertion fails, so the type 2 rows never outlive the check;
            ' OUTL_TAC here is the currently selected database's table.
            BD.QueryDelete("DELETE FROM OUTL_TAC WHERE TACTIC_ID=" & tac)
        End Try
    End Sub

    <Fact>
    Public Sub LaTwoTabsOpensEditsAndSavesAnOutlet()
        ' An LA market with app id 1 and version 1, as the other LA survey tests use.
        LaMarket(1, 1)
        MakeOutlet("demo_market", 9101)
        Dim f As New frmLAGAS_2Tabs
        ' The outlet id and map are given before Show, because the form loads its fields when
        ' shown.
        f.iniID(9101, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        ' No message during loading means the copied outlet opened cleanly.
        Assert.Empty(d.Messages)
        ' The copy keeps seed outlet 3's name, so the title pairs the new id with "Avenida
        ' Boyaca".
        Assert.Equal("Atributos OUTL: 9101 / Avenida Boyaca", f.Text)
        ' The volume is displayed with a thousands separator, but the typed "95000" is stored as a
        ' plain number (checked below).
        Assert.Equal("90,000", f.TextBox71.Text) ' P1_VOL
        Assert.Equal("BIOMAX", f.cboGASBrand.Text)
        f.txtOUTLname.Text = "Boyaca Sur"
        f.TextBox71.Text = "95000"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Outlet attributes have been saved"}, d.Messages)
        Dim r = BD.QueryView("SELECT OUTL_NAME, P1_VOL, P2_BR_NAME FROM OUTL WHERE OUTL_ID=9101").Rows(0)
        Assert.Equal({"Boyaca Sur", "95000", "BIOMAX"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
        ' MakeOutlet left no history rows, so the name found here comes from the row this save
        ' wrote.
        Assert.Equal("Boyaca Sur", Scalar("SELECT OUTL_NAME FROM OUTL_HISTORIC WHERE OUTL_ID=9101"))
        ' Called while the form is still open, because Create_Alter_EDS is invoked on the form
        ' instance.
        TwoNewSiteTacticRows(f, 9101)
        CloseForm(f)
    End Sub

    ' Product 4 is not modeled in the seed, so its volume box stays hidden; an empty Find box loads nothing.
    <Fact>
    Public Sub LaTwoTabsHidesProduct4VolumeAndIgnoresAnEmptyFind()
        LaMarket(1, 1)
        Dim f As New frmLAGAS_2Tabs
        ' Opens seed outlet 4 itself, not a copy, so nothing is added to the cleanup list and
        ' nothing is saved.
        f.iniID(4, New GMapControl)
        Dialogs.Run(Sub() f.Show())
        Assert.False(f.txtP4_VOL_MC.Visible)
        f.TS_OUTL_ID.Text = ""
        Assert.Empty(Dialogs.Run(Sub() f.TS_btn_Find_OUTL.PerformClick()).Messages)
        ' The empty search leaves the outlet already loaded on the form.
        Assert.Equal("4", f.txtOUTL_ID.Text)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub LaTwoTabsCreatesANewOutletFromTheMap()
        LaMarket(1, 1)
        ' The form, not MakeOutlet, creates outlet 9102, so leftovers are removed here and the id
        ' is recorded for Dispose by hand.
        BD.QueryUpdate("DELETE FROM OUTL WHERE OUTL_ID=9102") : BD.QueryUpdate("DELETE FROM OUTL_HISTORIC WHERE OUTL_ID=9102") : made.Add("demo_market|9102")
        Utilities.New_OUTL_ID = 0
        Dim f As New frmLAGAS_2Tabs
        ' Marks the form as a new outlet at latitude 4.68 and longitude -74.08 before iniID is
        ' called with id 0.
        f.INI(True, 4.68F, -74.08F)
        f.iniID(0, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Equal("Atributos: New", f.Text)
        ' A new outlet is offered the next free id, the table's maximum plus one, e.g. a maximum
        ' of 9101 shows "9102".
        Assert.Equal(CStr(CInt(Scalar("SELECT MAX(OUTL_ID) FROM OUTL")) + 1), f.txtOUTL_ID.Text)
        ' The offered id is replaced with 9102 so the row the save creates is the one recorded for
        ' cleanup.
        f.txtOUTL_ID.Text = "9102" : f.txtOUTLname.Text = "Carrera 15" : f.cboGASBrand.Text = "TERPEL"
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CO") ' a decimal comma: the map's position is still saved
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        ' The culture is restored before the asserts, so a failing assertion does not leave later
        ' tests running under es-CO.
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Dim newBrand = "", newName = ""
        ' getNew_OUTL_ID returns the saved id and fills the two strings passed by reference with
        ' the brand and name.
        Assert.Equal(9102, f.getNew_OUTL_ID(newBrand, newName))
        Assert.Equal({"TERPEL", "Carrera 15"}, {newBrand, newName})
        Dim r = BD.QueryView("SELECT OUTL_NAME, P2_BR_NAME, ROUND(LATY_NUM,2) FROM OUTL WHERE OUTL_ID=9102").Rows(0)
        ' 4.68F widened to a double is about 4.6799998, so the latitude is compared after
        ' ROUND(...,2) gives "4.68".
        Assert.Equal({"Carrera 15", "TERPEL", "4.68"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
        ' The same id again is refused.
        f.INI(True, 4.68F, -74.08F)
        ' Marked as new again, the form now tries to create 9102 a second time, which the row just
        ' saved blocks.
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Esta OUTL ID ya se encuentra en uso."}, d.Messages)
        f.txtOUTL_ID.Text = "x9"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        ' A non-numeric id gets its own message, distinct from the duplicate-id one.
        Assert.Equal({"El OUTL ID debe ser un numero."}, d.Messages)
        CloseForm(f)
    End Sub
    ''' <summary>Outlet n in tactic n (OUTL_TAC copied from OUTL), opened in the LA planner as the tactic tree opens it.</summary>
    Private Shared Function TacticOutletPlanner(n As Integer, desc As String) As frmGasLatNew2planner
        ' App id 2 with version 11, the planner settings used by the LA planner tests.
        LaMarket(2, 11)
        MakeOutlet("demo_market", n)
        BDParams.ExecParams("DELETE FROM TACTIC WHERE TACTIC_ID=@p0", n)
        ' The tactic has the outlet's number and starts with RAN = 1, so a later check can show
        ' that a save sets it back to 0.
        BDParams.ExecParams("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (@p0, @p1, NOW(), '', '', 1, 1)", n, desc)
        ' Lists the columns of OUTL in the current database that OUTL_TAC also has, joined by name
        ' within the same schema, leaving out TACTIC_ID and Tac_Type, which the INSERT sets
        ' itself. If OUTL had OUTL_NAME and XYZ and OUTL_TAC lacked XYZ, only `OUTL_NAME` would be
        ' copied.
        Dim cols = String.Join(",", BD.QueryView("SELECT c.COLUMN_NAME FROM information_schema.COLUMNS c JOIN information_schema.COLUMNS t ON t.TABLE_SCHEMA=c.TABLE_SCHEMA AND t.TABLE_NAME='OUTL_TAC' AND t.COLUMN_NAME=c.COLUMN_NAME WHERE c.TABLE_SCHEMA=DATABASE() AND c.TABLE_NAME='OUTL' AND c.COLUMN_NAME NOT IN ('TACTIC_ID', 'Tac_Type')").Rows.Cast(Of DataRow).Select(Function(c) "`" & CStr(c(0)) & "`"))
        ' @p0 serves both as the new TACTIC_ID and as the outlet to copy; TAC_TYPE 1 sets these
        ' rows apart from the type 2 new-site rows.
        BDParams.ExecParams("INSERT INTO OUTL_TAC (TACTIC_ID, TAC_TYPE, " & cols & ") SELECT @p0, 1, " & cols & " FROM OUTL WHERE OUTL_ID=@p0", n)
        Dim f As New frmGasLatNew2planner
        ' The tactic is set before iniID, so the form loads the outlet's OUTL_TAC row rather than
        ' its OUTL row.
        f.set_is_a_Tactic(n)
        f.iniID(n, New GMapControl)
        Return f
    End Function
    <Fact>
    Public Sub PlannerSavesAnOutletOfATactic()
        Dim f = TacticOutletPlanner(9103, "Survey test")
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("9,103", f.txtOUTL_ID.Text) ' N0, as getData formats numbers
        f.TextBox7.Text = "Boyaca Plan" ' OUTL_NAME
        ' 120 lies inside the 50 to 250 range the override box enforces.
        f.txtOverrideAreaScore1.Text = "120"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        ' Read from OUTL_TAC for this outlet and tactic, where the planner writes.
        Dim r = BD.QueryView("SELECT OUTL_NAME, P1_A_OVRD FROM OUTL_TAC WHERE OUTL_ID=9103 AND TACTIC_ID=9103").Rows(0)
        Assert.Equal({"Boyaca Plan", "120"}, {CStr(r(0)), CStr(r(1))})
        ' The save resets the tactic's RAN from 1 to 0.
        Assert.Equal("0", CStr(Scalar("SELECT RAN FROM TACTIC WHERE TACTIC_ID=9103")))
        Assert.Equal("Avenida Boyaca", Scalar("SELECT OUTL_NAME FROM OUTL WHERE OUTL_ID=9103")) ' the base outlet is untouched
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub PlannerOverrideBoxesRejectValuesOutOfRange()
        LaMarket(2, 11)
        Dim f As New frmGasLatNew2planner
        ' Seed outlet 1 is opened only to reach the validators; nothing is saved.
        f.iniID(1, New GMapControl)
        Dialogs.Run(Sub() f.Show())
        ' Sets the text, calls the private Validating handler with a fresh CancelEventArgs and
        ' returns "Cancel:messages", e.g. "True:Valor invalido. (Rango de 50 a 250)", so one
        ' string checks both outcomes.
        Dim validate = Function(box As TextBox, handler As String, text As String) As String
                           box.Text = text
                           Dim ev As New System.ComponentModel.CancelEventArgs
                           Dim dd = Dialogs.Run(Sub() GetType(frmGasLatNew2planner).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {box, ev}))
                           Return ev.Cancel & ":" & String.Join("|", dd.Messages)
                       End Function
        Assert.Equal("True:Valor invalido. (Rango de 50 a 250)", validate(f.txtOverrideAreaScore1, "txtOverrideAreaScore1_Validating", "300"))
        Assert.Equal("False:", validate(f.txtOverrideAreaScore1, "txtOverrideAreaScore1_Validating", "0")) ' 0 always passes
        ' The upper bound itself is accepted.
        Assert.Equal("False:", validate(f.txtOverrideAreaScore1, "txtOverrideAreaScore1_Validating", "250"))
        ' TextBox98 has its own range, 0 to 2, so 2.5 is rejected.
        Assert.Equal("True:Valor invalido. (Rango de 0 a 2)", validate(f.TextBox98, "TextBox98_Validating", "2.5"))
        Assert.Equal("True:", validate(f.txtOverrideAreaScore1, "txtOverrideAreaScore1_Validating", "abc")) ' not a number: blocked once, set to 0
        ' After the non-numeric input is blocked, the box holds 0.
        Assert.Equal("0", f.txtOverrideAreaScore1.Text)
        CloseForm(f)
    End Sub
    ' An outlet of a tactic that offers no product is reported, and counted in QC_ERRORS, though no rule of the table fires.
    <Fact>
    Public Sub PlannerReportsAnOutletOfATacticOfferingNoProduct()
        Dim f = TacticOutletPlanner(9111, "QC test")
        Dialogs.Run(Sub() f.Show())
        ' Clearing all four offer boxes leaves the outlet offering no product at all.
        f.chbP1_offr_ans.Checked = False : f.chbP2_offr_ans.Checked = False : f.chbP3_offr_ans.Checked = False : f.chbP4_offr_ans.Checked = False
        Dialogs.Run(Sub() f.Save.PerformClick())
        ' The one missing-product error is stored as the outlet's QC_ERRORS count in the tactic.
        Assert.Equal("1", CStr(Scalar("SELECT QC_ERRORS FROM OUTL_TAC WHERE OUTL_ID=9111 AND TACTIC_ID=9111")))
        ' The message sits in the first cell of the error grid.
        Assert.Equal("Error: There is none product offered", f.DataGridView1.Item(0, 0).Value)
        CloseForm(f)
    End Sub

    ''' <summary>The globals the main window sets for the Japanese market DEMO_JAPAN (user jp, JPCST).</summary>
    Private Shared Sub JpMarket(appId As Integer, roForm As Integer)
        ' Unlike LaMarket, no error table or lookup combo is loaded; roForm goes into
        ' version_RO_FORM.
        Market.UseDemo("DEMO_JAPAN")
        Utilities.Model = "JPCST" : Utilities._AppID = appId : Utilities.Version1 = 1 : Utilities.version_RO_FORM = roForm
        Utilities.Language = "English" : Utilities.ApplicationEmpresaUser = "DEMO" : Utilities.ApplicationUserName = "jp"
        Utilities.Active_TACTIC_ID = 0 : Utilities.New_EDS = False
    End Sub

    <Fact>
    Public Sub JpSurveyOpensEditsAndSavesAStore()
        JpMarket(1, 3)
        ' Copies seed outlet 3 of DEMO_JAPAN, qualified with the database, and records the entry
        ' so Dispose clears it there.
        MakeOutlet("DEMO_JAPAN", 9201)
        Dim f As New frmJP_Survey
        f.iniID(9201, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Sapporo Station", f.txtOutlName.Text)
        Assert.Equal("3 SHELVES", f.RadioButtonDORVANEX143.Text) ' Produce 4, between 2 shelves (3) and 1 gondola (5)
        f.txtOutlName.Text = "Sapporo Kita"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        ' Both queries name DEMO_JAPAN, because the save goes to that market's tables.
        Assert.Equal("Sapporo Kita", Scalar("SELECT OUTL_NAME FROM DEMO_JAPAN.OUTL WHERE OUTL_ID=9201"))
        ' The history row written by the save carries the new name as well.
        Assert.Equal("Sapporo Kita", Scalar("SELECT OUTL_NAME FROM DEMO_JAPAN.OUTL_HISTORIC WHERE OUTL_ID=9201"))
        f.txtOUTL_ID.Text = "" ' a numeric box: letters can't be typed, an empty id is refused
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"THE ID MUST BE A NUMBER"}, d.Messages)
        CloseForm(f)
    End Sub

    ' A numeric box of the JP survey (as TextBox15, at most 24) left holding only a minus sign keeps it, with no error.
    <Fact>
    Public Sub NumericBoxLeftWithOnlyAMinusSignKeepsIt()
        ' A numeric box with a maximum of 24, built on its own without any form.
        Dim box As New CuadroDeTexto With {.Numerico_EsNumerico = True, .ValorMaximo = 24}
        ' Calls the box's protected On... method of the given name through reflection, so focus
        ' and validation run with no window or user.
        Dim raise = Sub(name As String, arg As EventArgs) GetType(CuadroDeTexto).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {arg})
        ' Focus in, typing, Validating and then LostFocus is the order WinForms raises these
        ' events when focus leaves a control.
        raise("OnGotFocus", EventArgs.Empty)
        box.Text = "-"
        raise("OnValidating", New System.ComponentModel.CancelEventArgs)
        raise("OnLostFocus", EventArgs.Empty)
        ' The lone minus sign neither fails validation nor gets replaced.
        Assert.Equal("-", box.Text)
    End Sub

    <Fact>
    Public Sub JpAnalyzerOpensEditsAndSavesAStore()
        ' Version_RO_FORM 0 for the analyzer, against 3 for the survey.
        JpMarket(1, 0)
        MakeOutlet("DEMO_JAPAN", 9202)
        Dim f As New frmJP_Analyzer
        f.iniID(9202, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' The copied store keeps the seed name "Sapporo Station".
        Assert.Equal("Sapporo Station", f.txtStoreNAme.Text)
        f.txtStoreNAme.Text = "Sapporo Minami"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Assert.Equal("Sapporo Minami", Scalar("SELECT OUTL_NAME FROM DEMO_JAPAN.OUTL WHERE OUTL_ID=9202"))
        f.txtOUTL_ID.Text = "x2"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        ' The analyzer words this refusal differently from the JP survey's.
        Assert.Equal({"The OUTL ID must be a valid number."}, d.Messages)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub JpPlannerSavesAStoreOfATacticAndChecksIt()
        JpMarket(2, 0)
        MakeOutlet("DEMO_JAPAN", 9203)
        ' The TACTIC row is not recorded separately; Dispose removes it because its number matches
        ' the recorded outlet 9203.
        BD.QueryUpdate("DELETE FROM TACTIC WHERE TACTIC_ID=9203")
        BD.QueryUpdate("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (9203, 'JP survey test', NOW(), '', '', 3, 1)")
        ' Copies only the listed columns, with P1_VOL written as 0 instead of the store's own
        ' volume.
        BD.QueryUpdate("INSERT INTO OUTL_TAC (TACTIC_ID, TAC_TYPE, OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, P1_VOL, LATY_NUM, LONX_NUM) SELECT 9203, 1, OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, 0, LATY_NUM, LONX_NUM FROM OUTL WHERE OUTL_ID=9203")
        Dim f As New frmRO_JP_Planner
        f.set_is_a_Tactic(9203)
        ' The JP planner takes only the id, no map control.
        f.iniID(9203)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' The planner, opened on a tactic, shows its Save button.
        Assert.True(f.Save.Visible)
        Assert.Equal("Sapporo Station", f.TextBox73.Text)
        ' Every row's first cell is read, so the grid must list exactly this one warning.
        Assert.Equal({"Warning: store sales below 4500"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        f.TextBox73.Text = "Sapporo Plan"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal("Sapporo Plan", Scalar("SELECT OUTL_NAME FROM OUTL_TAC WHERE OUTL_ID=9203 AND TACTIC_ID=9203"))
        ' As in the LA planner, saving resets the tactic's RAN to 0.
        Assert.Equal("0", CStr(Scalar("SELECT RAN FROM TACTIC WHERE TACTIC_ID=9203")))
        Assert.Equal("1", CStr(Scalar("SELECT QC_ERRORS FROM OUTL_TAC WHERE OUTL_ID=9203 AND TACTIC_ID=9203"))) ' the one warning listed
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub JpOnePagerMarksWhatATacticChangedAndPrints()
        JpMarket(1, 2)
        MakeOutlet("DEMO_JAPAN", 9204)
        ' The tactic row copies the store but replaces its brand with 'LAWSON', so the brand is
        ' the field the tactic changed.
        BD.QueryUpdate("INSERT INTO OUTL_TAC (TACTIC_ID, TAC_TYPE, OUTL_ID, ID, OUTL_NAME, P1_BR_NAME, P1_VOL) SELECT 9204, 1, OUTL_ID, ID, OUTL_NAME, 'LAWSON', P1_VOL FROM OUTL WHERE OUTL_ID=9204")
        Dim f As New frmOnePAGER_JP
        ' Here the id is set before the tactic, the reverse of the planners' order.
        f.iniID(9204)
        f.set_is_a_Tactic(9204)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Attributes CVS: 9204 / Sapporo Station", f.Text)
        Assert.Equal("LAWSON", f.cboCVSBrand.Text)
        ' The brand that differs from the base store is drawn in Chocolate, while the unchanged
        ' comments box stays Black.
        Assert.Equal(Drawing.Color.Chocolate, f.cboCVSBrand.ForeColor)
        Assert.Equal(Drawing.Color.Black, f.txtBox_Comments.ForeColor)
        ' Print bounds are in hundredths of an inch, so 850 by 1100 is an 8.5 by 11 inch page
        ' drawn into a bitmap.
        Using bmp As New Drawing.Bitmap(850, 1100), g = Drawing.Graphics.FromImage(bmp)
            Dim ev As New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(0, 0, 850, 1100), New Drawing.Rectangle(0, 0, 850, 1100), New Drawing.Printing.PageSettings)
            ' The page handler is called directly with a null sender, so no printer or print
            ' dialog is involved.
            GetType(frmOnePAGER_JP).GetMethod("PrintDocument1_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, ev})
            ' The whole page fits on one sheet.
            Assert.False(ev.HasMorePages)
        End Using
        Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
        ' Against history: the store's row in the database TREND_ANALYSIS names (the seed's earlier period holds store 3).
        Dim h As New frmOnePAGER_JP
        ' Seed store 3 is opened as is, so no copy is made and nothing needs cleaning.
        h.iniID(3)
        h.set_is_Historic()
        d = Dialogs.Run(Sub() h.Show())
        Assert.Empty(d.Messages)
        ' The historic view shows that store's brand as "CVS".
        Assert.Equal("CVS", h.cboCVSBrand.Text)
        Dialogs.Run(Sub() h.Close(), answer:=DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub LaGasSurveyOpensEditsAndSavesAnOutlet()
        ' LaMarket leaves version_RO_FORM and Market_Name untouched, so they are set here rather
        ' than inherited from an earlier test.
        LaMarket(1, 1) : Utilities.version_RO_FORM = 1 : Utilities.Market_Name = "Demo Market"
        MakeOutlet("demo_market", 9105)
        Dim f As New frmLA_GAS_SURVEY
        f.iniID(9105, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Avenida Boyaca", f.TextBox7.Text)
        f.TextBox7.Text = "Boyaca Norte" : f.TextBox71.Text = "91000"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Dim r = BD.QueryView("SELECT OUTL_NAME, P1_VOL FROM OUTL WHERE OUTL_ID=9105").Rows(0)
        ' The name and the plain-number volume both reach OUTL.
        Assert.Equal({"Boyaca Norte", "91000"}, {CStr(r(0)), CStr(r(1))})
        Assert.Equal("Boyaca Norte", Scalar("SELECT OUTL_NAME FROM OUTL_HISTORIC WHERE OUTL_ID=9105"))
        f.txtOUTL_ID.Text = "x5"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"El OUTL ID debe ser un numero."}, d.Messages)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub LuandaSurveyOpensEditsAndSavesAnOutlet()
        ' The same LA setup as the gas survey, with a different market name for the Luanda form.
        LaMarket(1, 1) : Utilities.version_RO_FORM = 1 : Utilities.Market_Name = "DORTAVEX"
        MakeOutlet("demo_market", 9106)
        Dim f As New frmGASluanda_Survey
        f.iniID(9106, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Atributos OUTL: 9106 / Avenida Boyaca", f.Text)
        f.TextBox7.Text = "Luanda Sul"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Assert.Equal("Luanda Sul", Scalar("SELECT OUTL_NAME FROM OUTL WHERE OUTL_ID=9106"))
        ' Only the lookup calls run in Portuguese; English is restored before the asserts, so a
        ' failure does not leave the language changed for later tests.
        Utilities.Language = "Portuguese" ' a list-backed combo's list in Portuguese
        ' The form's own private DLookup_Array, called through reflection with the list's name.
        Dim list = GetType(frmGASluanda_Survey).GetMethod("DLookup_Array", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {"VISIBILITY_RATING"})
        Dim common = Utilities.DLookup_Array("VISIBILITY_RATING") ' the same list in the shared lookup
        Utilities.Language = "English"
        Assert.Equal({"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}, CType(list, String()))
        ' The form's list and the shared one must match item for item.
        Assert.Equal(CType(list, String()), CType(common, String()))
        f.txtOUTL_ID.Text = ""
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"El OUTL ID debe ser un numero."}, d.Messages)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub LuandaSurveySavesThePedestrianRatingInItsOwnField()
        LaMarket(1, 1) : Utilities.version_RO_FORM = 1 : Utilities.Market_Name = "DORTAVEX"
        ' 9111 is also the planner QC outlet; MakeOutlet deletes any leftover first, and tests in
        ' the "ui" collection run one at a time.
        MakeOutlet("demo_market", 9111)
        Dim f As New frmGASluanda_Survey
        f.iniID(9111, New GMapControl)
        Dialogs.Run(Sub() f.Show())
        f.RadioButtonDORVANEX89.Checked = True : f.RadioButtonDORVANEX86.Checked = True ' pedestrian 4, inside appearance 2
        ' The N/A choice is stored as 0 in FORECOURT_LAYOUT.
        f.RadioButtonDORVANEX14.Checked = True ' forecourt layout N/A
        Dim d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Dim r = BD.QueryView("SELECT CST_PED_RATE, CST_INSIDE_APPEARANCE, FORECOURT_LAYOUT FROM OUTL WHERE OUTL_ID=9111").Rows(0)
        ' Pedestrian rating 4 goes to CST_PED_RATE and the inside appearance 2 to
        ' CST_INSIDE_APPEARANCE.
        Assert.Equal({"4", "2", "0"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub LaGasSurveyWritesNoHistoryRowWhenTheSaveFails()
        LaMarket(1, 1) : Utilities.version_RO_FORM = 1 : Utilities.Market_Name = "Demo Market"
        MakeOutlet("demo_market", 9112)
        Dim f As New frmLA_GAS_SURVEY
        f.iniID(9112, New GMapControl)
        Dialogs.Run(Sub() f.Show())
        f.TextBox71.Text = "abc" ' not a number
        Dim d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal(1, d.Messages.Count) ' the field's error only
        ' MakeOutlet left no history rows, so an empty result means the failed save wrote none.
        Assert.Equal(0, BD.QueryView("SELECT OUTL_ID FROM OUTL_HISTORIC WHERE OUTL_ID=9112").Rows.Count)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub GasLatPlannerSavesAnOverrideOfATactic()
        ' The older GasLat planner runs with app id 2 and version 10.
        LaMarket(2, 10)
        MakeOutlet("demo_market", 9107)
        BD.QueryUpdate("DELETE FROM TACTIC WHERE TACTIC_ID=9107")
        BD.QueryUpdate("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (9107, 'GasLat test', NOW(), '', '', 1, 1)")
        ' The same column matching as TacticOutletPlanner, written inline with literal ids.
        Dim cols = String.Join(",", BD.QueryView("SELECT c.COLUMN_NAME FROM information_schema.COLUMNS c JOIN information_schema.COLUMNS t ON t.TABLE_SCHEMA=c.TABLE_SCHEMA AND t.TABLE_NAME='OUTL_TAC' AND t.COLUMN_NAME=c.COLUMN_NAME WHERE c.TABLE_SCHEMA=DATABASE() AND c.TABLE_NAME='OUTL' AND c.COLUMN_NAME NOT IN ('TACTIC_ID', 'Tac_Type')").Rows.Cast(Of DataRow).Select(Function(c) "`" & CStr(c(0)) & "`"))
        BD.QueryUpdate("INSERT INTO OUTL_TAC (TACTIC_ID, TAC_TYPE, " & cols & ") SELECT 9107, 1, " & cols & " FROM OUTL WHERE OUTL_ID=9107")
        Dim f As New frmGasLat
        f.set_is_a_Tactic(9107)
        f.iniID(9107, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        ' This form shows the copied volume with no thousands separator, unlike the analyzer's
        ' "90,000".
        Assert.Equal("90000", f.txtP1_vol.Text)
        f.txtOverrideAreaScore1.Text = "130"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal("130", CStr(Scalar("SELECT P1_A_OVRD FROM OUTL_TAC WHERE OUTL_ID=9107 AND TACTIC_ID=9107")))
        Assert.Equal("0", CStr(Scalar("SELECT RAN FROM TACTIC WHERE TACTIC_ID=9107")))
        Dim sql = ""
        ' setData appends to sql, passed by reference, the assignment for a checked radio button
        ' named by its Tag.
        f.setData(sql, New RadioButton With {.Tag = "PMT_LOYALTY", .Checked = True}) ' a tagged radio button is written
        ' A checked button gives "TAG=1, " with a trailing comma and space, ready for the next
        ' assignment.
        Assert.Equal("PMT_LOYALTY=1, ", sql)
        f.txtOverrideAreaScore1.Text = "300"
        Dim ev As New System.ComponentModel.CancelEventArgs
        ' The same 50 to 250 override check as the LA planner, called through reflection.
        d = Dialogs.Run(Sub() GetType(frmGasLat).GetMethod("txtOverrideAreaScore1_Validating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.txtOverrideAreaScore1, ev}))
        Assert.Equal({"Valor invalido. (Rango de 50 a 250)"}, d.Messages)
        Assert.True(ev.Cancel)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub DeprecatedLaSurveyOpensEditsAndSavesAnOutlet()
        LaMarket(1, 1)
        MakeOutlet("demo_market", 9108)
        Dim f As New frmNewLAGAS_deprecated
        f.iniID(9108, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Atributos OUTL: 9108 / Avenida Boyaca", f.Text)
        f.txtOUTLname.Text = "Boyaca Vieja"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Outlet attributes have been saved"}, d.Messages)
        Assert.Equal("Boyaca Vieja", Scalar("SELECT OUTL_NAME FROM OUTL WHERE OUTL_ID=9108"))
        ' The deprecated form also owns a Create_Alter_EDS that creates type 2 rows.
        TwoNewSiteTacticRows(f, 9108)
        f.txtOUTL_ID.Text = "x8"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"El OUTL ID debe ser un numero."}, d.Messages)
        CloseForm(f)
    End Sub

    <Fact>
    Public Sub AnalyzerOpensEditsAndSavesAnOutlet()
        ' The analyzer runs with app id 1 and version 11.
        LaMarket(1, 11)
        MakeOutlet("demo_market", 9109)
        Dim f As New frmGasLatNew2analyzer
        f.iniID(9109, New GMapControl)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Equal("Atributos OUTL: 9109 / Avenida Boyaca", f.Text)
        ' The analyzer shows the copied volume with a thousands separator.
        Assert.Equal("90,000", f.txtP1_vol.Text)
        f.txtOUTLname.Text = "Boyaca Analisis" : f.txtP1_vol.Text = "97000"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Outlet attributes have been saved"}, d.Messages)
        Dim r = BD.QueryView("SELECT OUTL_NAME, P1_VOL FROM OUTL WHERE OUTL_ID=9109").Rows(0)
        Assert.Equal({"Boyaca Analisis", "97000"}, {CStr(r(0)), CStr(r(1))})
        ' As in the other LA saves, the history row carries the edited name.
        Assert.Equal("Boyaca Analisis", Scalar("SELECT OUTL_NAME FROM OUTL_HISTORIC WHERE OUTL_ID=9109"))
        f.txtOUTL_ID.Text = "x9"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"El OUTL ID debe ser un numero."}, d.Messages)
        CloseForm(f)
    End Sub

    ' A NAGAS outlet made by a map click (DORVANEX_MAINFORM_2020.MapMouseClick: INI_(True, lat, lng, map), Show) saves the
    ' outlet and its history row with what was typed; the chain names are text, the C-store price rating a code.
    <Fact>
    Public Sub NorthSurveySavesANewOutletFromTheMap()
        ' Model is switched to NAGAS after LaMarket, which always sets LAGAS.
        LaMarket(1, 1) : Utilities.Model = "NAGAS"
        ' The form creates outlet 9110, so it is recorded for Dispose before the save.
        made.Add("demo_market|9110")
        Dim f As New frmOnePAGERNorth
        ' INI_ marks a new outlet at the clicked position and hands over the map.
        f.INI_(True, 4.68F, -74.08F, New GMapControl)
        Assert.Empty(Dialogs.Run(Sub() f.Show()).Messages)
        f.txtOUTL_ID.Text = "9110" : f.cbRegion.Text = "Troncal 40" : f.TextBox62.Text = "Frisby"
        Dim d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        For Each t In {"OUTL", "OUTL_HISTORIC"}
            ' The same four fields are read from OUTL and from its history row, and both must hold
            ' what was typed.
            Dim r = BD.QueryView("SELECT REGION, QSR_CHAIN1, QSR_CHAIN2, CST_PRICE_RATE FROM " & t & " WHERE OUTL_ID=9110").Rows(0)
            ' The untouched second chain is saved as an empty string and the price rating as the
            ' code 0.
            Assert.Equal({"Troncal 40", "Frisby", "", "0"}, {CStr(r(0)), CStr(r(1)), CStr(r(2)), CStr(r(3))})
        Next
        CloseForm(f)
    End Sub
End Class
