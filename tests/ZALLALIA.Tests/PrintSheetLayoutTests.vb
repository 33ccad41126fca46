Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>
''' frm_1_PageSurv_PrintLat, frm1P_SinGNV_1 and frmQueryGeneratorProd, opened as the program opens
''' them, create every control their code declares; the sheets show each tagged field of an outlet as Fill_Form reads it,
''' also at the moment PrintPage draws the panel.
''' </summary>
<Collection("ui")>
Public Class PrintSheetLayoutTests
    Implements IDisposable

    Private ReadOnly opened As New List(Of Form)

    ''' <summary>What the main window loads at its start for the LA seed market.</summary>
    Public Sub New()
        Market.UseDemo()
        Utilities.Language = "English" : Utilities.Version1 = 11 : Utilities.Photos_Dir = ""
        Utilities.tabComboDORVANEX = BD.QueryView("Select BASE_CODE, If(English = '',CODE_NAME,English),LK_GRP_NAME from LK order by BASE_CODE")
        Utilities.tbTranslation = BD.QueryView("Select English, upper(TEXTO) as `TEXT` from TRANSLATIONS where English is not null  and English not like '';")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In opened
            If Not f.IsDisposed Then f.Close()
        Next
    End Sub

    ''' <summary>Shows f as its opener does, with no message.</summary>
    Private Sub Open(f As Form)
        opened.Add(f)
        Assert.Empty(Dialogs.Run(Sub() f.Show()).Messages)
    End Sub

    ''' <summary>The declared controls (WithEvents fields) that InitializeComponent left Nothing.</summary>
    Private Shared Function NotCreated(f As Form) As String()
        Return f.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
            Where(Function(x) x.GetCustomAttribute(Of AccessedThroughPropertyAttribute)() IsNot Nothing AndAlso GetType(System.ComponentModel.Component).IsAssignableFrom(x.FieldType) AndAlso x.GetValue(f) Is Nothing).
            Select(Function(x) x.Name).ToArray()
    End Function

    ''' <summary>The labels (any depth) whose text is their own control name.</summary>
    Private Shared Function NamedLabels(c As Control) As String()
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is Label AndAlso x.Text = x.Name, {x.Name}, NamedLabels(x))).ToArray()
    End Function

    ''' <summary>
    ''' Fill_Form's walk: Panel1's tagged text and check boxes and its group boxes' radio buttons. Returns those that don't
    ''' show their column of row (numbers as the sheet writes them: blank for 0, N0 when n0) and counts the tagged ones.
    ''' </summary>
    Private Shared Function Unfilled(panel As Control, row As DataRow, n0 As Boolean, ByRef tagged As Integer) As List(Of String)
        Dim wrong As New List(Of String)
        tagged = 0
        For Each c As Control In panel.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is GroupBox, x.Controls.Cast(Of Control), {x}))
            Dim ok As Boolean
            If TypeOf c Is RadioButtonDORVANEX AndAlso CType(c, RadioButtonDORVANEX).BCGfield <> "" Then
                Dim v = row(CType(c, RadioButtonDORVANEX).BCGfield)
                ok = CType(c, RadioButton).Checked = (CStr(If(IsDBNull(v), 0, v)) = CStr(c.Tag))
            ElseIf (TypeOf c Is TextBox OrElse TypeOf c Is CheckBox) AndAlso CStr(c.Tag) <> "" Then
                Dim col = CStr(c.Tag).TrimStart("#"c), v = row(col)
                Dim s = If(IsDBNull(v), "", CStr(v))
                If TypeOf c Is CheckBox Then
                    ok = CType(c, CheckBox).Checked = (s <> "" AndAlso Val(s) = 1)
                Else
                    If CStr(c.Tag).StartsWith("#") AndAlso {"LATY_NUM", "LONX_NUM"}.Contains(col.ToUpper) Then
                        If s = "" Then s = "0"
                    ElseIf CStr(c.Tag).StartsWith("#") Then
                        s = If(Val(s) = 0, If(n0, " ", ""), If(n0, CDbl(v).ToString("N0"), s))
                    End If
                    ok = c.Text = s
                End If
            Else
                Continue For
            End If
            tagged += 1
            If Not ok Then wrong.Add(c.Name & " " & CStr(c.Tag) & " '" & c.Text & "'")
        Next
        Return wrong
    End Function

    Private Shared Function Outlet(id As Integer) As DataRow
        Return BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & id).Rows(0)
    End Function

    ''' <summary>Runs the document's PrintPage handler page by page onto bitmaps, as a printer would; onPage sees each page after the form drew it.</summary>
    Private Shared Function Pages(pd As PrintDocument, onPage As Action(Of Integer)) As Integer
        Dim onPrint = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim n = 0
        Do
            Using bmp As New Bitmap(850, 1100), g = Graphics.FromImage(bmp) ' the page lives while it is drawn
                Dim e As New PrintPageEventArgs(g, New Rectangle(10, 10, 830, 1080), New Rectangle(0, 0, 850, 1100), New PageSettings)
                onPrint.Invoke(pd, {e})
                onPage(n)
                n += 1
                If Not e.HasMorePages OrElse n > 50 Then Return n
            End Using
        Loop
    End Function

    <Fact>
    Public Sub LaSurveySheetShowsEveryTaggedFieldOnScreenAndOnEachPrintedPage()
        ' As the main window's print menu 1_PG_LA opens it for the outlet chosen in its list.
        Dim f As New frm_1_PageSurv_PrintLat
        f.iniID(1)
        Open(f)
        Assert.Empty(NotCreated(f))
        Assert.Empty(NamedLabels(f))
        Dim tagged As Integer
        Assert.Empty(Unfilled(f.Panel1, Outlet(1), False, tagged))
        Assert.True(tagged > 150, tagged & " tagged fields")
        Assert.Equal("Calle 26 # 68-10", f.Panel1.Controls.Cast(Of Control).First(Function(c) CStr(c.Tag) = "ADDRESS").Text)
        ' "Print All AS": one page per outlet, each drawn while the panel holds that outlet's fields.
        Dim ids = BD.QueryView("SELECT outl_id from OUTL order by outl_id").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        Dialogs.Run(Sub() f.PrintAllASToolStripMenuItem.PerformClick(), closeTypes:={"DialogForm"})
        Dim wrongOnPages As New List(Of String)
        Assert.Equal(ids.Count, Pages(f.PrintDocument1, Sub(p) wrongOnPages.AddRange(Unfilled(f.Panel1, Outlet(ids(p)), False, tagged).Select(Function(w) ids(p) & ": " & w))))
        Assert.Empty(wrongOnPages)
    End Sub
    <Fact>
    Public Sub SheetWithoutCngShowsThePhotoAndEveryTaggedFieldOnItsPrintedPage()
        ' Load reads the outlet's photo <Photos_Dir><id>L.JPG and its crop from the developers' X:\DORVANEX_AREA folder;
        ' under Mono both names are files of the working folder.
        Dim files = {"1L.JPG", "X:\DORVANEX_AREA\Market 2017\Guatemala\L\1L.JPG"}
        Using bmp As New Bitmap(800, 600)
            Graphics.FromImage(bmp).Clear(Color.SteelBlue)
            For Each n In files : bmp.Save(n, Imaging.ImageFormat.Jpeg) : Next
        End Using
        Try
            ' As the main window's print menu "1  P Sin GNV" opens it for the outlet chosen in its list.
            Dim f As New frm1P_SinGNV_1
            f.iniID(1)
            Open(f)
            Assert.Empty(NotCreated(f))
            Assert.Empty(NamedLabels(f))
            Assert.NotNull(f.PictureBox3.Image)
            Dim tagged As Integer
            Assert.Empty(Unfilled(f.Panel1, Outlet(1), True, tagged))
            Assert.True(tagged > 150, tagged & " tagged fields")
            ' "Print": the page is drawn while the panel holds the outlet's fields.
            Dialogs.Run(Sub() f.PrintToolStripMenuItem.PerformClick(), closeTypes:={"DialogForm"})
            Dim wrongOnPage As New List(Of String)
            Assert.Equal(1, Pages(f.PrintDocument1, Sub(p) wrongOnPage.AddRange(Unfilled(f.Panel1, Outlet(1), True, tagged))))
            Assert.Empty(wrongOnPage)
        Finally
            For Each n In files : IO.File.Delete(n) : Next
        End Try
    End Sub

    ' "Print all empty" on the Paraguay and PR Reduced sheets prints a blank page, with no message.
    <Theory> <InlineData("frm1P_Paraguay")> <InlineData("frm1P_PRReduced")>
    Public Sub PrintAllEmptyPrintsABlankSheet(name As String)
        ' As the main window's PgParaguay menu and PR_Reduced button open them for the outlet chosen in its list.
        Dim f As Form = Activator.CreateInstance(GetType(Utilities).Assembly.GetType("ZALLALIA." & name))
        CallByName(f, "iniID", CallType.Method, 1)
        Open(f)
        Dialogs.Run(Sub() CType(OnePagerTests.Member(f, "PrintAllEmptyToolStripMenuItem"), ToolStripMenuItem).PerformClick(), closeTypes:={"DialogForm"})
        Dim shown As New List(Of String)
        Dim d = Dialogs.Run(Sub() Assert.Equal(1, Pages(OnePagerTests.Member(f, "PrintDocument1"), Sub(p) shown.AddRange(Filled(OnePagerTests.Member(f, "Panel1"))))))
        Assert.Empty(d.Messages)
        Assert.Empty(shown)
        Assert.Equal("Atributos EDS:  / ", f.Text)
    End Sub

    ''' <summary>The tagged text boxes (any depth) that show a text.</summary>
    Private Shared Function Filled(c As Control) As String()
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is TextBox AndAlso CStr(x.Tag) <> "" AndAlso x.Text.Trim <> "", {CStr(x.Tag) & " '" & x.Text & "'"}, Filled(x))).ToArray()
    End Function

    ' The DORTAVEX sheet's "Print all empty" prints the identity fields of region 'Troncal 40' (a seed outlet), nothing else.
    <Fact>
    Public Sub DortavexPrintAllEmptyPrintsTheOutletsOfItsRegion()
        ' As the main window's "one pager Dortavex" opens it for the outlet chosen in its list.
        Dim f As New frmOnePAGERprintDortavex
        f.iniID(1)
        Open(f)
        Dialogs.Run(Sub() f.PrintAllEmptyToolStripMenuItem.PerformClick(), closeTypes:={"DialogForm"})
        Dim cols = {"OUTL_ID", "OUTL_NAME", "P1_BR_NAME", "TYPE_LOCATION", "LATY_NUM", "LONX_NUM", "ADDRESS", "CITY", "SUBURB"}
        Dim shown As New List(Of String)
        Assert.Equal(1, Pages(f.PrintDocument1, Sub(p) shown.AddRange({f.Text}.Concat(Filled(f.Panel1)))))
        Assert.Equal("Atributos EDS: 6 / Usaquen", shown(0))
        Assert.Contains("OUTL_NAME 'Usaquen'", shown)
        Assert.Empty(shown.Skip(1).Where(Function(s) Not cols.Contains(s.Split(" "c)(0).TrimStart("#"c).ToUpper)))
    End Sub

    <Fact>
    Public Sub AreaQueryScreenCaptionsEachClauseBox()
        ' As the areas window's "Query Generator" opens it: From OUTL, Where the area holds the outlet.
        Dim f As New frmQueryGeneratorProd
        f.FROM_STR_RT.Text = "OUTL" : f.Where_str.Text = "OUTL_ID = 1"
        Open(f)
        Assert.Empty(NotCreated(f))
        Assert.Empty(NamedLabels(f))
        Dim captions = {f.Label1, f.Label3, f.Label2, f.Label4, f.Label7, f.Label5, f.Label6}
        Dim boxes As Control() = {f.Select_str_RT, f.FROM_STR_RT, f.Where_str, f.Groupby_str, f.having_Str, f.Orderby_str, f.SET_VAR_TXT}
        Assert.Equal({"Select", "From", "Where", "Group By", "Having", "Order By", "Set variables"}, captions.Select(Function(l) l.Text))
        For i = 0 To boxes.Length - 1
            Assert.True(captions(i).Visible AndAlso boxes(i).Visible AndAlso captions(i).Parent Is boxes(i).Parent AndAlso captions(i).Right <= boxes(i).Left AndAlso Math.Abs(captions(i).Top - boxes(i).Top) < 8, captions(i).Text)
        Next
    End Sub
End Class
