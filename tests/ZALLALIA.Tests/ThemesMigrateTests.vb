Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Part "media": templates list/delete/modify/copy, migrate, layer settings. Rows 76xx.</summary>
<Collection("ui")>
Public Class ThemesMigrateTests
    Implements IDisposable
    ''' <summary>
    ''' Holds the DEMO_MARKET.SETTINGS table as Market.Keep returns it when the test class is built.
    ''' Dispose hands it back to Market.Restore, so a MIGRATE_TACTIC_FROM value that a test sets or
    ''' that Clear nulls goes back to the seeded one.
    ''' </summary>
    Private ReadOnly seeded As DataTable = Market.Keep("DEMO_MARKET.SETTINGS") ' MIGRATE_TACTIC_FROM as seeded

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor and Dispose wrap every test.
    ''' The "ui" collection keeps these tests from running in parallel with the others in that
    ''' collection, which matters because they share the database and Utilities state.
    ''' </summary>
    Public Sub New()
        Market.UseDemo()
        ' Removes leftovers from an earlier run that failed, so inserts with fixed ids such as
        ' 7600 don't collide.
        Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        Market.Restore("DEMO_MARKET.SETTINGS", seeded)
        ' In MySQL, setting AUTO_INCREMENT lower than the current maximum makes the next insert
        ' take maximum + 1. After the copied or new test templates are deleted, ids start again
        ' right after the seed's rows.
        AreasData.Sql("ALTER TABLE TEMPLATES AUTO_INCREMENT = 1") ' the next id as the seed's
    End Sub

    Private Shared Sub Clear()
        ' Rule rows go first because their subquery finds them through the parent TEMPLATES names.
        ' If the templates were deleted first, their rules would no longer be matched.
        AreasData.Sql("DELETE FROM TEMPLATE_ALTER WHERE Template_ID IN (SELECT template_id FROM TEMPLATES WHERE Template_Name LIKE 'test tpl%')")
        AreasData.Sql("DELETE FROM TEMPLATES WHERE Template_Name LIKE 'test tpl%'")
        AreasData.Sql("DELETE FROM OUTL_LABEL WHERE english LIKE 'test %'")
        ' Same child-before-parent order as the templates: OUTL_TAC rows are found through the
        ' 'test %' tactics, so those tactics must still exist.
        AreasData.Sql("DELETE FROM OUTL_TAC WHERE TACTIC_ID IN (SELECT TACTIC_ID FROM TACTIC WHERE LEVEL2 LIKE 'test %')")
        AreasData.Sql("DELETE FROM TACTIC WHERE LEVEL2 LIKE 'test %'")
        ' The 76xx id ranges cover the rows the tests insert directly. Names can't be used for
        ' these rows, so the ids mark them.
        AreasData.Sql("DELETE FROM VVSR_TAC WHERE OUTL_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 7600 AND 7699")
        ' With no source database named, frmMigrate refuses to open.
        ' MigrateWithoutASourceDatabaseSaysSo relies on this reset, and the migrate test sets the
        ' value itself.
        AreasData.Sql("UPDATE SETTINGS SET MIGRATE_TACTIC_FROM = NULL")
    End Sub

    Private Shared Function Rows(g As DataGridView, col As String) As List(Of String)
        ' Skips the grid's blank new-row placeholder. Convert.ToString turns a DBNull or Nothing
        ' cell into "", so empty cells compare as empty strings.
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToList()
    End Function

    ' Template 7600 (listed, one rule row) and 7601 (a new-tactic template, not listed).
    Private Shared Sub Templates()
        ' New_tactica = 1 marks 7601 as a template that the main list leaves out. Both names start
        ' with "test tpl", so Clear removes them.
        AreasData.Sql("INSERT INTO TEMPLATES (template_id, Template_Name, New_tactica, For_Tactics, Area_RO) VALUES (7600, 'test tpl A', 0, 1, ''), (7601, 'test tpl New', 1, 1, '')")
        ' One rule row, so tests can check that rules are removed with the template, kept after No
        ' or a failed save, and copied.
        AreasData.Sql("INSERT INTO TEMPLATE_ALTER (Template_ID, field, SpecificValue, Rule) VALUES (7600, 'P1_VOL', 5, 'x2')")
    End Sub

    ' Main window TemplatesToolStripMenuItem_Click: the list shows the templates with New_tactica = 0; Delete (Yes) removes one with its rules.
    <Fact>
    Public Sub TemplatesAreListedAndOneIsDeleted()
        Templates()
        Dim f As New FrmTemplates
        Dim d = Dialogs.Run(AddressOf f.Show)
        ' No message box may appear while the list loads.
        Assert.Empty(d.Messages)
        Dim names = Rows(f.dgvTemplates, "Template_Name")
        Assert.Contains("test tpl A", names)
        Assert.DoesNotContain("test tpl New", names)
        ' Moving the binding source selects the row that Delete acts on. The index comes from the
        ' grid rows, so the grid order must follow the binding order.
        f.GeneralBindingSource.Position = names.IndexOf("test tpl A")
        ' The answer Yes is given to the confirmation box that Delete raises. The assertions below
        ' check that the template, its TEMPLATE_ALTER rows and its grid row are all gone.
        d = Dialogs.Run(AddressOf f.Delete, answer:=DialogResult.Yes)
        Assert.Equal({" youu want to delete it? "}, d.Messages)
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE template_id = 7600")))
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        Assert.DoesNotContain("test tpl A", Rows(f.dgvTemplates, "Template_Name"))
        f.Close()
    End Sub

    ' Delete answered No keeps the template and says nothing more ("Select a cell" is for no selected row).
    <Fact>
    Public Sub TemplateDeleteAnsweredNoKeepsIt()
        Templates()
        Dim f As New FrmTemplates
        Dialogs.Run(AddressOf f.Show)
        f.GeneralBindingSource.Position = Rows(f.dgvTemplates, "Template_Name").IndexOf("test tpl A")
        ' Answering No must leave exactly the confirmation message, with no "Select a cell"
        ' message, because a row is selected.
        Dim d = Dialogs.Run(AddressOf f.Delete, answer:=DialogResult.No)
        Assert.Equal({" youu want to delete it? "}, d.Messages)
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE template_id = 7600")))
        f.Close()
    End Sub

    ' Modify on the row opens FrmEntTemplates "Modify Template"; its Save replaces the rule rows with the grid's.
    <Fact>
    Public Sub TemplateIsModifiedWithItsRules()
        Templates()
        Dim t As New FrmTemplates
        Dialogs.Run(AddressOf t.Show)
        t.GeneralBindingSource.Position = Rows(t.dgvTemplates, "Template_Name").IndexOf("test tpl A")
        ' closeTypes closes the FrmEntTemplates that Modify opens, so the test only checks that it
        ' opened. It then drives its own editor, built with the same arguments.
        Dim shown = Dialogs.Run(AddressOf t.Modify, closeTypes:={"FrmEntTemplates"})
        Assert.Equal({"FrmEntTemplates"}, shown.Shown)
        Dim f As New FrmEntTemplates With {.Text = "Modify Template"} ' the call Modify makes, on a shown editor
        ' Loads template 7600 under its name and fills dgvAccess with its stored rules, which the
        ' next assertion checks as a single P1_VOL row.
        f.CargarDatos(0, t.dgvGeneral, 7600, "test tpl A", False, True, "")
        f.Show()
        Assert.Equal({"P1_VOL"}, Rows(f.dgvAccess, "field"))
        f.txtDescription.Text = "test tpl A2"
        ' Adds a rule row straight to the bound table, with values in its column order, as a grid
        ' entry would. Save then stores the grid's two rows in place of the old one.
        CType(f.dgvAccess.DataSource, DataTable).Rows.Add(7600, "P2_VOL", DBNull.Value, "")
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"Data saved."}, d.Messages)
        Assert.Equal("test tpl A2", CStr(AreasData.Scalar("SELECT Template_Name FROM TEMPLATES WHERE template_id = 7600")))
        ' Sorted GROUP_CONCAT gives a fixed string: the old P1_VOL kept and P2_VOL added, with no
        ' duplicates left from the replaced rows.
        Assert.Equal("P1_VOL,P2_VOL", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(field ORDER BY field) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        f.Close()
        t.Close()
    End Sub

    ' A Modify save with a rule row whose field is empty stops before the stored rules are deleted.
    <Fact>
    Public Sub TemplateSaveWithAnEmptyFieldKeepsItsRules()
        Templates()
        Dim f As New FrmEntTemplates With {.Text = "Modify Template"}
        ' A fresh, unshown DataGridView stands where the list grid would be passed, because this
        ' test has no FrmTemplates.
        f.CargarDatos(0, New DataGridView, 7600, "test tpl A", False, True, "")
        f.Show()
        Dim t = CType(f.dgvAccess.DataSource, DataTable), r = t.NewRow()
        r("field") = ""
        ' Inserted at position 0, so the empty field is the first row Save checks.
        t.Rows.InsertAt(r, 0)
        Dim d = Dialogs.Run(Sub() f.Save())
        ' Closing before the assertions means the form is closed even when an assertion fails.
        f.Close()
        Assert.Equal({"you can't leave the field empty"}, d.Messages)
        ' P1_VOL is still the only field, so the empty-field check ran before any stored rule was
        ' deleted.
        Assert.Equal("P1_VOL", Convert.ToString(AreasData.Scalar("SELECT GROUP_CONCAT(field) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
    End Sub

    ' FrmTemplates.Copy: "Copy Template" saves a new template holding the source's rules; the source is untouched.
    <Fact>
    Public Sub TemplateIsCopiedWithItsRules()
        Templates()
        Dim f As New FrmEntTemplates With {.Text = "Copy Template"}
        ' The name is passed empty and typed in afterwards. The "Copy Template" caption sends Save
        ' down the path that inserts a new template.
        f.CargarDatos(0, New DataGridView, 7600, "", False, True, "")
        f.Show()
        f.txtDescription.Text = "test tpl Copy"
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"Data saved."}, d.Messages)
        Dim id = CInt(AreasData.Scalar("SELECT template_id FROM TEMPLATES WHERE Template_Name = 'test tpl Copy'"))
        ' The copy gets a fresh auto-increment id, and the rule is read back under that new id.
        Assert.NotEqual(7600, id)
        Assert.Equal("P1_VOL", CStr(AreasData.Scalar("SELECT field FROM TEMPLATE_ALTER WHERE Template_ID = " & id)))
        ' The source still has its single rule, so copying moved nothing away from it.
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        f.Close()
    End Sub

    ''' <summary>Clicks button (New or Modify of FrmTemplates); in the FrmEntTemplates it opens, runs act, Save, and closes it.</summary>
    Private Shared Function InEditor(button As ToolStripItem, act As Action(Of FrmEntTemplates)) As String
        ' A WinForms timer ticks on the UI thread. `seen` is read right after the click returns,
        ' so it is filled only if the editor runs inside that click, in a modal loop that keeps
        ' the timer ticking.
        Dim seen = "", t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of FrmEntTemplates).FirstOrDefault()
                               ' Waits, every 100 ms, until the editor exists and is visible. This
                               ' way act never works on a form that is still loading.
                               If f Is Nothing OrElse Not f.Visible Then Return
                               ' Stopping first keeps a later tick from running act and Save a
                               ' second time while the save dialogs are open.
                               t.Stop()
                               ' Records whether the rule grid was editable when the editor
                               ' opened, so the caller can assert it.
                               seen = "enabled " & f.dgvAccess.Enabled
                               act(f)
                               ' The save messages are joined with "|" after one space. A single
                               ' "Data saved." gives "enabled True Data saved.".
                               seen &= " " & String.Join("|", Dialogs.Run(AddressOf f.butSave.PerformClick).Messages)
                               f.Close()
                           End Sub
        t.Start()
        button.PerformClick()
        Return seen
    End Function

    ' Main window Templates, New: two variables picked in "Choose variable" are saved as the template's rows (the
    ' grid, enabled, shows them); Modify changes one value in the grid.
    <Fact>
    Public Sub TemplateGetsTwoChosenFieldsAndModifyChangesOne()
        ' Gives the variable picker a second choice whose english text starts with "test ", so
        ' Clear removes the label afterwards.
        AreasData.Sql("INSERT INTO OUTL_LABEL (NameID, VAR_NAME, english) VALUES ('OUTL.P2_VOL', 'OUTL.P2_VOL', 'test Diesel volume')")
        Dim t As New FrmTemplates
        Dialogs.Run(AddressOf t.Show)
        Dim seen = InEditor(t.butNuevo, Sub(f)
                                            f.txtDescription.Text = "test tpl Two"
                                            ' Each value set on ComboBox1 adds a rule row for that
                                            ' variable. Setting two values in a row is meant to
                                            ' leave two rows, P1_VOL and P2_VOL.
                                            f.ComboBox1.SelectedValue = "OUTL.P1_VOL"
                                            f.ComboBox1.SelectedValue = "OUTL.P2_VOL"
                                        End Sub)
        Assert.Equal("enabled True Data saved.", seen)
        Dim id = CInt(AreasData.Scalar("SELECT template_id FROM TEMPLATES WHERE Template_Name = 'test tpl Two'"))
        Assert.Equal("P1_VOL,P2_VOL", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(field ORDER BY field) FROM TEMPLATE_ALTER WHERE Template_ID = " & id)))
        ' Selects the new template in the list so Modify opens it.
        t.GeneralBindingSource.Position = Rows(t.dgvTemplates, "Template_Name").IndexOf("test tpl Two")
        seen = InEditor(t.butModificar, Sub(f)
                                            Dim g = f.dgvAccess
                                            ' Goes to the third cell of the P2_VOL row; the query
                                            ' below reads that cell back as SpecificValue.
                                            g.CurrentCell = g.Rows(Rows(g, "field").IndexOf("P2_VOL")).Cells(2)
                                            ' BeginEdit, typing into the editing control and
                                            ' EndEdit send the value through the grid's normal
                                            ' edit path, as a user would.
                                            g.BeginEdit(False) : g.EditingControl.Text = "7" : g.EndEdit()
                                        End Sub)
        Assert.Equal("enabled True Data saved.", seen)
        ' IFNULL turns a missing SpecificValue into "". The result "P1_VOL=,P2_VOL=7" shows only
        ' the edited row changed.
        Assert.Equal("P1_VOL=,P2_VOL=7", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(field, '=', IFNULL(SpecificValue, '') ORDER BY field) FROM TEMPLATE_ALTER WHERE Template_ID = " & id)))
        t.Close()
    End Sub

    ' Source tactic 7600 in folder Tests/"test source" with two outlets, in the database SETTINGS.MIGRATE_TACTIC_FROM names.
    Private Shared Sub SourceTactic()
        AreasData.Sql("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, LEVEL1, LEVEL2, RAN, UserID, RUN_ERROR) VALUES (7600, 'test tactic', NOW(), 'Tests', 'test source', 0, 1, '')")
        ' Two outlets with different TAC_TYPE values, 2 and 1. The migrate test checks that both
        ' ids and types come through to the copy.
        AreasData.Sql("INSERT INTO OUTL_TAC (OUTL_ID, TACTIC_ID, OUTL_NAME, P1_BR_NAME, TAC_TYPE, TACTIC_DESC, QC_ERRORS, LATY_NUM, LONX_NUM) VALUES " &
                      "(7600, 7600, 'test one', 'TERPEL', 2, 'test tactic', 0, 4.6, -74.1), (7601, 7600, 'test two', 'MOBIL', 1, 'test tactic', 0, 4.7, -74.1)")
        For Each k In {"DORVANEXLogo", "FOLDER", "FOLDER_OPEN", "SUBFOLDER", "SUBFOLDER_OPEN", "UNRAN_TATIC"}
            ' photoList is shared by every test, so each key is added, as a blank 16x16 bitmap,
            ' only when missing. Adding an existing key again would duplicate it.
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16)) ' the main window's logos
        Next
    End Sub

    ' TACTIC_MAIN MigrateSelectedToolStripMenuItem_Click: the tree opens on the source database; migrating a tactic copies it with its outlets.
    <Fact>
    Public Sub TickedTacticIsMigratedWithItsOutlets()
        SourceTactic()
        ' Points the migration source at the demo database itself, so the tree's root carries that
        ' name and the copy lands in the same TACTIC table.
        AreasData.Sql("UPDATE SETTINGS SET MIGRATE_TACTIC_FROM = 'demo_market'")
        ' Read before migrating: the copy must take the next id. For example, a highest id of 7600
        ' makes the copy 7601.
        Dim f As New frmMigrate, maxId = CInt(AreasData.Scalar("SELECT MAX(TACTIC_ID) FROM TACTIC"))
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Assert.Equal("demo_market", f.MultiColumnTreeView1.Nodes(0).Text)
        ' Expanding the empty root fills the tree (folder > subfolder > tactic > outlets); tick the tactic, press Migrate.
        Dim tac = f.MultiColumnTreeView1.Nodes(0).Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).First(Function(n) n.Text = "Tests") _
            .Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).First(Function(n) n.Text = "test source").Nodes(0)
        ' A tactic node shows its description, holds its TACTIC_ID in Tag, and has one child per
        ' outlet, listed by OUTL_ID.
        Assert.Equal({"test tactic", "7600", "7600,7601"}, {tac.Text, CStr(tac.Tag), String.Join(",", tac.Nodes.Cast(Of Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv).Select(Function(n) n.Text))})
        tac.Checked = True
        ' Target folder and subfolder. The copy is then found by its LEVEL2 "test migrated", which
        ' Clear also removes.
        f.cboFolder.Text = "Tests" : f.cboSubfolder.Text = "test migrated"
        d = Dialogs.Run(AddressOf f.Button5.PerformClick)
        Assert.Equal({"Tactics have been moved..."}, d.Messages)
        Assert.Equal(1, f.countSelectedTactics)
        Dim r = BD.queryDataTable("SELECT TACTIC_ID, TACTIC_DESC FROM TACTIC WHERE LEVEL2 = 'test migrated'")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal(maxId + 1, CInt(r.Rows(0)(0)))
        Assert.Equal("test tactic", CStr(r.Rows(0)(1)))
        ' The outlets keep their OUTL_IDs and TAC_TYPEs under the new tactic id: 7600 keeps type 2
        ' and 7601 keeps type 1.
        Assert.Equal("7600:2,7601:1", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(CONCAT(OUTL_ID, ':', TAC_TYPE) ORDER BY OUTL_ID) FROM OUTL_TAC WHERE TACTIC_ID = " & (maxId + 1))))
        f.Close()
    End Sub

    ''' <summary>
    ''' Clear has left MIGRATE_TACTIC_FROM NULL, so the form reports that no source database is
    ''' configured.
    ''' </summary>
    <Fact>
    Public Sub MigrateWithoutASourceDatabaseSaysSo()
        SourceTactic()
        Dim f As New frmMigrate
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Equal("Contact admin to config the database to migrate tactics.", String.Join("|", d.Messages))
        ' The form ends with Cancel instead of opening the tree.
        Assert.Equal(DialogResult.Cancel, f.DialogResult)
    End Sub
    ' Main window TS_btn_Traf_Demog_settingsClick: INI(map) + Show; the ticked boxes and Save write My.Settings.
    <Fact>
    Public Sub LayerSettingsAreSaved()
        Dim s = ZALLALIA.My.MySettings.Default
        Dim names = {"Demog_1", "Demog_2", "Demog_3", "Demog_4", "DemogOnMseOver", "DemogStacked", "TrafficStacked", "DisplayTxtDemog", "SettingTrafficGasolina", "SettingTrafficDSL", "SettingTrafficGNV", "SettingTrafficPrevious"}
        ' My.Settings is shared and Btn_Save may persist it, so every value the screen can touch
        ' is kept. The Finally block restores and saves all of them.
        Dim kept = names.Select(Function(n) s(n)).ToList()
        Try
            ' Starting values are set opposite to what the clicks will set, so each assertion
            ' shows a real change.
            s.Demog_1 = 0 : s.SettingTrafficGasolina = False : s.SettingTrafficDSL = True
            Dim f As New frmLayerSettings
            f.INI(New GMap.NET.WindowsForms.GMapControl)
            Dim d = Dialogs.Run(Sub()
                                    f.Show()
                                    f.CheckBox1.Checked = True
                                    f.chbGas.Checked = True
                                    f.chbDSL.Checked = False
                                    f.Btn_Save.PerformClick()
                                End Sub)
            Assert.Empty(d.Messages)
            ' Save also closes the form, which leaves it disposed.
            Assert.True(f.IsDisposed)
            Assert.NotEqual(0, CInt(s.Demog_1))
            Assert.True(s.SettingTrafficGasolina)
            Assert.False(s.SettingTrafficDSL)
        Finally
            ' Writes each kept value back through the settings indexer and then saves, so a later
            ' run starts with the user's settings.
            For i = 0 To names.Length - 1
                s(names(i)) = kept(i)
            Next
            s.Save()
        End Try
    End Sub
    ' Opening the screen keeps a side-by-side demographic choice; traffic "Side by Side" stores not stacked.
    <Fact>
    Public Sub LayerSettingsKeepEachStackingChoice()
        Dim s = ZALLALIA.My.MySettings.Default
        Dim kept = {s.DemogStacked, s.TrafficStacked}
        Try
            ' Demographics start side by side and traffic starts stacked, so the two checks below
            ' test both directions.
            s.DemogStacked = False : s.TrafficStacked = True
            Dim f As New frmLayerSettings
            f.INI(New GMap.NET.WindowsForms.GMapControl)
            Dialogs.Run(AddressOf f.Show)
            ' Opening the screen must select the side-by-side option that matches DemogStacked =
            ' False, without writing True.
            Assert.True(f.RadioButton2.Checked) ' demographics: Side by Side
            f.RadioButton3.Checked = True ' traffic: Side by Side
            ' Ticking traffic side by side writes TrafficStacked = False at once, without a save,
            ' and DemogStacked stays False.
            Assert.Equal({False, False}, {s.DemogStacked, s.TrafficStacked})
            f.Close()
        Finally
            ' Only these two settings are put back, in memory.
            s.DemogStacked = kept(0) : s.TrafficStacked = kept(1)
        End Try
    End Sub
    ' ---- Outlet theme, traffic theme, outlet pickers, template view, migrate tree. Rows 77xx.
    Private Shared Sub Outlets7700()
        ' Clear only covers 76xx rows, so earlier 77xx leftovers are deleted before the fixed ids
        ' are inserted again.
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7700 AND 7799")
        AreasData.Sql("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM, P1_BR_NAME, Type_Of_Operation, P1_VOL) VALUES " &
                      "(7700, 'sample a', 0.51, 0.5, 'TERPEL', 1, 100), (7701, 'sample b', 0.52, 0.5, 'MOBIL', 1, 200), (7702, 'sample c', 0.53, 0.5, 'ESSO', 1, 300), " &
                      "(7703, 'sample d', 0.54, 0.5, 'TEXACO', 1, 400), (7704, 'sample e', 0.55, 0.5, 'BIOMAX', 1, 500)")
    End Sub

    ' frm_OUTL_THEME (nothing opens it): ini_(variable, FROM/WHERE, name) + Show gives 5 ranges from the variable's distinct
    ' values and counts each outlet's tactic volume in a band; Apply (Button1) recounts with the ranges as edited.
    <Fact>
    Public Sub OutletThemeRangesAndBandCounts()
        Outlets7700()
        ' Tactic volumes 150, 250, 350, 450 and 600 are each set to fall into one band, with 600
        ' placed above the highest P1_VOL value of 500.
        AreasData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, CALC_VOL) VALUES (7700, 7700, 1, 150), (7701, 7700, 1, 250), (7702, 7700, 1, 350), (7703, 7700, 1, 450), (7704, 7700, 1, 600)")
        Dim keptTac = Utilities.New_Tactic_id, keptProd = Utilities.Active_Product
        Try
            ' The theme reads VVSR_TAC through these shared values. They are set here and restored
            ' in Finally so other tests see their own values.
            Utilities.New_Tactic_id = 7700 : Utilities.Active_Product = 1
            Dim f As New frm_OUTL_THEME
            ' Takes the select expression, a FROM/WHERE tail and the display name. The name
            ' becomes the caption "Thematic Variable: Volume".
            f.ini_("P1_VOL as Vol", " FROM OUTL where OUTL_ID between 7700 and 7704", "Volume")
            Dim d = Dialogs.Run(AddressOf f.Show)
            Assert.Empty(d.Messages)
            Assert.Equal("Thematic Variable: Volume", f.Text)
            ' Each band label begins with its count, so the first space-separated word is taken.
            Dim bands = Function() {f.lblRange1, f.lblRange2, f.lblRange3, f.lblRange4, f.lblRange5}.Select(Function(l) l.Text.Split(" "c)(0))
            ' The distinct values 100 to 500 give descending ranges: 500–500, then 400–500,
            ' 300–400, 200–300 and 100–200.
            Assert.Equal({"500", "500", "400", "500", "300", "400", "200", "300", "100", "200"},
                         {f.txtMinRango1, f.txtMaxRango1, f.txtMinRango2, f.txtMaxRango2, f.txtMinRango3, f.txtMaxRango3, f.txtMinRango4, f.txtMaxRango4, f.txtMinRango5, f.txtMaxRango5}.Select(Function(t) t.Text))
            ' 450 counts in band 2, 350 in band 3, 250 in band 4 and 150 in band 5. No value lands
            ' in the 500–500 band.
            Assert.Equal({"0", "1", "1", "1", "1"}, bands()) ' 600 lies above every range
            f.txtMaxRango1.Text = "1000"
            ' With band 1 widened to 500–1000, the recount puts 600 into it, giving one outlet in
            ' each band.
            f.Button1.PerformClick()
            Assert.Equal({"1", "1", "1", "1", "1"}, bands())
            f.Close()
        Finally
            Utilities.New_Tactic_id = keptTac : Utilities.Active_Product = keptProd
            AreasData.Sql("DELETE FROM VVSR_TAC WHERE OUTL_ID BETWEEN 7700 AND 7799")
            AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7700 AND 7799")
        End Try
    End Sub
    ' Create_Marker_Theme (TSB_Choose_Label, a theme variable chosen) with a tactic active: each outlet of the tactic gets its band marker.
    <Fact>
    Public Sub ThemeOfTheActiveTacticDrawsItsOutlets()
        AreasData.Sql("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM, P1_BR_NAME, Type_Of_Operation, P1_VOL) VALUES (7610, 'test a', 0.51, 0.5, 'TERPEL', 1, 100), (7611, 'test b', 0.52, 0.5, 'MOBIL', 1, 200)")
        ' Two outlets of tactic 7610 with after-close volumes. The marker theme draws one marker
        ' per VVSR_TAC row of the active tactic.
        AreasData.Sql("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, OUTL_NAME, LATY_NUM, LONX_NUM, CALC_AFT_CIERRE) VALUES (7610, 7610, 1, 'test a', 0.51, 0.5, 150), (7611, 7610, 1, 'test b', 0.52, 0.5, 250)")
        Dim kept = {Utilities.Active_TACTIC_ID, Utilities.New_Tactic_id, Utilities.Active_Product, Utilities._AppID}
        Try
            Utilities.Active_TACTIC_ID = 7610 : Utilities.New_Tactic_id = 7610 : Utilities.Active_Product = 1 : Utilities._AppID = 2
            ' A new, empty ImageList is enough here, because the test checks only which outlets
            ' get markers.
            Utilities.Create_Marker_Theme("P1_VOL", New ImageList)
            ' Each marker Tag holds the outlet id as its second "|"-separated part. The ids are
            ' sorted so their order on the overlay doesn't matter.
            Assert.Equal({"7610", "7611"}, Utilities.Outlet_Overlay.Markers.Select(Function(k) CStr(k.Tag).Split("|"c)(1)).OrderBy(Function(x) x))
        Finally
            Utilities.Active_TACTIC_ID = kept(0) : Utilities.New_Tactic_id = kept(1) : Utilities.Active_Product = kept(2) : Utilities._AppID = kept(3)
            ' Outlet_Overlay is shared, so its markers are cleared and any frmThematic1 opened by
            ' the theme is closed.
            Utilities.Outlet_Overlay.Markers.Clear()
            For Each f In Application.OpenForms.OfType(Of frmThematic1).ToList() : f.Close() : Next
        End Try
    End Sub

    Private Shared Function TrechoRow(f As Frm_Traaffic_Theme, id As Integer) As DataGridViewRow
        ' Finds a segment row by Traffic_ID. First throws when the id isn't listed, which fails
        ' the test clearly.
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Traffic_ID").Value) = id)
    End Function

    ' Main window TS_btn_Traf_Them_Create_Click: INI(map) + Show lists FLUJOS_TRECHOS with a tick column bound to Visible;
    ' "From"/"To" write the map centre to the one ticked segment; no tick / two ticks say so.
    <Fact>
    Public Sub TrafficSegmentEndsAreSetFromTheMapCentre()
        AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7700 AND 7799")
        ' Both segments start with Visible = 0, so at first no row is ticked.
        AreasData.Sql("INSERT INTO FLUJOS_TRECHOS (Traffic_ID, Lat1, Lon1, Lat2, Lon2, Visible, lat, lon) VALUES (7700, 4.6, -74.1, 4.7, -74.1, 0, 4.65, -74.1), (7701, 4.6, -74.2, 4.7, -74.2, 0, 4.65, -74.2)")
        Try
            Dim map As New GMap.NET.WindowsForms.GMapControl With {.Position = New GMap.NET.PointLatLng(4.5, -74.05)}
            Dim f As New Frm_Traaffic_Theme
            f.INI(map)
            Dim d = Dialogs.Run(AddressOf f.Show)
            Assert.Empty(d.Messages)
            ' The tick column is bound to Visible, so ticking a row writes the segment's Visible
            ' field.
            Assert.Equal("Visible", f.DataGridView1.Columns("Selected_Item").DataPropertyName)
            d = Dialogs.Run(AddressOf f.SST_BTN_FROM.PerformClick)
            Assert.Equal({"Please select one row..."}, d.Messages)
            TrechoRow(f, 7700).Cells("Selected_Item").Value = 1
            TrechoRow(f, 7701).Cells("Selected_Item").Value = 1
            d = Dialogs.Run(AddressOf f.SST_BTN_TO.PerformClick)
            Assert.Equal({"Only one row should be selected..."}, d.Messages)
            TrechoRow(f, 7701).Cells("Selected_Item").Value = 0
            ' One click sets the start and the other sets the end. The map is moved between them,
            ' so the start gets (4.5, -74.05) and the end gets (4.8, -74.0).
            d = Dialogs.Run(Sub()
                                f.SST_BTN_FROM.PerformClick()
                                map.Position = New GMap.NET.PointLatLng(4.8, -74.0)
                                f.SST_BTN_TO.PerformClick()
                            End Sub)
            Assert.Empty(d.Messages)
            Assert.Equal("4.5,-74.05,4.8,-74", CStr(AreasData.Scalar("SELECT CONCAT_WS(',', Lat1, Lon1, Lat2, Lon2) FROM FLUJOS_TRECHOS WHERE Traffic_ID = 7700")))
            ' Segment 7701 was unticked before the clicks, so its coordinates stay as inserted.
            Assert.Equal("4.6,-74.2,4.7,-74.2", CStr(AreasData.Scalar("SELECT CONCAT_WS(',', Lat1, Lon1, Lat2, Lon2) FROM FLUJOS_TRECHOS WHERE Traffic_ID = 7701")))
            f.Close()
        Finally
            AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7700 AND 7799")
        End Try
    End Sub

    ' Route & save (ToolStripButton4): the route comes from GMapProviders.GoogleMap.GetDirections, which reaches no
    ' server here (the stand-in answers ZERO_RESULTS, as offline): the program's message, no coordinates stored.
    <Fact>
    Public Sub TrafficRouteWithoutTheDirectionsServiceSaysSo()
        AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7700 AND 7799")
        AreasData.Sql("INSERT INTO FLUJOS_TRECHOS (Traffic_ID, Lat1, Lon1, Lat2, Lon2, Visible) VALUES (7700, 4.6, -74.1, 4.7, -74.1, 1)")
        ' A FLUJOS row for the segment, so the route step has traffic to process. The finally
        ' block removes 77xx rows from both tables.
        AreasData.Sql("INSERT INTO FLUJOS (ID, TrafficID, GASOLINE_TRAFFIC) VALUES (7700, 7700, 1200)")
        Try
            Dim f As New Frm_Traaffic_Theme
            f.INI(New GMap.NET.WindowsForms.GMapControl)
            Dialogs.Run(AddressOf f.Show)
            TrechoRow(f, 7700).Cells("Selected_Item").Value = 1
            Dim d = Dialogs.Run(AddressOf f.ToolStripButton4.PerformClick)
            ' With no route found, the form shows its message and, as captured, no id follows the
            ' text.
            Assert.Equal({"No route generated for traffic Id: "}, d.Messages)
            ' The status label still reports that the table was populated, but the count below
            ' shows no coordinates were stored for 7700.
            Assert.StartsWith("FLUJOS_COORDINATES has been populated...", f.TS_StatusLabel1.Text)
            Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM FLUJOS_COORDINATES WHERE Traffic_ID = 7700")))
            f.Close()
        Finally
            AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7700 AND 7799")
            AreasData.Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 7700 AND 7799")
        End Try
    End Sub

    ' Old main NewComboboxToolStripMenuItem_Click: the outlet pickers list OUTL ("ID/ NAME", name alone for autocomplete);
    ' re-sorting keeps the chosen outlet; Button1 shows the typed choice.
    <Fact>
    Public Sub OutletPickersListSortAndShowTheChoice()
        Outlets7700()
        Try
            Dim f As New frmNewCombobox
            Dialogs.Run(AddressOf f.Show)
            ' Items read "ID/ NAME", while autocomplete offers the name alone.
            Assert.Contains("7702/ sample c", f.ComboBoxOri.Items.Cast(Of String))
            Assert.True(f.ComboBoxOri.AutoCompleteCustomSource.Contains("sample c"))
            f.ComboBox1.SelectedValue = 7702
            ' Re-sorting by name must keep 7702 as the selected value.
            f.ComboBox3.SelectedItem = "Nombre"
            Assert.Equal(7702, CInt(f.ComboBox1.SelectedValue))
            ' The demo OUTL table holds other outlets, so only the "sample " names are checked, in
            ' the order the view now gives.
            Dim names = CType(f.ComboBox1.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CStr(r("Nombre"))).Where(Function(n) n.StartsWith("sample ")).ToList()
            Assert.Equal({"sample a", "sample b", "sample c", "sample d", "sample e"}, names)
            f.ComboBoxOri.Text = "7702/ sample c"
            ' Button1 shows the typed ComboBoxOri text as its message.
            Dim d = Dialogs.Run(AddressOf f.Button1.PerformClick)
            Assert.Equal({"7702/ sample c"}, d.Messages)
            f.Close()
        Finally
            AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7700 AND 7799")
        End Try
    End Sub
End Class
