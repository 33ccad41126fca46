' Prepares the executive summary form on load. It styles both toolstrips from the application
' color, makes sure a brand-color table exists and is seeded, and fills the product combo. It then
' reads the volume unit, survey date and up to four client names, draws the first chart and builds
' the language-specific variable titles. Order matters: the unit query uses the combo's selected
' value, so the combo must be filled and selected first, and the volume titles append that unit.
Imports Syncfusion.GridHelperClasses.Windows


Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private WithEvents ToolStrip1 As ToolStrip

    Private Sub Summary_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolStripEx1.Office12Mode = True
        ToolStripEx1.RenderMode = ToolStripRenderMode.Professional

        ToolStripEx2.Office12Mode = True
        ToolStripEx2.CanApplyTheme = True

        ' Only these three exact RGB values are matched, so any other application color leaves
        ' both toolstrips with their default color scheme.
        If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then '"Default"
            ToolStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
            ToolStripEx2.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then '"Metro"
            ToolStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            ToolStripEx2.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            ToolStripEx2.ThemeName = "Office2016Colorful"
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then '"Dark"
            ToolStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
            ToolStripEx2.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
        End If

        ' Both statements run on every load. Creation is skipped once the table exists, and the
        ' insert copies each distinct brand from VVSR with red as its starting color only while
        ' BRAND_COLORS is still empty, so colors set later are never overwritten.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS BRAND_COLORS (`ID` INT(11) NOT NULL AUTO_INCREMENT,`BR_NAME` VARCHAR(250) NULL DEFAULT NULL, `COLOR` VARCHAR(50) NULL DEFAULT '',	PRIMARY KEY (`ID`)); Insert Into BRAND_COLORS (BR_NAME, COLOR)  Select  DISTINCT BR_NAME,'#FF0000' as Color FROM VVSR  WHERE NOT EXISTS (SELECT * FROM BRAND_COLORS);")

        If ApplicationEmpresaUser = "DORVANEX" Then TS_btn_PPT.Visible = True


        ' Only products with modeled=1 are offered, the same filter the client-name query below
        ' uses.
        FillStripComboBox(cbo_product, BD.queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
        cbo_product.ComboBox.SelectedValue = CStr(Active_Product) ' by value: the items are rows (Mono empties the combo on an unknown SelectedItem)
        'Cargar Unit

        unit = BD.QueryView("Select VOL_UNIT From PRODS Where Ref_Prod=" & cbo_product.ComboBox.SelectedValue).Rows(0).Item(0)

        ' Rows(0) requires MKT to have at least one row, and a null survey date is passed to NZ
        ' with an empty-string fallback.
        Survey_Date = NZ(BD.QueryView("Select SRVY_DATE From MKT;").Rows(0).Item(0), "")

        ' The first client name is required, because an empty result throws on Rows(0). Names two
        ' to four are assigned only when that many rows exist, and otherwise they keep their
        ' previous values.
        Dim dtClient As DataTable = BD.queryDataTable("Select CLIENT_NAME  From PRODS Where modeled=1")
        Client_Name1 = dtClient.Rows(0).Item(0)
        If dtClient.Rows.Count > 1 Then Client_Name2 = dtClient.Rows(1).Item(0)
        If dtClient.Rows.Count > 2 Then Client_Name3 = dtClient.Rows(2).Item(0)
        If dtClient.Rows.Count > 3 Then Client_Name4 = dtClient.Rows(3).Item(0)

        Bind_Variable_Combo()

        ' Marcas is forced on, so the TYP_OP branch never runs from here. Variable indexes 0 and 1
        ' draw a pie, higher indexes draw bars, and index -1 draws nothing.
        Marcas.Checked = True
        If Marcas.Checked = True Then
            If TS_CBO_VARIABLE.SelectedIndex = 0 Or TS_CBO_VARIABLE.SelectedIndex = 1 Then
                CreatePieGraph(zg1)
            ElseIf TS_CBO_VARIABLE.SelectedIndex > 1 Then
                Bar_Graphs(zg1)
            End If
        ElseIf TYP_OP.Checked Then
            CreateTypeOpGraph(zg1)
        End If


        SetSize()

        ' Any language other than Spanish or Portuguese leaves Var_Name and Nombre_Producto
        ' unchanged. With unit "M3", the third title becomes "VOLUMEN TOTAL M3".
        If Language = "Spanish" Then
            Var_Name = {"PARTICIPACIÓN ESTACIONES", "PARTICIPACIÓN MERCADO (%VENTAS)", "VOLUMEN TOTAL " & unit, "EFECTIVIDAD MERCADO",
                          "VOLUMEN PROMEDIO " & unit, "VOLUMEN UBICACIÓN " & unit, "EFECTIVIDAD UBICACIONAL (VOL REAL/Vol UBIC) ", "NIVEL DE INVERSIÓN (Evaluación)", "CONTRIBUCIÓN DE LA MARCA (Evaluación)",
                          "P. COMERCIALES (Evaluación)", "PRECIO (Evaluación)", "EFECTIVIDAD OPERACIONAL (VOL REAL/VOL OPER) ", "DESEMPEÑO DE REDES " & unit}
            Nombre_Producto = {" - GAS", " - DSL", " - T-C", " - GNV"}
        ElseIf Language = "Portuguese" Then
            Var_Name = {"PARTICIPAÇÃO POSTOS", "PARTICIPAÇÃO MERCADO (%VENDAS)", "VOLUME TOTAL " & unit, "EFFECTIVIDADE MERCADO",
                          "VOLUME MEDIO " & unit, "VOLUME LOCALIZAÇÃO " & unit, "EFECTIVIDADE LOCACIONAL (VOL REAL/Vol LOCAL) ", "NIVEL DE INVESTIMENTO (Avaliação)", "CONTRIBUIÇÃO DA MARCA (Avaliação)",
                          "P. COMERCIAIS (Avaliação)", "PREÇO (Avaliação)", "EFECTIVIDADE OPERACIONAL (VOL REAL/VOL OPER) ", "DESEMPENHO DAS REDES " & unit}
            Nombre_Producto = {" - GAS", " - DSL", " - T-C", " - GNV"}
        End If

    End Sub
End Class
