' Draws a performance-quadrant scatter chart on a ZedGraph control. Each outlet of the chosen
' tactic is plotted with its location volume on X and its actual volume on Y, grouped by brand.
' Load fills the filter combos, and the refresh button calls Matriz_desempeño. That method clears
' the pane, builds one SQL query per brand and hands each to createCurve, then draws the average
' and 45-degree reference lines and the quadrant captions. createCurve draws either brand logos
' sized by a chosen score column or gradient-coloured circles, and keeps the logo bitmaps in
' _logoBitmaps until the next redraw disposes them. ini must supply the tactic ID and the map
' first; clicking a point then centres that map on the outlet.
Imports ZedGraph
Imports System.Drawing.Imaging
Imports System.IO
Public Class frmQuadAREA
    Private startPt As PointF
    Private startX, startY As Double
    Private isDragPoint As Boolean = False
    Private dragCurve As CurveItem
    Private dragIndex As Integer
    Private startPair As PointPair
    Private ProductSelected As Integer
    Private AsesorSelected As Integer
    Dim dsAvgs As New DataSet
    ''' <summary>
    ''' Unit suffixes for the axis titles, indexed directly by the selected product's value, so
    ''' index 0 is a filler; Form2_Load replaces the array by model.
    ''' </summary>
    Dim Nombre_Unidad() As String = {"N/A", "Gallons", "Gallons", "Dollars", "M3"}
    Dim Sql_Strg As String
    Dim list(0) As String
    Private myPane As GraphPane
    Private Text0 As New TextObj
    Private Text2 As New TextObj
    Private Text3 As New TextObj
    Private Text4 As New TextObj
    ''' <summary>
    ''' Reference values reset at the start of each redraw and filled from the summary query;
    ''' avg_vol also sets both axis ranges.
    ''' </summary>
    Private avg_vol As Double = 0
    Private max_vol As Double = 0
    Private max_lvol As Double = 0
    Private min_vol As Double = 0
    Private min_lvol As Double = 0
    ''' <summary>
    ''' Map supplied through ini; it stays Nothing until then, and point clicks do nothing while it
    ''' is Nothing.
    ''' </summary>
    Private _MyDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Tactic filter for every VVSR_TAC query; it stays 0 unless ini is called.
    ''' </summary>
    Private myTacID As Integer = 0
    Private myCurvex As LineItem
    Private myCurve2 As LineItem
    ''' <summary>
    ''' Bitmaps used by the logo markers; they stay alive while the chart shows them and are
    ''' disposed at the start of the next Matriz_desempeño run.
    ''' </summary>
    Private _logoBitmaps As New List(Of Image)
    ''' <summary>
    ''' Score columns used as the bubble size or colour value, indexed by
    ''' cbo_Bubble_Var.SelectedIndex, so the combo's item order must match these three entries.
    ''' </summary>
    Private Bubble_Var() As String = {"FAC_SCR", "OPER_SCR", "MERCH_SCR"}
    Private array1() As String = {"", ""}

    Public Sub New()
        InitializeComponent()
        ' zg1 exists only after InitializeComponent, so the handler can only be attached after
        ' that call.
        AddHandler zg1.MouseClick, AddressOf zedGraphControl2_MouseClick
    End Sub

    ' Attached by the AddHandler in New (as frmQuad1's "Center On Map" action): a click on a point whose
    ' label starts with an OUTL_ID centres the map on that outlet.
    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, e As MouseEventArgs)
        Dim rt0 As CurveItem = Nothing
        Dim idx As Integer
        ' FindNearestPoint returns False when no point is near the cursor, so clicks on empty
        ' chart area are ignored.
        If Not zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, rt0, idx) Then Exit Sub
        ' Val reads only the leading number of the tag, so a tag like "1520 Main St" queries
        ' OUTL_ID 1520; a name-only tag or no tag yields 0.
        Dim dt As DataTable = BD.queryDataTable("Select LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & CInt(Val(CStr(rt0(idx).Tag))) & ";")
        If dt.Rows.Count > 0 AndAlso _MyDORVANEXMap IsNot Nothing Then
            _MyDORVANEXMap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(dt.Rows(0)("LATY_NUM")), Convert.ToDouble(dt.Rows(0)("LONX_NUM")))
        End If
    End Sub

    ''' <summary>
    ''' Must be called before the form is used, because it sets the tactic every query filters on
    ''' and the map that point clicks move.
    ''' </summary>
    Public Sub ini(ID As Integer, myMap1 As GMap.NET.WindowsForms.GMapControl)
        _MyDORVANEXMap = myMap1
        myTacID = ID
    End Sub


    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load                         'LOAD FORM 2
        ' The first column of each query feeds SelectedValue and the second is shown; createCurve
        ' matches Labels.Text against these display strings, so the two must stay in step.
        FillComboBox(Labels, BD.QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'Client ID'"), False, "")
        Labels.SelectedIndex = 1
        ' Value 99 stands for the whole market; Matriz_desempeño tests for it to skip the zone
        ' filter and to take brands from all outlets.
        FillComboBox(cboTM, BD.QueryView("Select 99, 'Market' as Code_NAME Union Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by CODE_NAME "), False, "")
        cbo_Bubble_Var.SelectedIndex = 0
        Bind_Product_Combo()
        Bind_Operacion_Combo()
        ' Runs after Bind_Product_Combo. The unit strings end in a closing parenthesis, e.g. model
        ' HOCST with product 2 gives an X title ending "$)". For LAGAS and NAGAS, index 5 belongs
        ' to the combined option and gets the settings' volume unit, while index 3 gets "( $ )".
        If Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim vu As String = BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0).Item(0)
            Nombre_Unidad = {"N/A", vu, vu, "( $ )", " (M3)", vu}
        End If
    End Sub
    Public Sub Bind_Operacion_Combo()
        ' Version1 picks which lookup group lists the operation types. Either way a leading
        ' 0/'ALL' row is added and codes are limited to below 5. The display text comes from the
        ' column named by Language when it is non-empty, else from CODE_NAME.
        If Version1 > 1 Then
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        Else
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If

    End Sub
    Public Sub Bind_Product_Combo()

        ' Only these five models fill the combo; LAGAS and NAGAS also get value 5, which
        ' Matriz_desempeño treats as products 1 and 2 together.
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            FillComboBox(TS_cboProducto.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(TS_cboProducto.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 union select 5, 'Gas & DSL'"), False, "")
        End If
        TS_cboProducto.ComboBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart on Base from the current combo choices. It does nothing if no
    ''' product is selected, and any error is shown in a message box, leaving the chart partly
    ''' drawn.
    ''' </summary>
    Public Sub Matriz_desempeño(Base As ZedGraph.ZedGraphControl)
        Try
            If TS_cboProducto.ComboBox.SelectedIndex = -1 Then
                Exit Sub
            End If
            myPane = Base.GraphPane
            max_lvol = 0
            max_vol = 0
            avg_vol = 0
            min_vol = 0
            min_lvol = 0
            Dim myquery As String
            Dim qID As String = "Calc_Vol"
            Text = "Matrix - Base"
            ' Clearing curves and objects first keeps repeated refreshes from stacking; the logo
            ' bitmaps are disposed only after the objects that draw them are removed.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            For Each bmp As Image In _logoBitmaps
                bmp.Dispose()
            Next
            _logoBitmaps.Clear()
            myPane.Title.Text = IIf(Language = "Spanish", "Cuadrante de Desempeño", "Performance Quadrant") & " - " & TS_cboProducto.ComboBox.Text & " - " & Market_Name
            myPane.XAxis.Title.Text = IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(TS_cboProducto.ComboBox.SelectedValue)
            myPane.YAxis.Title.Text = IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(TS_cboProducto.ComboBox.SelectedValue)
            ' For the combined product 5, the average is taken over per-outlet sums of products 1
            ' and 2; otherwise it is a plain average over the rows of the chosen product.
            If (Model = "LAGAS" Or Model = "NAGAS") AndAlso TS_cboProducto.ComboBox.SelectedValue = 5 Then
                Sql_Strg =
                     "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` from (select sum(" & qID & ") as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1;"
            Else
                Sql_Strg = "Select avg(" & qID & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR Where Ref_Prod=" & TS_cboProducto.ComboBox.SelectedValue & ";"
            End If
            dsAvgs = BD.queryDataSet(Sql_Strg)
            Dim dsOutls As New DataSet
            Dim Ta_Op As String = ""
            If Not Tipo_Operacion.Text = "ALL" Then Ta_Op = " And (VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue & ")"
            Dim dtBRands As DataTable
            Dim i As Integer
            Dim Tm As String = ""
            ' Tm is spliced at the start of the WHERE clauses below, so it carries its own
            ' trailing "And".
            If cboTM.SelectedValue <> 99 Then Tm = "OUTL.JEFE_ZONA_ID = " & cboTM.SelectedValue.ToString & " And " Else Tm = ""
            ' Value 5 is tested without the model check, so this branch only runs where
            ' Bind_Product_Combo added that option.
            If TS_cboProducto.ComboBox.SelectedValue = 5 Then
                ' Drop it and get both Gasoline Regular and Diesel
                If cboTM.SelectedValue = 99 Then
                    ' For the whole market, brands come from every outlet's first brand name; with
                    ' a zone chosen, they come from this tactic's rows for product 1 with a
                    ' non-zero diff.
                    dtBRands = BD.queryDataTable("Select Distinct `p1_BR_NAME` As `BR_NAME` From OUTL Where Type_of_operation<5")
                Else
                    dtBRands = BD.queryDataTable("Select Distinct `BR_NAME` From " & " VVSR_TAC " & " WHERE " & " Tactic_ID=" & myTacID & " And ABS(diff)>0 And VVSR_TAC.`Ref_Prod`=1")
                End If
                For i = 0 To dtBRands.Rows.Count - 1
                    ' Groups per outlet so that each outlet is one point whose volumes add
                    ' products 1 and 2; AVG is the mean of those per-outlet location-volume sums.
                    ' Quotes and backslashes in the brand name are doubled so the name stays
                    ' inside the string literal.
                    myquery = "Select VVSR_TAC.TYPE_OF_OPERATION, VVSR_TAC.OUTL_ID, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, (Select OUTL.CLIENT_ID From OUTL Where OUTL.OUTL_ID=VVSR_TAC.OUTL_ID) As CLIENT_ID,  sum(" & qID & ") As Calc_Vol1, Avg(FAC_SCR) AS FAC_SCR , Avg(OPER_SCR) AS OPER_SCR, AVG(MERCH_SCR) AS MERCH_SCR, " & " sum(Loc_Vol) as Loc_Vol, (select avg(sum1) from " & "(select sum(Loc_Vol) as sum1 from VVSR_TAC where (Ref_Prod=1 or Ref_Prod=2 ) and Tactic_ID=" & myTacID & " group by OUTL_ID) as tab1) as`AVG`, VVSR_TAC.OUTL_NAME " & " From " & "VVSR_TAC " & " WHERE  " & " Tactic_ID=" & myTacID & " and ABS(diff)>0 And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2) And BR_NAME='" & Replace(Replace(dtBRands.Rows(i).Item("BR_NAME").ToString, "\", "\\"), "'", "''") & "'" & If(Tipo_Operacion.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & "  Group by OUTL_ID, `AVG`, OUTL_NAME;"
                    createCurve(dtBRands.Rows(i).Item(0), myquery, Color.Blue)
                Next
            Else
                ' Brands of the tactic's changed rows (ABS(diff)>0) for the selected product. Each
                ' brand becomes one createCurve call, so a brand whose query matches no rows shows
                ' a message instead of points.
                Dim SQL As String = "Select Distinct `BR_NAME` From " & " VVSR_TAC " & " WHERE " & " Tactic_ID=" & myTacID & " And ABS(diff)>0 And VVSR_TAC.`Ref_Prod`=" & TS_cboProducto.ComboBox.SelectedValue
                dtBRands = BD.queryDataTable(SQL)
                For i = 0 To dtBRands.Rows.Count - 1
                    ' One row per outlet and product, joined to OUTL for CLIENT_ID; with ALL, only
                    ' operation types below 5 are kept, matching the combo's code range.
                    myquery = "Select VVSR_TAC.OUTL_ID, OUTL.CLIENT_ID, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & qID & " As Calc_Vol1, Loc_Vol,  Fac_SCR, VVSR_TAC.TYPE_OF_OPERATION, OPER_SCR, MERCH_SCR, " & " ((Select avg(Loc_Vol) from VVSR_TAC  where Ref_Prod=" & TS_cboProducto.ComboBox.SelectedValue & ")) as`AVG`, " & " VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, " & " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL " & " From  " & " VVSR_TAC" & " Inner Join OUTL On OUTL.OUTL_ID=VVSR_TAC.OUTL_ID" & " WHERE " & " Tactic_ID=" & myTacID & " And BR_NAME='" & Replace(Replace(dtBRands.Rows(i).Item("BR_NAME").ToString, "\", "\\"), "'", "''") & "'" & " And ABS(diff)>0 And VVSR_TAC.`Ref_Prod`=" & TS_cboProducto.ComboBox.SelectedValue & " " & If(Tipo_Operacion.Text = "ALL", " And VVSR_TAC.Type_of_Operation<5", " And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                    createCurve(dtBRands.Rows(i).Item(0), myquery, Color.Blue)
                Next
            End If

            Dim drOutl As DataRow
            Try
                Sql_Strg = Sql_Strg


                If TS_cboProducto.ComboBox.SelectedValue = 5 Then
                    ' Summary row for product 5. The average is over per-outlet sums with positive
                    ' volume, and the extremes are taken over those per-outlet sums within the
                    ' zone and operation filters.
                    Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & qID & ") as sum1 from VVSR where (VVSR." & qID & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol, " & "max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " & " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt " & " from " & "(select sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol, " & " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol " & "  From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & " where " & Tm & "  VVSR." & qID & ">0 And (Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & " group by VVSR.OUTL_ID) as tab2"
                Else
                    ' Single summary row for one product; the average ignores the zone and
                    ' operation filters, while the count and extremes honour them.
                    Sql_Strg =
                    "Select " & "((Select " & "AVG(" & qID & ") From VVSR Where (VVSR." & qID & ">0) And " &
                        "(VVSR.`Ref_Prod`=" & TS_cboProducto.ComboBox.SelectedValue & ") " & ")) as Avg_Vol, " & " count(Loc_Vol) as N_Outlt, " & "Max(" & qID & ") as Max_Vol , " & "Max(Loc_Vol) as Max_LVol, " & " " & "Min(" & qID & ") as Min_Vol , " & "Min(Loc_Vol) as Min_LVol " & " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & " where  " & Tm & "  " & "VVSR." & qID & ">0 And VVSR.`Ref_Prod`=" & TS_cboProducto.ComboBox.SelectedValue & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                End If
                Dim dtOutls1 As New DataTable
                dtOutls1 = BD.queryDataTable(Sql_Strg)
                ' The summary query yields one row, so the loop adds its values into the fields
                ' reset above, each passed through NZ with 0 as the fallback.
                For i = 0 To dtOutls1.Rows.Count - 1
                    drOutl = dtOutls1.Rows(i)
                    avg_vol = avg_vol + NZ(drOutl.Item(0), 0)
                    max_vol = max_vol + NZ(drOutl.Item("Max_Vol"), 0)
                    max_lvol = max_lvol + NZ(drOutl.Item("Max_LVol"), 0)
                    min_vol = min_vol + NZ(drOutl.Item(4), 0)
                    min_lvol = min_lvol + NZ(drOutl.Item(5), 0)
                Next

                ' Horizontal line at y = avg_vol with points at x = 0, max_lvol/2 and 2·max_lvol;
                ' e.g. avg_vol 800 and max_lvol 3000 give (0,800), (1500,800) and (6000,800).
                Dim myPtsAvg_vol As New PointPairList
                Dim x1 As Double = 0.0
                Dim y1 As Double = avg_vol
                myPtsAvg_vol.Add(x1, y1)
                x1 = max_lvol / 2
                y1 = avg_vol
                myPtsAvg_vol.Add(x1, y1)
                x1 = max_lvol * 2
                y1 = avg_vol
                myPtsAvg_vol.Add(x1, y1)

                ' The legend shows the average with thousands separators, e.g. 12346 becomes
                ' "12,346"; this format renders 0 as an empty string.
                Dim myCurvex As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & CDbl(DORVANEXRound(avg_vol, 0)).ToString("###,###,###"), myPtsAvg_vol, System.Drawing.Color.Blue, SymbolType.Circle)
                myCurvex.Symbol.Size = 12
                myCurvex.Symbol.Border.IsVisible = False

                myCurvex.Line.IsVisible = True
                myCurvex.Line.Width = 3

                ' Diagonal y = x through the same x positions, separating outlets whose actual
                ' volume exceeds their location volume from those below it.
                Dim myPtsAvg_45 As New PointPairList
                x1 = 0.0
                y1 = 0.0
                myPtsAvg_45.Add(x1, y1)
                x1 = max_lvol / 2
                y1 = max_lvol / 2
                myPtsAvg_45.Add(x1, y1)
                x1 = max_lvol * 2
                y1 = max_lvol * 2
                myPtsAvg_45.Add(x1, y1)

                myCurvex = myPane.AddCurve("45" + Chr(176), myPtsAvg_45, System.Drawing.Color.Black, SymbolType.Circle)

                myCurvex.Symbol.Size = 12
                myCurvex.Symbol.Border.IsVisible = False

                myCurvex.Line.IsVisible = True
                myCurvex.Line.Width = 3
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
            drOutl = Nothing

            ' Vertical line at x = avg_vol from y = 0 up to 2·max_vol; it crosses the horizontal
            ' average line and splits the chart into four quadrants.
            Dim myPtsAvg As New PointPairList

            Dim xv As Double = avg_vol
            Dim yv As Double = 0.0
            myPtsAvg.Add(xv, yv)
            xv = avg_vol
            yv = max_vol / 2
            myPtsAvg.Add(xv, yv)
            xv = avg_vol
            yv = max_vol * 2
            myPtsAvg.Add(xv, yv)

            ' This local hides the myCurve2 field that createCurve sets.
            Dim myCurve2 As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & CDbl(DORVANEXRound(avg_vol, 0)).ToString("###,###,###"), myPtsAvg, System.Drawing.Color.Blue, SymbolType.VDash)
            myCurve2.Symbol.Size = 12
            myCurve2.Symbol.Border.IsVisible = False

            myCurve2.Line.IsVisible = True
            myCurve2.Line.Width = 3


            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True

            ' Both axes run from 0 to twice the average, so the average lines cross in the centre;
            ' e.g. avg_vol 800 gives 0–1600 on each axis. Lines drawn out to 2·max extend past
            ' this range.
            myPane.YAxis.Scale.Min = 0
            myPane.YAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.Min = 0
            myPane.XAxis.Scale.Max = avg_vol * 2

            myPane.XAxis.Scale.FontSpec.Size = 14
            myPane.XAxis.Title.FontSpec.Size = 14
            myPane.YAxis.Scale.FontSpec.Size = 14
            myPane.YAxis.Title.FontSpec.Size = 14

            myPane.Title.FontSpec.Size = 16
            myPane.Legend.IsVisible = True

            ' Chart-fraction coordinates start at the top-left corner, so this caption sits near
            ' the top right, Text2 at the bottom right, Text3 at the bottom left and Text4 at the
            ' top left.
            Text0 = New TextObj(IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)
            Text2 = New TextObj(IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(IIf(Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text3.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)
            Text4 = New TextObj(IIf(Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)
            With myPane.Legend
                .Position = LegendPos.Top
                .IsHStack = True
                .IsVisible = True
            End With

            myPane.Chart.Fill = New Fill(System.Drawing.Color.White, System.Drawing.Color.Khaki, 45.0F)
            myPane.Chart.Border.GradientFill = New Fill(System.Drawing.Color.White,
                   System.Drawing.Color.SteelBlue, Color.White, 45.0F)

            myPane.Fill = New Fill(System.Drawing.Color.White,
                   System.Drawing.Color.SteelBlue, Color.White, 45.0F)
            Dim rankDiv As Double = 2
            myPane.YAxis.Scale.MaxGrace = 0.6
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"
            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"
            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recomputes the scales after the curves changed; Refresh and Invalidate
            ' then repaint the control.
            Base.AxisChange()
            Base.Refresh()
            Base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs SqlString and draws its rows as one brand's points. The query must return LOC_VOL,
    ''' CALC_VOL1, TYPE_OF_OPERATION, the three score columns and the column chosen for labels. An
    ''' empty result shows a message and draws nothing, once for each such brand.
    ''' </summary>
    Sub createCurve(br_name As String, SqlString As String, myColor As System.Drawing.Color)
        Dim Imagen As System.Drawing.Bitmap = Nothing
        Dim mysize As Integer = 0
        Dim dtOutls As DataTable
        Dim newColor As System.Drawing.Color
        dtOutls = BD.queryDataTable(SqlString)
        If dtOutls.Rows.Count = 0 Then
            MsgBox("No Stores were chosen given your inputs...")
            Exit Sub
        End If
        Dim tagdata As String = ""
        ' Maps the label choice to a column name; any text not listed keeps "", so no tags or
        ' labels are used.
        Select Case Labels.Text
            Case "None"
                tagdata = ""
            Case "ID"
                tagdata = "OUTL_ID"
            Case "Name"
                tagdata = "OUTL_NAME"
            Case "ID & Name"
                tagdata = "OUTL_LBL"
            Case "Client ID"
                tagdata = "CLIENT_ID"
        End Select


        ' The same bound list backs every curve below: X is location volume, Y is actual volume, Z
        ' is the chosen score and Tag is the label column that the click handler and tooltip read.
        Dim AZ_DS As New DataSourcePointList
        With AZ_DS
            .DataSource = dtOutls
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            .ZDataMember = Bubble_Var(cbo_Bubble_Var.SelectedIndex)
            .TagDataMember = tagdata
        End With

        ' Logo mode draws one logo object per outlet in addition to the curves added after the
        ' loop.
        If CkBx_LogoDisplay.Checked = True Then
            Imagen = Drawing.Image.FromFile(DoesImageexist(Logos_Dir & br_name & ".png"), True)
            For i = 0 To dtOutls.Rows.Count - 1
                Dim myloc As New System.Drawing.PointF(dtOutls.Rows(i).Item("LOC_VOL"), dtOutls.Rows(i).Item("CALC_VOL1"))
                Dim mypt As New ZedGraph.PointPair(dtOutls.Rows(i).Item("LOC_VOL"), dtOutls.Rows(i).Item("CALC_VOL1"))
                If tagdata <> "" Then mypt.Tag = dtOutls.Rows(i).Item(tagdata)
                ' Sets the marker size from the score, checked top down: 175 gives 15, 150 and 100
                ' give 12, 60 gives 8 and 30 gives 4.
                Select Case dtOutls.Rows(i).Item(Bubble_Var(cbo_Bubble_Var.SelectedIndex))
                    Case Is > 200
                        mysize = 18
                    Case Is > 150
                        mysize = 15
                    Case 100 To 150
                        mysize = 12
                    Case 50 To 100
                        mysize = 8
                    Case Else
                        mysize = 4
                End Select
                ' Sets the label colour by operation type: 1 and 2 black, 3 blue, 4 brown. Any
                ' other type sets the marker size to 6 and keeps the colour from the previous row,
                ' or the default empty colour on the first row.
                Select Case dtOutls.Rows(i).Item("TYPE_OF_OPERATION")
                    Case 1
                        newColor = System.Drawing.Color.Black
                    Case 2
                        newColor = System.Drawing.Color.Black
                    Case 3
                        newColor = System.Drawing.Color.Blue
                    Case 4
                        newColor = System.Drawing.Color.Brown
                    Case Else
                        mysize = 6
                End Select
                ' The bitmap loaded before the loop is disposed on the first pass; each row then
                ' loads its own copy, which _logoBitmaps keeps until the next redraw.
                If i = 0 Then Imagen.Dispose()
                Imagen = Drawing.Image.FromFile(DoesImageexist(Logos_Dir & br_name & ".png"), True)
                _logoBitmaps.Add(Imagen)
                Dim ESSP As New SymbolObj(Imagen, Color.Transparent, myloc, mysize)
                zg1.GraphPane.GraphObjList.Add(ESSP)
                ' Labels are drawn as separate text objects; black labels get a larger font in
                ' MyZEDGLabels.
                If Not Labels.Text = "None" Then MyZEDGLabels(mypt, newColor)
            Next

            ' A transparent curve over the same points keeps them findable for clicks and tooltips
            ' without hiding the logos.
            myCurve2 = myPane.AddCurve("", AZ_DS, Color.Transparent, SymbolType.Plus)
            myCurve2.Symbol.Border.IsVisible = False


            myCurve2.Line.IsVisible = False

            zg1.Invalidate()
            zg1.AxisChange()

            ' A second curve on the same points draws them in red with the default symbol.
            myCurvex = myPane.AddCurve("", AZ_DS, Color.Red, SymbolType.Default)
            myCurvex.Symbol.Border.IsVisible = False
            myCurvex.Line.IsVisible = False

        Else
            zg1.Invalidate()
            zg1.AxisChange()
            ' Circle mode grades each point's fill by its Z score, from red at 60 or below to blue
            ' at 150 or above; e.g. a score of 105 gets the midway blend.
            myCurvex = myPane.AddCurve("", AZ_DS, Color.Red, SymbolType.Circle)
            myCurvex.Symbol.Border.IsVisible = False
            myCurvex.Line.IsVisible = False
            myCurvex.Symbol.Fill = New Fill(System.Drawing.Color.Red, System.Drawing.Color.Blue)
            myCurvex.Symbol.Fill.Type = FillType.GradientByZ
            myCurvex.Symbol.Fill.RangeMin = 60
            myCurvex.Symbol.Fill.RangeMax = 150
        End If
    End Sub
    ''' <summary>
    ''' Adds a bold text label showing the point's tag, 350 X units to the right of the point and
    ''' 2.5 Y units above it in axis scale; black labels get size 8 and other colours size 6.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mypt As PointPair, ByVal newColor As Drawing.Color)
        Dim ylabel As Double = 2.5
        Dim lbl As TextObj
        lbl = New TextObj(mypt.Tag, mypt.X + 350, mypt.Y + ylabel, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
        With lbl
            .ZOrder = ZOrder.A_InFront
            .FontSpec.Border.IsVisible = False
            .FontSpec.Fill.IsVisible = False
            .FontSpec.Fill = New Fill(Drawing.Color.Transparent)
            .FontSpec.FontColor = newColor
            If newColor = Drawing.Color.Black Then .FontSpec.Size = 8 Else .FontSpec.Size = 6
            .FontSpec.IsBold = True
        End With
        myPane.GraphObjList.Add(lbl)
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub
    ''' <summary>
    ''' Adds a blank blue text object just above every point of mycurve, in axis-scale coordinates.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        Dim ylabel As Double = 2.5
        For i = 0 To mycurve.NPts - 1
            Dim mypt As PointPair = mycurve.Points(i)
            Dim lbl As New TextObj("", mypt.X, mypt.Y + ylabel, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            With lbl
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9
                .FontSpec.FontColor = Drawing.Color.Blue
            End With
            myPane.GraphObjList.Add(lbl)
        Next
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub
    ''' <summary>
    ''' Returns the path if the file exists; otherwise it returns a default image in Logos_Dir
    ''' chosen by model. When that image is missing too, it shows a message and returns an empty
    ''' string.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        If (System.IO.File.Exists(Imagen)) Then
            Return Imagen
        End If
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            If (System.IO.File.Exists(Logos_Dir & "CVS.bmp")) Then
                Return Logos_Dir & "CVS.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                Return ""
            End If
        Else
            If (System.IO.File.Exists(Logos_Dir & "Pumpicon.bmp")) Then
                Return Logos_Dir & "Pumpicon.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds the tooltip text for a hovered point; e.g. location 1500 and actual 1800 give "
    ''' /Loc-1500 /Real-1800".
    ''' </summary>
    Private Function MyPointclickEvent(ByVal control As ZedGraphControl,
            ByVal pane As GraphPane,
            ByVal curve As CurveItem,
            ByVal iPt As Integer) As String Handles zg1.PointValueEvent
        Try
            Dim mypt As PointPair = curve(iPt)
            Dim loc As Location
            ' The text uses the hovered point's own values. Both branches return the same text.
            loc = New Location(mypt.X, mypt.Y, CoordType.AxisXYScale)
            If Labels.Text = "None" Then
                Return " /Loc-" & loc.X.ToString & " /Real-" & loc.Y.ToString
            End If
            Return " /Loc-" & loc.X.ToString & " /Real-" & loc.Y.ToString

        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
    Private Sub SetSize()
    End Sub
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl,
        ByVal menu As ContextMenuStrip,
        ByVal mousePt As Point,
        ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
    End Sub
    Private Sub FotoPoint()
        MsgBox("does something")
    End Sub


    ''' <summary>
    ''' Shows each curve's label, then looks the curve up by that label. The lookup returns the
    ''' first curve with that text, so curves that share an empty label all resolve to the same one.
    ''' </summary>
    Private Sub AddBetaPoint(sender As Object, args As EventArgs)
        For i = 0 To myPane.CurveList.Count - 1
            MsgBox(zg1.GraphPane.CurveList.Item(i).Label.Text)
            MyZEDGLabels_Remove(myPane.CurveList(zg1.GraphPane.CurveList.Item(i).Label.Text))
        Next
        zg1.Invalidate()
    End Sub
    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent
    End Sub
    ''' <summary>
    ''' The chart is drawn only from here and not on Load, so filter changes take effect when
    ''' Refresh is pressed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Refresh.Click
        Matriz_desempeño(Me.zg1)
        SetSize()
    End Sub

End Class
