' Draws a quadrant chart of outlets on the ZedGraph control zg1, with location volume on X and
' calculated or actual volume on Y, and blue average lines plus a black line through the origin to
' split it into four labelled zones. Callers set the map, the highlighted outlet and the area or
' tactic context through the public setters before the form loads, because Form2_Load fills the
' combos and clicks Refresh. TS_btn_Refresh_Click turns the checked brands into the SQL predicate
' BrandString and calls Matriz_desempeño. Matriz_desempeño picks queries by context flags and
' product, then hands each brand's rows to createCurve, which places one logo symbol per outlet.
' The shared state is myPane, the context flags and _logoBitmaps, which is disposed at each
' redraw; clicks on a point use its Tag, the outlet ID, to open detail forms, photos or recenter
' the map.
Imports ZedGraph
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Math
Imports System.Drawing.Point
Imports System.Environment
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms

Public Class frmQuad1

    ''' <summary>
    ''' Keeps the map control so the click handler can recenter it (action 2) and pass it to the
    ''' outlet detail and photo forms.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        _myBCGmap = mymap
    End Sub
    ''' <summary>
    ''' Outlet to highlight: createCurve draws a dark green ring around any row whose OUTL_ID equals
    ''' this value, which stays 0 unless set.
    ''' </summary>
    Public Sub INI_OUTL(ByVal ID As Integer)
        _my_ID = ID
    End Sub
    Private _my_ID As Integer = 0
    Private _myBCGmap As GMapControl

    Private startPt As PointF
    Private startX As Double
    Private startY As Double
    Private isDragPoint As Boolean = False
    Private dragCurve As CurveItem
    Private dragIndex As Integer
    Private startPair As PointPair
    ''' <summary>
    ''' Outlet ID taken from the nearest point's Tag when the context menu opens; FotoPoint reads it
    ''' and resets it to 0, and 0 means nothing to open.
    ''' </summary>
    Private my_Hover_id As Integer = 0
    Private ProductSelected As Integer

    Private AsesorSelected As Integer
    ''' <summary>
    ''' Result of the averages query in Matriz_desempeño; only its first table's first row is read.
    ''' </summary>
    Dim dsAvgs As New DataSet
    ''' <summary>
    ''' Unit suffixes for the axis titles, indexed directly by the product value in cbo_Prod, so
    ''' slot 5 serves the combined product; Form2_Load assigns it only for the five listed models.
    ''' </summary>
    Dim Nombre_Unidad()

    ''' <summary>
    ''' Holds the averages query first and is then overwritten by the extremes query in the same
    ''' redraw, so its value after a redraw is the extremes query.
    ''' </summary>
    Private Sql_Strg As String
    ''' <summary>
    ''' Brand names in the same order as CheckedListBox1 items; Bind_Brand_Combo refills both
    ''' together and the refresh reads this array through the checked indices.
    ''' </summary>
    Dim list(0) As String
    ''' <summary>
    ''' Set to zg1.GraphPane at the start of Matriz_desempeño; createCurve and the label helpers add
    ''' to it, so they depend on that assignment having run.
    ''' </summary>
    Private myPane As GraphPane
    ''' <summary>
    ''' Text0 and Text2 to Text4 are replaced with new quadrant labels on every redraw.
    ''' </summary>
    Dim Text0 As New TextObj

    Dim Text2 As New TextObj
    Dim Text3 As New TextObj
    Dim Text4 As New TextObj
    ''' <summary>
    ''' avg_vol and the min/max extremes below are reset to 0 at the start of each redraw and
    ''' refilled from the queries; if the extremes query fails they stay 0 for the scale step.
    ''' </summary>
    Dim avg_vol As Double = 0
    Dim max_vol As Double = 0
    Dim max_lvol As Double = 0
    Dim min_vol As Double = 0
    Dim min_lvol As Double = 0
    ''' <summary>
    ''' LOC_LOCAL_AVG and LOCAL_AVG are only reset to 0 in the code shown.
    ''' </summary>
    Dim LOC_LOCAL_AVG = 0
    Dim LOCAL_AVG = 0
    Dim tactic_id1 As Integer
    ''' <summary>
    ''' The context flags are only ever set True by the public setters; each If chain in
    ''' Matriz_desempeño checks them in its own order, so the first True flag in that chain wins.
    ''' </summary>
    Dim IS_THIS_AN_AREA As Boolean = False
    Dim myareaID As Integer
    Dim IS_THIS_A_TACTIC1 As Boolean = False
    Dim IS_THIS_A_AREA_IN_TACTIC As Boolean = False
    ''' <summary>
    ''' Holds the horizontal average line added in Matriz_desempeño.
    ''' </summary>
    Dim myCurvex As LineItem
    Dim myCurve2 As LineItem
    ''' <summary>
    ''' cbo_Bubble.SelectedIndex picks one of these score columns; Form2_Load sets index 0, FAC_SCR,
    ''' before the first draw.
    ''' </summary>
    Dim Bubble_Var() As String = {"FAC_SCR", "MERCH_SCR", "Price_SCR", "OPER_SCR"}
    ''' <summary>
    ''' OR-joined SQL predicate over VVSR_TAC.BR_NAME built by the refresh button; empty means no
    ''' brand was checked and Matriz_desempeño stops before clearing the pane.
    ''' </summary>
    Dim BrandString As String
    Dim marketOrBrand As String
    ''' <summary>
    ''' Every logo image loaded in createCurve is kept here so the next redraw can dispose it after
    ''' the pane has released the symbols that draw it.
    ''' </summary>
    Private _logoBitmaps As New List(Of Image)

    ''' <summary>
    ''' Marks the view as an area view; Matriz_desempeño then uses CALC_VOL, filters outlets by the
    ''' area, and Bind_Brand_Combo lists only brands found inside the area bounds.
    ''' </summary>
    Public Sub set_is_an_Area(ByVal areaID_ As Integer)
        IS_THIS_AN_AREA = True
        myareaID = areaID_
    End Sub
    ''' <summary>
    ''' Marks the view as a tactic view; tactic_id1 selects the VVSR_TAC rows and limits most
    ''' single-product lists to the 25 outlets with the largest absolute Diff.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        tactic_id1 = tactic_id
        IS_THIS_A_TACTIC1 = True
    End Sub
    ''' <summary>
    ''' Area inside a tactic: sets both IDs, and this flag is checked before IS_THIS_AN_AREA in the
    ''' query and title chains of Matriz_desempeño.
    ''' </summary>
    Public Sub set_IS_THIS_A_AREA_IN_TACTIC(ByVal area_id As Integer, ByVal tactic_id As Integer)
        tactic_id1 = tactic_id
        myareaID = area_id
        IS_THIS_A_AREA_IN_TACTIC = True
    End Sub

    ''' <summary>
    ''' Order matters: combos are filled first, the unit names before the axis titles use them, and
    ''' cbo_Bubble gets an index before createCurve, which exits on -1; the last step draws the
    ''' chart through the refresh button.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The zone-chief combo takes its codes from LK; its selected value becomes the
        ' JEFE_ZONA_ID filter in Party_maker, and a value of 0 means no filter.
        Utilities.FillComboBox(cbo_TM.ComboBox, BD.QueryView(" Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by base_code "), False, "")
        ' Label choices 0 to 4; createCurve switches on the displayed text rather than the value,
        ' so the texts here must match its Case labels.
        Utilities.FillComboBox(cbo_Label.ComboBox, BD.QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'CLIENT ID'"), False, "")
        cbo_Label.ComboBox.SelectedIndex = 1
        cbo_TM.FindStringExact("N/A")
        ' Brand list stays hidden until ToolStripPanelItem1 shows it, and the refresh hides it
        ' again.
        CheckedListBox1.Visible = False
        Bind_Product_Combo()
        Bind_Operacion_Combo()
        Bind_Brand_Combo()

        If Utilities.Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Utilities.Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Utilities.Model = "CLSUPER" Then
            Nombre_Unidad = {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            ' Gas models read the volume unit from the first SETTINGS row and use it for products
            ' 1, 2 and 5, while slots 3 and 4 get fixed units.
            Dim Unidad As String = NZ(BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0)(0), "")
            Nombre_Unidad = {"N/A", Unidad, Unidad, "( $ )", " (M3)", Unidad}
        End If

        zg1.IsShowPointValues = True
        cbo_Bubble.SelectedIndex = 0
        ' Runs TS_btn_Refresh_Click, which reads the brands Bind_Brand_Combo just checked and
        ' draws the first chart.
        TS_btn_Refresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Loads the operation types with an extra 'ALL' of value 0. The LK group depends on Version1,
    ''' and the label comes from the column named by Utilities.Language, falling back to CODE_NAME
    ''' when that column is empty. Base_Code&lt;5 keeps types 1 to 4, the ones createCurve colours.
    ''' </summary>
    Public Sub Bind_Operacion_Combo()
        If Utilities.Version1 > 1 Then
            Utilities.FillComboBox(cbo_T_OPER.ComboBox, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" + Utilities.Language + " like '',CODE_NAME," + Utilities.Language + ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        Else
            Utilities.FillComboBox(cbo_T_OPER.ComboBox, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" + Utilities.Language + " like '',CODE_NAME," + Utilities.Language + ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If
    End Sub

    ''' <summary>
    ''' Gas models add a product value 5 labelled Gas &amp; DSL; elsewhere value 5 means products 1
    ''' and 2 combined. Setting index 0 fires SelectedIndexChanged and so reloads the brand list.
    ''' </summary>
    Public Sub Bind_Product_Combo()
        If Utilities.Model = "JPCST" Or Utilities.Model = "HOCST" Or Utilities.Model = "CLSUPER" Then
            Utilities.FillComboBox(cbo_Prod.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            Utilities.FillComboBox(cbo_Prod.ComboBox, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 union select 5, 'Gas & DSL'"), False, "")
        End If
        cbo_Prod.ComboBox.SelectedIndex = 0

    End Sub

    Private Sub Producto_SelectedValueChanged(sender As Object, e As EventArgs)
        Bind_Brand_Combo()
    End Sub

    'Creates the Symbols according to the Bubble value and the DataTable passed in
    Public Sub createCurve(br_name As String, tbAux As DataTable)
        Dim myColor As Color
        Dim mybmp As System.Drawing.Bitmap = Nothing
        Dim myCurve As LineItem
        Dim myReticuleLenght As Integer = 0
        Dim mySympl As PointF
        Dim tb1 As DataTable = tbAux
        Dim mySymbol As SymbolObj
        Dim xy0 As PointPair

        ' Band thresholds for the symbol size; they stay 0 for product 5, where the size is fixed
        ' at 15.
        Dim OV As Integer = 0
        Dim O As Integer = 0
        Dim OI As Integer = 0
        Dim OX As Integer = 0

        Dim Str As New DataSourcePointList

        ' Without a bubble score, or with no rows for this brand, nothing is added.
        If cbo_Bubble.ComboBox.SelectedIndex = -1 Then Exit Sub
        If tb1.Rows.Count = 0 Then Exit Sub

        Dim LABEL_FIELD As String = ""

        ' Maps the label choice to a column; a text that matches no Case leaves LABEL_FIELD empty,
        ' so no point gets a Tag from it.
        Select Case cbo_Label.ComboBox.Text

            Case "None"
                LABEL_FIELD = ""

            Case "ID"
                LABEL_FIELD = "OUTL_ID"

            Case "CLIENT ID"
                LABEL_FIELD = "CLIENT_ID"

            Case "Name"
                LABEL_FIELD = "OUTL_NAME"

            Case "ID & Name"
                LABEL_FIELD = "OUTL_LBL"
        End Select

        ' The bound curve holds one point per row with X = Loc_Vol and Y = CALC_Vol1. Its Tag is
        ' OUTL_ID, which the click and context-menu handlers read back as the outlet ID. Z, shown
        ' as Bubble in the tooltip, is bound only for a single product whose table has the chosen
        ' score column.
        With Str
            .DataSource = tb1
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            If cbo_Prod.ComboBox.SelectedValue <> 5 AndAlso tb1.Columns.Contains(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex)) Then .ZDataMember = Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex)
            .TagDataMember = "OUTL_ID"
        End With

        ' The border and connecting line are hidden, so what shows for each outlet is the logo
        ' SymbolObj added below; this curve exists for nearest-point search and point values.
        myCurve = myPane.AddCurve("", Str, Color.Red, SymbolType.Default)
        With myCurve
            .Symbol.Border.IsVisible = False
            .Line.IsVisible = False
        End With

        If cbo_Prod.ComboBox.SelectedValue = 5 Then
        Else
            ' The band thresholds are always built from FAC_SCR, whatever score cbo_Bubble
            ' selects. The code expects DORVANEX_RANGO(1) >= DORVANEX_RANGO(2) >= DORVANEX_RANGO(3) >=
            ' DORVANEX_RANGO(4).
            Utilities.Create_DORVANEX_RANGO("FAC_SCR")
            ' Int drops the fraction, so a bound of 12.7 gives 12; the scores are compared with
            ' CInt, which rounds, so a score of 11.6 becomes 12 and falls into the band at or
            ' above that bound.
            OV = Int(Utilities.DORVANEX_RANGO(4))
            O = Int(Utilities.DORVANEX_RANGO(3))
            OI = Int(Utilities.DORVANEX_RANGO(2))
            OX = Int(Utilities.DORVANEX_RANGO(1))
        End If

        ' One pass per outlet row; each row gets its own logo object, optional highlight ring and
        ' optional text label.
        For row As Integer = 0 To tb1.Rows.Count - 1

            ' mySympl places the SymbolObj in axis units; xy0 carries the same point plus the
            ' label text for the highlight ring and MyZEDGLabels.
            mySympl = New PointF(tb1.Rows(row)("LOC_VOL"), tb1.Rows(row)("CALC_VOL1"))
            xy0 = New PointPair(tb1.Rows(row)("LOC_VOL"), tb1.Rows(row)("CALC_VOL1"))
            ' The label Tag is set only when the chosen column exists in this table; CLIENT_ID,
            ' for example, is selected only by the area and base-case queries.
            If LABEL_FIELD <> "" AndAlso tb1.Columns.Contains(LABEL_FIELD) Then xy0.Tag = tb1.Rows(row)(LABEL_FIELD)

            ' A missing score column gives size 15; the base product-5 query does carry the score
            ' columns, but the Z binding and bands are skipped for product 5.
            If cbo_Prod.ComboBox.SelectedValue = 5 OrElse Not tb1.Columns.Contains(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex)) Then
                myReticuleLenght = 15
            Else
                ' Example with OX=80, OI=60, O=40, OV=20: score 65 is below 80 and at least 60, so
                ' the size is 19; score 79.6 rounds to 80 and gets 22; score 10 is below 20 and
                ' gets 8.
                If CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) >= OX Then
                    myReticuleLenght = 22
                ElseIf CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) < OX And CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) >= OI Then
                    myReticuleLenght = 19
                ElseIf CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) < OI And CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) >= O Then
                    myReticuleLenght = 15
                ElseIf CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) < O And CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) >= OV Then
                    myReticuleLenght = 11
                ElseIf CInt(tb1.Rows(row)(Bubble_Var(cbo_Bubble.ComboBox.SelectedIndex))) < OV Then
                    myReticuleLenght = 8
                End If
            End If


            ' Type of operation 1 to 4 picks the label colour; any other value shrinks the symbol
            ' to 6 and keeps the colour from the previous row, which on the first row is the
            ' default empty Color.
            Select Case tb1.Rows(row)("TYPE_OF_OPERATION")
                Case 1
                    myColor = Color.Black
                Case 2
                    myColor = Color.Blue
                Case 3
                    myColor = Color.Red
                Case 4
                    myColor = Color.Green
                Case Else
                    myReticuleLenght = 6

            End Select
            ' Loads a fresh image from disk for every row, falling back to the model's default
            ' logo, and records it in _logoBitmaps so the next redraw can dispose it.
            mybmp = Image.FromFile(DoesImageexist(Utilities.Logos_Dir & br_name & ".png"), True)
            _logoBitmaps.Add(mybmp)
            mySymbol = New SymbolObj(mybmp, Color.Transparent, mySympl, myReticuleLenght)
            ' Placed behind the axis so the average lines and labels are drawn over the logos.
            mySymbol.ZOrder = ZOrder.D_BehindAxis

            ' The highlight ring is a separate one-point curve with a transparent 30-point circle,
            ' so it is drawn over the logo without hiding it.
            If tb1.Rows(row)("OUTL_ID") = _my_ID Then
                Dim MyCurve_tagged As LineItem = New LineItem("", New Double() {xy0.X}, New Double() {xy0.Y}, Color.DarkGreen, SymbolType.Circle)
                With MyCurve_tagged
                    .Symbol.Size = 30
                    .Symbol.Border.Width = 3
                    .Symbol.Fill = New Fill(Color.Transparent)
                End With
                myPane.CurveList.Add(MyCurve_tagged)
            End If
            'aded tag to document object

            zg1.GraphPane.GraphObjList.Add(mySymbol)

            ' Labels are added only for a choice other than None; with an empty Tag MyZEDGLabels
            ' adds an empty text.
            If cbo_Label.ComboBox.Text <> "None" Then MyZEDGLabels(xy0, myColor)

        Next

        ' AxisChange lets ZedGraph recompute the scale from the newly added points before the next
        ' paint.
        zg1.Invalidate()
        zg1.AxisChange()
    End Sub

    ''' <summary>
    ''' Redraw sequence: check the brand filter, set the titles, clear the pane and free old logos,
    ''' query the averages, query the outlets and draw them per brand, query the extremes and draw
    ''' the reference lines, then set the scales, quadrant labels and styling on the given control.
    ''' </summary>
    Public Sub Matriz_desempeño(ByVal base As ZedGraphControl)

        Try

            Dim Party_maker As String = ""
            ' Zone-chief filter appended to several queries; it starts with And, so it must follow
            ' an existing condition.
            If cbo_TM.ComboBox.SelectedValue <> 0 Then Party_maker = "And JEFE_ZONA_ID = " + cbo_TM.ComboBox.SelectedValue.ToString

            myPane = zg1.GraphPane

            max_lvol = 0
            max_vol = 0
            avg_vol = 0
            min_vol = 0
            min_lvol = 0
            LOC_LOCAL_AVG = 0
            LOCAL_AVG = 0

            Dim FIELD_For_Local_AVG As String
            ' This check comes before the pane is cleared, so with no brands checked the previous
            ' chart stays on screen.
            If BrandString.Length = 0 Then
                MsgBox("You must select at least one brand in order to generate this graph")
                Exit Sub
            End If

            ' Picks the Y-volume column and the window caption from the context: area uses
            ' CALC_VOL, a tactic or area-in-tactic uses CALC_AFT_CIERRE, and the base case uses
            ' Calc_Vol.
            If IS_THIS_AN_AREA = True Then
                FIELD_For_Local_AVG = "CALC_VOL"
                Text = "Quadrant - Area : " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0)

            ElseIf IS_THIS_A_AREA_IN_TACTIC = True Then
                FIELD_For_Local_AVG = "CALC_AFT_CIERRE"
                Text = "Quadrant - Tactic : " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0) & " - " &
                    "Area : " & BD.QueryView("select AREA_NAME from AREAS where  Area_id=" & myareaID).Rows(0)(0) & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")
            ElseIf IS_THIS_A_TACTIC1 = True Then
                FIELD_For_Local_AVG = "CALC_AFT_CIERRE"
                Text = "Quadrant - Tactic : " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0) & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")

            Else
                FIELD_For_Local_AVG = "Calc_Vol"
                Text = "Quadrant - Base Case " & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")
            End If
            ' Clears the curves and objects first so no symbol still points at an image when the
            ' old logos are disposed just after.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            For Each bmp As Image In _logoBitmaps
                bmp.Dispose()
            Next
            _logoBitmaps.Clear()

            ' Chart title in the interface language; area-in-tactic is tested before area here,
            ' unlike the caption chain above.
            If IS_THIS_A_AREA_IN_TACTIC = True Then
                myPane.Title.Text = If(Utilities.Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cbo_Prod.ComboBox.Text & " - " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0) & " - " & "Area : " & BD.QueryView("select AREA_NAME from AREAS where  Area_id=" & myareaID).Rows(0)(0) & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")
            ElseIf IS_THIS_AN_AREA = True Then
                myPane.Title.Text = If(Utilities.Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cbo_Prod.ComboBox.Text & " - " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0) & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")
            ElseIf IS_THIS_A_TACTIC1 = True Then

                myPane.Title.Text = If(Utilities.Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cbo_Prod.ComboBox.Text & " - " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0) & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")

            Else

                myPane.Title.Text = If(Utilities.Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cbo_Prod.ComboBox.Text & " - " & Utilities.Market_Name & If(cbo_TM.ComboBox.SelectedValue <> 0, " - " & cbo_TM.ComboBox.Text, "")
            End If

            ' The product value indexes the unit array directly, so value 5 gives the sixth entry.
            myPane.XAxis.Title.Text = If(Utilities.Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cbo_Prod.ComboBox.SelectedValue)
            myPane.YAxis.Title.Text = If(Utilities.Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cbo_Prod.ComboBox.SelectedValue)

            If cbo_Prod.ComboBox.SelectedIndex = -1 Then Exit Sub

            Dim myAvgCalc, myAvgLoc As Double

            ' For the combined product the Y average is the sum of the per-product averages of
            ' products 1 and 2, each over rows with a positive volume; averages of 300 and 200
            ' give 500. AVG_LOC is summed the same way.
            If (Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS") AndAlso (cbo_Prod.ComboBox.SelectedValue = 5) Then


                If IS_THIS_A_AREA_IN_TACTIC = True Then
                    Sql_Strg = " (select sum(average), sum(LOC) as AVG_LOC  from ( select avg( " + FIELD_For_Local_AVG + ")  as average, AVG(LOC_VOL) as LOC from VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) + "  where  Tactic_ID=" + CStr(tactic_id1) + " AND REF_PROD=1 and " + FIELD_For_Local_AVG + " >0   UNION  select avg( " + FIELD_For_Local_AVG + ") as average, AVG(LOC_VOL) as LOC_VOL from VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) + "  where Tactic_ID=" + CStr(tactic_id1) + " AND REF_PROD=2 and " + FIELD_For_Local_AVG + " >0) as tab2 ) ;"
                ElseIf IS_THIS_AN_AREA = True Then
                    Sql_Strg = " (select sum(average), sum(loc) as AVG_LOC  from ( select avg( " + FIELD_For_Local_AVG + ")  as average, avg( LOC_VOL)  as LOC  from VVSR  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) + "  where REF_PROD=1 and " + FIELD_For_Local_AVG + " >0  UNION  select avg( " + FIELD_For_Local_AVG + ") as average, avg( LOC_VOL)  as LOC  from VVSR  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) + "  where REF_PROD=2 and " + FIELD_For_Local_AVG + " >0) as tab2 ) ;"

                ElseIf IS_THIS_A_TACTIC1 = True Then
                    Sql_Strg = " (select sum(average) , sum(LOC_VOL) as AVG_LOC from ( select avg( " + FIELD_For_Local_AVG + ")  as average, AVG(LOC_VOL) as LOC_VOL from VVSR_TAC  where  Tactic_ID=" + CStr(tactic_id1) + " and REF_PROD=1 and " + FIELD_For_Local_AVG + " >0  UNION  select avg( " + FIELD_For_Local_AVG + ") as average, AVG(LOC_VOL) as LOC_VOL from VVSR_TAC  where  Tactic_ID=" + CStr(tactic_id1) + " and REF_PROD=2 and " + FIELD_For_Local_AVG + " >0) as tab2 ) ;"
                Else
                    Sql_Strg = " (select sum(average), sum(LOC_VOL) as AVG_LOC  from ( select avg( " + FIELD_For_Local_AVG + ")  as average, AVG(LOC_VOL) as LOC_VOL from VVSR where REF_PROD=1 and " + FIELD_For_Local_AVG + " >0  UNION  select avg( " + FIELD_For_Local_AVG + ") as average, AVG(LOC_VOL) as LOC_VOL from VVSR where REF_PROD=2 and " + FIELD_For_Local_AVG + " >0) as tab2 ) ;"
                End If
                dsAvgs = BD.queryDataSet(Sql_Strg)
                myAvgCalc = NZ(dsAvgs.Tables(0).Rows(0)(0), 0)
                myAvgLoc = NZ(dsAvgs.Tables(0).Rows(0)("AVG_LOC"), 0)
            Else
                ' For single products the averages come from VVSR_TAC for the product in cbo_Prod
                ' and tactic_id1, kept to the area bounds in area views. tactic_id1 stays 0 outside
                ' tactics, and the area queries below also read Tactic_ID=0 as the base case.
                Sql_Strg = "Select AVG(Items.CALC_AFT_CIERRE) as AVG_CALC, MAX(Items.CALC_AFT_CIERRE) as MAX_CALC, MIN(Items.CALC_AFT_CIERRE) as MIN_CALC, " &
                    "  AVG(Items.LOC_VOL) As AVG_LOC, MAX(Items.LOC_VOL) As MAX_LOC, MIN(Items.LOC_VOL) As MAX_CALC  " &
                    "  From   (Select CALC_AFT_CIERRE, Loc_Vol   From VVSR_TAC     " &
                    "where  (VVSR_TAC.`Ref_Prod`=" + CStr(cbo_Prod.ComboBox.SelectedValue) + ")   And  Tactic_ID=" + CStr(tactic_id1) + " And  (VVSR_TAC.CALC_AFT_CIERRE>0) " + If(IS_THIS_AN_AREA Or IS_THIS_A_AREA_IN_TACTIC, " And VVSR_TAC.OUTL_ID IN (SELECT OUTL_ID From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & myareaID & "), point( OUTL.LATY_NUM, OUTL.LONX_NUM))) ", "") + " Order by ABS(VVSR_TAC.Diff) Desc ) AS Items"

                ' Only AVG_CALC and AVG_LOC are read from this row; the min and max columns are
                ' not used.
                dsAvgs = BD.queryDataSet(Sql_Strg)
                myAvgCalc = NZ(dsAvgs.Tables(0).Rows(0)("AVG_CALC"), 0)
                myAvgLoc = NZ(dsAvgs.Tables(0).Rows(0)("AVG_LOC"), 0)
            End If

            Dim DS As New DataSet

            Dim T_operation As String = ""
            ' Operation-type filter for the outlet queries; the table name follows the context,
            ' and 'ALL' adds no filter.
            If cbo_T_OPER.ComboBox.Text <> "ALL" Then T_operation = " And (" & If(IS_THIS_A_AREA_IN_TACTIC Or IS_THIS_AN_AREA Or tactic_id1 > 0, "VVSR_TAC", "VVSR") & ".Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue & ")"

            Dim DT_Brands As DataTable

            ' Combined product: brands come from VVSR_TAC for products 1 and 2, because
            ' BrandString names VVSR_TAC.BR_NAME. The outlet queries sum both products per outlet
            ' into Calc_Vol1 and Loc_Vol.
            If cbo_Prod.ComboBox.SelectedValue = 5 Then

                ' The derived table o1 takes base outlets from OUTL that have no OUTL_TAC row for
                ' this tactic, with tac_id 0, and the tactic's own OUTL_TAC rows, so a tactic copy
                ' replaces its base outlet.
                Dim Str_NEW As String = "Select Distinct `BR_NAME` From VVSR_TAC " &
                            "Inner Join   (Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id   " &
                            " from OUTL where outl_id Not in (select outl_id From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + ")   " &
                            Party_maker & " UNION  Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID " &
                            "   From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + " ) as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID And VVSR_TAC.TYPE_OF_OPERATION<5     " &
                            "WHERE (VVSR_TAC.Ref_Prod=1 Or Ref_Prod=2)  And (o1.TYPE_OF_OPERATION<5) And (TACTIC_ID=" + CStr(tactic_id1) + ") " &
                            If(BrandString = "", "", " And (" + BrandString + ")") & " Group by BR_NAME;"
                DT_Brands = BD.queryDataTable(Str_NEW)
                Dim Loc_Str As String

                ' Area in tactic: outlets are joined through AREAS_OUTL for the area, and AVG is
                ' the mean over outlets of their summed Loc_Vol in the tactic.
                If IS_THIS_A_AREA_IN_TACTIC = True Then
                    Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.`BR_NAME`, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, sum(" + FIELD_For_Local_AVG + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" + CStr(tactic_id1) + " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation  From VVSR_TAC inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) +
                " Inner Join  (Select OUTL.outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id   " &
                " from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + ")   " & Party_maker &
                " UNION  Select OUTL_TAC.outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID " &
                "   From OUTL_TAC inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=OUTL_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) +
                " Where TACTIC_ID= " + CStr(tactic_id1) + " And  JEFE_ZONA_ID=1) as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5     " &
                "WHERE (VVSR_TAC.Ref_Prod=1 or Ref_Prod=2)  And (o1.TYPE_OF_OPERATION<5) " &
                " And (TACTIC_ID=" + CStr(tactic_id1) + ") " + Party_maker + " and (VVSR_TAC." + FIELD_For_Local_AVG + ">0) " & T_operation & " Group by VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, `AVG`, OUTL_NAME;"


                ElseIf IS_THIS_AN_AREA = True Then

                    ' Area view reads base-case rows, Tactic_ID=0, through AREAS_OUTL, and
                    ' computes AVG over the same area's outlets.
                    Loc_Str = "Select VVSR_TAC.OUTL_ID, VVSR_TAC.BR_NAME,convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, sum(" + FIELD_For_Local_AVG + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) + " where  Tactic_ID=0 and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation  From VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) &
                    " WHERE  Tactic_ID=0 and (  (VVSR_TAC." + FIELD_For_Local_AVG + ">0) " & T_operation &
                    " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2)) group by VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, `AVG`, OUTL_NAME;"

                ElseIf tactic_id1 > 0 Then


                    ' Tactic view keeps only the 25 outlet groups with the largest absolute Diff.
                    Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, sum(" + FIELD_For_Local_AVG + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" + CStr(tactic_id1) + " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`, " &
                                "VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation  From VVSR_TAC " &
                                "Inner Join  (Select OUTL.outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id   " &
                                " from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + ")   " & Party_maker &
                                " UNION  Select OUTL_TAC.outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID " &
                                "   From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + " And  JEFE_ZONA_ID=1) as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5     " &
                                "WHERE (VVSR_TAC.Ref_Prod=1 or Ref_Prod=2)  And (o1.TYPE_OF_OPERATION<5) " &
                                " And (TACTIC_ID=" + CStr(tactic_id1) + ") " + Party_maker + " and   (VVSR_TAC." + FIELD_For_Local_AVG + ">0) " & T_operation & " Group by " &
                                "VVSR_TAC.OUTL_ID, VVSR_TAC.BR_NAME,`AVG`, OUTL_NAME  Order by ABS(VVSR_TAC.Diff) DESC  Limit 25;"
                Else

                    ' Base case reads VVSR joined to OUTL, so Party_maker's JEFE_ZONA_ID filter
                    ' applies; this is the only product-5 query that carries the score columns.
                    Loc_Str = "Select VVSR.OUTL_ID,VVSR.BR_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, sum(" + FIELD_For_Local_AVG + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as`AVG`, " &
                        "VVSR.OUTL_NAME, VVSR.Type_Of_Operation,  VVSR.PRICE_SCR, VVSR.OPER_SCR, VVSR.Fac_SCR, VVSR.Merch_SCR  From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID  " &
                        "WHERE (  (VVSR." + FIELD_For_Local_AVG + ">0) " & T_operation & Party_maker &
                        " And (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2)) group by OUTL_ID,VVSR.BR_NAME, `AVG`, OUTL_NAME;"

                End If

                Dim DT_Str As DataTable
                DT_Str = BD.QueryView(Loc_Str)
                ' Each brand is drawn from its own subset of rows, so every brand becomes a
                ' separate curve with its own logo; single quotes are doubled so DataTable.Select
                ' can read a brand name that contains them.
                For row As Integer = 0 To DT_Brands.Rows.Count - 1

                    If DT_Str.Select("BR_NAME = '" & DT_Brands.Rows(row)(0).ToString.Replace("'", "''") & "'").Count > 0 Then
                        createCurve(DT_Brands.Rows(row)(0).ToString, DT_Str.Select("BR_NAME = '" & DT_Brands.Rows(row)(0).ToString.Replace("'", "''") & "'").CopyToDataTable)
                    End If
                Next

            Else

                ' Single product: distinct brands of that product among tactic-scoped outlets,
                ' with tactic_id1 at 0 meaning base-case rows, limited by BrandString.
                Dim Str_dbl As String = "Select Distinct `BR_NAME`  From VVSR_TAC " +
                            "Inner Join   (Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id   " +
                            " from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + ")   " + Party_maker +
                            " UNION  Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID " +
                            "   From OUTL_TAC Where TACTIC_ID= " + CStr(tactic_id1) + " ) as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5     " +
                            " left Join LK on LK.BASE_CODE=o1.JEFE_ZONA_ID and LK.LK_GRP_NAME='JEFE_ZONA'   " +
                            "WHERE (VVSR_TAC.Ref_Prod=" & cbo_Prod.ComboBox.SelectedValue &
                            ")  and (o1.TYPE_OF_OPERATION<5) And (TACTIC_ID=" & tactic_id1 & ") " & If(BrandString = "", "", " And (" + BrandString + ")")
                DT_Brands = BD.queryDataTable(Str_dbl)
                Dim Loc_Str As String

                If IS_THIS_A_AREA_IN_TACTIC = True Then

                    ' Area in tactic, single product: the 25 rows with the largest nonzero
                    ' absolute Diff whose coordinates fall inside the area's BOUNDS geometry,
                    ' tested with ST_CONTAINS on point(latitude, longitude).
                    Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " &
                        "CALC_AFT_CIERRE As Calc_Vol1,  Loc_Vol as Loc_Vol, " &
                        " (select avg(sum1) from (select AVG(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" + CStr(tactic_id1) + " And (Ref_Prod=" & cbo_Prod.ComboBox.SelectedValue & ") ) as tab1) as`AVG`, " &
                        " VVSR_TAC.PRICE_SCR, VVSR_TAC.OPER_SCR, VVSR_TAC.Fac_SCR, VVSR_TAC.Type_Of_Operation, VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation, diff " &
                        "  From VVSR_TAC " &
                        "  Where (VVSR_TAC.Ref_Prod = " & cbo_Prod.ComboBox.SelectedValue & ") And (TYPE_OF_OPERATION < 5) " &
                        "  And (VVSR_TAC.TACTIC_ID=" & tactic_id1 & ")   And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) " &
                        "  And ABS(Diff)> 0 " & " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS Where AREA_ID = " & myareaID & "), point( LATY_NUM,  LONX_NUM)) " &
                        "  " &
                        "  Order by ABS(VVSR_TAC.Diff) DESC  Limit 25;"
                ElseIf IS_THIS_AN_AREA = True Then
                    ' Area, single product: base-case rows, Tactic_ID=0, for outlets whose OUTL
                    ' coordinates lie inside the area bounds; AVG is the mean Loc_Vol of those
                    ' outlets, and Client_ID feeds the CLIENT ID label.
                    Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " + FIELD_For_Local_AVG + " As Calc_Vol1, " &
                        "Loc_Vol,  " &
                        "((Select avg(Loc_Vol)   From VVSR_TAC  Where Tactic_ID = 0 And Ref_Prod = " & cbo_Prod.ComboBox.SelectedValue & " And VVSR_TAC.OUTL_ID In (Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS " &
                        " From AREAS Where AREA_ID = " & myareaID & "), point( OUTL.LATY_NUM,  OUTL.LONX_NUM)) ))) As`AVG`, " &
                        " VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, VVSR_TAC.PRICE_SCR, VVSR_TAC.OPER_SCR, VVSR_TAC.Fac_SCR, TYPE_OF_OPERATION,  " &
                        " (Select Client_ID From OUTL Where OUTL.OUTL_ID = VVSR_TAC.OUTL_ID) As Client_ID" &
                        " From VVSR_TAC " &
                        " Where Tactic_ID = 0 And (  (VVSR_TAC." & FIELD_For_Local_AVG & ">0) And (VVSR_TAC.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & ") ) " &
                        " And VVSR_TAC.OUTL_ID IN (SELECT OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS  From AREAS Where AREA_ID = " & myareaID & "), point( OUTL.LATY_NUM,  OUTL.LONX_NUM)) " & If(cbo_T_OPER.ComboBox.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & ";"

                ElseIf IS_THIS_A_TACTIC1 = True Then
                    ' Tactic, single product: the 25 rows with the largest nonzero absolute Diff
                    ' for tactic_id1, using CALC_AFT_CIERRE as Y.
                    If tactic_id1 > 0 Then

                        Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " &
                                                "CALC_AFT_CIERRE As Calc_Vol1,  Loc_Vol as Loc_Vol, " &
                                                " (select avg(sum1) from (select AVG(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" + CStr(tactic_id1) + " And (Ref_Prod=" & cbo_Prod.ComboBox.SelectedValue & ") ) as tab1) as`AVG`, " &
                                                " VVSR_TAC.PRICE_SCR, VVSR_TAC.OPER_SCR, VVSR_TAC.Fac_SCR, VVSR_TAC.Type_Of_Operation, VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation, diff " &
                                                "  From VVSR_TAC " &
                                                "  Where (VVSR_TAC.Ref_Prod = " & cbo_Prod.ComboBox.SelectedValue & ") And (TYPE_OF_OPERATION < 5) " &
                                                "  And (VVSR_TAC.TACTIC_ID=" & tactic_id1 & ")   And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) " &
                                                "  And ABS(Diff)> 0 " &
                                                "  Order by ABS(VVSR_TAC.Diff) DESC  Limit 25;"
                    Else

                        Loc_Str = "Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " &
                                                "CALC_AFT_CIERRE As Calc_Vol1,  Loc_Vol as Loc_Vol, " &
                                                " (select avg(sum1) from (select AVG(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" + CStr(tactic_id1) + " And (Ref_Prod=" & cbo_Prod.ComboBox.SelectedValue & ") ) as tab1) as`AVG`, " &
                                                " VVSR_TAC.PRICE_SCR, VVSR_TAC.OPER_SCR, VVSR_TAC.Fac_SCR, VVSR_TAC.Type_Of_Operation, VVSR_TAC.OUTL_NAME, VVSR_TAC.Type_Of_Operation, diff " &
                                                "  From VVSR_TAC " &
                                                "  Where (VVSR_TAC.Ref_Prod = " & cbo_Prod.ComboBox.SelectedValue & ") And (TYPE_OF_OPERATION < 5) " &
                                                "  And (VVSR_TAC.TACTIC_ID=" & tactic_id1 & ")   And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) " &
                                                "  And ABS(Diff)> 0 " &
                                                "  Order by ABS(VVSR_TAC.Diff) DESC  Limit 25;"
                    End If

                Else

                    ' Base case: every VVSR row of the product with a positive volume, joined to
                    ' OUTL for CLIENT_ID; this is the only single-product query that selects
                    ' Merch_SCR, so the MERCH_SCR bubble sizes symbols only here and falls back to
                    ' 15 elsewhere.
                    Loc_Str = "Select VVSR.OUTL_ID,VVSR.BR_NAME, OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " + FIELD_For_Local_AVG + " As Calc_Vol1, Loc_Vol, VVSR.PRICE_SCR, VVSR.OPER_SCR, VVSR.Fac_SCR, VVSR.Merch_SCR,VVSR.TYPE_OF_OPERATION, ((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cbo_Prod.ComboBox.SelectedValue & ")) as`AVG`, VVSR.OUTL_NAME, VVSR.FL_VOL " &
                        " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " &
                        " WHERE (  (VVSR." & FIELD_For_Local_AVG & ">0) And (VVSR.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & ") " & If(cbo_T_OPER.ComboBox.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & Party_maker & ";"

                End If

                Dim DT_Str As DataTable
                DT_Str = BD.QueryView(Loc_Str)
                ' DataTable.Select and Columns.Contains ignore case, so BR_NAME and the mixed-case
                ' score columns still match.
                For row As Integer = 0 To DT_Brands.Rows.Count - 1
                    If DT_Str.Select("BR_NAME = '" & DT_Brands.Rows(row)(0).ToString.Replace("'", "''") & "'").Count > 0 Then
                        createCurve(DT_Brands.Rows(row)(0).ToString, DT_Str.Select("BR_NAME = '" & DT_Brands.Rows(row)(0).ToString.Replace("'", "''") & "'").CopyToDataTable)
                    End If
                Next

            End If

            Dim DRX As DataRow
            Try
                Sql_Strg = Sql_Strg
                ' Combined product: sums both products per outlet in the subquery, then takes the
                ' maximum and minimum of those per-outlet sums and counts the outlets.
                If cbo_Prod.ComboBox.SelectedValue = 5 Then
                    If IS_THIS_A_AREA_IN_TACTIC = True Then
                        Sql_Strg = "select max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " &
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt  from (select sum(Calc_Vol) as Max_Vol ," &
                        " sum(" + FIELD_For_Local_AVG + ") as Max_LVol, " &
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) +
                        " where  Tactic_ID=" + CStr(tactic_id1) + " And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(cbo_T_OPER.ComboBox.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & " " & If(BrandString.Length = 0, "", " AND (" & BrandString & ")") & "" & " group by VVSR_TAC.OUTL_ID) as tab2"

                    ElseIf IS_THIS_AN_AREA = True Then
                        Sql_Strg = "select  max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " &
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt  from (select sum(" + FIELD_For_Local_AVG + ") as Max_Vol , sum(Loc_Vol) as Max_LVol, " &
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR_TAC  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" + CStr(myareaID) +
                        " where  Tactic_ID=0  And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(cbo_T_OPER.ComboBox.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & " " & If(BrandString.Length = 0, "", " AND (" & BrandString & ")") & "" & " group by VVSR_TAC.OUTL_ID) as tab2"
                    ElseIf IS_THIS_A_TACTIC1 = True Then
                        Sql_Strg = "select max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " &
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt  from (select sum(Calc_Vol) as Max_Vol ," &
                        " sum(" + FIELD_For_Local_AVG + ") as Max_LVol, " &
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR_TAC  where  Tactic_ID=" + CStr(tactic_id1) + " And (VVSR_TAC." & FIELD_For_Local_AVG & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(cbo_T_OPER.ComboBox.Text = "ALL", "", " And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & " " & If(BrandString.Length = 0, "", "AND (" & BrandString & ")") & "" & " group by VVSR_TAC.OUTL_ID) as tab2"
                    Else
                        Sql_Strg = "select max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " &
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt  from (select sum(Calc_Vol) as Max_Vol ," &
                        " sum(Loc_Vol) as Max_LVol, " &
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID  where  (VVSR." & FIELD_For_Local_AVG & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(cbo_T_OPER.ComboBox.Text = "ALL", "", " And VVSR.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & " " & If(BrandString.Length = 0, "", "AND (" & BrandString.Replace("VVSR_TAC.", "VVSR.") & ")") & "" & " group by VVSR.OUTL_ID) as tab2"
                    End If


                Else
                    ' Single product in an area: extremes over the outlets inside the area bounds
                    ' for the current tactic, with tactic_id1 at 0 meaning base-case rows.
                    If IS_THIS_A_AREA_IN_TACTIC = True Then
                        Sql_Strg = "Select count(Loc_Vol) as N_Outlt, Max(" + FIELD_For_Local_AVG + ") as Max_Vol , Max(Loc_Vol) as Max_LVol," &
                     " Min(" + FIELD_For_Local_AVG + ") as Min_Vol , Min(Loc_Vol) as Min_LVol  From VVSR_TAC    " &
                     "where  Tactic_ID=" + CStr(tactic_id1) +
                   "  And (VVSR_TAC." + FIELD_For_Local_AVG + ">0) And (VVSR_TAC.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & If(cbo_T_OPER.ComboBox.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) &
                   " And VVSR_TAC.OUTL_ID IN (SELECT OUTL_ID From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS" &
                    " From AREAS where AREA_ID=" & myareaID & "), point( OUTL.LATY_NUM, OUTL.LONX_NUM)));"

                    ElseIf IS_THIS_AN_AREA = True Then
                        Sql_Strg = "Select count(Loc_Vol) as N_Outlt, Max(" + FIELD_For_Local_AVG + ") as Max_Vol , Max(Loc_Vol) as Max_LVol," &
                      " Min(" + FIELD_For_Local_AVG + ") as Min_Vol , Min(Loc_Vol) as Min_LVol  From VVSR_TAC    " &
                      "where  Tactic_ID=" + CStr(tactic_id1) +
                    "  And (VVSR_TAC." + FIELD_For_Local_AVG + ">0) And (VVSR_TAC.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & If(cbo_T_OPER.ComboBox.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) &
                    " And VVSR_TAC.OUTL_ID IN (SELECT OUTL_ID From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS" &
                     " From AREAS where AREA_ID=" & myareaID & "), point( OUTL.LATY_NUM, OUTL.LONX_NUM)));"

                    ElseIf IS_THIS_A_TACTIC1 = True Then
                        ' Tactic: the statement sets the session variable @TACID first and reuses
                        ' it; the extremes cover only the same top 25 by absolute Diff, and the
                        ' upper-case aliases still match, since DataRow lookups ignore case.
                        Sql_Strg = "Set @TACID=" + CStr(tactic_id1) + "; " + "Select AVG(Items.Calc_Vol) As AVG_VOL, MAX(Items. Calc_Vol) As MAX_Vol, MIN(Items. Calc_Vol) As MIN_VOL, " &
                            "  AVG(Items.LOC_VOL) As AVG_LVOL, MAX(Items.LOC_VOL) As MAX_LVOL, MIN(Items.LOC_VOL) As MIN_LVOL  " &
                            "  From   (Select " + FIELD_For_Local_AVG + " As Calc_Vol, Loc_Vol   From VVSR_TAC     " &
                            "where  (VVSR_TAC.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & ")   And  Tactic_ID=@TACID And  (VVSR_TAC." & FIELD_For_Local_AVG & ">0)  And abs(diff)>0 " &
                            "  Order by ABS(VVSR_TAC.Diff) Desc Limit 25) As Items"
                    Else
                        ' Base case: extremes over all positive rows of the product in VVSR; the
                        ' brand predicate is rewritten from VVSR_TAC. to VVSR. to fit this table.
                        Sql_Strg = "Select ((Select AVG(" + FIELD_For_Local_AVG + ") From VVSR Where (VVSR." + FIELD_For_Local_AVG + ">0) And (VVSR.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & ") " &
                        ")) As Avg_Vol, " &
                         " count(Loc_Vol) As N_Outlt, Max(" + FIELD_For_Local_AVG + ") As Max_Vol , Max(Loc_Vol) As Max_LVol, " &
                         " Min(" + FIELD_For_Local_AVG + ") As Min_Vol , Min(Loc_Vol) As Min_LVol " &
                         " From VVSR INNER JOIN OUTL On VVSR.OUTL_ID = OUTL.OUTL_ID " &
                         " where (VVSR." + FIELD_For_Local_AVG + ">0) And (VVSR.`Ref_Prod`=" & cbo_Prod.ComboBox.SelectedValue & ")" & If(BrandString.Length = 0, "", "And (" & BrandString.Replace("VVSR_TAC.", "VVSR.") & ")") & If(cbo_T_OPER.ComboBox.Text = "ALL", "", " And VVSR.Type_of_Operation=" & cbo_T_OPER.ComboBox.SelectedValue) & ";"
                    End If
                End If


                ' Aggregates without GROUP BY return one row even with no matching data, with
                ' nulls in the columns.
                Dim DTX As New DataTable
                DTX = BD.queryDataTable(Sql_Strg)
                DRX = DTX.Rows(0)

                ' avg_vol comes from the earlier averages query, not from this one, so both
                ' reference lines and the axis scales key off that average.
                avg_vol = myAvgCalc
                max_vol = NZ(DRX("Max_Vol"), 0)

                max_lvol = NZ(DRX("Max_LVol"), 0)
                min_vol = NZ(DRX("Min_Vol"), 0)
                min_lvol = NZ(DRX("Min_LVol"), 0)

                ' Horizontal average line through three points. Example with local averages,
                ' min_lvol 1000, max_lvol 9000 and avg 4000: (950,4000), (5000,4000) and
                ' (8000,4000); without local averages it starts at X=0.
                Dim str1 As New PointPairList
                Dim X_Ref1, Y_Ref As Double

                If ckbx_Local_AVERAGES.Checked Then
                    X_Ref1 = min_lvol * 0.95
                    Y_Ref = myAvgCalc
                Else
                    X_Ref1 = 0
                    Y_Ref = avg_vol
                End If
                str1.Add(X_Ref1, Y_Ref)
                X_Ref1 = (max_lvol + min_lvol) / 2
                str1.Add(X_Ref1, Y_Ref)

                X_Ref1 = (avg_vol * 2)
                str1.Add(X_Ref1, Y_Ref)

                ' The legend entry carries the Y level rounded by LA_DEMAND.DORVANEXRound.
                myCurvex = myPane.AddCurve(If(Utilities.Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & LA_DEMAND.DORVANEXRound(Y_Ref, 0), str1, Color.Blue, SymbolType.Circle)

                With myCurvex
                    .Symbol.Size = 12
                    .Symbol.Border.IsVisible = False
                    .Line.IsVisible = True
                    .Line.Width = 3
                End With

                ' Black line from near the origin through the average point (myAvgLoc, myAvgCalc),
                ' so the two averages cross on it. Example: averages 2000 and 3000 give (0,0) to
                ' (9000,13500); with local averages it runs from 0.1% to twice those values.
                Dim str4 As New PointPairList
                Dim Avg_vol_x, Avg_vol_y As Double
                If ckbx_Local_AVERAGES.Checked = True Then

                    Avg_vol_x = myAvgLoc * 0.001
                    Avg_vol_y = myAvgCalc * 0.001

                    str4.Add(Avg_vol_x, Avg_vol_y)
                    Avg_vol_x = myAvgLoc * 2
                    Avg_vol_y = myAvgCalc * 2
                Else
                    Avg_vol_y = 0
                    Avg_vol_x = 0
                    str4.Add(Avg_vol_x, Avg_vol_y)
                    Avg_vol_x = myAvgLoc * 4.5
                    Avg_vol_y = myAvgCalc * 4.5
                End If

                str4.Add(Avg_vol_x, Avg_vol_y)
                Dim myCurvY As LineItem = myPane.AddCurve("45" + Chr(176), str4, Color.Black, SymbolType.Circle)
                myCurvY.Symbol.Size = 12
                myCurvY.Symbol.Border.IsVisible = False
                myCurvY.Line.IsVisible = True
                myCurvY.Line.Width = 3
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
            DRX = Nothing
            ' Vertical average line: X is myAvgLoc with local averages, otherwise avg_vol. Example
            ' with avg_vol 4000: X=4000 from Y=0, through Y=myAvgLoc, up to 24000.
            Dim str2 As New PointPairList
            Dim X_Ref2, Y_Ref2 As Double
            If ckbx_Local_AVERAGES.Checked Then
                X_Ref2 = myAvgLoc
                Y_Ref2 = min_vol * 0.95

            Else
                X_Ref2 = avg_vol
                Y_Ref2 = 0
            End If


            str2.Add(X_Ref2, Y_Ref2)

            Y_Ref2 = myAvgLoc
            str2.Add(X_Ref2, Y_Ref2)

            Y_Ref2 = (avg_vol * 6)
            str2.Add(X_Ref2, Y_Ref2)


            Dim myCurvd As LineItem = myPane.AddCurve(If(Utilities.Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & LA_DEMAND.DORVANEXRound(X_Ref2, 0), str2, Color.Blue, SymbolType.VDash)

            With myCurvd
                .Symbol.Size = 12
                .Symbol.Border.IsVisible = False
                .Line.IsVisible = True
                .Line.Width = 3

            End With
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True
            ' Both axes end at twice avg_vol. With avg_vol 4000 each axis runs 0 to 8000, so in
            ' the default mode the average lines cross at the chart centre and split it into four
            ' equal quadrants.
            If ckbx_Local_AVERAGES.Checked Then
                myPane.YAxis.Scale.Min = min_vol * 0.95
                myPane.YAxis.Scale.Max = avg_vol * 2
            Else
                myPane.YAxis.Scale.Min = 0
                myPane.YAxis.Scale.Max = avg_vol * 2
            End If


            If ckbx_Local_AVERAGES.Checked Then
                myPane.XAxis.Scale.Min = min_lvol * 0.95
                myPane.XAxis.Scale.Max = avg_vol * 2
            Else
                myPane.XAxis.Scale.Min = 0
                myPane.XAxis.Scale.Max = avg_vol * 2
            End If

            myPane.XAxis.Scale.FontSpec.Size = 14
            myPane.XAxis.Title.FontSpec.Size = 14
            myPane.YAxis.Scale.FontSpec.Size = 14
            myPane.YAxis.Title.FontSpec.Size = 14

            myPane.Title.FontSpec.Size = 16
            myPane.Legend.IsVisible = True
            'Add the Quadrants -------------------------------
            Text0 = New TextObj(If(Utilities.Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)

            Text2 = New TextObj(If(Utilities.Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(If(Utilities.Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)

            Text3.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)

            Text4 = New TextObj(If(Utilities.Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)
            '---------------------------------------------------------------

            Dim myBitMap As Image
            ' The Planner.jpg image sits at chart fraction (-0.07, 1.1), left of the Y axis and
            ' below the chart area.
            myBitMap = Image.FromFile(Utilities.Logos_Dir & "Planner.jpg")

            Dim imageObj As ImageObj = New ImageObj(myBitMap, New RectangleF(-0.07F, 1.1F, 0.06F, 0.1F), CoordType.ChartFraction, AlignH.Left, AlignV.Top)
            myPane.GraphObjList.Add(imageObj)
            zg1.Refresh()
            myPane.Legend.Position = LegendPos.Top
            myPane.Legend.IsHStack = True
            myPane.Legend.IsVisible = True

            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)

            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            Dim MaxG As Double = 2
            myPane.YAxis.Scale.MaxGrace = 0.6
            ' MagAuto off together with the #,### format shows full values with thousands
            ' separators instead of a scaled magnitude.
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"

            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"
            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"
            ' Rescales and repaints the control the caller passed; the refresh button passes zg1,
            ' the same control myPane belongs to.
            base.AxisChange()
            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the Tag text 300 X units right of the point and 2.5 Y units above it: point (5000,4000)
    ''' gets its label at (5300,4002.5). Black labels, type of operation 1, are 8 point and the rest
    ''' 6 point, all bold and behind everything.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mypt As PointPair, newColor As Color)
        Dim MaxG As Double = 2.5
        Dim MyLabel As String
        MyLabel = CStr(mypt.Tag)
        Dim Text3 As New TextObj(MyLabel, mypt.X + 300, mypt.Y + MaxG / 1, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
        With Text3
            .ZOrder = ZOrder.H_BehindAll
            .FontSpec.Border.IsVisible = False
            .FontSpec.Fill.IsVisible = False
            .FontSpec.Fill = New Fill(Color.Transparent)

            .FontSpec.FontColor = newColor
            If newColor = Color.Black Then
                .FontSpec.Size = 8
            Else
                .FontSpec.Size = 6

            End If
            .FontSpec.IsBold = True

        End With
        myPane.GraphObjList.Add(Text3)
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' For each point of the curve, adds a blue 9-point TextObj with empty text at the point, 2 Y
    ''' units up.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        Dim MaxG As Double = 2
        For J = 0 To mycurve.NPts - 1 Step 1
            Dim mypt As PointPair
            mypt = mycurve.Points(J)
            Dim Text3 As New TextObj("", mypt.X, mypt.Y + (MaxG / 1), CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            With Text3
                .ZOrder = ZOrder.H_BehindAll
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9
                .FontSpec.FontColor = Color.Blue
            End With
            myPane.GraphObjList.Add(Text3)
        Next
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' Returns the path when the file exists; otherwise returns the model's default logo path if
    ''' that file exists, or shows a message and returns an empty string. For gas model LAGAS,
    ''' Utilities.Producto 3 picks one default file and other values another; models outside these
    ''' branches get Nothing.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        Dim DoesIit As String
        Dim Savename As String = ""
        DoesIit = Nothing
        If IO.File.Exists(Imagen) = True Then
            DoesIit = Imagen

        Else
            If Utilities.Model = "JPCST" Or Utilities.Model = "HOCST" Or Utilities.Model = "CLSUPER" Then
                If IO.File.Exists(Utilities.Logos_Dir & "CVS.png") = True Then
                    DoesIit = Utilities.Logos_Dir & "CVS.png"
                Else
                    MsgBox("Please place the Default image In the logos folder")
                    DoesIit = String.Empty
                    Return DoesIit
                End If
            ElseIf Utilities.Model = "LAGAS" Then
                If Utilities.Producto = 3 Then
                    Savename = "CSV.png"
                Else
                    Savename = "WHITE FLAG.png"
                End If

                If IO.File.Exists(Utilities.Logos_Dir & Savename) = True Then
                    DoesIit = Utilities.Logos_Dir & Savename
                Else
                    MsgBox("Please place the Default image In the logos folder")
                    DoesIit = String.Empty
                    Return DoesIit
                End If
            End If
        End If

        Return DoesIit
    End Function

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' When the context menu opens, finds the point nearest the mouse and adds a Foto item whose
    ''' click runs FotoPoint for that point's Tag; idx is -1 when no point is near, and then no item
    ''' is added.
    ''' </summary>
    Private Sub MyContextMenuBuilder(control As ZedGraphControl, menu As ContextMenuStrip, mousePt As Point, objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder

        Dim ptid As Integer = 0
        Dim rt0 As CurveItem = Nothing
        Dim idx As Integer
        Dim b2 As Boolean = zg1.GraphPane.FindNearestPoint(mousePt, zg1.GraphPane.CurveList, rt0, idx)

        If b2 Then
            Dim rc As PointPair
            rc = rt0(idx)
            Debug.Print(rt0(idx).Tag & " " & rc.Y & " " & rc.Z)

            ptid = rt0(idx).Tag

        End If

        If idx <> -1 Then
            my_Hover_id = rt0(idx).Tag
            Dim myMenuitem As New ToolStripMenuItem
            myMenuitem.Name = "Foto"
            myMenuitem.Tag = rt0(idx).Tag
            myMenuitem.Text = "Foto"
            AddHandler myMenuitem.Click, Sub() FotoPoint()
            menu.Items.Add(myMenuitem)
        End If
    End Sub
    ''' <summary>
    ''' A left click on a point reads its Tag as the outlet ID, looks up the outlet's coordinates,
    ''' and acts by cbo_Action: 0 opens the model's detail form, 1 opens photos, 2 recenters the map
    ''' on the outlet. If no point is near, or the outlet has no OUTL row, nothing happens.
    ''' </summary>
    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, e As MouseEventArgs) Handles zg1.MouseClick

        Dim OutL_ID As Integer

        Dim rt0 As CurveItem = Nothing
        Dim idx As Integer
        Dim b2 As Boolean = zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, rt0, idx)

        If b2 Then
            Dim rc As PointPair
            rc = rt0(idx)

            OutL_ID = rc.Tag

        Else
            Exit Sub
        End If


        Dim Nr_Ds As New DataTable
        Dim Q_Str As String = "Select LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & OutL_ID.ToString & ";"

        Try
            Nr_Ds = BD.queryDataTable(Q_Str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim myrow As DataRow
        If Nr_Ds.Rows.Count > 0 Then
            myrow = Nr_Ds.Rows(0)
            Try
                Select Case cbo_Action.ComboBox.SelectedIndex
                    Case 0
                        If Utilities.Model = "JPCST" Then
                            Dim OnePAGER As New frmOnePAGER_JP
                            OnePAGER.iniID(OutL_ID)
                            OnePAGER.Show()
                        ElseIf Utilities.Model = "LAGAS" Then
                            ' LAGAS picks the newer planner form when Version1 is at least 11;
                            ' both forms get the active tactic only when one is set.
                            If Utilities.Version1 >= 11 Then
                                Dim LATAM As New frmGasLatNew2planner
                                If Utilities.Active_TACTIC_ID > 0 Then LATAM.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                LATAM.iniID(OutL_ID, _myBCGmap)
                                LATAM.Show(Me)
                            Else
                                Dim LATAM As New frmGasLat
                                If Utilities.Active_TACTIC_ID > 0 Then LATAM.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                LATAM.iniID(OutL_ID, _myBCGmap)
                                LATAM.Show(Me)
                            End If
                        End If
                    Case 1
                        Dim Fotos As New MyPhotos1
                        Fotos.iniID(OutL_ID, _myBCGmap)
                        Fotos.Show()
                    Case 2
                        ' The map position takes latitude from LATY_NUM and longitude from
                        ' LONX_NUM.
                        _myBCGmap.Position = New PointLatLng(Convert.ToDouble(myrow("LATY_NUM")), Convert.ToDouble(myrow("LONX_NUM")))
                End Select

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub FotoPoint()

        MsgBox("Do something")

        ' Opens the tactic results for the hovered outlet and the form's tactic, then clears the
        ' ID so a later menu click with no new point opens nothing.
        If my_Hover_id <> 0 Then
            Dim myGraphTacticResults As New frmGraphTacticResults
            myGraphTacticResults.ini_(my_Hover_id, tactic_id1)
            myGraphTacticResults.Show()
            my_Hover_id = 0

        End If
    End Sub


    Private Sub AddBetaPoint(sender As Object, args As EventArgs)
        For myindex = 0 To myPane.CurveList.Count - 1 Step 1
            MsgBox(zg1.GraphPane.CurveList.Item(myindex).Label.Text)
            MyZEDGLabels_Remove(myPane.CurveList.Item(zg1.GraphPane.CurveList.Item(myindex).Label.Text))
        Next

        zg1.Invalidate()
    End Sub


    Private Sub zg1_ZoomEvent(control As ZedGraphControl, oldState As ZoomState, newState As ZoomState) Handles zg1.ZoomEvent
    End Sub

    ''' <summary>
    ''' Builds BrandString from the checked brands. Brands A and B give ' VVSR_TAC.BR_NAME="A" Or
    ''' VVSR_TAC.BR_NAME="B" Or', and the Substring cut removes the trailing Or. Backslashes and
    ''' double quotes are doubled so each name stays one string literal in the SQL.
    ''' </summary>
    Private Sub TS_btn_Refresh_Click(sender As Object, e As EventArgs) Handles TS_btn_Refresh.Click

        CheckedListBox1.Visible = False
        BrandString = ""

        Dim i, count As Integer
        count = 0
        For Each i In CheckedListBox1.CheckedIndices
            count += 1
            BrandString = BrandString & " VVSR_TAC.BR_NAME=" & Chr(34) & list(i).Replace("\", "\\").Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34) & " Or"

        Next
        ' One checked brand sets marketOrBrand to empty; none or several set MERCADO.
        If count = 1 Then
            marketOrBrand = ""
        Else
            marketOrBrand = "MERCADO"
        End If


        If BrandString.Length > 0 Then BrandString = BrandString.Substring(0, BrandString.Length - 2)

        Matriz_desempeño(zg1)
        SetSize()
        ' After drawing, the selection buttons are hidden along with the brand list.
        Unselect.Visible = False
        Select_All.Visible = False

    End Sub


    ''' <summary>
    ''' Changing the product reloads the brand list, and with it the list array that the refresh
    ''' reads.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Prod.SelectedIndexChanged
        Bind_Brand_Combo()
    End Sub
    ''' <summary>
    ''' Reloads the brands for the selected product into CheckedListBox1 and list, all checked.
    ''' Product 5 uses product 1's brands, and brands are ordered by N_SITES descending.
    ''' </summary>
    Public Sub Bind_Brand_Combo()
        Dim Brand_Table As New DataTable

        'convert: error al convertir de cadena de caracteres a smallint.
        If TypeOf (cbo_Prod.ComboBox.SelectedValue) Is DataRowView Then
            ' Here the selected value is a DataRowView rather than a product code, so the list is
            ' left as it is.
            Exit Sub

        End If

        Dim My_DT As DataTable
        Dim Q_Str As String

        If IS_THIS_AN_AREA = True Then
            ' An area with null BOUNDS cannot be used in ST_CONTAINS, so the user is told and the
            ' list is not rebuilt.
            If IsDBNull(BD.QueryView("Select AREAS.BOUNDS From AREAS where AREA_ID=" & myareaID).Rows(0)(0)) Then
                MsgBox("Area has not been saved to bounds...")
                Exit Sub
            End If
            Q_Str = "Select distinct Br_name from Brand where Ref_Prod=" & If(cbo_Prod.ComboBox.SelectedValue = 5, 1, cbo_Prod.ComboBox.SelectedValue) & " and Br_name in (SELECT Distinct P1_BR_NAME from OUTL where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & myareaID & "), point( OUTL.LATY_NUM, " &
                            " OUTL.LONX_NUM)) ) Order By N_SITES Desc;"
            My_DT = BD.QueryView(Q_Str)
        Else
            My_DT = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & If(cbo_Prod.ComboBox.SelectedValue = 5, 1, cbo_Prod.ComboBox.SelectedValue) & _
                        " Order By N_SITES Desc;")
        End If

        Dim prod_name As String = ""


        If cbo_Prod.ComboBox.SelectedValue = 1 Or cbo_Prod.ComboBox.SelectedValue = 5 Then
            prod_name = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0)(0), "")
        ElseIf cbo_Prod.ComboBox.SelectedValue = 2 Then
            prod_name = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=2;").Rows(0)(0), "")
        ElseIf cbo_Prod.ComboBox.SelectedValue = 3 Then
            prod_name = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=3;").Rows(0)(0), "")
        ElseIf cbo_Prod.ComboBox.SelectedValue = 4 Then
            prod_name = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=4;").Rows(0)(0), "")
        End If

        ' ReDim to Count gives Count+1 slots, one more than there are brands; every brand is
        ' checked, so a refresh with no user change draws all of them.
        ReDim list(My_DT.Rows.Count)
        CheckedListBox1.Items.Clear()
        For filas As Integer = 0 To My_DT.Rows.Count - 1
            CheckedListBox1.Items.Add(My_DT.Rows(filas)("Br_name"))
            list(filas) = My_DT.Rows(filas)("Br_name")
            CheckedListBox1.SetItemChecked(filas, True)
        Next

    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Select_All.Click


        For I As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(I, True)
        Next

    End Sub
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Unselect.Click


        For I As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(I, False)
        Next

    End Sub
    Private Sub ToolStripPanelItem1_Click(sender As Object, e As EventArgs) Handles ToolStripPanelItem1.Click
        CheckedListBox1.Visible = True
        Select_All.Visible = True
        Unselect.Visible = True

    End Sub
    ''' <summary>
    ''' Widens the product drop-down to fit the longest item text plus the scroll bar width when
    ''' there are more items than MaxDropDownItems; it only grows and never shrinks below the
    ''' current width.
    ''' </summary>
    Private Sub cbo_PROD_DropDown(sender As Object, e As EventArgs) Handles cbo_Prod.DropDown

        Dim cbo As System.Windows.Forms.ToolStripComboBox = sender
        'Get the width of the dropdown list
        Dim width As Integer = cbo.ComboBox.DropDownWidth()
        'Set up a graphics object to measure a string with
        Dim g As Graphics = cbo.ComboBox.CreateGraphics()
        'Get the font used
        Dim myfont As Font = cbo.Font
        'Determine if the vertical scroll bar is present and if so, adjust the length
        Dim vscrollbarwidth As Integer = If((cbo.Items.Count > cbo.MaxDropDownItems), SystemInformation.VerticalScrollBarWidth(), 0)
        Dim Str As String = (DirectCast(sender, System.Windows.Forms.ToolStripComboBox).ComboBox.Items.ToString())

        'Calculate the width of every item in the collection of items
        Dim newWidth As Integer
        For Each s As Object In cbo.ComboBox.Items
            newWidth = CInt(g.MeasureString(cbo.ComboBox.GetItemText(s), myfont).Width()) + vscrollbarwidth
            If width < newWidth Then
                width = newWidth
            End If
        Next
        g.Dispose()
        cbo.ComboBox.DropDownWidth = width
    End Sub

    ''' <summary>
    ''' Tooltip text for a hovered point: X and Y divided by 1000 with no decimals, so X=12400 shows
    ''' as Loc 12, then the Z value as Bubble.
    ''' </summary>
    Private Function zg1_PointValueEvent(ByVal sender As ZedGraph.ZedGraphControl, ByVal pane As ZedGraph.GraphPane, ByVal curve As ZedGraph.CurveItem, ByVal iPt As Integer) As String Handles zg1.PointValueEvent
        Dim pointPair As PointPair = curve.Points(iPt)
        Return (If(Utilities.Language = "Spanish", "Ubic ", "Loc ")) & (pointPair.X / 1000).ToString("f0") & vbCr & (If(Utilities.Language = "Spanish", "Real ", "Real ")) & (pointPair.Y / 1000).ToString("f0") & vbCr & "Bubble " & pointPair.Z.ToString("f0")
    End Function
End Class
