' Draws a quadrant bubble chart of outlets. Each outlet is placed by two chosen volume or score
' columns, and its bubble is sized by one of four score columns. Load fills the selector combos
' and brand list, then calls Create_Bubbles. Create_Bubbles builds the brand and territory
' filters, gets one aggregated row per outlet from Generate_DT according to the quad type, and
' hands the rows to Add_Series for plotting. It then adds the average and diagonal reference lines
' and sets the axis ranges. Add_Series records each point's outlet id in ID_ARRAY by point
' position, and the click and hover handlers use that array to reach the outlet. The paint handler
' writes the quadrant labels and rings the focus outlet stored in myX and myY.
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Chart
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.WinForms.ListView
Imports Syncfusion.Drawing

Imports Microsoft.VisualBasic.PowerPacks


Imports Microsoft.Win32
Imports MySqlBackup
Imports GMap.NET.WindowsForms
Imports GMap.NET

Imports ZedGraph

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data.Common

Imports Checkbox = Syncfusion.Windows.Forms.Tools.CheckBox


Public Class Frm_Smart_Quad2

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Products come from PRODS rows flagged MODELED=1. Outside the JPCST model, a synthetic id
        ' 5 is appended for the combined product, and the rest of the form turns it into Ref_Prod
        ' 1 or 2.
        If Model = "JPCST" Then
            FillComboBox(cbo_Products.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")


        Else
            FillComboBox(cbo_Products.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 Union Select 5, 'Gas & DSl' from PRODS"), False, "")

        End If
        cbo_Products.ComboBox.SelectedValue = CStr(Active_Product) ' Mono: FillComboBox stores the ids as text
        ' Builds the selectable columns as literal value/label pairs. The first pair uses the
        ' current Vol_To_Use column. The label text chosen here later becomes the SQL alias and
        ' the DataTable column name, so Add_Series and the hover tooltip look columns up by this
        ' exact text.
        FillComboBox(cboVariables.ComboBox, BD.QueryView("Select '" + Vol_To_Use + "', 'Calculated Volume'  Union select 'LOC_Vol' ,'Location Volume' UNION  select 'FL_VOL' ,'Facility Volume' UNION   Select 'BRD_VOL' ,'Brand Volume' UNION  select 'OPER_VOL' ,'Operational Volume' UNION  select 'PRICE_VOL' ,'Price Volume' UNION  select 'AREA_SCR' ,'Area SCR' UNION  select 'DMD_SCR' ,'Demand SCR' UNION  select 'Fac_SCR' ,'Facility SCR' UNION  select 'MERCH_SCR' ,'Merch SCR' UNION  select 'PRICE_SCR' ,'Price SCR' UNION  select 'TRAFFIC_SCR' ,'Traffic SCR' UNION  select 'BC_SCR' ,'Brand Concept SCR' UNION  select 'BA_SCR' ,'Brand Aceptance SCR' UNION  select 'Oper_SCR' ,'Operationational SCR' "), False, "")
        cboVariables.ComboBox.SelectedIndex = 0
        FillComboBox(TS_cbo_XAXIS.ComboBox, BD.QueryView("Select '" + Vol_To_Use + "', 'Calculated Volume'  Union select 'LOC_Vol' ,'Location Volume' UNION  select 'FL_VOL' ,'Facility Volume' UNION   Select 'BRD_VOL' ,'Brand Volume' UNION  select 'OPER_VOL' ,'Operational Volume' UNION  select 'PRICE_VOL' ,'Price Volume' UNION  select 'AREA_SCR' ,'Area SCR' UNION  select 'DMD_SCR' ,'Demand SCR' UNION  select 'Fac_SCR' ,'Facility SCR' UNION  select 'MERCH_SCR' ,'Merch SCR' UNION  select 'PRICE_SCR' ,'Price SCR' UNION  select 'TRAFFIC_SCR' ,'Traffic SCR' UNION  select 'BC_SCR' ,'Brand Concept SCR' UNION  select 'BA_SCR' ,'Brand Aceptance SCR' UNION  select 'Oper_SCR' ,'Operationational SCR' "), False, "")
        cboVariables.ComboBox.SelectedIndex = 0
        cbo_Labels.ComboBox.SelectedIndex = 0

        ' Implicit conversion of the selected id text to Integer. Generate_DT and the titles treat
        ' 5 as the combined product.
        producto = cbo_Products.ComboBox.SelectedValue

        ' Item order must match bubble_var and Bubble_Var_Name, because the selected index picks
        ' the score column in Add_Series.
        cbo_Variable.ComboBox.Items.Add("Facility")
        cbo_Variable.ComboBox.Items.Add("Merchandising")
        cbo_Variable.ComboBox.Items.Add("Price")
        cbo_Variable.ComboBox.Items.Add("Operation")
        cbo_Variable.ComboBox.SelectedIndex = 0

        Dim names() As String
        ' Every ChartBubbleType name is offered, and Add_Series parses the chosen name back
        ' case-insensitively, so the list and the parse always agree.
        names = [Enum].GetNames(GetType(ChartBubbleType))
        For Each interval_md As String In names

            TS_cbo_Bubble.Items.Add(interval_md)
        Next
        TS_cbo_Bubble.SelectedIndex = 2

        Bind_Brand_Combo()
        Me.Text = "DORVANEX " + Market_Name + " / Performance Analysis " + If(_My_Outl_ID > 0, "- " & _My_Outl_ID, "")
        ' The column named by Language gives the display text when it is non-empty, otherwise
        ' CODE_NAME is used. CBO_TM then lists these values, and a selected value of 0 means no
        ' territory filter in Create_Bubbles and Generate_DT.
        Dim strFromBase As String = "select BASE_CODE, if(" + Language + " = '',CODE_NAME," + Language + "),LK_GRP_NAME from LK WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"

        FillComboBox(CBO_TM.ComboBox, BD.QueryView(strFromBase), False, "")

        ' A positive outlet id marks a focus outlet. Its two plotted values are fetched here so a
        ' ring position exists, and Create_Bubbles recomputes them from DT_OUTLETS. Reading
        ' Rows(0) expects at least one matching VVSR_TAC row.
        If _My_Outl_ID > 0 Then
            Dim myrow As DataTable
            ' For the combined product the rows are summed per outlet, so a single row per outlet
            ' comes back.
            If producto = 5 Then
                myrow = BD.queryDataTable("Select Sum(" + Quad_VV_To_Use + ") As  `" + Quad_VV_To_Use_lbl + "`, Sum(CALC_VOL) as CALC_VOL From VVSR_TAC Where OUTL_ID=" & _My_Outl_ID & " And TACTIC_ID=" + tactic_id1.ToString + " And Ref_PROD=" + producto.ToString + " Group by OUTL_ID;")
            Else
                myrow = BD.queryDataTable("Select " + Quad_VV_To_Use + " as `" + Quad_VV_To_Use_lbl + "`, CALC_VOL From VVSR_TAC Where OUTL_ID=" & _My_Outl_ID & " And TACTIC_ID=" + tactic_id1.ToString + " And Ref_PROD=" + producto.ToString)
            End If


            myX = myrow.Rows(0)(Quad_VV_To_Use_lbl)
            myY = myrow.Rows(0)("CALC_VOL")

        End If
        Create_Bubbles()
        ' The site-count input is used only by the quad type 2 query, which limits the result to
        ' the top N outlets.
        If _MyQ_Type = 2 Then
            TS_input_N_sites.Visible = True
        Else
            TS_input_N_sites.Visible = False
        End If
        ' Create_Bubbles hides the chart toolbar, and the TS_Toolbox handler and refresh button
        ' re-sync it from this check box.
        TS_Toolbox.Checked = False
        ChartControl1.ToolBar.Visible = False
        ChartControl1.ImprovePerformance = True


    End Sub
    Dim SelectionStart As Double = Double.NaN
    ''' <summary>
    ''' Shown and hidden through its FancyToolTip in the click handler. Add_Series receives it but
    ''' plots into its own "Test" series.
    ''' </summary>
    Dim SITES As ChartSeries = New ChartSeries("OUTLETS")
    ''' <summary>
    ''' Per-outlet rows from the last Generate_DT call. Add_Series, the point sum/max lookups and
    ''' the hover tooltip all read from it, so it must be assigned before Add_Series runs.
    ''' </summary>
    Dim DT_OUTLETS As DataTable = New DataTable()
    ''' <summary>
    ''' Score columns in the same order as the cbo_Variable items. The chosen entry sizes the
    ''' bubbles and appears in tooltips.
    ''' </summary>
    Dim bubble_var As Object() = {"FAC_SCR", "MERCH_SCR", "Price_SCR", "OPER_SCR"}
    Dim Bubble_Var_Name() As Object = {"Facility", "Merchandising", "Price", "Operation"}
    Dim producto As Integer
    ''' <summary>
    ''' Column and alias plotted on the X axis (first point value). The cboVariables handler
    ''' overwrites both.
    ''' </summary>
    Dim Quad_VV_To_Use As String = "OPER_VOL"
    Dim Quad_VV_To_Use_lbl As String = "OPER_VOL"
    ''' <summary>
    ''' Column and alias plotted on the Y axis (second point value). The TS_cbo_XAXIS handler
    ''' overwrites both.
    ''' </summary>
    Dim Quad_XAXIS As String = "CALC_AFT_CIERRE"
    Dim Quad_XAXIS_lbl As String = "CALC_VOL"
    Dim dtBrands As DataTable
    ''' <summary>
    ''' Resized in Bind_Brand_Combo to one more slot than there are brands.
    ''' </summary>
    Dim BR_list(0) As String

    Dim myDORVANEXMap As GMap.NET.WindowsForms.GMapControl = Nothing

    ''' <summary>
    ''' Area, focus outlet and quad type are set only through Quadini. Load reads the outlet and
    ''' type, so Quadini has to run before the form loads for them to apply.
    ''' </summary>
    Dim _MyArea_ID As Integer = 0
    Dim _My_Outl_ID As Integer = 0
    Dim _MyQ_Type As Integer = 0
    ''' <summary>
    ''' Stores the map that the click handler recentres and passes to detail forms. Actions that use
    ''' the map need this called first.
    ''' </summary>
    Public Sub IniMap(mymap As GMapControl)


        myDORVANEXMap = mymap
    End Sub
    ''' <summary>
    ''' Tactic used only by quad type 2, for its query, its Vol_To_Use choice and its chart title.
    ''' The other types use tactic_id1.
    ''' </summary>
    Dim _My_TACTIC_ID
    Public Sub IniTACTIC(ByRef tac_ID As Integer)


        _My_TACTIC_ID = tac_ID
    End Sub
    ''' <summary>
    ''' Type 1 and 3 restrict outlets to the area polygon, and type 1 also names the focus outlet in
    ''' the title. Type 2 lists top outlets for a tactic, and type 4 covers the whole market with an
    ''' optional territory filter.
    ''' </summary>
    Public Sub Quadini(ByVal Q_Type As Integer, ByVal Area_ID As Integer, ByVal OUTL_ID As Integer)
        _MyArea_ID = Area_ID
        _My_Outl_ID = OUTL_ID
        _MyQ_Type = Q_Type


    End Sub
    ''' <summary>
    ''' Rebuilds the whole chart from current selections. It is called on load and on refresh. Any
    ''' exception, including one from an empty result, is reported in a message box and leaves the
    ''' chart partly built.
    ''' </summary>
    Public Sub Create_Bubbles()
        Try
            ChartControl1.ZoomCancel = Keys.Escape
            LV_BRANDS.Visible = False


            producto = cbo_Products.ComboBox.SelectedValue


            ' Each checked brand appends an equality test ending in "Or". For brands A and B the
            ' result after trimming is " And (  (VVSR_TAC.`BR_NAME`='A') Or
            ' (VVSR_TAC.`BR_NAME`='B') )".
            ByBrandClause = ""
            Dim checkedItems As System.Windows.Forms.ListView.CheckedListViewItemCollection = LV_BRANDS.CheckedItems
            ' Execution still continues after the message, so with nothing checked the clause
            ' stays empty and the query has no brand filter.
            If LV_BRANDS.CheckedItems.Count = 0 Then
                MsgBox("At least one Brand must be selected...")
                LV_BRANDS.Visible = True
            Else

                Dim selectedItem As ListViewItem
                Dim c_item As Integer = 0
                For Each selectedItem In checkedItems
                    c_item = c_item + 1
                    If _MyQ_Type = 4 Then

                        ' Brand text is escaped before being placed inside the quoted SQL literal.
                        ByBrandClause &= " (VVSR_TAC.`BR_NAME`='" + MySqlHelper.EscapeString(selectedItem.Text) + "') Or"
                    Else
                        ByBrandClause &= " (VVSR_TAC.`BR_NAME`='" + MySqlHelper.EscapeString(selectedItem.Text) + "') Or"

                    End If

                Next selectedItem
            End If
            ' Cutting two characters removes the final "Or" and leaves its preceding space inside
            ' the parentheses.
            If ByBrandClause.Length > 0 Then ByBrandClause = " And ( " + ByBrandClause.Substring(0, ByBrandClause.Length - 2) + ")"
            If CBO_TM.ComboBox.SelectedValue = 0 Then
                jf_strNG = ""
            Else
                jf_strNG = " And OUTL.JEFE_ZONA_ID = " + CBO_TM.ComboBox.SelectedValue.ToString + " "
            End If
            ' All series, including the three reference lines, are removed first, because those
            ' lines are added by name and would otherwise pile up on each refresh.
            ChartControl1.Series.Clear()
            DT_OUTLETS = Generate_DT(_MyQ_Type, _MyArea_ID, _My_Outl_ID)
            Add_Series(SITES, DT_OUTLETS)

            If _My_Outl_ID > 0 Then

                ' The focus outlet's position comes from its own row in the table just loaded,
                ' using the same two columns the points use. The paint handler rings that spot.
                myX = Convert.ToInt32(DT_OUTLETS.Compute("SUM([" + Quad_VV_To_Use_lbl + "])", " OUTL_ID=" & _My_Outl_ID))
                myY = Convert.ToInt32(DT_OUTLETS.Compute("SUM([" + Quad_XAXIS_lbl + "])", " OUTL_ID=" & _My_Outl_ID))


            End If
            ' Column maxima over all plotted outlets set the axis ranges and the length of the
            ' reference lines. An empty table makes these conversions fail, and the Catch below
            ' reports it.
            MKT_MAX_LOC = Convert.ToInt32(DT_OUTLETS.Compute("MAX([" + Quad_VV_To_Use_lbl + "])", String.Empty))
            MKT_MAX_CALC = Convert.ToInt32(DT_OUTLETS.Compute("MAX([" + Quad_XAXIS_lbl + "])", String.Empty))
            Dim Mys As Font = New Font("ARIAL", 14, FontStyle.Bold)
            With ChartControl1

                .ChartInterior = New BrushInfo(CType(4, GradientStyle), Color.AntiqueWhite, Color.White)
                .BackInterior = New BrushInfo(CType(1, GradientStyle), Color.SteelBlue, Color.White)

                ChartControl1.ChartArea.BackInterior = New BrushInfo(CType(1, GradientStyle), Color.WhiteSmoke, Color.SteelBlue)
                ' The series name embeds the formatted average, and the With block looks the
                ' series up by the same string, so both expressions must stay identical.
                Dim cs1 As ChartSeries = New ChartSeries("AVG LOC VOL " + Format(Mkt_avg, "##,###"))

                .Series.Add(cs1)
                With .Series("AVG LOC VOL " + Format(Mkt_avg, "##,###"))

                    .Type = ChartSeriesType.Line
                    ' A vertical line at X = Mkt_avg rising to 5% above the largest Y value. With
                    ' the horizontal line below it, the plot is split into the four quadrants
                    ' labelled in the paint handler.
                    .Points.Add(Mkt_avg, 0)
                    .Points.Add(Mkt_avg, Mkt_avg)
                    .Points.Add(Mkt_avg, MKT_MAX_CALC * 1.05)


                    .Style.Symbol.Color = Color.LightBlue
                    .Style.Symbol.Shape = ChartSymbolShape.None
                    .Style.Label.ToUpper()
                    .Style.Border.Width = 4.0F

                    .ShowTicks = True

                End With
                Dim cs2 As ChartSeries = New ChartSeries("AVG SALES VOLUME " + Format(Mkt_avg, "##,###"))

                .Series.Add(cs2)
                With .Series("AVG SALES VOLUME " + Format(Mkt_avg, "##,###"))

                    .Type = ChartSeriesType.Line
                    ' A horizontal line at Y = Mkt_avg running to 5% past the largest X value.
                    .Points.Add(0, Mkt_avg)
                    .Points.Add(Mkt_avg, Mkt_avg)
                    .Points.Add(MKT_MAX_LOC * 1.05, Mkt_avg)


                    .Style.Symbol.Color = Color.LightBlue
                    .Style.Symbol.Shape = ChartSymbolShape.None
                    .Style.Symbol.Color = Color.Black

                    .Style.Border.Width = 4.0F

                    .ShowTicks = True

                End With

                Dim cs3 As ChartSeries = New ChartSeries("45 Degrees")

                .Series.Add(cs3)
                With .Series("45 Degrees")

                    .Type = ChartSeriesType.Line
                    ' Diagonal y = x. Its end at twice the largest X value lies outside the set
                    ' axis range, so the line always reaches the plot edge.
                    .Points.Add(0, 0)
                    .Points.Add(Mkt_avg / 2, Mkt_avg / 2)
                    .Points.Add(MKT_MAX_LOC * 2, MKT_MAX_LOC * 2)


                    .Style.Symbol.Shape = ChartSymbolShape.None
                    .Style.Symbol.Color = Color.Black

                    .Style.Border.Width = 2.0F

                    ChartControl1.Series("45 Degrees").Style.Interior = New BrushInfo(175, New BrushInfo(CType(0, GradientStyle), New BrushInfoColorArrayList(Color.Gray, Color.Black)))
                End With


                With .PrimaryXAxis
                    .Title = Quad_VV_To_Use_lbl
                    .RangeType = ChartAxisRangeType.Set
                    ' Rounds one sixth of the maximum to the nearest 10,000 for the axis interval.
                    ' A maximum of 120,000 gives Int((20,000 + 5,000) / 10,000) = 2, so the
                    ' interval is 20,000 over 0 to 126,000. Any maximum below 30,000 gives an
                    ' interval of 0.
                    Dim Maxx As Integer = Int((MKT_MAX_LOC / 6 + 5000) / 10000) * 10000

                    .Range = New MinMaxInfo(0, MKT_MAX_LOC * 1.05, Maxx)

                    .Format = "#,###"

                    .TitleFont = Mys
                    .SmallTicksPerInterval = 0
                End With
                With .PrimaryYAxis
                    .Title = Quad_XAXIS_lbl
                    .Format = "#,###"
                    .TitleFont = Mys
                    .RangeType = ChartAxisRangeType.Set

                    ' Same rounding for Y. A maximum of 90,000 gives Int(2.0) and an interval of
                    ' 20,000 over 0 to 94,500.
                    Dim Maxy As Integer = Int((MKT_MAX_CALC / 6 + 5000) / 10000) * 10000

                    .Range = New MinMaxInfo(0, MKT_MAX_CALC * 1.05, Maxy)

                End With
                .ShowToolTips = True
                ' The region click and hover handlers depend on chart regions being calculated.
                .CalcRegions = True
                .ToolBar.ButtonForeColor = Color.Gray
                .ToolBar.ButtonSize = New Size(28, 28)
                .ToolBar.Header = 7
                .ToolBar.IconPadding = 5
                .ToolBar.Padding = 5
                .ToolBar.ShowGrip = False
                .ToolBar.Spacing = 2
                ' Hidden on every rebuild, which is why the refresh handler re-applies the check
                ' box state.
                .ToolBar.Visible = False
                .ZoomFactorX = 1.0
                .ZoomFactorY = 1.0
                Dim Mys2 As Font = New Font("ARIAL", 20, FontStyle.Bold)

                .Title.Font = Mys2
                .Legend.Style = CType(0, ChartLegendStyle)

            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Plots Series_DT as one bubble series named "Test", sets the chart title according to the
    ''' quad type, and fills ID_ARRAY so that position k holds the outlet id of point k.
    ''' </summary>
    Private Sub Add_Series(ByVal my_Series As ChartSeries, ByVal Series_DT As DataTable)
        Dim NewSeries As New ChartSeries With {
            .Name = "Test"}

        ' ReDim gives Count + 1 slots, which covers every index k_ok reaches in the loop.
        ReDim ID_ARRAY(Series_DT.Rows.Count)
        imageListAdv1.Images.Clear()

        Try
            imageListAdv1 = photoList



        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Thresholds for the selected score come from Create_DORVANEX_RANGO into DORVANEX_RANGO,
        ' truncated to integers in R1 to R4.
        Create_DORVANEX_RANGO(bubble_var(cbo_Variable.SelectedIndex))

        R4 = Int(DORVANEX_RANGO(4))
        R3 = Int(DORVANEX_RANGO(3))
        R2 = Int(DORVANEX_RANGO(2))
        R1 = Int(DORVANEX_RANGO(1))

        Dim OUTL_NAME As String = ""
        With ChartControl1
            .Series.Add(NewSeries)
            With .Series(NewSeries.Name)

                ' Titles add the product and territory when a territory is chosen. Type 1 adds the
                ' focus outlet id and name, which must be present in DT_OUTLETS for rowsf(0) to
                ' exist. Type 3 adds the area name, and a non-zero tactic adds its description.
                If _MyQ_Type = 1 Or _MyQ_Type = 3 Then
                    If _MyQ_Type = 1 Then
                        Dim rowsf() As DataRow = DT_OUTLETS.Select("OUTL_ID=" + _My_Outl_ID.ToString)
                        OUTL_NAME = rowsf(0).Item("OUTL_NAME")
                    End If
                    If tactic_id1 = 0 Then
                        ChartControl1.Titles.Item(0).Text = "Performance Review - Base Case " + If(CBO_TM.ComboBox.SelectedValue <> 0, " -  " + cbo_Products.ComboBox.Text + " - " + CBO_TM.ComboBox.Text, "") + If(_MyQ_Type = 1, " - " & _My_Outl_ID & "/" & OUTL_NAME, "") & If(_MyQ_Type = 3, " - " & BD.QueryView("select Area_name from AREAS where Area_id=" & _MyArea_ID).Rows(0).Item(0), "")
                    Else
                        ChartControl1.Titles.Item(0).Text = "Performance Review - Tactic:" & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0).Item(0) & " - " & cbo_Products.ComboBox.Text & If(_MyQ_Type = 1, " - " & _My_Outl_ID & "/" & OUTL_NAME, "") & If(_MyQ_Type = 3, " - " & BD.QueryView("select Area_name from AREAS where Area_id=" & _MyArea_ID).Rows(0).Item(0), "")
                    End If

                ElseIf _MyQ_Type = 2 Then
                    ' Type 2 reads its tactic description through _My_TACTIC_ID, matching the
                    ' tactic its query used.
                    ChartControl1.Titles.Item(0).Text = "Performance Review - Tactic : " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & _My_TACTIC_ID).Rows(0).Item(0) & " " & cbo_Products.ComboBox.Text & " - " & If(CBO_TM.ComboBox.SelectedValue <> 0, " - " + CBO_TM.ComboBox.Text, "")
                ElseIf _MyQ_Type = 4 Then
                    If tactic_id1 = 0 Then
                        ChartControl1.Titles.Item(0).Text = "Performance Review - Base Case - " + Utilities.Market_Name + " " + cbo_Products.ComboBox.Text + If(CBO_TM.ComboBox.SelectedValue <> 0, " - " + CBO_TM.ComboBox.Text, "")
                    Else
                        ChartControl1.Titles.Item(0).Text = "Performance Review - " + Utilities.Market_Name & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0).Item(0) & " " & cbo_Products.ComboBox.Text & " - " & If(CBO_TM.ComboBox.SelectedValue <> 0, " - " + CBO_TM.ComboBox.Text, "")
                    End If

                End If

                .Points.Clear()
                .Type = CType(22, ChartSeriesType)
                .ConfigItems.BubbleItem.BubbleType = [Enum].Parse(GetType(ChartBubbleType), TS_cbo_Bubble.SelectedItem.ToString(), True)
                Dim k_ok As Integer = 0
                ' Styles are addressed by k_ok, which matches each point's index because points
                ' are added in row order.
                For Each Row As DataRow In Series_DT.Rows
                    .Styles(k_ok).Images = New ChartImageCollection(CType(imageListAdv1.Images, IList))
                    ' Image picked by Key_Num from the brand name and the active product.
                    .Styles(k_ok).Symbol.ImageIndex = Key_Num(Row("Br_Name"), Active_Product)

                    ' Bubble size steps down through the thresholds, so R1 > R2 > R3 > R4 is
                    ' assumed. With 80, 60, 40 and 20, a score of 45 falls in [R3, R2) and gets 32
                    ' pixels, and a score of 10 gets 22.
                    If CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) >= R1 Then
                        .Styles(k_ok).Symbol.Size = New Size(50, 50)
                    ElseIf CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) < R1 And CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) >= R2 Then
                        .Styles(k_ok).Symbol.Size = New Size(36, 36)
                    ElseIf CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) < R2 And CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) >= R3 Then
                        .Styles(k_ok).Symbol.Size = New Size(32, 32)
                    ElseIf CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) < R3 And CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) >= R4 Then
                        .Styles(k_ok).Symbol.Size = New Size(27, 27)
                    ElseIf CInt(Row.Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex))) < R4 Then
                        .Styles(k_ok).Symbol.Size = New Size(22, 22)
                    End If
                    .Styles(k_ok).Symbol.Shape = CType(14, ChartSymbolShape)
                    ' X is the cboVariables column, Y is the TS_cbo_XAXIS column, and the third
                    ' value is the integer score used for bubble size.
                    .Points.Add(Row(Quad_VV_To_Use_lbl), Row(Quad_XAXIS_lbl), CInt(Row(bubble_var(cbo_Variable.ComboBox.SelectedIndex))))
                    ID_ARRAY(k_ok) = Row("OUTL_ID")

                    Select Case cbo_Labels.SelectedIndex
                        Case 0 ' None
                            Exit Select
                        Case 1 ' DORVANEX ID
                            .Styles(k_ok).Text = String.Format("{0}", Row("OUTL_ID"))
                            Exit Select
                        Case 2 ' both 
                            .Styles(k_ok).Text = String.Format("{0}", Row("OUTL_ID") & "/ " & Row("OUTL_NAME"))
                            Exit Select
                        Case 3 ' Name
                            .Styles(k_ok).Text = String.Format("{0}", Row("OUTL_NAME"))
                            Exit Select
                        Case 4 ' Client ID
                            .Styles(k_ok).Text = String.Format("{0}", Row("CLIENT_ID"))
                            Exit Select
                        Case Else
                            .Styles(k_ok).Text = String.Format("{0}", Row("OUTL_ID"))
                            Exit Select
                    End Select

                    ' The tooltip names the X value "Loc" and the Y value "Calc" whatever columns
                    ' are selected. The hover handler later replaces it with its own text.
                    .Styles(k_ok).ToolTip = String.Format("Name={0}, " & vbLf & " Loc = {1}," & vbLf & " Calc = {2}" & vbLf & " " & bubble_var(cbo_Variable.SelectedIndex) & "= {3},", Row("OUTL_NAME"), Format(Row(Quad_VV_To_Use_lbl), "###,###"), Format(Row(Quad_XAXIS_lbl), "###,###"), CInt(Row(bubble_var(cbo_Variable.ComboBox.SelectedIndex))))

                    ' The operation type is converted to Byte for the call, and the query keeps
                    ' only types below 5.
                    .Styles(k_ok).TextColor = CASE_TYPE_OP(Row("TYPE_OF_OPERATION"))

                    .Styles(k_ok).Interior = New BrushInfo(CType(3, GradientStyle), Color.AliceBlue, Color.Green)
                    .Styles(k_ok).TextOffset = 5.5F


                    k_ok += 1
                Next
                .SmartLabels = True
                ' Labels are drawn only when a label mode other than None is chosen. The per-point
                ' text set above is ignored otherwise.
                If cbo_Labels.SelectedIndex = 0 Then
                    .Style.DisplayText = False
                Else
                    .Style.DisplayText = True
                End If

                .Style.Font.Size = 12
                .Style.Font.Bold = True

                .Style.TextOffset = 2.5

                .SmartLabelsBorderColor = Color.Black
                .SmartLabelsBorderWidth = 1

                .ConfigItems.BubbleItem.MaxBounds = New RectangleF(2, 4, 100, 100)

            End With
            .Redraw(True)
        End With
    End Sub
    Dim MKT_MAX_LOC As Integer = 0
    Dim MKT_MAX_CALC As Integer = 0
    ''' <summary>
    ''' Returns one aggregated row per outlet for the given quad type. Each score is summed and
    ''' halved. A quad type other than 1 to 4 returns Nothing, and so does a query exception after
    ''' its message box.
    ''' </summary>
    Private Function Generate_DT(ByVal QuadType As Integer, ByVal AREA_ID As Integer, ByVal Site_ID As Integer) As DataTable
        Try
            ' Type 2 bases the volume column on its own tactic and the other types on the active
            ' tactic. Tactic 0 selects CALC_VOL and any other tactic CALC_AFT_CIERRE. This also
            ' changes the column Producto_SelectedIndexChanged averages.
            Vol_To_Use = If(If(QuadType = 2, _My_TACTIC_ID, Active_TACTIC_ID) = 0, "CALC_VOL", "CALC_AFT_CIERRE")

            Dim Ref_Product As String = ""
            ' The combined product 5 expands to Ref_Prod 1 or 2.
            If (cbo_Products.ComboBox.SelectedValue) = 5 Then
                Ref_Product = "(Ref_Prod =1 or Ref_Prod =2)"
            Else
                Ref_Product = "(Ref_Prod =" & cbo_Products.ComboBox.SelectedValue & ")"
            End If

            Dim jf_str As String = ""
            If CBO_TM.ComboBox.SelectedValue <> 0 Then
                ' A territory filter applies only to the type 4 query. It matches outlets through
                ' OUTL.JEFE_ZONA_ID.
                jf_str = " And OUTL_ID In (Select OUTL_ID FROM OUTL Where JEFE_ZONA_ID =" & CBO_TM.ComboBox.SelectedValue & ") "
            End If

            Dim myStr As String = ""
            Select Case QuadType

                Case 1, 3
                    TS_input_N_sites.Visible = False
                    ' Outlets whose latitude/longitude point lies inside the stored AREAS.BOUNDS
                    ' polygon of the form's area. Only rows with positive volume and operation
                    ' type below 5 are kept.
                    myStr = "Select VVSR_TAC.OUTL_ID, VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, VVSR_TAC.Type_Of_Operation, " & " Sum(" + Quad_XAXIS + ") As '" + Quad_XAXIS_lbl + "', " & " Sum( " + Quad_VV_To_Use + ") As `" + Quad_VV_To_Use_lbl + "`, " & " Sum(VVSR_TAC.PRICE_SCR)/2 As PRICE_SCR, Sum(VVSR_TAC.OPER_SCR)/2 As OPER_SCR, " & " Sum(VVSR_TAC.Fac_SCR)/2 As Fac_SCR, Sum(VVSR_TAC.Merch_SCR)/2 As Merch_SCR, " & " VVSR_TAC.OUTL_NAME, diff  " & " From VVSR_TAC  " & " Where " + Ref_Product + " And (TYPE_OF_OPERATION < 5) " + ByBrandClause & "  " + "And (VVSR_TAC.TACTIC_ID=" & tactic_id1 & ") " & "  And (VVSR_TAC." & Vol_To_Use + ">0) " & " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS Where AREA_ID = " & _MyArea_ID & "), point( LATY_NUM,  LONX_NUM)) " & " Group by VVSR_TAC.OUTL_ID"
                    Return BD.queryDataTable(myStr)
                Case 2
                    TS_input_N_sites.Visible = True
                    Dim z As String = " And TAC_TYPE>0"
                    Dim n_Sites As Integer = 0
                    ' A blank or non-numeric count leaves n_Sites at 0, so "Limit 0" returns no
                    ' rows.
                    Integer.TryParse(TS_input_N_sites.Text, n_Sites)
                    ' Outlets with a non-zero Diff and TAC_TYPE > 0, ordered by the size of Diff
                    ' with the largest first, and cut to n_Sites rows.
                    myStr = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, VVSR_TAC.Type_Of_Operation," & " Sum(" + Quad_XAXIS + ") As '" + Quad_XAXIS_lbl + "', " & " Sum(" + Quad_VV_To_Use + ") As `" + Quad_VV_To_Use_lbl + "`, " & " Sum(VVSR_TAC.PRICE_SCR)/2 As PRICE_SCR, Sum(VVSR_TAC.OPER_SCR)/2 As OPER_SCR, " & " Sum(VVSR_TAC.Fac_SCR)/2 As Fac_SCR, Sum(VVSR_TAC.Merch_SCR)/2 As Merch_SCR, " & " VVSR_TAC.OUTL_NAME, diff  " & " From VVSR_TAC  " & " Where " + Ref_Product + " And (TYPE_OF_OPERATION < 5) " & ByBrandClause & "  And (VVSR_TAC.TACTIC_ID=" & _My_TACTIC_ID & ") " & "  And (VVSR_TAC." & Vol_To_Use & ">0) " & "  And ABS(Diff)> 0 " & z & " Group by OUTL_ID " & "  Order by ABS(VVSR_TAC.Diff) DESC " & " Limit " & n_Sites
                    Return BD.queryDataTable(myStr)
                Case 4
                    TS_input_N_sites.Visible = False
                    ' Every outlet in the market that passes the product, brand, tactic and volume
                    ' filters, optionally limited to one territory.
                    myStr = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, VVSR_TAC.Type_Of_Operation," & " Sum(" + Quad_XAXIS + ") As `" + Quad_XAXIS_lbl + "`, " & " Sum(" + Quad_VV_To_Use + ") As `" + Quad_VV_To_Use_lbl + "`, " & " Sum(VVSR_TAC.PRICE_SCR)/2 As PRICE_SCR, Sum(VVSR_TAC.OPER_SCR)/2 As OPER_SCR, " & " Sum(VVSR_TAC.Fac_SCR)/2 As Fac_SCR, Sum(VVSR_TAC.Merch_SCR)/2 As Merch_SCR,  " & " VVSR_TAC.OUTL_NAME, diff  " & " From VVSR_TAC  " & " Where " + Ref_Product + " And (TYPE_OF_OPERATION < 5) " + ByBrandClause & "  " + "And (VVSR_TAC.TACTIC_ID=" & tactic_id1 & ") " & "  And (VVSR_TAC." & Vol_To_Use & ">0) " + jf_str + " Group by OUTL_ID"
                    Return BD.queryDataTable(myStr)

            End Select


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Operation types 1, 2 and 3 get blue, black and red label text. Type 4 and anything else get
    ''' blue-violet.
    ''' </summary>
    Private Function CASE_TYPE_OP(ByVal TOP As Byte) As Color
        Select Case TOP
            Case 1
                Return Color.Blue
            Case 2
                Return Color.Black
            Case 3
                Return Color.Red
            Case 4
                Return Color.BlueViolet
            Case Else
                Return Color.BlueViolet
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds the brand list for the new product and recomputes Mkt_avg, the position of both
    ''' average lines. The chart itself changes only on the next refresh.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Products.SelectedIndexChanged
        ' Now generate the brand combo 
        Bind_Brand_Combo()
        If _MyQ_Type = 1 Or _MyQ_Type = 3 Then
            LV_BRANDS.Visible = True
            TS_btn_Brand.Visible = True
        Else
            LV_BRANDS.Visible = True

            TS_btn_Brand.Visible = True
        End If
        ' While the combo is being bound, SelectedValue can still be the DataRowView of the row,
        ' so the update is skipped until a real id is there.
        If TypeOf (cbo_Products.ComboBox.SelectedValue) Is DataRowView Then
            Exit Sub
        End If

        ' For the combined product, the value is the mean over outlets of each outlet's summed
        ' volume across Ref_Prod 1 and 2. For example, outlets totalling 1,000 and 3,000 give
        ' 2,000, or 0 when no outlet has volume. Any other product averages the single rows. An
        ' empty result there leaves DBNull, and assigning it to the Double throws.
        If (cbo_Products.ComboBox.SelectedValue) = 5 Then
            Dim str2 = "select Round(avg(sum1)) from  (Select  outl_id, sum(" + Vol_To_Use + ") as sum1  From VVSR_TAC Where CALC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & tactic_id1 & " group by outl_id) as tab1"
            Dim DT_VOL As DataTable = BD.QueryView(str2)
            Mkt_avg = Class1.NZ(DT_VOL.Rows(0).Item(0), 0)

        Else
            ' Averages the single-product rows that have positive volume for the form's tactic,
            ' rounded to a whole number.
            Dim str As String = "Select  Round(AVG(" + Vol_To_Use + "),0) From VVSR_TAC Where " + Vol_To_Use + ">0  And Ref_prod=" & cbo_Products.ComboBox.SelectedValue & " And TACTIC_ID=" & tactic_id1.ToString

            Dim DT_VOL As DataTable = BD.QueryView(str)
            Mkt_avg = DT_VOL.Rows(0).Item(0)


        End If
    End Sub
    ''' <summary>
    ''' Lists the brands of the selected product, or of products 1 and 2 for the combined product,
    ''' ordered by N_SITES with the largest first. Quad type 4 pre-checks only the brand whose name
    ''' equals the product's CLIENT_NAME, and every other type pre-checks all brands.
    ''' </summary>
    Public Sub Bind_Brand_Combo()
        If TypeOf (cbo_Products.ComboBox.SelectedValue) Is DataRowView Then
            Exit Sub
        End If
        ' This local table hides the form-level dtBrands field.
        Dim dtBrands As DataTable

        Dim BRAND_PROD As String = ""
        If (cbo_Products.ComboBox.SelectedValue) = 1 Then
            BRAND_PROD = Class1.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0), "")
        ElseIf (cbo_Products.ComboBox.SelectedValue) = 2 Then
            BRAND_PROD = Class1.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=2;").Rows(0).Item(0), "")
        ElseIf (cbo_Products.ComboBox.SelectedValue) = 3 Then
            BRAND_PROD = Class1.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=3;").Rows(0).Item(0), "")
        ElseIf (cbo_Products.ComboBox.SelectedValue) = 4 Then
            BRAND_PROD = Class1.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=4;").Rows(0).Item(0), "")

        End If

        If (cbo_Products.ComboBox.SelectedValue) = 5 Then
            dtBrands = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=1 or Ref_Prod=2  Order By N_SITES Desc;")
        Else
            dtBrands = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & cbo_Products.ComboBox.SelectedValue & " Order By N_SITES Desc;")
        End If


        ReDim BR_list(dtBrands.Rows.Count)
        With LV_BRANDS
            .Items.Clear()

            .MultiSelect = True
            .CheckBoxes = True
            .GridLines = True

            .View = View.List

            ' List item r and BR_list(r) are filled from the same row, so their positions match.
            For r = 0 To dtBrands.Rows.Count - 1

                .Items.Add(dtBrands.Rows(r).Item("Br_name"))
                BR_list(r) = dtBrands.Rows(r).Item("Br_name")

                If _MyQ_Type = 4 Then
                    If BRAND_PROD = Class1.NZ(dtBrands.Rows(r).Item("Br_name"), "") Then
                        .Items.Item(r).Checked = True
                    End If
                Else
                    .Items.Item(r).Checked = True
                End If
            Next
        End With
    End Sub
    Private Sub checkBox1_CheckedChanged(ByVal sender As System.Object, e As EventArgs) Handles TS_Toolbox.CheckedChanged

        ChartControl1.ToolBar.Visible = TS_Toolbox.Checked
    End Sub
    ''' <summary>
    ''' Uses the clicked point index as a position in ID_ARRAY to find the outlet id, then acts
    ''' according to cbo_Action.
    ''' </summary>
    Private Sub ChartControl1_ChartRegionClick(ByVal sender As Object, ByVal e As ChartRegionMouseEventArgs) Handles ChartControl1.ChartRegionClick
        If e.Region.SeriesIndex = -1 Then Exit Sub
        Dim Vol_To_Use1 As String = If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")


        Dim YY = ID_ARRAY(e.Region.PointIndex)

        Select Case cbo_Action.ComboBox.SelectedIndex
            Case 0
                SITES.FancyToolTip.Visible = True
                ' Action 0 opens the one-page outlet view for the JPCST model, or the gas view for
                ' LAGAS, which is also told the active tactic when one is set.
                If Model = "JPCST" Then
                    Dim FRM As New frmOnePAGER_JP()

                    FRM.iniID(YY)
                    FRM.Show()

                ElseIf Model = "LAGAS" Then
                    Dim frm As New frmGasLat
                    If Active_TACTIC_ID > 0 Then
                        frm.set_is_a_Tactic(Active_TACTIC_ID)
                    End If
                    frm.iniID(YY, myDORVANEXMap)
                    frm.Show(Me)
                End If

                Exit Select
            Case 1
                SITES.FancyToolTip.Visible = True

                'Photo

                Dim frm As New MyPhotos1
                frm.iniID(YY, myDORVANEXMap)
                frm.Show()

                Exit Select
            Case 2
                SITES.FancyToolTip.Visible = False
                Dim DT_XY As DataTable
                ' Action 2 recentres the map on the outlet's stored coordinates and does nothing
                ' when OUTL has no row for it. It needs IniMap to have supplied the map.
                DT_XY = BD.queryDataTable("Select LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " + YY.ToString + ";")
                If DT_XY.Rows.Count > 0 Then
                    myDORVANEXMap.Position = New PointLatLng(Convert.ToDouble(DT_XY.Rows(0)("LATY_NUM")), Convert.ToDouble(DT_XY.Rows(0)("LONX_NUM")))

                End If


                Exit Select

            Case 3
                SITES.FancyToolTip.Visible = False
                ' Open up another form 
                Dim outltForm As New OUTLET_REVIEW
                outltForm.setselectedEDS_ID(YY)
                outltForm.iniID(YY, myDORVANEXMap)
                outltForm.Show()

                Exit Select
            Case 4 'show value 

                TextBoxExt1.Visible = True
                ' Action 4 shows the point's first Y value and its X value separated by "||".
                TextBoxExt1.Text = "" + CStr(ChartControl1.Series(e.Region.SeriesIndex).Points(e.Region.PointIndex).YValues(0)) + "||" + ChartControl1.Series(e.Region.SeriesIndex).Points(e.Region.PointIndex).X.ToString()
                Dim mySeries As ChartSeries = ChartControl1.Series(e.Region.SeriesIndex)


                Exit Select

        End Select
    End Sub
    ''' <summary>
    ''' Each rotation click turns the chart 5 degrees, and reaching exactly 90 resets it to 30. From
    ''' 30 that runs 30, 35 and so on up to 90, then back to 30.
    ''' </summary>
    Private Sub ToolBar_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As ChartToolBarItem = TryCast(sender, ChartToolBarItem)
        If item.Name = "Rotation" Then
            ChartControl1.Series3D = True
            If ChartControl1.Rotation = 90 Then
                ChartControl1.Rotation = 30
            Else
                ChartControl1.Rotation += 5
            End If
        End If
    End Sub
    Private Sub chartControl_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChartControl1.MouseMove

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles TS_btn_Refresh.Click
        ' Create_Bubbles hides the toolbar, so the check box state is re-applied afterwards.
        Create_Bubbles()
        ChartControl1.ToolBar.Visible = TS_Toolbox.Checked
    End Sub
    ''' <summary>
    ''' Drives PowerPoint through late-bound COM. If the template cannot be applied the error is
    ''' ignored and the default design stays. It adds three slides, titled from outlet id, name or
    ''' suburb, address and suburb, and each gets the current clipboard contents.
    ''' ChartControl1_Click is the handler that places the chart image there.
    ''' </summary>
    Protected Sub Generate_POWERPOINT()
        Try
            Dim r As Integer = 0
            Dim myobj = CreateObject("PowerPoint.Application")
            Dim myPresentation = myobj.Presentations.Add(1)
            myobj.Visible = True

            Try
                Call myPresentation.ApplyTemplate(IO.Directory.GetCurrentDirectory() + "\DORVANEX_Template.potx")
            Catch ex As Exception

            End Try

            myobj.WindowState = 0
            Dim DTrail As DataTable = Nothing
            Dim strs(50) As Object

            Try
                For r = 0 To 2
                    Dim objNewSlide = myPresentation.Slides.Add(Index:=r + 1, Layout:=11)
                    Dim OUTL_NAME As String
                    If DTrail.Rows(r).Item("ADDRESS_PRIMARY").ToString.Length = 0 Then
                        ' When the outlet name is empty the suburb replaces it, and the address
                        ' part is left out when ADDRESS_PRIMARY is empty.
                        OUTL_NAME = DTrail.Rows(r).Item("OUTL_ID") & " / " & Honduras_Var.IIf(Class1.NZ(DTrail.Rows(r).Item("outl_name"), "") = "", DTrail.Rows(r).Item("SUBURB"), DTrail.Rows(r).Item("outl_name")) & " - " & DTrail.Rows(r).Item("SUBURB")
                    Else
                        OUTL_NAME = DTrail.Rows(r).Item("OUTL_ID") & " / " & Honduras_Var.IIf(Class1.NZ(DTrail.Rows(r).Item("outl_name"), "") = "", DTrail.Rows(r).Item("SUBURB"), DTrail.Rows(r).Item("outl_name")) & " - " & DTrail.Rows(r).Item("ADDRESS_PRIMARY") & " - " & DTrail.Rows(r).Item("SUBURB")
                    End If

                    objNewSlide.Shapes.Title.TextFrame.TextRange.Text = OUTL_NAME.ToUpper

                    With objNewSlide.Shapes(1).TextFrame.TextRange.Font
                        .Name = "ARIAL"
                        .Size = 24
                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = True
                        .Shadow = False
                    End With

                    Dim slide2 As Object = objNewSlide.Shapes.PasteSpecial(DataType:=1, Link:=Microsoft.Office.Core.MsoTriState.msoFalse)
                    ' The pasted picture keeps its aspect ratio at a height of 412. It is centred
                    ' horizontally with integer division and placed 17 points below the vertical
                    ' centre.
                    With objNewSlide.Shapes(2)
                        .LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
                        .Height = 412
                        .Left = (myPresentation.PageSetup.SlideWidth \ 2) - (.Width \ 2)
                        .Top = ((myPresentation.PageSetup.SlideHeight \ 2) - (.Height \ 2)) + 17
                    End With


                Next r
            Catch ex As System.Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            myobj = Nothing
            MsgBox("Finished ok...")
        Catch ex As Exception
            MsgBox("something went wrong..." + ex.Message)
        End Try

    End Sub
    Dim mypoint As ChartPoint
    Private spaces As String = "          "

    ''' <summary>
    ''' Replaces each point's style with a text and tooltip built from its values. Setting Handled
    ''' tells the chart to use the changed style.
    ''' </summary>
    Protected Sub ChartControlSeries_PrepareStyle(ByVal sender As Object, ByVal args As ChartPrepareStyleInfoEventArgs)
        Dim mySeries As ChartSeries = TryCast(sender, ChartSeries)
        If Not mySeries Is Nothing Then
            TextBoxExt1.Visible = True
            TextBoxExt1.Text = "" + CStr(mySeries.Points(args.Index).YValues(0)) + "||" + mySeries.Points(args.Index).X.ToString()

            args.Style.Text = String.Format("Value is {0}", "" + CStr(mySeries.Points(args.Index).YValues(0)) + "/" + mySeries.Points(args.Index).X.ToString())

            args.Style.ToolTip = "You are hovering over Day " + mySeries.Points(args.Index).X.ToString()
            args.Handled = True
        Else
            Return
        End If
    End Sub

    Private Sub ChartControl1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChartControl1.MouseHover
        Dim mySeries As ChartSeries = TryCast(sender, ChartSeries)
        If Not mySeries Is Nothing Then
        Else

            Return
        End If

    End Sub
    ''' <summary>
    ''' Shows the hovered outlet's id and name in the status bar and builds its tooltip from the
    ''' DT_OUTLETS row. A missing column or bad index raises an exception that the empty Catch
    ''' swallows, so the hover then changes nothing further.
    ''' </summary>
    Private Sub ChartControl1_ChartRegionMouseHover(ByVal sender As Object, ByVal e As ChartRegionMouseEventArgs) Handles ChartControl1.ChartRegionMouseHover
        If e.Region.SeriesIndex = -1 Then
            Exit Sub
        End If
        If e.Region.IsChartPoint = True Then
            Try

                Dim drsf() As DataRow = DT_OUTLETS.Select("OUTL_ID=" + ID_ARRAY(e.Region.PointIndex).ToString)

                If drsf.Length > 0 Then
                    ToolStripStatusLabel5.Text = ID_ARRAY(e.Region.PointIndex) & " / " & drsf(0).Item("OUTL_NAME")
                    If (cbo_Products.ComboBox.SelectedValue) = 5 Then

                        ' The combined product reads fixed columns CALC_Vol and "Location Volume",
                        ' which exist in the table only when those columns are selected for
                        ' plotting.
                        e.Region.ToolTip = "DORVANEX ID: " & ID_ARRAY(e.Region.PointIndex) & vbCrLf & drsf(0).Item("OUTL_NAME") & vbCrLf & "Act:" & Format(drsf(0).Item("CALC_Vol"), "#,###,###") & vbCrLf & "Loc:" & Format(drsf(0).Item("Location Volume"), "#,###,###")
                    Else
                        e.Region.ToolTip = "DORVANEX ID: " & ID_ARRAY(e.Region.PointIndex) & vbCrLf & drsf(0).Item("OUTL_NAME") & vbCrLf & "X: " & Format(drsf(0).Item(Quad_XAXIS_lbl), "#,###,###") & vbCrLf & "Y: " & Format(drsf(0).Item(Quad_VV_To_Use_lbl), "#,###,###") & vbCrLf & "Bbl:" & Format(drsf(0).Item(bubble_var(cbo_Variable.ComboBox.SelectedIndex)), "#,###")
                    End If
                Else
                    ToolStripStatusLabel5.Text = ID_ARRAY(e.Region.PointIndex)
                End If

            Catch ex As Exception

            End Try
        Else

            ' Leaving the points clears the status text and hides the value box that action 4 or
            ' PrepareStyle showed.
            ToolStripStatusLabel5.Text = ""
            TextBoxExt1.Text = ""
            TextBoxExt1.Visible = False


        End If
    End Sub

    ''' <summary>
    ''' Converts axis values to pixels to place the four quadrant labels near the corners of the
    ''' current ranges, draws the scaled logo, and rings the focus outlet.
    ''' </summary>
    Private Sub ChartControl1_ChartAreaPaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles ChartControl1.ChartAreaPaint

        Dim myfont = New Font("ARIAL", 12, FontStyle.Bold)

        Dim p_cc1 As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint(Me.ChartControl1.PrimaryXAxis.Range.Max, ChartControl1.PrimaryYAxis.Range.Min))
        Dim p_cc2 As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint((
            Me.ChartControl1.PrimaryXAxis.Range.Max - Me.ChartControl1.PrimaryXAxis.Range.Max / 20), Me.ChartControl1.PrimaryYAxis.Range.Max))


        Dim p_cc3 As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint((Me.ChartControl1.PrimaryXAxis.Range.Max * 1) / 100, Me.ChartControl1.PrimaryYAxis.Range.Max))
        ' The bottom labels are raised by one twentieth of the X range maximum applied to Y. With
        ' an X maximum of 126,000 they sit at Y min + 6,300.
        Dim p_cc5 As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint((Me.ChartControl1.PrimaryXAxis.Range.Max - Me.ChartControl1.PrimaryXAxis.Range.Max / 16), (Me.ChartControl1.PrimaryYAxis.Range.Min + Me.ChartControl1.PrimaryXAxis.Range.Max / 20)))
        Dim p_cc6 As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint((Me.ChartControl1.PrimaryXAxis.Range.Max * 1 / 100), (Me.ChartControl1.PrimaryYAxis.Range.Min + Me.ChartControl1.PrimaryXAxis.Range.Max / 20)))


        Dim myBrush = New SolidBrush(Color.Blue)
        e.Graphics.DrawString("HPer-HPot", myfont, myBrush, p_cc2)
        e.Graphics.DrawString("HPer-LPot", myfont, myBrush, p_cc3)
        e.Graphics.DrawString("LPer-HPot", myfont, myBrush, p_cc5)
        e.Graphics.DrawString("LPer-LPot", myfont, myBrush, p_cc6)
        e.Graphics.DrawImage(img2, New PointF(9, 3))

        If _My_Outl_ID > 0 Then
            ' A 50-pixel circle centred on the focus outlet's plotted position from
            ' Create_Bubbles.
            Dim Pxy_cc As Point = Me.ChartControl1.ChartArea.GetPointByValue(New ChartPoint(myX, myY))
            Dim myPen = New Pen(Color.Green, 4.0F)
            e.Graphics.DrawEllipse(myPen, Pxy_cc.X - 25, Pxy_cc.Y - 25, 50, 50)
        End If

    End Sub
    ''' <summary>
    ''' Loaded once when the form is created, so a missing logo file makes construction fail. It is
    ''' then scaled to 30%, so a 400 by 200 image becomes 120 by 60.
    ''' </summary>
    Dim img As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
    Dim img2 As Bitmap = New Bitmap(img, img.Width * 0.3, img.Height * 0.3)

    Dim myX As Single
    Dim myY As Single

    ''' <summary>
    ''' Captured once when the form is created. Later changes to Active_TACTIC_ID reach only the
    ''' code that reads it directly, such as Generate_DT's volume choice and the click handler.
    ''' </summary>
    Dim tactic_id1 As Integer = Active_TACTIC_ID
    Dim N_Brands As Integer = 0
    Dim jf_strNG As String = ""
    ''' <summary>
    ''' Set before Load runs, so the first column offered in both axis combos depends on the active
    ''' tactic at construction. Generate_DT overwrites it on every query.
    ''' </summary>
    Dim Vol_To_Use As String = If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")
    ''' <summary>
    ''' Average volume from Producto_SelectedIndexChanged. It positions both average lines, which
    ''' sit at 0 until a product change has run.
    ''' </summary>
    Dim Mkt_avg As Double = 0
    Dim ByBrandClause As String = ""
    ''' <summary>
    ''' Outlet id for each point index of the bubble series, filled in Add_Series.
    ''' </summary>
    Dim ID_ARRAY() As Integer
    Dim PhotoLName(0) As String
    ''' <summary>
    ''' Score thresholds for bubble sizes, with R1 the highest, refreshed on each Add_Series call.
    ''' </summary>
    Dim R4 As Integer = 0
    Dim R3 As Integer = 0
    Dim R2 As Integer = 0
    Dim R1 As Integer = 0
    Dim CallBack As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf MycallBack)

    ''' <summary>
    ''' Shows or hides the brand check list, where Create_Bubbles reads the selected brands.
    ''' </summary>
    Private Sub ToolStripEx1_Click(sender As Object, e As EventArgs) Handles TS_btn_Brand.Click
        If LV_BRANDS.Visible Then
            LV_BRANDS.Visible = False
        Else
            LV_BRANDS.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies a bitmap of the chart at its current size to the clipboard, which is what the
    ''' PowerPoint export pastes.
    ''' </summary>
    Private Sub ChartControl1_Click(sender As Object, e As EventArgs) Handles ChartControl1.Click
        Dim image As Image
        Dim w As Integer = ChartControl1.Width
        Dim h As Integer = ChartControl1.Height
        image = New Bitmap(w, h)
        ChartControl1.Draw(image)
        Clipboard.SetDataObject(image)
    End Sub

    ''' <summary>
    ''' Sets the X column and its alias from the combo. The label text becomes the DataTable column
    ''' name, and the chart updates on the next refresh.
    ''' </summary>
    Private Sub ToolStripEx1_LauncherClick(sender As Object, e As EventArgs) Handles cboVariables.SelectedIndexChanged

        If TypeOf (cboVariables.ComboBox.SelectedValue) Is DataRowView Then
            Exit Sub
        End If
        Quad_VV_To_Use = cboVariables.ComboBox.SelectedValue
        Quad_VV_To_Use_lbl = cboVariables.ComboBox.Text

    End Sub

    ''' <summary>
    ''' Sets the Y column and its alias the same way, skipping the binding-time DataRowView state.
    ''' </summary>
    Private Sub TS_cbo_XAXIS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TS_cbo_XAXIS.SelectedIndexChanged
        If TypeOf (TS_cbo_XAXIS.ComboBox.SelectedValue) Is DataRowView Then
            Exit Sub
        End If
        Quad_XAXIS = TS_cbo_XAXIS.ComboBox.SelectedValue
        Quad_XAXIS_lbl = TS_cbo_XAXIS.ComboBox.Text

    End Sub

End Class
