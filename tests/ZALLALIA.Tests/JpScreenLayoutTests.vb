Imports Xunit
Imports ZALLALIA
Imports GMap.NET.WindowsForms
Imports System.Windows.Forms

''' <summary>
''' The JP store screens (frmJP_Analyzer, frmRO_JP_Planner, frmOnePAGER_JP): every tagged field the form's
''' Fill_Form walks shows its column of one store, and a Save writes what was changed.
''' </summary>
<Collection("ui")>
Public Class JpScreenLayoutTests
    Implements IDisposable

    ''' <summary>
    ''' Deletes the stores 9231 to 9233 and tactic 9232 by naming the DEMO_JAPAN schema outright, so
    ''' they go whichever market is current, then returns the globals to the default demo market
    ''' with the LAGAS model for the tests that follow.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t In {"OUTL", "OUTL_TAC"}
            BD.ConsultWithOutAlerts("DELETE FROM DEMO_JAPAN." & t & " WHERE OUTL_ID BETWEEN 9231 AND 9233")
        Next
        BD.ConsultWithOutAlerts("DELETE FROM DEMO_JAPAN.TACTIC WHERE TACTIC_ID=9232")
        Market.UseDemo() : Utilities.Model = "LAGAS"
    End Sub

    ''' <summary>
    ''' Sets the globals the JP screens read. The analyzer and one-pager tests pass application 1
    ''' and the planner passes 2; only the one-pager passes RO form 2. No tactic is active.
    ''' </summary>
    Private Shared Sub JpMarket(appId As Integer, roForm As Integer)
        Market.UseDemo("DEMO_JAPAN")
        Utilities.Model = "JPCST" : Utilities._AppID = appId : Utilities.Version1 = 1 : Utilities.version_RO_FORM = roForm
        Utilities.Language = "English" : Utilities.ApplicationEmpresaUser = "DEMO" : Utilities.ApplicationUserName = "jp"
        Utilities.Active_TACTIC_ID = 0 : Utilities.New_EDS = False
    End Sub

    ''' <summary>The data controls on the tab pages or the panel and one level inside their group boxes, as Fill_Form walks them.</summary>
    Private Shared Function Tagged(pages As IEnumerable(Of Control)) As List(Of Control)
        ' A control directly on a page is kept itself. A group box is replaced by its direct
        ' children, so anything nested deeper is not collected. Only text boxes, combo boxes and
        ' check boxes count, and CStr of a missing tag gives "", so untagged controls drop out.
        Dim r As New List(Of Control)
        For Each p In pages
            For Each c As Control In p.Controls
                Dim inner As IEnumerable(Of Control) = If(TypeOf c Is GroupBox, c.Controls.Cast(Of Control)(), {c})
                For Each x In inner
                    If (TypeOf x Is TextBox Or TypeOf x Is ComboBox Or TypeOf x Is CheckBox) AndAlso CStr(x.Tag) <> "" Then r.Add(x)
                Next
            Next
        Next
        Return r
    End Function

    ''' <summary>Gives each tagged column of the store a distinct value: a number, a text, 1 for a check box, the last code of a lookup.</summary>
    Private Shared Sub SetValues(table As String, id As Integer, fields As List(Of Control))
        ' LIMIT 0 returns no rows but keeps the column types, which decide how each value is
        ' quoted.
        Dim types = BD.QueryView("SELECT * FROM " & table & " LIMIT 0").Columns
        Dim sets As New List(Of String)
        For i = 0 To fields.Count - 1
            ' A leading "#" marks a numeric field, so it is stripped to get the column name.
            Dim c = fields(i), col = CStr(c.Tag).TrimStart("#"c)
            ' OUTL_ID is the key the UPDATE's WHERE uses, so it is never overwritten; the two
            ' coordinate columns are left as they are.
            If {"OUTL_ID", "LATY_NUM", "LONX_NUM"}.Contains(col.ToUpper) Then Continue For
            Dim v As String
            ' Values depend on the field's index i so that each column differs. For example, field
            ' 7 gets 'v7' if it is a text column and 107 if it is a number. Dates all get the same
            ' literal.
            If TypeOf c Is ComboDORVANEX Then
                v = CStr(BD.QueryView("SELECT MAX(BASE_CODE) FROM LK WHERE LK_GRP_NAME='" & CType(c, ComboDORVANEX).LookUp & "'").Rows(0)(0))
            ElseIf TypeOf c Is CheckBox Then
                v = "1"
            ElseIf types(col).DataType Is GetType(String) Then
                v = "'v" & i & "'"
            ElseIf types(col).DataType Is GetType(DateTime) Then
                v = "'2024-05-06 07:08:09'"
            Else
                v = CStr(100 + i)
            End If
            sets.Add("`" & col & "`=" & v)
        Next
        ' All columns are set in one UPDATE, so a single bad column fails the whole setup.
        BD.QueryUpdate("UPDATE " & table & " SET " & String.Join(", ", sets) & " WHERE OUTL_ID=" & id)
    End Sub

    ''' <summary>The fields whose shown value differs from the column, as "tag=shown/column".</summary>
    Private Shared Function Mismatches(fields As List(Of Control), row As DataRow) As List(Of String)
        Dim bad As New List(Of String)
        For Each c In fields
            ' Each value is read from the row through the tag without its "#". The result is the
            ' text shown by default; check boxes and lookup combos override it below.
            Dim tag = CStr(c.Tag), v = row(tag.TrimStart("#"c)), ok As Boolean, shown As String = c.Text
            ' A check box passes when it is ticked exactly when the column is 1, with null counted
            ' as 0.
            If TypeOf c Is CheckBox Then
                shown = CStr(CType(c, CheckBox).Checked) : ok = CType(c, CheckBox).Checked = (Class1.NZ(v, 0) = 1)
            ElseIf TypeOf c Is ComboDORVANEX Then
                shown = CStr(CType(c, ComboDORVANEX).SelectedValue) : ok = shown = CStr(v)
            ElseIf tag.StartsWith("#") Then
                ok = Double.Parse(c.Text) = CDbl(Class1.NZ(v, 0))
            Else
                ok = c.Text = CStr(Class1.NZ(v, ""))
            End If
            ' A failure reads like "OUTL_NAME=v3/v4", meaning the form showed v3 where the column
            ' holds v4.
            If Not ok Then bad.Add(tag & "=" & shown & "/" & CStr(Class1.NZ(v, "")))
        Next
        Return bad
    End Function

    ''' <summary>Labels that show a control's name instead of a caption.</summary>
    Private Shared Function NamedLabels(c As Control) As IEnumerable(Of String)
        ' The search recurses into every non-label control. In Like, "#" is one digit, so a text
        ' such as "Label12" counts as a designer default.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) If(TypeOf x Is Label AndAlso (x.Text = x.Name OrElse x.Text Like "Label#*"), {x.Name}, NamedLabels(x)))
    End Function

    Private Shared Sub CopyStore(id As Integer)
        BD.QueryUpdate("DELETE FROM OUTL WHERE OUTL_ID=" & id)
        ' ID and OUTL_ID are left out of the copied columns because the INSERT supplies both as
        ' the new id.
        Dim cols = String.Join(",", BD.QueryView("SELECT * FROM OUTL LIMIT 0").Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName.ToUpper <> "ID" And c.ColumnName.ToUpper <> "OUTL_ID").Select(Function(c) "`" & c.ColumnName & "`"))
        ' The copy is store 3's row under the new id. For example, CopyStore(9231) gives ID=9231
        ' and OUTL_ID=9231, with every other column from store 3.
        BD.QueryUpdate("INSERT INTO OUTL (ID, OUTL_ID, " & cols & ") SELECT " & id & ", " & id & ", " & cols & " FROM OUTL WHERE OUTL_ID=3")
    End Sub

    <Fact>
    Public Sub JpAnalyzerShowsEveryTaggedFieldOfAStoreAndSavesTwoChanges()
        JpMarket(1, 0)
        CopyStore(9231)
        Dim f As New frmJP_Analyzer
        ' The fields are collected from the designer's controls before SetValues and Show, and the
        ' same list is compared after loading.
        Dim fields = Tagged(f.TabControl1.TabPages.Cast(Of Control))
        Assert.Equal(123, fields.Count)
        SetValues("OUTL", 9231, fields)
        f.iniID(9231, New GMapControl)
        ' Showing the form inside Dialogs records any message box its load raises, and the test
        ' expects none.
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Empty(Mismatches(fields, BD.QueryView("SELECT * FROM OUTL WHERE OUTL_ID=9231").Rows(0)))
        Assert.Empty(NamedLabels(f))
        Dim business = CType(fields.First(Function(c) CStr(c.Tag) = "TYPE_BUSINESS_LK"), ComboDORVANEX)
        business.SelectedValue = "3"
        f.txtStoreNAme.Text = "Sapporo Minami"
        d = Dialogs.Run(Sub() f.Save.PerformClick())
        Assert.Equal({"Store attributes have been saved"}, d.Messages)
        Dim r = BD.QueryView("SELECT TYPE_BUSINESS_LK, OUTL_NAME FROM OUTL WHERE OUTL_ID=9231").Rows(0)
        Assert.Equal({"3", "Sapporo Minami"}, {CStr(r(0)), CStr(r(1))})
        ' Any message box raised while closing gets Yes.
        Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub JpPlannerShowsEveryTaggedFieldOfATacticStoreAndSavesTwoChanges()
        JpMarket(2, 0)
        CopyStore(9232)
        BD.QueryUpdate("DELETE FROM TACTIC WHERE TACTIC_ID=9232")
        BD.QueryUpdate("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, level1, level2, UserID, RAN) VALUES (9232, 'JP layout test', NOW(), '', '', 3, 1)")
        ' The SELECT fills OUTL_TAC by position, with the tactic id first and the store's OUTL
        ' columns after it.
        BD.QueryUpdate("INSERT INTO OUTL_TAC SELECT 9232, OUTL.* FROM OUTL WHERE OUTL_ID=9232")
        BD.QueryUpdate("UPDATE OUTL_TAC SET Tac_Type=1, TACTIC_DESC='JP layout test' WHERE TACTIC_ID=9232")
        Dim f As New frmRO_JP_Planner
        Dim fields = Tagged(f.TabControl1.TabPages.Cast(Of Control))
        Assert.Equal(123, fields.Count)
        SetValues("OUTL_TAC", 9232, fields)
        ' The screen is told which tactic it shows before iniID loads the store, so it reads from
        ' the tactic table.
        f.set_is_a_Tactic(9232)
        f.iniID(9232)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Empty(Mismatches(fields, BD.QueryView("SELECT * FROM OUTL_TAC WHERE OUTL_ID=9232 AND TACTIC_ID=9232").Rows(0)))
        Assert.Empty(NamedLabels(f))
        CType(fields.First(Function(c) CStr(c.Tag) = "VIS_RATE"), ComboDORVANEX).SelectedValue = "2"
        fields.First(Function(c) CStr(c.Tag) = "#SALES_AREA_SIZE").Text = "85"
        ' The save gives no message to check, so the test checks only that the two columns were
        ' written.
        Dialogs.Run(Sub() f.Save.PerformClick())
        Dim r = BD.QueryView("SELECT VIS_RATE, SALES_AREA_SIZE FROM OUTL_TAC WHERE OUTL_ID=9232 AND TACTIC_ID=9232").Rows(0)
        Assert.Equal({"2", "85"}, {CStr(r(0)), CStr(r(1))})
        Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub JpOnePagerShowsEveryTaggedFieldOfAStore()
        JpMarket(1, 2)
        CopyStore(9233)
        Dim f As New frmOnePAGER_JP
        ' The one-pager's fields sit on a single panel rather than on tab pages.
        Dim fields = Tagged({f.Panel1})
        Assert.Equal(103, fields.Count)
        SetValues("OUTL", 9233, fields)
        f.iniID(9233)
        Dim d = Dialogs.Run(Sub() f.Show())
        Assert.Empty(d.Messages)
        Assert.Empty(Mismatches(fields, BD.QueryView("SELECT * FROM OUTL WHERE OUTL_ID=9233").Rows(0)))
        Assert.Empty(NamedLabels(f))
        Dialogs.Run(Sub() f.Close(), answer:=DialogResult.Yes)
    End Sub
End Class
