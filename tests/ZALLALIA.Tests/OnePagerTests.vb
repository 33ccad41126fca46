Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The one-page reports, opened as the main window opens them (New form, iniID(outlet), Show)
''' on the seed outlets of db/seed.sql. Pages are rendered by the forms' own PrintPage handlers onto a bitmap
''' (no printer under Mono); print dialogs are closed, so the handlers stop before PrintDocument.Print.
''' </summary>
<Collection("ui")>
Public Class OnePagerTests
    Implements IDisposable

    ''' <summary>
    ''' Each form that Open or the new-outlet test creates is kept here so that Dispose can close it
    ''' once the test ends. xUnit builds a fresh instance of this class for every test, so the list
    ''' only ever holds that test's forms.
    ''' </summary>
    Private ReadOnly opened As New List(Of Form)

    ''' <summary>What the main window loads at its start: lookups, translations and the LA survey checks.</summary>
    Public Sub New()
        ' The demo market is chosen before the lookup, translation and error-check queries below
        ' run through BD.
        Market.UseDemo()
        Utilities.Language = "English"
        Utilities.Version1 = 11
        ' Every test starts with active tactic 0; only the CST save test sets another tactic
        ' before opening its form.
        Utilities.Active_TACTIC_ID = 0
        ' MySQL If() shows CODE_NAME wherever the English name is empty, so each lookup code still
        ' gets a label. Rows come ordered by BASE_CODE, with the group name as the third column.
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
        ' Rows with a null or empty English text are left out, and TEXTO is upper-cased. The alias
        ' needs backticks because TEXT is a MySQL keyword.
        Utilities.tbTranslation = BD.QueryView("Select English, upper(TEXTO) as `TEXT` from TRANSLATIONS where English is not null  and English not like '';")
        ' Only checks that apply to every product (Producto = 0) or to a modeled product are kept,
        ' and of those only the ones whose product flag column is 0.
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A form that has already closed itself (such as the traffic or routing screens in other
        ' tests) is disposed, so Close is skipped for it.
        For Each f In opened
            If Not f.IsDisposed Then f.Close()
        Next
    End Sub

    ''' <summary>Opens form typeName for an outlet, as the main window does; tactic given: set_is_a_Tactic first.</summary>
    Private Function Open(typeName As String, id As Integer, Optional tactic As Integer = -1) As Form
        ' The form type is looked up by name in the assembly that holds Utilities. A name not in
        ' the ZALLALIA namespace gives Nothing, and CreateInstance then throws. Each form needs a
        ' parameterless constructor.
        Dim f As Form = Activator.CreateInstance(GetType(Utilities).Assembly.GetType("ZALLALIA." & typeName))
        ' The form is recorded before anything below can throw, so Dispose still closes it.
        opened.Add(f)
        ' The tactic is set late-bound, before iniID loads the outlet. The default of -1 skips the
        ' call, so the form opens on the base row.
        If tactic >= 0 Then CallByName(f, "set_is_a_Tactic", CallType.Method, tactic)
        ' IgnoreCase lets the lookup find iniID whatever its casing on a given form.
        Dim ini = f.GetType.GetMethod("iniID", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        ' Only the first parameter gets the id, converted to its declared type; every further
        ' parameter gets Nothing. For example, an iniID(id As String, map) would receive "1" and
        ' Nothing.
        ini.Invoke(f, ini.GetParameters.Select(Function(p, i) If(i = 0, Convert.ChangeType(id, p.ParameterType), Nothing)).ToArray)
        f.Show()
        ' Show raises Load synchronously; DoEvents then runs queued window messages so the
        ' controls are filled before the asserts read them.
        Application.DoEvents()
        Return f
    End Function

    Friend Shared Function Member(f As Form, name As String) As Object
        ' A property is tried first: in VB a WithEvents control is a property, while plain fields
        ' are found by the fallback. If neither exists, GetField returns Nothing and the GetValue
        ' call throws.
        Dim p = f.GetType.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return If(p IsNot Nothing, p.GetValue(f), f.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>The first control of the form whose Tag is tag (any depth).</summary>
    Private Shared Function Tagged(c As Control, tag As String) As Control
        For Each ch As Control In c.Controls
            ' The tag is compared without regard to case, and a control with no Tag compares as
            ' "". Each child is checked before its own children, so within an earlier branch the
            ' shallower match wins.
            If String.Equals(CStr(If(ch.Tag, "")), tag, StringComparison.OrdinalIgnoreCase) Then Return ch
            Dim inner = Tagged(ch, tag)
            If inner IsNot Nothing Then Return inner
        Next
        ' Callers that read .Text straight away would fail on Nothing;
        ' BatchPrintGivesOnePagePerOutlet checks for it first.
        Return Nothing
    End Function

    ''' <summary>Runs the document's PrintPage handler page by page onto bitmaps, as a printer would.</summary>
    Private Shared Function Pages(pd As PrintDocument) As List(Of Bitmap)
        ' OnPrintPage is protected. Invoking it raises PrintPage just as a printer run would, but
        ' BeginPrint and EndPrint are never raised here.
        Dim onPrint = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim result As New List(Of Bitmap)
        Do
            ' A Letter page at 100 units per inch, the unit of PrintPageEventArgs: 850 x 1100. Its
            ' margin bounds leave 10 on each side, so 850 - 2*10 = 830 wide.
            Dim bmp As New Bitmap(850, 1100)
            Dim e As New PrintPageEventArgs(Graphics.FromImage(bmp), New Rectangle(10, 10, 830, 1080), New Rectangle(0, 0, 850, 1100), New PageSettings)
            onPrint.Invoke(pd, {e})
            result.Add(bmp)
            ' The loop stops once the handler leaves HasMorePages False. The 50 check is tested
            ' after adding the page, so a handler that never finishes ends at 51 pages.
            If Not e.HasMorePages OrElse result.Count > 50 Then Return result
        Loop
    End Function

    Private Shared Function Count(sql As String) As Integer
        ' The first column of the first row is returned, which for count(*) is the count. It works
        ' the same for any single-value query, as the RAN check below shows.
        Return CInt(BD.QueryView(sql).Rows(0)(0))
    End Function

    ' ---- Jobs: show the outlet sheet, print it ----

    <Theory>
    <InlineData("frmOnePAGERPrint1", "OUTL_NAME", "Calle 26")> <InlineData("frmOnePAGERprintDortavex", "OUTL_NAME", "Calle 26")>
    <InlineData("frmOnePAGERprint2", "OUTL_NAME", "Calle 26")> <InlineData("frmOnePAGER", "OUTL_NAME", "Calle 26")>
    <InlineData("frmOnePAGERNorth", "%P1_BR_NAME", "TERPEL")> <InlineData("frm_1_PageSurv_PrintLat", Nothing, Nothing)>
    <InlineData("frm1P_SinGNV_PR", "OUTL_NAME", "Calle 26")> <InlineData("frm1P_Paraguay", "OUTL_NAME", "Calle 26")>
    <InlineData("frm1P_PRReduced", "OUTL_NAME", "Calle 26")> <InlineData("frmOnePAGERColombia", "OUTL_NAME", "Calle 26")>
    <InlineData("frmOnePagePeru", "OUTL_NAME", "Calle 26")> <InlineData("frmOnePageNicaragua20", "OUTL_NAME", "Calle 26")>
    <InlineData("frm_OnePG_PREV_YR", "OUTL_NAME", "Calle 26")> <InlineData("frm_OnePG_CST", "OUTL_NAME", "Calle 26")>
    Public Sub SheetShowsTheOutletAndPrintsItsPage(form As String, tag As String, value As String)
        Dim f As Form = Nothing
        ' Run takes an action, so the form is passed out through the captured variable. The
        ' returned record holds the message texts and the dialog types shown.
        Dim d = Dialogs.Run(Sub() f = Open(form, 1))
        Assert.Empty(d.Messages)
        ' The window title carries the outlet id, then its name.
        Assert.Contains("1 / Calle 26", f.Text)
        ' The survey print sheet's row passes no tag, so only its title is checked; the North
        ' sheet is checked through its "%P1_BR_NAME" box.
        If tag IsNot Nothing Then Assert.Equal(value, Tagged(f, tag).Text)
        If form = "frm1P_SinGNV_PR" Then ' the check-cashing box shows its own field, not the truck oil change
            ' The form's loaded row gets SERV_CHECK_CASHING = 1, then fillControls runs for that
            ' one box only. A checked box shows that it reads this column.
            CType(Member(f, "dr"), DataRow)("SERV_CHECK_CASHING") = 1
            CallByName(f, "fillControls", CallType.Method, Member(f, "CheckBox56"))
            Assert.True(CType(Member(f, "CheckBox56"), CheckBox).Checked)
        End If
        If form = "frm_OnePG_PREV_YR" OrElse form = "frm_OnePG_CST" Then Return ' no print job
        ' Run closes any DialogForm the click shows, which stands for the print dialog here. The
        ' summary notes the handler then stops before Print.
        d = Dialogs.Run(Sub() CType(Member(f, "PrintToolStripMenuItem"), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
        ' Exactly one dialog must be shown, and it must be of that type.
        Assert.Equal({"DialogForm"}, d.Shown)
        ' The Object from Member narrows to PrintDocument on the call because strict typing is
        ' off.
        Assert.Single(Pages(Member(f, "PrintDocument1")))
    End Sub

    ''' <summary>
    ''' Each row gives the form, its print-all menu item, the document that item fills and a query
    ''' counting the outlets it should print. Most forms count every outlet; three sheets count one
    ''' area's outlets.
    ''' </summary>
    <Theory>
    <InlineData("frmOnePAGERPrint1", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from OUTL")>
    <InlineData("frmOnePAGER", "PrintAllToolStripMenuItem", "PrintDocument1", "select count(*) from OUTL")>
    <InlineData("frmOnePAGERprintDortavex", "PrintAllASToolStripMenuItem", "PrintDocument1", "select count(*) from OUTL")>
    <InlineData("frm_1_PageSurv_PrintLat", "PrintAllASToolStripMenuItem", "PrintDocument1", "select count(*) from OUTL")>
    <InlineData("frm1P_Paraguay", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from OUTL")>
    <InlineData("frm1P_PRReduced", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from OUTL")>
    <InlineData("frm1P_SinGNV_PR", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from OUTL")>
    <InlineData("frmOnePAGERColombia", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from AREAS_OUTL where Area_ID=25909")>
    <InlineData("frmOnePagePeru", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from AREAS_OUTL where Area_ID=25909")>
    <InlineData("frmOnePageNicaragua20", "PrintAllToolStripMenuItem", "PrintDocument2", "select count(*) from AREAS_OUTL where Area_ID=25909")>
    Public Sub BatchPrintGivesOnePagePerOutlet(form As String, item As String, doc As String, rows As String)
        Dim f = Open(form, 1)
        ' The count is taken before the click, from the same data the batch reads.
        Dim n = Count(rows)
        Dim d = Dialogs.Run(Sub() CType(Member(f, item), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
        Assert.Equal({"DialogForm"}, d.Shown)
        Dim p = Pages(Member(f, doc))
        Assert.Equal(n, p.Count)
        Dim vol = Tagged(f, "#P1_VOL")
        ' The volume box must be blank only when the batch uses PrintDocument2 and the form has
        ' that box; forms without it skip the check.
        If doc = "PrintDocument2" AndAlso vol IsNot Nothing Then Assert.Equal("", vol.Text.Trim) ' volumes blanked for field update
    End Sub

    ' "Print selected": the print dialog holds the sheet's own printer settings, so the printer and range picked there are the ones it prints with.
    <Theory> <InlineData("frm1P_PRReduced")> <InlineData("frm1P_SinGNV_PR")> <InlineData("frm1P_SinGNV_1")>
    Public Sub PrintSelectedPrintsWithTheDialogsSettings(form As String)
        Dim photos = {"1L.JPG", "X:\DORVANEX_AREA\Market 2017\Guatemala\L\1L.JPG"} ' frm1P_SinGNV_1 opens with its photo (README)
        Using bmp As New Bitmap(800, 600)
            ' bmp.Save writes two blank 800x600 JPEGs, one in the working folder and one under the
            ' Windows-style name; Finally deletes both even when an assert fails.
            For Each n In photos : bmp.Save(n, Imaging.ImageFormat.Jpeg) : Next
        End Using
        Try
            Dim f = Open(form, 1)
            ' Both plain Forms and DialogForms the click opens are closed, so neither can block
            ' the test.
            Dim d = Dialogs.Run(Sub() CType(Member(f, "PrintSelected_TS_MenuItem"), ToolStripMenuItem).PerformClick(), closeTypes:={"Form", "DialogForm"})
            Assert.Contains("DialogForm", d.Shown)
            ' Assert.Same checks that both hold the very same PrinterSettings object, so a printer
            ' or range chosen in the dialog is what the document prints with.
            Assert.Same(CType(Member(f, "PrintDocument1"), PrintDocument).PrinterSettings, CType(Member(f, "PrintDialog1"), PrintDialog).PrinterSettings)
        Finally
            For Each n In photos : IO.File.Delete(n) : Next
        End Try
    End Sub

    ''' <summary>
    ''' The blank-form menu item has a different name on different forms, so each row names its own.
    ''' </summary>
    <Theory>
    <InlineData("frmOnePAGERPrint1", "PrintBlankFormToolStripMenuItem")>
    <InlineData("frmOnePAGER", "BlankROToolStripMenuItem")>
    <InlineData("frm1P_Paraguay", "PrintBlankFormToolStripMenuItem")>
    <InlineData("frm1P_PRReduced", "PrintBlankFormToolStripMenuItem")>
    <InlineData("frm1P_SinGNV_PR", "PrintBlankFormToolStripMenuItem")>
    <InlineData("frmOnePagePeru", "BlankFormToolStripMenuItem")>
    <InlineData("frmOnePageNicaragua20", "BlankFormToolStripMenuItem")>
    Public Sub BlankSheetPrintsWithoutTheOutletsValues(form As String, item As String)
        Dim f = Open(form, 1)
        Dialogs.Run(Sub() CType(Member(f, item), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
        ' After the blank item the outlet name box must be empty, and the single page rendered
        ' next is that blank sheet.
        Assert.Equal("", Tagged(f, "OUTL_NAME").Text)
        Assert.Single(Pages(Member(f, "PrintDocument1")))
    End Sub

    ' "Print All empty" prints one blank page per listed outlet (frmOnePAGERprint2 lists zona 2) without an error.
    <Theory>
    <InlineData("frmOnePAGERPrint1")> <InlineData("frm1P_SinGNV_PR")> <InlineData("frm1P_SinGNV_1")> <InlineData("frmOnePAGERColombia")>
    <InlineData("frmOnePageNicaragua20")> <InlineData("frmOnePagePeru")> <InlineData("frmOnePAGERprint2")>
    Public Sub PrintAllEmptyGivesABlankPagePerOutlet(form As String)
        ' Outlets 5 and 6 go to zone 2 only for this test; Finally sets both back to zone 0.
        BD.QueryUpdate("update OUTL set ZONA_ID=2 where OUTL_ID in (5, 6)")
        Dim photos = {"1L.JPG", "X:\DORVANEX_AREA\Market 2017\Guatemala\L\1L.JPG"} ' frm1P_SinGNV_1 opens with its photo (README)
        Using bmp As New Bitmap(800, 600)
            For Each n In photos : bmp.Save(n, Imaging.ImageFormat.Jpeg) : Next
        End Using
        Try
            Dim f = Open(form, 1)
            Dialogs.Run(Sub() CType(Member(f, "PrintAllEmptyToolStripMenuItem"), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
            Dim p As List(Of Bitmap) = Nothing
            ' The pages are rendered inside their own Run so that any message box the PrintPage
            ' handler raises is captured, and it must raise none.
            Dim d = Dialogs.Run(Sub() p = Pages(Member(f, "PrintDocument1")))
            Assert.Empty(d.Messages)
            ' frmOnePAGERprint2 gives 2 pages, one per zone-2 outlet (5 and 6); each other form
            ' gives 1.
            Assert.Equal(If(form = "frmOnePAGERprint2", 2, 1), p.Count)
            Assert.Equal("", Tagged(f, "OUTL_NAME").Text)
        Finally
            BD.QueryUpdate("update OUTL set ZONA_ID=0 where OUTL_ID in (5, 6)")
            For Each n In photos : IO.File.Delete(n) : Next
        End Try
    End Sub

    ' The Nicaragua sheet's price boxes sit in Panel3; the sheet shows outlet 1's prices and the blank form clears them.
    <Fact>
    Public Sub NicaraguaSheetShowsThePricesAndTheBlankFormClearsThem()
        Dim f = Open("frmOnePageNicaragua20", 1)
        Dim prices = {"#GAS_ATTD_GRD1_PRICE", "#GAS_ATTD_GRD2_PRICE", "#DSL_ATTD_GRD1_PRICE"}
        ' The expected texts are outlet 1's seed prices for two gasoline grades and one diesel
        ' grade. Assert.Equal compares the Select result element by element.
        Assert.Equal({"150", "170", "140"}, prices.Select(Function(t) Tagged(f, t).Text))
        Dialogs.Run(Sub() CType(Member(f, "BlankFormToolStripMenuItem"), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
        ' The boxes are looked up again after the click, so the same three controls are read, now
        ' emptied.
        Assert.Equal({"", "", ""}, prices.Select(Function(t) Tagged(f, t).Text))
    End Sub

    <Fact>
    Public Sub MissingStoreIdIsReported()
        ' Id 0 counts as missing. Only the message is checked here, and other messages may appear
        ' alongside it.
        Dim d = Dialogs.Run(Sub() Open("frmOnePagePeru", 0))
        Assert.Contains("Store Id missing...", d.Messages)
    End Sub

    ' The Colombia sheet opened without a store id says so and opens, without querying for id 0.
    <Fact>
    Public Sub ColombiaSheetWithoutAStoreIdSaysSoAndOpens()
        Dim f As Form = Nothing
        Dim d = Dialogs.Run(Sub() f = Open("frmOnePAGERColombia", 0))
        ' Exactly one message is allowed, so a failed query for id 0 would show up as a second
        ' one.
        Assert.Equal({"Store Id missing..."}, d.Messages)
        Assert.True(f.Visible)
    End Sub

    ' ---- Fill rules ----

    <Fact>
    Public Sub RadioButtonIsCheckedWhereItsTagMatchesTheField()
        ' Outlet 3: TYPE_OF_OPERATION = 1 (CODO).
        Dim f = Open("frmOnePAGERPrint1", 3)
        ' The group is found at any depth, but only its direct children of the bound radio type
        ' whose BCGfield is TYPE_OF_OPERATION (compared upper-cased) are taken.
        Dim radios = f.Controls.Find("gbTipoOperacion", True)(0).Controls.OfType(Of RadioButtonDORVANEX).Where(Function(r) r.BCGfield.ToUpper = "TYPE_OF_OPERATION").ToList
        Assert.Equal({"1"}, radios.Where(Function(r) r.Checked).Select(Function(r) CStr(r.Tag)))
        ' With more than one radio in the group, having exactly one checked shows that the fill
        ' picked by Tag rather than checking everything.
        Assert.True(radios.Count > 1)
    End Sub

    ' The hot drinks box shows CST_HOT_DRINKS, not the cigarettes field; Nicaragua's prepared-meals box is not the sandwich
    ' field, and Peru's grade-3 posted-price box not grade 2's.
    <Theory> <InlineData("frmOnePAGERPrint1")> <InlineData("frmOnePAGERColombia")>
    <InlineData("frmOnePageNicaragua20", "CST_SANDWICH", "CST_FF_PREPARED_ONSITE", "CheckBox43", "CheckBox45")>
    <InlineData("frmOnePagePeru", "GAS_ATTD_OCT2_POSTED", "GAS_ATTD_OCT3_POSTED", "CheckBox5", "CheckBox12")>
    Public Sub HotDrinksBoxShowsTheHotDrinksField(form As String, Optional onField As String = "CST_HOT_DRINKS", Optional offField As String = "CST_CIGARRILLOS", Optional onBox As String = "CheckBox14", Optional offBox As String = "CheckBox19")
        ' This synthetic outlet is deleted first, so a row left by a failed run does not block the
        ' insert, and deleted again in Finally.
        Const id = 91204
        BD.QueryDelete("delete from OUTL where OUTL_ID=" & id)
        ' The two column names from the data row go straight into the SQL, with the first set to 1
        ' and the second to 0. On Peru, for example, GAS_ATTD_OCT2_POSTED = 1 and
        ' GAS_ATTD_OCT3_POSTED = 0, so CheckBox5 must be checked and CheckBox12 clear.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, " & onField & ", " & offField & ") values (" & id & "," & id & ",'Hot drinks', 1, 0)")
        Try
            Dim f = Open(form, id)
            Assert.True(CType(f.Controls.Find(onBox, True)(0), CheckBox).Checked)
            Assert.False(CType(f.Controls.Find(offBox, True)(0), CheckBox).Checked)
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=" & id)
        End Try
    End Sub

    <Fact>
    Public Sub TacticValueThatDiffersFromTheBaseCarriesTheBaseValueInItsTooltip()
        ' Tactic 91401 rebrands seed outlet 2 from PRIMAX to BIOMAX.
        Const tac = 91401
        BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        ' INSERT ... SELECT copies outlet 2's ids and name into the tactic row and changes only
        ' the brand, so the brand is the one field that differs from the base.
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, P1_BR_NAME) select OUTL_ID, ID, " & tac & ", 1, OUTL_NAME, 'BIOMAX' from OUTL where OUTL_ID=2")
        Try
            ' Passing the tactic makes Open call set_is_a_Tactic before iniID.
            Dim f = Open("frmOnePAGER", 2, tactic:=tac)
            Dim brand = Tagged(f, "P1_BR_NAME")
            Assert.Equal("BIOMAX", brand.Text)
            ' The tooltip holds the base row's brand, while the box shows the tactic's value.
            Assert.Equal("PRIMAX", CType(Member(f, "ToolTip1"), ToolTip).GetToolTip(brand))
            ' GetToolTip returns "" for a control with no tip, so an unchanged field must carry
            ' none.
            Assert.Equal("", CType(Member(f, "ToolTip1"), ToolTip).GetToolTip(Tagged(f, "OUTL_NAME")))
        Finally
            BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        End Try
    End Sub

    ' The Paraguay-type sheets opened for a tactic show the tactic's row, a radio changed from the base included.
    <Theory> <InlineData("frm1P_SinGNV_1")> <InlineData("frm1P_Paraguay")> <InlineData("frm1P_PRReduced")> <InlineData("frmOnePAGERPrint1")> <InlineData("frmOnePAGERColombia")>
    Public Sub TacticSheetShowsTheTacticsValues(form As String)
        ' Tactic 91402 rebrands seed outlet 2 from PRIMAX to BIOMAX and gives it the largest lot depth (code 6, "> 100M").
        Const tac = 91402
        BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        ' The tactic row also sets LOTDEPTH to 6 where the base row differs.
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, P1_BR_NAME, LOTDEPTH) select OUTL_ID, ID, " & tac & ", 1, OUTL_NAME, 'BIOMAX', 6 from OUTL where OUTL_ID=2")
        Try
            Dim f As Form = Nothing
            Dim d = Dialogs.Run(Sub() f = Open(form, 2, tactic:=tac))
            Assert.Empty(d.Messages)
            Assert.Equal("BIOMAX", Tagged(f, "P1_BR_NAME").Text)
            If form = "frm1P_PRReduced" Then Return ' no lot depth group
            ' Only the radios in GroupBox7 bound to LOTDEPTH are taken; their Tag holds the code
            ' each stands for.
            Dim depth = f.Controls.Find("GroupBox7", True)(0).Controls.OfType(Of RadioButtonDORVANEX).Where(Function(r) r.BCGfield.ToUpper = "LOTDEPTH")
            ' Exactly one radio is checked, the one with Tag "6", which shows the tactic's radio
            ' value replaced the base one.
            Assert.Equal({"6"}, depth.Where(Function(r) r.Checked).Select(Function(r) CStr(r.Tag)))
        Finally
            BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        End Try
    End Sub

    ' The one-pagers opened for a tactic show its row; with no tactic row they show the outlet's.
    <Theory> <InlineData("frmOnePAGERprintDortavex", True)> <InlineData("frmOnePagePeru", True)> <InlineData("frmOnePagePeru", False)>
    <InlineData("frmOnePAGERprintDortavex", False)> <InlineData("frmOnePageNicaragua20", True)> <InlineData("frmOnePAGERprint2", False)>
    <InlineData("frm_1_PageSurv_PrintLat", True)>
    Public Sub OnePagerOpenedForATacticShowsItsRow(form As String, hasRow As Boolean)
        Const tac = 91403
        BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        ' The tactic row is inserted only when hasRow is set. Without it the form must fall back
        ' to outlet 2's own row, and the box shows the base brand.
        If hasRow Then BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, P1_BR_NAME) select OUTL_ID, ID, " & tac & ", 1, OUTL_NAME, 'BIOMAX' from OUTL where OUTL_ID=2")
        Try
            Dim f As Form = Nothing
            Dim d = Dialogs.Run(Sub() f = Open(form, 2, tactic:=tac))
            Assert.Empty(d.Messages)
            Assert.Equal(If(hasRow, "BIOMAX", "PRIMAX"), Tagged(f, "P1_BR_NAME").Text)
        Finally
            BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        End Try
    End Sub

    ' A text field empty in the tactic row but set in the base row is marked with the base value.
    <Theory> <InlineData("frmOnePAGERprintDortavex")> <InlineData("frmOnePagePeru")> <InlineData("frmOnePageNicaragua20")> <InlineData("frmOnePAGERprint2")>
    Public Sub TacticTextFieldEmptiedShowsTheBaseValue(form As String)
        Const tac = 91404
        BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        ' The tactic row copies outlet 2 but leaves P1_BR_NAME NULL while the base row has a
        ' brand.
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, P1_BR_NAME) select OUTL_ID, ID, " & tac & ", 1, OUTL_NAME, NULL from OUTL where OUTL_ID=2")
        Try
            Dim f As Form = Nothing
            Dim d = Dialogs.Run(Sub() f = Open(form, 2, tactic:=tac))
            Assert.Empty(d.Messages)
            ' Even with an empty tactic value, the tooltip shows the base brand.
            Assert.Equal("PRIMAX", CType(Member(f, "ToolTip1"), ToolTip).GetToolTip(Tagged(f, "P1_BR_NAME")))
        Finally
            BD.QueryDelete("delete from OUTL_TAC where TACTIC_ID=" & tac)
        End Try
    End Sub

    ' The DORTAVEX sheet's hotel and truck-parking boxes and its variety rating show their own columns.
    <Fact>
    Public Sub DortavexSheetShowsHotelTruckParkingAndVarietyRating()
        ' Outlet 1 is given hotel, truck parking and a variety rating of 4; Finally writes 0 back
        ' to all three.
        BD.QueryUpdate("update OUTL set SERV_HOTEL=1, SERV_PARQUEO_MULAS=1, CST_MERCH_RATE=4 where OUTL_ID=1")
        Try
            Dim f = Open("frmOnePAGERprintDortavex", 1)
            ' Both boxes must be checked, which shows each reads its own column.
            Assert.Equal({True, True}, {"CheckBox48", "CheckBox43"}.Select(Function(n) CType(Member(f, n), CheckBox).Checked))
            ' The rating shows as the text "4".
            Assert.Equal("4", CType(Member(f, "TextBox59"), TextBox).Text)
        Finally
            BD.QueryUpdate("update OUTL set SERV_HOTEL=0, SERV_PARQUEO_MULAS=0, CST_MERCH_RATE=0 where OUTL_ID=1")
        End Try
    End Sub

    ' The fleet and loyalty card boxes show their own columns, not the bank credit card's.
    <Theory>
    <InlineData("frm_OnePG_PREV_YR", True)> <InlineData("frmOnePAGER", True)> <InlineData("frmOnePAGERprint2", True)> <InlineData("frmOnePAGERNorth", False)>
    Public Sub CardBoxesShowTheirOwnColumns(form As String, hasLoyalty As Boolean)
        ' The fleet and loyalty columns are set on outlet 1 while the bank card column is left
        ' alone; Finally clears both.
        BD.QueryUpdate("update OUTL set PMT_FLEETS=1, PMT_LOYALTY=1 where OUTL_ID=1")
        Try
            Dim f = Open(form, 1)
            Assert.True(CType(Member(f, "CheckBox41"), CheckBox).Checked)
            ' The North sheet has no loyalty box, so its row skips that check.
            If hasLoyalty Then Assert.True(CType(Member(f, "CheckBox42"), CheckBox).Checked)
        Finally
            BD.QueryUpdate("update OUTL set PMT_FLEETS=0, PMT_LOYALTY=0 where OUTL_ID=1")
        End Try
    End Sub

    <Fact>
    Public Sub PreviousYearValueThatDiffersGetsItsTooltip()
        ' Seed OUTL_PREV_YR: outlet 1 was PRIMAX with 100,000 (now TERPEL, 120,000).
        Dim f = Open("frm_OnePG_PREV_YR", 1)
        Dim tip = CType(Member(f, "ToolTip1"), ToolTip)
        ' The brand that changed since last year carries last year's brand in its tooltip and is
        ' drawn blue.
        Assert.Equal("PRIMAX", tip.GetToolTip(Tagged(f, "P1_BR_NAME")))
        Assert.Equal(Color.Blue, Tagged(f, "P1_BR_NAME").ForeColor)
        ' The volume tooltip shows last year's figure as a plain number, without separators.
        Assert.Equal("100000", tip.GetToolTip(Tagged(f, "#P1_VOL")))
        ' The unchanged name stays black.
        Assert.Equal(Color.Black, Tagged(f, "OUTL_NAME").ForeColor)
    End Sub

    ' A lookup empty this year and last year shows the lookup's code 0, not a blank combo.
    <Fact>
    Public Sub PreviousYearLookupWithoutAValueShowsCodeZero()
        Const id = 91205
        For Each t In {"OUTL", "OUTL_PREV_YR"}
            BD.QueryDelete("delete from " & t & " where OUTL_ID=" & id)
            ' The same outlet goes into both tables with a NULL store type, so neither year has a
            ' value.
            BD.QueryInsert("insert into " & t & " (OUTL_ID, ID, OUTL_NAME, CST_STORE_TYPE) values (" & id & "," & id & ",'No store type', NULL)")
        Next
        Try
            ' The combo shows the lookup text of code 0 instead of staying blank.
            Assert.Equal("Not Qualifies", Tagged(Open("frm_OnePG_PREV_YR", id), "CST_STORE_TYPE").Text)
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=" & id) : BD.QueryDelete("delete from OUTL_PREV_YR where OUTL_ID=" & id)
        End Try
    End Sub

    <Fact>
    Public Sub PreviousYearWithoutLastYearsRowSaysSo()
        Dim d = Dialogs.Run(Sub() Open("frm_OnePG_PREV_YR", 987654))
        ' Both messages must appear, in this order and with no others, when the id has no row in
        ' the last-year table.
        Assert.Equal({"Table OUTL_PREV_YR isn't set...", "Does not exist"}, d.Messages)
    End Sub

    ' ---- Saves ----

    <Fact>
    Public Sub NorthSaveWritesTheOutletAndItsHistory()
        Const id = 91201
        BD.QueryDelete("delete from OUTL where OUTL_ID=" & id) : BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=" & id)
        ' The outlet starts with region 'OLD' and coordinates, so only the region changes on save.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, REGION, LATY_NUM, LONX_NUM) values (" & id & "," & id & ",'North test','OLD', 4.6, -74.1)")
        Try
            Dim f = Open("frmOnePAGERNorth", id)
            CType(Member(f, "cbRegion"), ComboBox).Text = "ZONA-TEST"
            Dim d = Dialogs.Run(Sub() CType(Member(f, "Save"), ToolStripItem).PerformClick())
            ' Take(1) checks only the first message, so any later ones do not fail the test.
            Assert.Equal({"Store attributes have been saved"}, d.Messages.Take(1))
            Assert.Equal("ZONA-TEST", BD.QueryView("select REGION from OUTL where OUTL_ID=" & id).Rows(0)(0))
            ' Exactly one history row carries the new region, so one save writes one history row.
            Assert.Equal(1, Count("select count(*) from OUTL_HISTORIC where OUTL_ID=" & id & " and REGION='ZONA-TEST'"))
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=" & id) : BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=" & id)
        End Try
    End Sub

    ' A new outlet's id typed with decimals passes the number check and is saved under the whole id.
    <Fact>
    Public Sub NorthNewOutletWithADecimalIdIsSavedUnderTheWholeId()
        Const id = 91203
        BD.QueryDelete("delete from OUTL where OUTL_ID=" & id) : BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=" & id)
        Try
            ' This form is created directly because it is opened through INI_ (new-outlet flag
            ' True, coordinates, Nothing) rather than iniID. It is added to the list by hand so
            ' Dispose still closes it.
            Dim f As New frmOnePAGERNorth
            opened.Add(f)
            f.INI_(True, 4.6, -74.1, Nothing)
            f.Show()
            Application.DoEvents()
            ' The typed id 91202.6 is rounded to 91203, not cut to 91202, which is why the count
            ' below looks for 91203.
            CType(Member(f, "txtOUTL_ID"), TextBox).Text = "91202.6"
            Dim d = Dialogs.Run(Sub() CType(Member(f, "Save"), ToolStripItem).PerformClick())
            Assert.Equal({"Store attributes have been saved"}, d.Messages.Take(1))
            Assert.Equal(1, Count("select count(*) from OUTL where OUTL_ID=" & id))
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=" & id) : BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=" & id)
        End Try
    End Sub

    <Fact>
    Public Sub CstSheetInTheActiveTacticSavesTheTacticRow()
        Const id = 91301, tac = 91301
        BD.QueryDelete("delete from OUTL_TAC where OUTL_ID=" & id) : BD.QueryDelete("delete from TACTIC where TACTIC_ID=" & tac)
        ' The tactic starts with RAN = 1.
        BD.QueryInsert("insert into TACTIC (TACTIC_ID, TACTIC_DESC, RAN) values (" & tac & ", 'CST test', 1)")
        ' The outlet exists only as a tactic row with coordinates, with no base OUTL row.
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, ID, TACTIC_ID, Tac_Type, OUTL_NAME, CST_STORE_TYPE, LATY_NUM, LONX_NUM) values (" & id & "," & id & "," & tac & ", 1, 'CST test', 1, 4.6, -74.1)")
        Try
            ' The tactic is made active before the form opens; the next test's constructor sets it
            ' back to 0.
            Utilities.Active_TACTIC_ID = tac
            Dim f = Open("frm_OnePG_CST", id)
            Dim save As ToolStripItem = Member(f, "Save")
            Assert.True(save.Visible)
            ' With a tactic row present, Save is offered and creating an alternative is hidden.
            Assert.False(CType(Member(f, "Create_Alter_Tac"), ToolStripItem).Visible)
            Tagged(f, "OUTL_NAME").Text = "CST renamed"
            Dialogs.Run(Sub() save.PerformClick())
            Assert.Equal("CST renamed", BD.QueryView("select OUTL_NAME from OUTL_TAC where OUTL_ID=" & id & " and TACTIC_ID=" & tac).Rows(0)(0))
            ' Count returns the first value of any query, here RAN itself, so 0 means the save
            ' reset the tactic's RAN flag.
            Assert.Equal(0, Count("select RAN from TACTIC where TACTIC_ID=" & tac))
        Finally
            BD.QueryDelete("delete from OUTL_TAC where OUTL_ID=" & id) : BD.QueryDelete("delete from TACTIC where TACTIC_ID=" & tac)
        End Try
    End Sub

    <Fact>
    Public Sub CstSheetWithoutATacticRowOffersOnlyAnAlternative()
        Dim f = Open("frm_OnePG_CST", 1)
        ' With active tactic 0 there is no tactic row for outlet 1, so only an alternative can be
        ' created.
        Assert.False(CType(Member(f, "Save"), ToolStripItem).Visible)
        Assert.True(CType(Member(f, "Create_Alter_Tac"), ToolStripItem).Visible)
        ' The alternative's kinds must be listed in this order.
        Assert.Equal({"Change", "Rebrand", "New Build"}, CType(Member(f, "Tipo_Tactica"), ToolStripComboBox).Items.Cast(Of Object).Select(Function(o) CStr(o)))
    End Sub

    <Fact>
    Public Sub CstSheetForAnUnknownOutletSaysSo()
        Dim d = Dialogs.Run(Sub() Open("frm_OnePG_CST", 987654))
        ' Only the first message is checked.
        Assert.Equal("Error: Could not find indicated Outlet", d.Messages.First)
    End Sub

    ' ---- The JP one-pager against history (Compare, the analyzer's History, the planner's Compare History) ----

    ''' <summary>frmOnePAGER_JP on a DEMO_JAPAN store in historic mode, as those buttons open it.</summary>
    Private Function JpHistoric(id As Integer) As frmOnePAGER_JP
        ' The Japan demo market must be chosen before the form is built and iniID loads the store.
        Market.UseDemo("DEMO_JAPAN")
        Dim f As New frmOnePAGER_JP
        opened.Add(f)
        f.iniID(id)
        ' Historic mode is set after iniID but before Show, so Load runs with both the store and
        ' the mode known.
        f.set_is_Historic()
        ' Show must raise no message boxes.
        Assert.Empty(Dialogs.Run(Sub() f.Show()).Messages)
        Return f
    End Function

    <Fact>
    Public Sub JpOnePagerMarksWhatDiffersFromTheEarlierPeriod()
        Dim f = JpHistoric(1) ' store 1 sold 4,500 in the seed's earlier period (TREND_ANALYSIS), 5,000 now
        Dim vol = Tagged(f.Panel1, "#P1_VOL"), tip As ToolTip = Member(f, "ToolTip1")
        ' The volume differs from the earlier period, so it is drawn in the color whose Name is
        ' "Chocolate", and its tooltip shows the earlier 4500 without separators.
        Assert.Equal({"Chocolate", "4500"}, {vol.ForeColor.Name, tip.GetToolTip(vol)})
        ' The unchanged name stays black.
        Assert.Equal(Color.Black, Tagged(f.Panel1, "OUTL_NAME").ForeColor)
    End Sub

    <Fact>
    Public Sub JpOnePagerComparesWithTheSnapshotOfThePickedDate()
        ' The market is chosen first so the insert goes to the Japan data; JpHistoric chooses it
        ' again without harm.
        Market.UseDemo("DEMO_JAPAN")
        BD.QueryInsert("insert into OUTL_HISTORIC (ID, OUTL_ID, OUTL_NAME, P1_VOL, Fecha) values (1, 1, 'Odori', 3210, '2022-03-31')")
        Try
            Dim f = JpHistoric(1)
            ' The date list is searched for the item whose ID parses as the inserted snapshot's
            ' date. FindIndex returns -1 if no such item exists, which would leave nothing
            ' selected and fail the asserts below.
            f.cboDates.SelectedIndex = f.cboDates.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) IsDate(r("ID")) AndAlso CDate(r("ID")) = #3/31/2022#)
            Dim vol = Tagged(f.Panel1, "#P1_VOL")
            ' The box shows the snapshot's 3210 formatted with the current culture's group
            ' separator (for example "3,210" under en-US). It is drawn Chocolate because the
            ' snapshot differs from the store's current 5000.
            Assert.Equal({CDbl(3210).ToString("N0"), "Chocolate"}, {vol.Text, vol.ForeColor.Name}) ' the snapshot, against the store now
        Finally
            ' Only the inserted snapshot is removed, matched by its store and date.
            BD.QueryDelete("delete from OUTL_HISTORIC where OUTL_ID=1 and Fecha='2022-03-31'")
        End Try
    End Sub
End Class
