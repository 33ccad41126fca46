Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Wave 5, part "media": templates list/delete/modify/copy, migrate, layer settings. Rows 76xx.</summary>
<Collection("ui")>
Public Class ThemesMigrateTests
    Implements IDisposable

    Public Sub New()
        Market.UseDemo()
        Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
    End Sub

    Private Shared Sub Clear()
        AreasData.Sql("DELETE FROM TEMPLATE_ALTER WHERE Template_ID IN (SELECT template_id FROM TEMPLATES WHERE Template_Name LIKE 'h6 tpl%')")
        AreasData.Sql("DELETE FROM TEMPLATES WHERE Template_Name LIKE 'h6 tpl%'")
        AreasData.Sql("DELETE FROM OUTL_TAC WHERE TACTIC_ID IN (SELECT TACTIC_ID FROM TACTIC WHERE LEVEL2 LIKE 'h6 %')")
        AreasData.Sql("DELETE FROM TACTIC WHERE LEVEL2 LIKE 'h6 %'")
        AreasData.Sql("DELETE FROM VVSR_TAC WHERE OUTL_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM FLUJOS_TRECHOS WHERE Traffic_ID BETWEEN 7600 AND 7699")
        AreasData.Sql("DELETE FROM FLUJOS WHERE ID BETWEEN 7600 AND 7699")
        AreasData.Sql("UPDATE SETTINGS SET MIGRATE_TACTIC_FROM = NULL")
    End Sub

    Private Shared Function Rows(g As DataGridView, col As String) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToList()
    End Function

    ' Template 7600 (listed, one rule row) and 7601 (a new-tactic template, not listed).
    Private Shared Sub Templates()
        AreasData.Sql("INSERT INTO TEMPLATES (template_id, Template_Name, New_tactica, For_Tactics, Area_RO) VALUES (7600, 'h6 tpl A', 0, 1, ''), (7601, 'h6 tpl New', 1, 1, '')")
        AreasData.Sql("INSERT INTO TEMPLATE_ALTER (Template_ID, field, SpecificValue, Rule) VALUES (7600, 'P1_VOL', 5, 'x2')")
    End Sub

    ' M20 TemplatesToolStripMenuItem_Click: the list shows the templates with New_tactica = 0; Delete (Yes) removes one with its rules.
    <Fact>
    Public Sub TemplatesAreListedAndOneIsDeleted()
        Templates()
        Dim f As New FrmTemplates
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Dim names = Rows(f.dgvTemplates, "Template_Name")
        Assert.Contains("h6 tpl A", names)
        Assert.DoesNotContain("h6 tpl New", names)
        f.GeneralBindingSource.Position = names.IndexOf("h6 tpl A")
        d = Dialogs.Run(AddressOf f.Delete, answer:=DialogResult.Yes)
        Assert.Equal({" youu want to delete it? "}, d.Messages)
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE template_id = 7600")))
        Assert.Equal(0L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        Assert.DoesNotContain("h6 tpl A", Rows(f.dgvTemplates, "Template_Name"))
        f.Close()
    End Sub

    ' Delete answered No keeps the template (and says "Select a cell").
    <Fact>
    Public Sub TemplateDeleteAnsweredNoKeepsIt()
        Templates()
        Dim f As New FrmTemplates
        Dialogs.Run(AddressOf f.Show)
        f.GeneralBindingSource.Position = Rows(f.dgvTemplates, "Template_Name").IndexOf("h6 tpl A")
        Dim d = Dialogs.Run(AddressOf f.Delete, answer:=DialogResult.No)
        Assert.Equal({" youu want to delete it? ", "Select a cell"}, d.Messages)
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATES WHERE template_id = 7600")))
        f.Close()
    End Sub

    ' Modify on the row opens FrmEntTemplates "Modify Template"; its Save replaces the rule rows with the grid's.
    <Fact>
    Public Sub TemplateIsModifiedWithItsRules()
        Templates()
        Dim t As New FrmTemplates
        Dialogs.Run(AddressOf t.Show)
        t.GeneralBindingSource.Position = Rows(t.dgvTemplates, "Template_Name").IndexOf("h6 tpl A")
        Dim shown = Dialogs.Run(AddressOf t.Modify, closeTypes:={"FrmEntTemplates"})
        Assert.Equal({"FrmEntTemplates"}, shown.Shown)
        Dim f As New FrmEntTemplates With {.Text = "Modify Template"} ' the call Modify makes, on a shown editor
        f.CargarDatos(0, t.dgvGeneral, 7600, "h6 tpl A", False, True, "")
        f.Show()
        Assert.Equal({"P1_VOL"}, Rows(f.dgvAccess, "field"))
        f.txtDescription.Text = "h6 tpl A2"
        CType(f.dgvAccess.DataSource, DataTable).Rows.Add(7600, "P2_VOL", DBNull.Value, "")
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"Data saved."}, d.Messages)
        Assert.Equal("h6 tpl A2", CStr(AreasData.Scalar("SELECT Template_Name FROM TEMPLATES WHERE template_id = 7600")))
        Assert.Equal("P1_VOL,P2_VOL", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(field ORDER BY field) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        f.Close()
        t.Close()
    End Sub

    ' FrmTemplates.Copy: "Copy Template" saves a new template holding the source's rules; the source is untouched.
    <Fact>
    Public Sub TemplateIsCopiedWithItsRules()
        Templates()
        Dim f As New FrmEntTemplates With {.Text = "Copy Template"}
        f.CargarDatos(0, New DataGridView, 7600, "", False, True, "")
        f.Show()
        f.txtDescription.Text = "h6 tpl Copy"
        Dim d = Dialogs.Run(Sub() f.Save())
        Assert.Equal({"Data saved."}, d.Messages)
        Dim id = CInt(AreasData.Scalar("SELECT template_id FROM TEMPLATES WHERE Template_Name = 'h6 tpl Copy'"))
        Assert.NotEqual(7600, id)
        Assert.Equal("P1_VOL", CStr(AreasData.Scalar("SELECT field FROM TEMPLATE_ALTER WHERE Template_ID = " & id)))
        Assert.Equal(1L, CLng(AreasData.Scalar("SELECT COUNT(*) FROM TEMPLATE_ALTER WHERE Template_ID = 7600")))
        f.Close()
    End Sub
    ' Source tactic 7600 in folder Tests/"h6 source" with two outlets, in the database SETTINGS.MIGRATE_TACTIC_FROM names.
    Private Shared Sub SourceTactic()
        AreasData.Sql("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, LEVEL1, LEVEL2, RAN, UserID, RUN_ERROR) VALUES (7600, 'h6 tactic', NOW(), 'Tests', 'h6 source', 0, 1, '')")
        AreasData.Sql("INSERT INTO OUTL_TAC (OUTL_ID, TACTIC_ID, OUTL_NAME, P1_BR_NAME, TAC_TYPE, TACTIC_DESC, QC_ERRORS, LATY_NUM, LONX_NUM) VALUES " &
                      "(7600, 7600, 'h6 one', 'TERPEL', 2, 'h6 tactic', 0, 4.6, -74.1), (7601, 7600, 'h6 two', 'MOBIL', 1, 'h6 tactic', 0, 4.7, -74.1)")
        For Each k In {"DORVANEXLogo", "FOLDER", "FOLDER_OPEN", "SUBFOLDER", "SUBFOLDER_OPEN", "UNRAN_TATIC"}
            If Not Utilities.photoList.Images.ContainsKey(k) Then Utilities.photoList.Images.Add(k, New Drawing.Bitmap(16, 16)) ' the main window's logos
        Next
    End Sub

    ' TACTIC_MAIN MigrateSelectedToolStripMenuItem_Click: the tree opens on the source database; migrating a tactic copies it with its outlets.
    <Fact>
    Public Sub TickedTacticIsMigratedWithItsOutlets()
        SourceTactic()
        AreasData.Sql("UPDATE SETTINGS SET MIGRATE_TACTIC_FROM = 'demo_market'")
        Dim f As New frmMigrate, maxId = CInt(AreasData.Scalar("SELECT MAX(TACTIC_ID) FROM TACTIC"))
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Empty(d.Messages)
        Assert.Equal("demo_market", f.MultiColumnTreeView1.Nodes(0).Text)
        ' The stand-in tree raises no BeforeExpand on the empty root (Syncfusion does), so no tactic node is listed to tick:
        ' the Migrate button's call for a ticked tactic is made directly.
        d = Dialogs.Run(Sub() f.migrate("7600", "Tests", "h6 migrated", "demo_market"))
        Assert.Empty(d.Messages)
        Dim r = BD.queryDataTable("SELECT TACTIC_ID, TACTIC_DESC FROM TACTIC WHERE LEVEL2 = 'h6 migrated'")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal(maxId + 1, CInt(r.Rows(0)(0)))
        Assert.Equal("h6 tactic", CStr(r.Rows(0)(1)))
        Assert.Equal("7600:2,7601:1", CStr(AreasData.Scalar("SELECT GROUP_CONCAT(CONCAT(OUTL_ID, ':', TAC_TYPE) ORDER BY OUTL_ID) FROM OUTL_TAC WHERE TACTIC_ID = " & (maxId + 1))))
        f.Close()
    End Sub

    <Fact>
    Public Sub MigrateWithoutASourceDatabaseSaysSo()
        SourceTactic()
        Dim f As New frmMigrate
        Dim d = Dialogs.Run(AddressOf f.Show)
        Assert.Equal("Contact admin to config the database to migrate tactics.", String.Join("|", d.Messages))
        Assert.Equal(DialogResult.Cancel, f.DialogResult)
    End Sub
    ' M20 TS_btn_Traf_Demog_settingsClick: INI(map) + Show; the ticked boxes and Save write My.Settings.
    <Fact>
    Public Sub LayerSettingsAreSaved()
        Dim s = ZALLALIA.My.MySettings.Default
        Dim names = {"Demog_1", "Demog_2", "Demog_3", "Demog_4", "DemogOnMseOver", "DemogStacked", "TrafficStacked", "DisplayTxtDemog", "SettingTrafficGasolina", "SettingTrafficDSL", "SettingTrafficGNV", "SettingTrafficPrevious"}
        Dim kept = names.Select(Function(n) s(n)).ToList()
        Try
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
            Assert.True(f.IsDisposed)
            Assert.NotEqual(0, CInt(s.Demog_1))
            Assert.True(s.SettingTrafficGasolina)
            Assert.False(s.SettingTrafficDSL)
        Finally
            For i = 0 To names.Length - 1
                s(names(i)) = kept(i)
            Next
            s.Save()
        End Try
    End Sub
End Class
