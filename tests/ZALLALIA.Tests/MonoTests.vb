Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Jobs that failed only under Mono, and the grid stand-in's hidden columns.</summary>
<Collection("ui")>
Public Class MonoTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        AreasData.Clear()
        TacData.Clear()
        BD.QueryDelete("delete from TRANSLATIONS where TEXTO='TEST_KEY'")
        BD.QueryDelete("delete from OUTL where OUTL_ID=92701")
        BD.QueryDelete("delete from OUTL_TAC where OUTL_ID=92701")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' OUTLET_REVIEW "Comparison" then Refresh: the outlet's own row above the area average, per product.
    <Fact>
    Public Sub OutletReviewComparisonShowsTheOutletAboveTheAreaAverage()
        AreasData.Outlets()
        Dim f As New OUTLET_REVIEW
        Dim d = Dialogs.Run(Sub()
                                f.setselectedEDS_ID(9101)
                                f.iniID(9101, Nothing)
                                f.Show()
                                f.RadioButton2.Checked = True
                                f.TS_REFRESH.PerformClick()
                                f.DataGridView1.DrawToBitmap(New Drawing.Bitmap(f.DataGridView1.Width, f.DataGridView1.Height), f.DataGridView1.ClientRectangle)
                            End Sub)
        Assert.Equal({"No Picture available for outlet 9101"}, d.Messages) ' (no photo server here)
        Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Prod").Value & " " & r.Cells("ID").Value & " " & r.Cells("Vol Real").Value).ToArray()
        Assert.Equal({"GAS 9101 1000", "GAS Area I -3 EDS 2000"}, rows) ' 9101, 9102, 9103 within 5 miles
        ' The same radius in kilometres where the decimal separator is a comma: 5 km is 3.107 miles.
        Dim s = ZALLALIA.My.MySettings.Default, unit = s.TA_UNIT, culture = Threading.Thread.CurrentThread.CurrentCulture
        s.TA_UNIT = "KM"
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            d = Dialogs.Run(Sub() f.TS_REFRESH.PerformClick())
            Assert.Equal({"No Picture available for outlet 9101"}, d.Messages)
            rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Prod").Value & " " & r.Cells("ID").Value).ToArray()
            Assert.Equal({"GAS 9101", "GAS Area I -3 EDS"}, rows)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            s.TA_UNIT = unit
        End Try
    End Sub

    ' Support > Translations: a key and its text typed into the last (new) row are saved as a new TRANSLATIONS row.
    <Fact>
    Public Sub TranslationAddedInTheLastRowIsSaved()
        Market.UseDemo()
        Utilities.Model = "LAGAS"
        Dim f As New frmTranslation
        f.Show()
        f.ComboBox1.Text = "English"
        Dim g = f.DataGridView1
        g.CurrentCell = g.Rows(g.RowCount - 1).Cells(1) ' a click in the new row (Mono adds an empty row above it)
        g.BeginEdit(False) : g.EditingControl.Text = "TEST_KEY" : g.EndEdit()
        g.CurrentCell = g.Rows(g.CurrentCell.RowIndex).Cells(2) ' Tab
        g.BeginEdit(False) : g.EditingControl.Text = "Test text" : g.EndEdit()
        Dim d = Dialogs.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({"saved"}, d.Messages)
        Assert.Equal("Test text", CStr(TacData.Scalar("select English from TRANSLATIONS where TEXTO='TEST_KEY'")))
        Assert.Equal(1L, CLng(TacData.Scalar("select count(*) from TRANSLATIONS where TEXTO='TEST_KEY' or TEXTO=''")))
    End Sub

    ''' <summary>A one-page sheet opened on an outlet as the main window opens it (New, iniID, Show), with the lookups it loads at its start.</summary>
    Private Shared Function Sheet(typeName As String, id As Integer) As Form
        Market.UseDemo()
        Utilities.Version1 = 11 : Utilities.Active_TACTIC_ID = 0 : Utilities.Language = "English"
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
        Dim f As Form = Activator.CreateInstance(GetType(Utilities).Assembly.GetType("ZALLALIA." & typeName))
        Dim ini = f.GetType.GetMethod("iniID", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
        ini.Invoke(f, ini.GetParameters.Select(Function(p, i) If(i = 0, Convert.ChangeType(id, p.ParameterType), Nothing)).ToArray)
        Dialogs.Run(AddressOf f.Show)
        Return f
    End Function

    Private Shared Function Combo(f As Form, tag As String) As ComboBox
        Return f.Controls.Find("Panel1", True)(0).Controls.OfType(Of ComboDORVANEX).First(Function(c) CStr(c.Tag) = tag)
    End Function

    ' The one-page sheets select the outlet's operation type and zone manager (seed outlet 1: CODO, North); the C-store sheet below.
    <Theory>
    <InlineData("frmOnePAGER")> <InlineData("frm_OnePG_PREV_YR")>
    Public Sub SheetSelectsTheOutletsLookupValues(form As String)
        Dim f = Sheet(form, 1)
        Assert.Equal("CODO", Combo(f, "TYPE_OF_OPERATION").Text)
        Assert.Equal("North", Combo(f, "JEFE_ZONA_ID").Text)
    End Sub

    ' C-store sheet, "Create alternative" (after Save_Tac_Frm names the tactic): the tactic row keeps the store's type and operation type.
    <Fact>
    Public Sub CstAlternativeKeepsTheStoresType()
        Market.UseDemo()
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, CST_STORE_TYPE, TYPE_OF_OPERATION, JEFE_ZONA_ID, LATY_NUM, LONX_NUM) values (92701, 92701, 'CST alt', 3, 2, 2, 4.6, -74.1)")
        Dim f = Sheet("frm_OnePG_CST", 92701)
        Utilities.Tipo_de_Tactica = 1 : Utilities.New_Tactic_id = 92701
        Dim d = Dialogs.Run(Sub() TacData.Invoke(f, "Create_Alter_EDS"))
        Assert.Empty(d.Messages)
        Assert.Equal("3 2 2", CStr(TacData.Scalar("select concat(CST_STORE_TYPE, ' ', TYPE_OF_OPERATION, ' ', JEFE_ZONA_ID) from OUTL_TAC where OUTL_ID=92701 and TACTIC_ID=92701")))
    End Sub

    ' The C-store sheet on seed outlet 4 (DODO, diesel 30,000) opens and lists its check message.
    <Fact>
    Public Sub CstSheetOpensAndListsTheOutletsCheck()
        Market.UseDemo()
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0")
        Dim f = CType(Sheet("frm_OnePG_CST", 4), frm_OnePG_CST)
        Assert.True(f.Visible)
        Assert.Equal({"Warning: DODO outlet with a diesel volume below 35000"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
    End Sub

    ' Tactic results, NEB view (TACTIC_MAIN / process tactic: INI + Show, then NEB and Refresh): the brands with the market row.
    <Fact>
    Public Sub TacticSharesNebViewListsItsRows()
        TacData.Planner()
        TacData.Tactic(9540, "Tac NEB", 9540)
        TacData.Result(9540, 1, 1, 0, "TERPEL", 120000, 100000)
        TacData.Result(9540, 9540, 1, 2, "PRIMAX", 0, 50000)
        Dim seeded = Market.Keep("DEMO_MARKET.BRAND"), seededTac = Market.Keep("DEMO_MARKET.BRAND_TAC") ' the brand summaries the view writes
        Dim f As New Frm_TACTIC_SHARES
        f.INI(Nothing, 9540, 255, New ImageList)
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.TS_RADIO_NEB.Checked = True
                                f.ToolStripPanelItem1.PerformClick() ' its refresh button
                            End Sub)
        Market.Restore("DEMO_MARKET.BRAND", seeded) : Market.Restore("DEMO_MARKET.BRAND_TAC", seededTac)
        Assert.Empty(d.Messages)
        Dim g As DataTable = f.GridDataBoundGrid1.DataSource
        ' Per brand and operation type (the seed outlets and the tactic's new PRIMAX), then the market row.
        Dim rows = g.Rows.Cast(Of DataRow).Select(Function(r) r(0) & Convert.ToString(r("Brand")) & " " & r("T Oper") & " " & Convert.ToString(r("EDS Aft"))).ToArray()
        Assert.Contains("PRIMAX CODO 1", rows)
        Assert.Contains("TERPEL CODO 1", rows)
        Assert.Equal("MARKET ALL 2", rows.Last)
        Assert.True(f.GridDataBoundGrid1.Rows(0).Height > f.GridDataBoundGrid1.Font.Height + 2) ' room for its text (Mono draws none in a lower cell)
    End Sub
End Class
