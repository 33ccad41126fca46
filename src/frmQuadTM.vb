' Draws a performance quadrant on the ZedGraph control zg1. Each outlet is a point with location
' volume on X and actual volume on Y, grouped into curves by brand and drawn over average and 45°
' reference lines. Load fills the toolbar combos and picks unit names by Model. The Refresh button
' calls Matriz_desempeño, which clears the pane, calls createCurve for each brand query, then
' queries averages and extremes into the shared avg_vol, max_vol and max_lvol fields that place
' the reference lines and set the axis range. createCurve and the label helpers draw into myPane,
' so they must run after Matriz_desempeño has set it. Clicking a point centres the map given to
' ini on that outlet.
Imports GMap.NET.WindowsForms
Imports ZedGraph

Partial Public Class frmQuadTM

#Region "Global Variables"
    Private startPt As PointF
    Private startX As Double
    Private startY As Double
    Private isDragPoint As Boolean = False        ' Flag indicating whether we have selected a curve point to drag 
    Private dragCurve As CurveItem              ' The selected curve
    Private dragIndex As Integer                ' The index of the selected point within the curve
    Private startPair As PointPair              ' The cached value of the selected point before dragging
    Dim ProductSelected As Integer, AsesorSelected As Integer
    Dim dsAvgs As New DataSet 'Avergae for all products
    ''' <summary>
    ''' Unit suffixes indexed by the product combo's SelectedValue (a REF_PROD). This default has
    ''' five entries (0–4); Load replaces it for known models with six entries, so the combined
    ''' product 5 also has a unit.
    ''' </summary>
    Dim Nombre_Unidad() As String = {"N/A", "Gallons", "Gallons", "Dollars", "M3"}
    Dim Sql_Strg As String, list(0) As String
    Dim myPane As GraphPane 'Zed Graph Object
    Dim Text0, Text2, Text3, Text4 As New TextObj 'Quadrant Labels
    ''' <summary>
    ''' Reset to 0 at the start of every Matriz_desempeño, then filled with += from the statistics
    ''' query. They decide where the reference lines sit and how far the axes reach.
    ''' </summary>
    Dim avg_vol As Double = 0, max_vol As Double = 0, max_lvol As Double = 0, min_vol As Double = 0, min_lvol As Double = 0
    Private _MyDORVANEXMap As GMapControl
    Dim myCurvex As LineItem
    Dim myCurve2 As LineItem
    ''' <summary>
    ''' Column names selected by cbo_BUBBLE's index. The chosen column feeds each point's Z value
    ''' and the logo symbol size in createCurve.
    ''' </summary>
    Dim Bubble_Var() As String = {"FAC_SCR", "OPER_SCR", "MERCH_SCR"}
    Dim array1() As String = {"", ""}

#End Region

    Public Sub New()
        InitializeComponent()
        ' Without this handler, clicks on the chart would never move the map.
        AddHandler zg1.MouseClick, AddressOf zedGraphControl2_MouseClick
    End Sub

    ' Attached by the AddHandler in New (as frmQuad1's "Center On Map" action): a click on a point whose
    ' label starts with an OUTL_ID centres the map on that outlet.
    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, e As MouseEventArgs)
        Dim rt0 As CurveItem = Nothing
        Dim idx As Integer
        ' FindNearestPoint searches only CurveList, so logo images added as graph objects can't be
        ' hit. Only the curve points are clickable.
        If Not zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, rt0, idx) Then Exit Sub
        ' Val reads the leading number of the tag. With the labels set to ID or ID & Name, the tag
        ' "123 Store" yields OUTL_ID 123.
        Dim dt As DataTable = BD.queryDataTable("Select LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & CInt(Val(CStr(rt0(idx).Tag))) & ";")
        If dt.Rows.Count > 0 AndAlso _MyDORVANEXMap IsNot Nothing Then
            ' PointLatLng takes latitude first, so LATY_NUM goes first and LONX_NUM second, the
            ' reverse of the query's column order.
            _MyDORVANEXMap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(dt.Rows(0)("LATY_NUM")), Convert.ToDouble(dt.Rows(0)("LONX_NUM")))
        End If
    End Sub

    Public Sub ini(ByVal myMap1 As GMapControl)
        ' Until this is called, _MyDORVANEXMap stays Nothing and the click handler leaves the map
        ' alone.
        _MyDORVANEXMap = myMap1
    End Sub

#Region " LOAD Process (OnLoad Events)"

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label choices are built as literal rows. Index 1 ('ID') is the default, so point
        ' tags hold outlet ids that the click handler can read.
        Utilities.FillComboBox(Me.cbo_Labels.ComboBox, BD.QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'Client ID'"), False, "")
        cbo_Labels.ComboBox.SelectedIndex = 1
        ' The value 99 ('Market') means no zone filter. Matriz_desempeño tests for 99 before
        ' adding a JEFE_ZONA_ID condition.
        Utilities.FillComboBox(Me.cbo_TM.ComboBox, BD.QueryView("Select 99, 'Market' as Code_NAME Union Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by CODE_NAME "), False, "")
        '----
        cbo_BUBBLE.ComboBox.SelectedItem = 0 'Default Value for Bubble Var
        Bind_Product_Combo()
        Bind_Operacion_Combo()

        ' Only these model codes replace the unit array. Any other Model keeps the five-entry
        ' default.
        If Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}

        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            ' Reads the first SETTINGS row, so that table must hold at least one row for these
            ' models.
            Dim my_unit As String = BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0).Item(0)
            Nombre_Unidad = {"N/A", my_unit, my_unit, "( $ )", " (M3)", my_unit}
        End If
    End Sub

    Public Sub Bind_Operacion_Combo()
        ' Version1 chooses which lookup group lists the operation types. Both queries prepend a
        ' 0/'ALL' row and keep only codes below 5.
        If Version1 > 1 Then
            ' The SQL IF returns CODE_NAME when the column named by Language is empty, and that
            ' column's text otherwise.
            Utilities.FillComboBox(Me.cbo_TOP.ComboBox, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION' And code_name <>'<N/A>' And Base_Code<5"), False, "")

        Else
            Utilities.FillComboBox(Me.cbo_TOP.ComboBox, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If
    End Sub

    Public Sub Bind_Product_Combo()
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            Utilities.FillComboBox(Me.cbo_PROD.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            ' For these models a synthetic product 5 is appended. Matriz_desempeño treats 5 as
            ' Ref_Prod 1 and 2 summed per outlet.
            Utilities.FillComboBox(Me.cbo_PROD.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 union select 5, 'Gas & DSL'"), False, "")
        End If
        ' Selecting index 0 assumes PRODS returns at least one modelled row. With an empty list
        ' the assignment throws.
        cbo_PROD.ComboBox.SelectedIndex = 0
    End Sub
#End Region

    ' Create Matriz De Demanda
    Public Sub Matriz_desempeño(ByVal base As ZedGraph.ZedGraphControl)
        Try
            ' With no product selected there is no unit index or Ref_Prod to query, so nothing is
            ' drawn.
            If cbo_PROD.ComboBox.SelectedIndex = -1 Then Exit Sub
            myPane = base.GraphPane
            ' The statistics loop below adds with +=, so without this reset the values would pile
            ' up across refreshes.
            max_lvol = 0 : max_vol = 0 : avg_vol = 0 : min_vol = 0 : min_lvol = 0
            '====Default====
            Dim xaxisCampaña As String = "Calc_Vol" 'default
            '==============
            Me.Text = "Matrix - Base"

            ' Clears the old curves and text objects, including logo symbols and labels, so each
            ' refresh starts from an empty chart.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            myPane.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Cuadrante de Desempeño", "Performance Quadrant") & " - " & cbo_PROD.ComboBox.Text & " - " & Market_Name

            myPane.XAxis.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cbo_PROD.ComboBox.SelectedValue)
            myPane.YAxis.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cbo_PROD.ComboBox.SelectedValue)


            ' For product 5, each outlet's volumes for products 1 and 2 are summed first, then
            ' averaged. Outlets with 300+200 and 700 give (500+700)/2 = 600.
            If (Model = "LAGAS" Or Model = "NAGAS") AndAlso cbo_PROD.ComboBox.SelectedValue = 5 Then
                Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` from (select sum(" & xaxisCampaña & ") as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1;"

            Else
                Sql_Strg = "Select avg(" & xaxisCampaña & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR Where Ref_Prod=" & Me.cbo_PROD.ComboBox.SelectedValue & ";"
            End If

            dsAvgs = BD.queryDataSet(Me.Sql_Strg)

            Dim dsStatements_Obj As New DataSet 'ds Object to individualize BR_Names

            Dim Type_of_Operation_Restriction As String = ""
            ' This condition is used only by the product 5 curve query.
            If Me.cbo_TOP.ComboBox.Text <> "ALL" Then
                Type_of_Operation_Restriction = " And (VVSR_TAC.Type_of_Operation=" & Me.cbo_TOP.ComboBox.SelectedValue & ")"
            End If

            'CreateCurveStatements
            Dim obje As DataRow : Dim BR_Stmts As DataTable
            Dim Obj_SQLSTMT As String = ""
            Dim counter As Integer
            Dim StoreTypeFilter As String = ""
            ' The filter ends with " And " so it can sit directly after any WHERE. It stays empty
            ' for the 'Market' value 99.
            If cbo_TM.ComboBox.SelectedValue <> 99 Then
                StoreTypeFilter = "OUTL.JEFE_ZONA_ID = " & cbo_TM.ComboBox.SelectedValue.ToString() & " And "
            End If
            If cbo_PROD.ComboBox.SelectedValue = 5 Then
                If cbo_TM.ComboBox.SelectedValue = 99 Then
                    ' With no zone chosen, product 5 plots only outlets of the single brand named
                    ' in this literal.
                    BR_Stmts = BD.queryDataTable("Select Distinct `p1_BR_NAME` From OUTL Where P1_BR_NAME='PUMANGOL' And Type_of_operation<5")
                Else
                    BR_Stmts = BD.queryDataTable("Select Distinct `p1_BR_NAME` From OUTL Where " & StoreTypeFilter & " Type_of_operation<5")
                End If
                ' One query and one curve per distinct brand. Each outlet row sums Calc_Vol and
                ' Loc_Vol over products 1 and 2 and is grouped by outlet.
                For counter = 0 To BR_Stmts.Rows.Count - 1
                    Obj_SQLSTMT = "Select VVSR_TAC.TYPE_OF_OPERATION, VVSR_TAC.OUTL_ID, " & _
                            "convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                            "sum(" & xaxisCampaña & ") As Calc_Vol1, FAC_SCR , OPER_SCR, MERCH_SCR, " & _
                            " sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as" & _
                            "`AVG`, VVSR_TAC.OUTL_NAME  From VVSR VVSR_TAC " & _
                            " WHERE " & StoreTypeFilter & " VVSR_TAC.`BR_NAME`=" & """" & BR_Stmts.Rows(counter).Item(0) & """" & _
                            " And VVSR_TAC." & xaxisCampaña & ">0 " & Type_of_Operation_Restriction & _
                            " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2) " & _
                            "group by OUTL_ID, `AVG`, OUTL_NAME;"
                    ' All curves share one colour argument; createCurve ignores it and picks its
                    ' own colours.
                    createCurve(BR_Stmts.Rows(counter).Item(0), Obj_SQLSTMT, Color.Blue)
                Next

            Else
                ' Obj_SQLSTMT is still empty here, so the zone filter does not reach this brand
                ' list. Type_of_operation<3 and the product's offer flag restrict it.
                Dim obtenerStringBrNames As String = "Select Distinct `p1_BR_NAME` From OUTL Where " & Obj_SQLSTMT & " Type_of_operation<3  and p" & cbo_PROD.ComboBox.SelectedValue & "_offr_ans=1"
                BR_Stmts = BD.queryDataTable(obtenerStringBrNames)
                Obj_SQLSTMT = "Select VVSR_TAC.OUTL_ID,OUTL.CLIENT_ID, VVSR_TAC.OUTL_NAME, " & _
                      "convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                      xaxisCampaña & " As Calc_Vol1, Loc_Vol, " & _
                      " VVSR_TAC.Fac_SCR, VVSR_TAC.TYPE_OF_OPERATION, VVSR_TAC.OPER_SCR, VVSR_TAC.MERCH_SCR, " & _
                      "((Select avg(Loc_Vol) from VVSR " & _
                      " where Ref_Prod=" & cbo_PROD.ComboBox.SelectedValue & ")) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, " & _
                      " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL " & _
                      " From   VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " & _
                      " WHERE " & StoreTypeFilter & _
                      " VVSR_TAC.`BR_NAME`=" & """" & BR_Stmts.Rows(counter).Item(0) & """" & _
                     " And  VVSR_TAC." & xaxisCampaña & ">0 " & _
                      " And VVSR_TAC.`Ref_Prod`=" & cbo_PROD.ComboBox.SelectedValue & " " & _
                      If(Me.cbo_TOP.ComboBox.Text = "ALL", " And VVSR_TAC.Type_of_Operation<5", cbo_TOP.ComboBox.SelectedValue) & _
                      ";"
                ' counter is still 0 on this path, so one curve is built, for the first brand row
                ' returned.
                createCurve(BR_Stmts.Rows(counter).Item(0), Obj_SQLSTMT, Color.Blue)
            End If

            '=================== Average ==================================================================
            Try
                Me.Sql_Strg = Sql_Strg

                'SQLQUERY PARA TODOS LOS PRODUCTOS
                If cbo_PROD.ComboBox.SelectedValue = 5 Then

                    ' The inner query sums per outlet over products 1 and 2. The outer query takes
                    ' the largest and smallest outlet totals and counts the outlets.
                    Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from " & _
                        "(select sum(" & xaxisCampaña & ") as sum1 from VVSR VVSR_TAC where (VVSR_TAC." & xaxisCampaña & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol, max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol,  min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, " & _
                        "count(Max_Vol) as N_Outlt  from (select " & _
                        "sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol,  sum(Calc_Vol) as Min_Vol , " & _
                        "sum(Loc_Vol) as Min_LVol   From VVSR VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " & _
                        " where " & StoreTypeFilter & "  VVSR_TAC." & xaxisCampaña & ">0 And (Ref_Prod=1 or Ref_Prod=2) " & _
                        If(Me.cbo_TOP.ComboBox.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & Me.cbo_TOP.ComboBox.SelectedValue) & _
                        " " & _
                        " group by VVSR_TAC.OUTL_ID) as tab2"

                Else
                    'SQL QUERY POR UN PRODUCTO
                    Sql_Strg = "Select ((Select AVG(" & xaxisCampaña & ") From VVSR VVSR_TAC Where (VVSR_TAC." & xaxisCampaña & ">0) And (VVSR_TAC.`Ref_Prod`=" & Me.cbo_PROD.ComboBox.SelectedValue & ") " & ")) as Avg_Vol, " & _
                    " count(Loc_Vol) as N_Outlt, Max(" & xaxisCampaña & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                    " Min(" & xaxisCampaña & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                    " From VVSR VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " & _
                    " where  " & StoreTypeFilter & _
                    "  VVSR_TAC." & xaxisCampaña & ">0 And VVSR_TAC.`Ref_Prod`=" & Me.cbo_PROD.ComboBox.SelectedValue & _
                    If(Me.cbo_TOP.ComboBox.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & Me.cbo_TOP.ComboBox.SelectedValue) & ";"
                End If

                ' Both branches return a single aggregate row, so the loop runs once and += just
                ' copies that row into the shared fields.
                Dim MxVSQ As New DataTable
                MxVSQ = BD.queryDataTable(Sql_Strg)
                For counter = 0 To MxVSQ.Rows.Count - 1
                    obje = MxVSQ.Rows(counter)
                    avg_vol += NZ(obje.Item(0), 0)
                    max_vol += NZ(obje.Item("Max_Vol"), 0)
                    max_lvol += NZ(obje.Item("Max_LVol"), 0)
                    ' Read by position: in both query shapes, column 4 is Min_Vol and column 5 is
                    ' Min_LVol.
                    min_vol += NZ(obje.Item(4), 0)
                    min_lvol += NZ(obje.Item(5), 0)
                Next

                'Set the Average Point
                Dim myPointList As New PointPairList
                Dim M_X As Double = 0
                Dim M_Y As Double = avg_vol
                myPointList.Add(M_X, M_Y)

                M_X = max_lvol / 2
                M_Y = avg_vol
                myPointList.Add(M_X, M_Y)

                M_X = max_lvol * 2
                M_Y = avg_vol
                myPointList.Add(M_X, M_Y)

                Dim myAvg_vol As LineItem = myPane.AddCurve(Honduras_Var.IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & Format(LA_DEMAND.DORVANEXRound(avg_vol, 0), "###,###,###"), myPointList, Color.Blue, SymbolType.Circle)
                myAvg_vol.Symbol.Size = 12
                myAvg_vol.Symbol.Border.IsVisible = False
                myAvg_vol.Line.IsVisible = True
                myAvg_vol.Line.Width = 3
                'Second Average Curve 4 Max Volume 

                ' 45 degree Line

                Dim myPointList2 As New PointPairList
                M_X = 0 : M_Y = 0 : myPointList2.Add(M_X, M_Y)

                M_X = max_lvol / 2 : M_Y = max_lvol / 2
                myPointList2.Add(M_X, M_Y)

                M_X = max_lvol * 2 : M_Y = max_lvol * 2
                myPointList2.Add(M_X, M_Y)

                ' Chr(176) is the degree sign in the legend text.
                Dim myAvg_vol2 As LineItem = myPane.AddCurve("45" & Chr(176), myPointList2, Color.Black, SymbolType.Circle)
                myAvg_vol2.Symbol.Size = 12
                myAvg_vol2.Symbol.Border.IsVisible = False
                myAvg_vol2.Line.IsVisible = True
                myAvg_vol2.Line.Width = 3


            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
            obje = Nothing


            ' Vertical line at X = avg_vol from Y = 0 up to 2 × max_vol. It crosses the horizontal
            ' line at (avg_vol, avg_vol).
            Dim myPointList3 As New PointPairList

            Dim myX As Double = avg_vol
            Dim myY As Double = 0

            'Set the Average Point  'Matriz de desempeno
            myPointList3.Add(myX, myY)
            myX = avg_vol : myY = max_vol / 2
            myPointList3.Add(myX, myY)
            myX = avg_vol : myY = max_vol * 2
            myPointList3.Add(myX, myY)

            Dim myAvg_vol3 As LineItem = myPane.AddCurve(Honduras_Var.IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & Format(LA_DEMAND.DORVANEXRound(avg_vol, 0), "###,###,###"), myPointList3, Color.Blue, SymbolType.VDash)
            myAvg_vol3.Symbol.Size = 12
            myAvg_vol3.Symbol.Border.IsVisible = False
            myAvg_vol3.Line.IsVisible = True
            myAvg_vol3.Line.Width = 3
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True

            ' Both axes run from 0 to 2 × avg_vol, so the average cross sits at the chart centre.
            ' With avg_vol 1000 both axes end at 2000 and the quadrants are equal.
            myPane.YAxis.Scale.Min = 0
            myPane.YAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.Min = 0
            myPane.XAxis.Scale.Max = avg_vol * 2

            'Font sizes of the axis
            myPane.XAxis.Scale.FontSpec.Size = 14
            myPane.XAxis.Title.FontSpec.Size = 14
            myPane.YAxis.Scale.FontSpec.Size = 14
            myPane.YAxis.Title.FontSpec.Size = 14

            'Font size of the main title
            myPane.Title.FontSpec.Size = 16
            myPane.Legend.IsVisible = True

            'Text Objects
            'Cuadrantes Labels AD Y AP
            Text0 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)

            Text2 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text3.FontSpec.StringAlignment = System.Drawing.StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)

            Text4 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = System.Drawing.StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)
            'Change the location and Orientation to Horizontal of the LEGEND
            With myPane.Legend
                .Position = LegendPos.Top
                .IsHStack = True
                .IsVisible = True
            End With

            'Change Fill -- 
            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            Dim Mscale_Yaxis As Double
            Mscale_Yaxis = 2
            myPane.YAxis.Scale.MaxGrace = 0.6

            ' With MagAuto off, ZedGraph shows full numbers in the "#,###" format instead of
            ' scaling them by a power of ten in the axis title.
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"

            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"

            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recalculates the scales after the curves and objects change. Refresh and
            ' Invalidate then repaint the control.
            base.AxisChange()
            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Create the curve ( Create the store)
    Public Sub createCurve(ByVal br_name As String, ByVal SqlString As String, ByVal myColor As Color)
        Dim logoColor As Color
        Dim imageGit As Bitmap = Nothing
        Dim SymbolSize As Integer = 0
        ' Runs the brand query built by Matriz_desempeño. When it returns no rows, the message
        ' appears once for that brand and no curve is added.
        Dim MyTable As DataTable = BD.queryDataTable(SqlString)
        If MyTable.Rows.Count = 0 Then
            MsgBox("No Stores were chosen given your inputs...")
            Exit Sub
        End If
        Dim Xaxistag As String = ""
        '================ Tags. TO Add Labels at the End =========================================================================
        Select Case cbo_Labels.ComboBox.Text
            Case "None" : Xaxistag = ""
            Case "ID" : Xaxistag = "OUTL_ID"
            Case "Name" : Xaxistag = "OUTL_NAME"
            Case "ID & Name" : Xaxistag = "OUTL_LBL"
            Case "Client ID" : Xaxistag = "CLIENT_ID"
        End Select
        '========================================================================================================================
        Dim myPointList As New DataSourcePointList
        With myPointList
            .DataSource = MyTable
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            .ZDataMember = Bubble_Var(cbo_BUBBLE.ComboBox.SelectedIndex)
            .TagDataMember = Xaxistag
        End With

        ' Logo mode draws each outlet as its brand's image, taken from Logos_Dir plus the brand
        ' name and ".png".
        If TS_CKBX_LOGO.Checked Then
            imageGit = CType(Image.FromFile(DoesImageexist(Logos_Dir & br_name & ".png"), True), Bitmap) 'Find the logo 

            For Each mydat As DataRow In MyTable.Rows
                Dim pta As PointF = New PointF(mydat.Item("LOC_VOL"), mydat.Item("CALC_VOL1"))

                Dim myPt As New PointPair(mydat.Item("LOC_VOL"), mydat.Item("CALC_VOL1"))
                ' With the labels set to None there is no tag column, and the point keeps no tag.
                If Xaxistag <> "" Then myPt.Tag = mydat.Item(Xaxistag)
                Dim myPrevstore As SymbolObj

                ' Cases are tested in order. A score of 150 fails both "> " tests and gets 12. A
                ' score of 100 also matches "100 To 150" first and gets 12, not 8. Scores below 50
                ' get 4.
                Select Case mydat.Item(Bubble_Var(cbo_BUBBLE.ComboBox.SelectedIndex))
                    Case Is > 200
                        SymbolSize = 18
                    Case Is > 150
                        SymbolSize = 15
                    Case 100 To 150
                        SymbolSize = 12
                    Case 50 To 100
                        SymbolSize = 8
                    Case Else : SymbolSize = 4
                End Select

                ' Types 1 and 2 give black labels, 3 blue and 4 brown. Any other type resizes the
                ' symbol to 6 and keeps the previous row's colour.
                Select Case mydat.Item("TYPE_OF_OPERATION")
                    Case 1
                        logoColor = Color.Black
                    Case 2
                        logoColor = Color.Black
                    Case 3
                        logoColor = Color.Blue
                    Case 4
                        logoColor = Color.Brown
                    Case Else : SymbolSize = 6
                End Select

                imageGit = CType(Image.FromFile(DoesImageexist(Logos_Dir & br_name & ".png"), True), Bitmap)
                ' The symbol is anchored at the point's data coordinates, so the logo moves with
                ' zoom and pan like a curve point.
                myPrevstore = New SymbolObj(imageGit, Color.Transparent, pta, SymbolSize)


                zg1.GraphPane.GraphObjList.Add(myPrevstore)
                If cbo_Labels.ComboBox.Text <> "None" Then
                    MyZEDGLabels(myPt, logoColor)
                End If

            Next

            ' The logos are graph objects, not curve points. These two curves over the same data
            ' keep the outlets in CurveList, so click and hover lookups still find them.
            myCurve2 = myPane.AddCurve("", myPointList, Color.Transparent, SymbolType.Plus)
            myCurve2.Symbol.Border.IsVisible = False
            myCurve2.Line.IsVisible = False
            zg1.Invalidate()
            zg1.AxisChange()
            myCurvex = myPane.AddCurve("", myPointList, Color.Red, SymbolType.Default)
            myCurvex.Symbol.Border.IsVisible = False
            myCurvex.Line.IsVisible = False
        Else
            zg1.Invalidate()
            zg1.AxisChange()
            myCurvex = myPane.AddCurve("", myPointList, Color.Red, SymbolType.Circle)
            myCurvex.Symbol.Border.IsVisible = False
            myCurvex.Line.IsVisible = False
            ' GradientByZ colours each circle by its score. Z at or below 60 takes the red end, at
            ' or above 150 the blue end, and values between are blended.
            myCurvex.Symbol.Fill = New Fill(Color.Red, Color.Blue)
            myCurvex.Symbol.Fill.Type = FillType.GradientByZ
            myCurvex.Symbol.Fill.RangeMin = 60
            myCurvex.Symbol.Fill.RangeMax = 150
        End If

    End Sub

    ' For Curve(Store) Labels
    Private Sub MyZEDGLabels(ByRef mypt As PointPair, ByVal newColor As Color)
        Dim y_displacement As Double = 2.5
        ' The offset is in axis units, so the label starts 350 X units to the right of and 2.5 Y
        ' units above its point, whatever the zoom level.
        Dim lbl_Up As New TextObj(mypt.Tag, mypt.X + 350, mypt.Y + y_displacement, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
        With lbl_Up
            .ZOrder = ZOrder.A_InFront
            .FontSpec.Border.IsVisible = False
            .FontSpec.Fill.IsVisible = False
            .FontSpec.Fill = New Fill(Color.Transparent)
            .FontSpec.FontColor = newColor
            ' Black is used for operation types 1 and 2, so their labels print at 8 points and the
            ' others at 6.
            If newColor = Color.Black Then
                .FontSpec.Size = 8
            Else
                .FontSpec.Size = 6
            End If

            .FontSpec.IsBold = True

        End With
        myPane.GraphObjList.Add(lbl_Up)

        Dim Y_growth As Double = 0.6
        ' A larger top grace leaves room above the highest point for its label.
        myPane.YAxis.Scale.MaxGrace = Y_growth
    End Sub
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        'To Add Extra Space Top 
        Dim mypt As PointPair
        Dim y_displacement As Double = 2.5

        ' Adds one empty text object above each point of the curve, at the same offset as
        ' MyZEDGLabels minus the X shift.
        For pos = 0 To mycurve.NPts - 1
            mypt = mycurve.Points(pos)
            Dim lbl_Up As New TextObj("", mypt.X, mypt.Y + y_displacement, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            With lbl_Up
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9
                .FontSpec.FontColor = Color.Blue
            End With
            myPane.GraphObjList.Add(lbl_Up)
        Next

        Dim Y_growth As Double = 0.6
        myPane.YAxis.Scale.MaxGrace = Y_growth
    End Sub

    ' When The Pointer is above a curve(store) a message with Store Info is shown. 
    Private Function MyPointclickEvent(ByVal control As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String Handles zg1.PointValueEvent
        Try
            Dim mypt = curve(iPt)
            ' The location comes from the graph object at the same index in GraphObjList, not from
            ' the curve point mypt. The shown Loc and Real values are that object's coordinates.
            Dim ml = pane.GraphObjList.Item(iPt).Location

            If cbo_Labels.ComboBox.Text = "None" Then
                Return " /Loc-" & ml.X.ToString & " /Real-" & ml.Y.ToString
            End If

            Return " /Loc-" & ml.X.ToString & " /Real-" & ml.Y.ToString
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub SetSize()
    End Sub

    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
    End Sub

    Private Sub FotoPoint()
        MsgBox("does something")
    End Sub


    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
        ' Each curve is looked up again by its label text before its empty labels are added.
        ' createCurve's curves all carry an empty label.
        For K = 0 To myPane.CurveList.Count - 1
            MsgBox(zg1.GraphPane.CurveList(K).Label.Text)
            MyZEDGLabels_Remove(myPane.CurveList.Item(zg1.GraphPane.CurveList(K).Label.Text))
        Next
        zg1.Invalidate()
    End Sub

    Private Sub zg1_ZoomEvent(ByVal control As ZedGraph.ZedGraphControl, ByVal oldState As ZedGraph.ZoomState, ByVal newState As ZedGraph.ZoomState) Handles zg1.ZoomEvent
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_btn_Refresh.Click
        ' Refresh rebuilds the whole chart from the current combo selections.
        Matriz_desempeño(zg1)
        SetSize()
    End Sub

    '============= Product
    Private Sub cbo_PROD_DropDown(sender As Object, e As EventArgs) Handles cbo_PROD.DropDown
        Dim senderComboBox As ToolStripComboBox = DirectCast(sender, ToolStripComboBox)
        Dim width As Integer = senderComboBox.ComboBox.DropDownWidth
        Dim g As Graphics = senderComboBox.ComboBox.CreateGraphics()
        Dim font As Font = senderComboBox.Font

        ' Checking if a scrollbar will be displayed.
        ' If yes, then get its width to adjust the size of the drop down list.
        Dim vertScrollBarWidth As Integer = If((senderComboBox.Items.Count > senderComboBox.MaxDropDownItems), SystemInformation.VerticalScrollBarWidth, 0)
        Dim newWidth As Integer

        Dim s As String
        For Each item As Object In DirectCast(sender, ToolStripComboBox).ComboBox.Items
            s = senderComboBox.ComboBox.GetItemText(item)
            ' Checking if the required drop down width is bigger than the current Drop Down Width
            newWidth = CInt(g.MeasureString(s, font).Width) + vertScrollBarWidth
            ' The width only grows, so the list stays at least as wide as its current
            ' DropDownWidth.
            If width < newWidth Then
                width = newWidth
            End If
        Next
        senderComboBox.ComboBox.DropDownWidth = width
    End Sub

End Class
