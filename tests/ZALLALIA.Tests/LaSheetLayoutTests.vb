Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms
Imports GMap.NET.WindowsForms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' frmLAGAS_2Tabs and frmOnePAGERNorth get the layout their code reads, opened as the main window opens them
''' (New, iniID(outlet, map), Show) on the LA seed market.
''' </summary>
<Collection("ui")>
Public Class LaSheetLayoutTests
    Implements IDisposable

    Private ReadOnly opened As New List(Of Form)

    Public Sub New()
        Market.UseDemo()
        Utilities._AppID = 1 : Utilities.Version1 = 1 : Utilities.Language = "English"
        Utilities.ApplicationEmpresaUser = "DORVANEX" : Utilities.Active_TACTIC_ID = 0 : Utilities.New_EDS = False
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0")
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In opened
            Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
        Next
    End Sub

    Private Function Open(f As Form, id As Integer) As Form
        opened.Add(f)
        CallByName(f, "iniID", CallType.Method, id, New GMapControl)
        Assert.Empty(Dialogs.Run(Sub() f.Show()).Messages)
        Return f
    End Function

    ''' <summary>
    ''' The tagged fields Fill_Form reaches (tab pages and one group box level) that the code can fill (a ComboDORVANEX
    ''' only through its LookUp list), and those of them that show the outlet's column as getData shows it.
    ''' </summary>
    Private Shared Function Filled(tc As TabControl, id As Integer) As (Tagged As Integer, Equal As Integer)
        Dim dr = BD.QueryView("SELECT * FROM OUTL WHERE OUTL_ID=" & id).Rows(0)
        Dim tagged = 0, equal = 0
        For Each c In tc.TabPages.Cast(Of Control).SelectMany(Function(p) p.Controls.Cast(Of Control)).SelectMany(Function(c1) If(TypeOf c1 Is GroupBox, c1.Controls.Cast(Of Control), {c1}))
            Dim t = CStr(If(c.Tag, ""))
            If t = "" OrElse t = "#" OrElse Not (TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox) Then Continue For
            If TypeOf c Is ComboDORVANEX AndAlso CType(c, ComboDORVANEX).LookUp = "" Then Continue For
            tagged += 1
            Dim col = t.TrimStart("#"c, "%"c), v = If(IsDBNull(dr(col)), Nothing, dr(col))
            Dim shown As String = c.Text, want As String = CStr(If(v, ""))
            If TypeOf c Is ComboDORVANEX Then
                shown = CStr(CType(c, ComboDORVANEX).SelectedValue) : want = CStr(If(v, 0))
            ElseIf TypeOf c Is ComboBox AndAlso Not t.StartsWith("%") Then
                shown = CType(c, ComboBox).SelectedIndex : want = CStr(If(v, 0))
            ElseIf TypeOf c Is CheckBox Then
                shown = CType(c, CheckBox).Checked : want = (CDbl(If(v, 0)) = 1)
            ElseIf t.StartsWith("#") AndAlso col.ToUpper <> "LATY_NUM" AndAlso col.ToUpper <> "LONX_NUM" Then
                want = CDbl(If(v, 0)).ToString("N0")
            End If
            If shown = want Then equal += 1
        Next
        Return (tagged, equal)
    End Function

    ''' <summary>Labels, buttons, check boxes and frames that show their own control name.</summary>
    Private Shared Function NamedCaptions(c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) If((TypeOf k Is Label OrElse TypeOf k Is ButtonBase OrElse TypeOf k Is GroupBox) AndAlso k.Text = k.Name, {k.Name}, New String() {}).Concat(NamedCaptions(k)))
    End Function

    <Fact>
    Public Sub LaTwoTabsShowsEveryTaggedFieldAndListsTheOutletsCheck()
        Utilities.Model = "LAGAS"
        Dim f = CType(Open(New frmLAGAS_2Tabs, 4), frmLAGAS_2Tabs)
        Dim n = Filled(f.TabControl1, 4)
        Assert.True(n.Tagged > 140, n.Tagged & " tagged fields")
        Assert.Equal(n.Tagged, n.Equal)
        Assert.Empty(NamedCaptions(f))
        ' Next, Find and the template button sit on the tool strips, inside the fixed window.
        For Each it As ToolStripItem In {f.TS_btn_Next, f.TS_btn_Find_OUTL, f.TS_OUTL_ID, f.ToolStripButton4}
            Assert.True(it.Visible AndAlso it.Width > 0 AndAlso it.Bounds.Right <= f.ClientSize.Width, it.Name)
        Next
        ' Outlet 4 (DODO, diesel 30,000) has a check message: ErrorCheck lists it.
        Dim d = Dialogs.Run(Sub() f.ErrorCheck.PerformClick())
        Assert.Empty(d.Messages)
        Assert.True(f.DataGridView1.Visible)
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Contains("DODO", CStr(f.DataGridView1(0, 0).Value))
    End Sub

    <Fact>
    Public Sub NorthSheetShowsEveryTaggedFieldAndPrintsThem()
        Utilities.Model = "NAGAS"
        Dim f = CType(Open(New frmOnePAGERNorth, 1), frmOnePAGERNorth)
        Dim n = Filled(f.TabControl1, 1)
        Assert.True(n.Tagged > 100, n.Tagged & " tagged fields")
        Assert.Equal(n.Tagged, n.Equal)
        Assert.Empty(NamedCaptions(f))
        ' PrintPage draws the sheet with the outlet's fields on it (Mono's DrawToBitmap paints them blank; see the README).
        Using bmp As New Bitmap(850, 1100), g = Graphics.FromImage(bmp) ' the page lives while it is drawn
            Dim e As New PrintPageEventArgs(g, New Rectangle(10, 10, 830, 1080), New Rectangle(0, 0, 850, 1100), New PageSettings)
            GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PrintDocument1, {e})
        End Using
        Assert.Equal(n.Tagged, Filled(f.TabControl1, 1).Equal)
    End Sub
End Class
