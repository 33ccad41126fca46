' Draws the executive-summary chart on a ZedGraph control. The refresh handler fills the localized
' Var_Name array and then chooses a pie, type-of-operation or bar drawing from the option buttons
' and the variable combo. Bar_Graphs rebuilds the master pane from scratch. It queries one row per
' brand and builds a single GraphPane holding bars, an optional reference line, text axis labels,
' a logo and fills, and then lays it out. Bar_Graphs reads Var_Name for the title and legend, so
' the refresh handler must fill that array before any bar graph is drawn.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows
Imports ZedGraph
Imports Microsoft.VisualBasic.PowerPacks
Imports Syncfusion.Chart.Windows
Imports Syncfusion.Grid.Windows
Imports Syncfusion.GridConverter.Windows
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.XlsIO
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Rebuilds base's master pane around one new GraphPane. It expects a product to be selected in
    ''' cbo_product and Var_Name to already hold names indexed by the variable combo.
    ''' </summary>
    Sub Bar_Graphs(ByVal base As ZedGraph.ZedGraphControl)
        Dim SQL_QUERY, Titlez As String
        Dim i, n As Integer

        ' Index 0 returns before anything is cleared, so the chart already on screen stays as it
        ' is.
        If TS_CBO_VARIABLE.ComboBox.SelectedIndex = 0 Then Exit Sub
        Dim myPane As MasterPane = base.MasterPane
        myPane.PaneList.Clear()
        myPane.Title.IsVisible = True
        ' With no active tactic the title ends with Survey_Date. Otherwise the tactic description
        ' from the TACTIC table goes on a second line.
        If Active_TACTIC_ID = 0 Then
            myPane.Title.Text = Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.ComboBox.SelectedIndex) & " - " & BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & cbo_product.ComboBox.SelectedValue).Rows(0).Item(0).ToString & " - " & Survey_Date
        Else
            myPane.Title.Text = Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.SelectedIndex) & " - " & BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & cbo_product.ComboBox.SelectedValue).Rows(0).Item(0).ToString & vbLf & BD.QueryView("Select Upper(TACTIC.TACTIC_DESC) from TACTIC Where TACTIC_ID=" & Active_TACTIC_ID).Rows(0).Item(0).ToString
        End If
        myPane.Title.Text = myPane.Title.Text.ToUpper()
        Dim myPane2 As New GraphPane
        myPane2.CurveList.Clear()
        ' Each redraw adds a freshly created logo bitmap to this list, so the images from the
        ' previous draw are disposed before the list is cleared.
        For Each obj As GraphObj In myPane.GraphObjList
            If TypeOf obj Is ImageObj AndAlso DirectCast(obj, ImageObj).Image IsNot Nothing Then DirectCast(obj, ImageObj).Image.Dispose()
        Next
        myPane.GraphObjList.Clear()
        Dim Values_dt As New DataTable
        Dim myRow As DataRow
        Dim Final_Values(), y_Values(), Variable_Values(), tmp_Share(), tmp_Price_Commercial(), tmp_Real(), tmp_Operational(), tmp_Market_Effectiveness() As Double
        Dim x_Values() As Double
        Dim Var_Name_Big() As String
        Dim BarColor_Arr() As Color
        Dim ptList As New PointPairList

        Try
            Sql_Strg = ByBrandQueryGenerator(cbo_product.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex) 'TOTAL
            Values_dt = BD.queryDataTable(Sql_Strg)

        Catch ex As Exception
            ' After a failed query the method stops without drawing.
            MsgBox("Error In query " & Var_Name(TS_CBO_VARIABLE.SelectedIndex))
            Exit Sub
        End Try
        ' Every array is sized to the row count. With zero rows, ReDim to -1 gives empty arrays
        ' and the fill loop below is skipped, so the pane is drawn with axes but no bars.
        ReDim Final_Values(Values_dt.Rows.Count - 1)
        ReDim Variable_Values(Values_dt.Rows.Count - 1)
        ' x_Values stays all zero. It only gives every series the same length as the rows. The x axis
        ' is set to Text below, so points are laid out in row order against Var_Name_Big.
        ReDim x_Values(Values_dt.Rows.Count - 1)
        ReDim Var_Name_Big(Values_dt.Rows.Count - 1)
        ReDim tmp_Share(Values_dt.Rows.Count - 1)
        ReDim tmp_Price_Commercial(Values_dt.Rows.Count - 1)
        ReDim tmp_Real(Values_dt.Rows.Count - 1)
        ReDim tmp_Operational(Values_dt.Rows.Count - 1)
        ReDim tmp_Market_Effectiveness(Values_dt.Rows.Count - 1)
        ReDim y_Values(Values_dt.Rows.Count - 1)
        ReDim BarColor_Arr(Values_dt.Rows.Count - 1)
        If Values_dt.Rows.Count <> 0 Then

            ' Row layout depends on the variable. For most variables, column 0 is the brand name,
            ' which is also the Brand_Color key. Column 1 is the bar value, column 2 is the line
            ' value and column 3 is the label suffix. Example: the row ("A", 40, 35, 12) gives a
            ' bar of 40, a line point at 35 and the label "A (12)". For index 12, columns 2 to 6
            ' are five extra bar series, column 7 is the line and column 8 is the suffix.
            For y = 0 To Values_dt.Rows.Count - 1
                myRow = Values_dt.Rows(y)
                Final_Values(y) = myRow.Item(1)
                y_Values(y) = y
                BarColor_Arr(y) = Brand_Color(myRow.Item(0))
                ' The point's Z is its row index, and the GradientByColorValue fill reads that
                ' value to choose each bar's colour from BarColor_Arr.
                ptList.Add(New PointPair(x_Values(y), Final_Values(y), y_Values(y)))
                If TS_CBO_VARIABLE.SelectedIndex = 12 Then
                    tmp_Share(y) = myRow.Item(2)
                    tmp_Price_Commercial(y) = myRow.Item(3)
                    tmp_Operational(y) = myRow.Item(4)
                    tmp_Real(y) = myRow.Item(5)
                    tmp_Market_Effectiveness(y) = myRow.Item(6)
                    Variable_Values(y) = myRow.Item(7)
                    Var_Name_Big(y) = myRow.Item(0) & " (" & myRow.Item(8) & ")"
                Else
                    Variable_Values(y) = myRow.Item(2)
                    Var_Name_Big(y) = myRow.Item(0) & " (" & myRow.Item(3) & ")"
                End If


            Next
        End If
        Titlez = Values_dt.Columns(1).ColumnName
        myPane2.YAxis.Title.IsVisible = False
        myPane2.YAxis.Type = AxisType.Linear

        ' Index 12 draws six bars per brand: the main value plus the five series read from columns
        ' 2 to 6.
        If TS_CBO_VARIABLE.SelectedIndex = 12 Then
            Dim myrange As Color() = {Color.LightGreen, Color.White, Color.LightGreen}
            Dim myFill As New Fill(myrange)
            myFill.Type = FillType.GradientByColorValue
            myFill.SecondaryValueGradientColor = Color.Empty
            myFill.RangeMin = 1
            myFill.RangeMax = 2
            Dim myBar0 As BarItem = myPane2.AddBar(IIf(TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), ptList, Color.LightGreen)
            ' The legends follow column order. Columns 2, 3, 4, 5 and 6 appear as "Inver.",
            ' "Marca", "Price", "Oper." and "Real", whatever the array names suggest.
            Dim myBar1 As BarItem = myPane2.AddBar("Inver.", x_Values, tmp_Share, Color.Yellow)
            Dim myBar2 As BarItem = myPane2.AddBar("Marca", x_Values, tmp_Price_Commercial, Color.LightSalmon)
            Dim myBar3 As BarItem = myPane2.AddBar("Price", x_Values, tmp_Operational, Color.Orange)
            Dim myBar4 As BarItem = myPane2.AddBar("Oper.", x_Values, tmp_Real, Color.LightSkyBlue)
            Dim myBar5 As BarItem = myPane2.AddBar("Real", x_Values, tmp_Market_Effectiveness, Color.Black)
            myPane2.Legend.FontSpec.Size = 10
            ' The reference line's legend text is the column header of the line values, column 7
            ' here and column 2 in the other branch.
            Average_Variable_name = Values_dt.Columns(7).ColumnName
        Else
            Dim myBar0 As BarItem = myPane2.AddBar(IIf(TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), ptList, Color.LightGreen)
            ' A single brand gets a solid blue bar. Otherwise RangeMin 0 and RangeMax rows-1 map
            ' each bar's Z onto BarColor_Arr. With three rows, Z values 0, 1 and 2 pick colours 0,
            ' 1 and 2, so each bar takes its brand colour.
            If Values_dt.Rows.Count = 1 Then
                myBar0.Bar.Fill = New Fill(Color.Blue)
            Else
                myBar0.Bar.Fill = New Fill(BarColor_Arr)
            End If
            myBar0.Bar.Fill.Type = FillType.GradientByColorValue

            myBar0.Bar.Fill.RangeMin = 0
            myBar0.Bar.Fill.RangeMax = Values_dt.Rows.Count - 1

            ' Setting a secondary colour of White shades each bar toward white. Color.Empty keeps
            ' the fill flat.
            If TS_COLOR_Degrade.Checked Then
                myBar0.Bar.Fill.SecondaryValueGradientColor = Color.White
            Else
                myBar0.Bar.Fill.SecondaryValueGradientColor = Color.Empty
            End If
            Average_Variable_name = Values_dt.Columns(2).ColumnName
        End If

        ' Index 2 (total volume) gets no reference line. Every other variable gets a thick black
        ' dashed-symbol curve over the bars.
        If TS_CBO_VARIABLE.SelectedIndex <> 2 Then
            Dim myCurve As LineItem = myPane2.AddCurve(Average_Variable_name, x_Values, Variable_Values, Color.Black, SymbolType.HDash)
            myCurve.Line.Width = 3
        End If

        myPane2.Legend.Position = LegendPos.Top
        myPane2.Legend.IsHStack = True
        myPane2.Margin.Top = 4
        myPane2.Legend.IsVisible = True

        ' With a Text axis the labels are used in row order, one per point. The 70 degree angle
        ' set here is replaced by the refresh handler with 90 or 75.
        myPane2.XAxis.Scale.TextLabels = Var_Name_Big
        myPane2.XAxis.Scale.FontSpec.IsBold = True
        myPane2.XAxis.Scale.FontSpec.Size = 14
        myPane2.XAxis.Scale.FontSpec.Angle = 70
        myPane2.XAxis.Type = ZedGraph.AxisType.Text


        myPane2.XAxis.Title.IsVisible = True
        myPane2.XAxis.Scale.IsVisible = True
        myPane2.XAxis.IsVisible = True
        myPane2.XAxis.Scale.MagAuto = False
        myPane2.Y2Axis.IsVisible = True
        myPane2.YAxis.IsVisible = True
        myPane2.YAxis.Scale.IsVisible = True
        myPane2.YAxis.Scale.MagAuto = False
        myPane2.Y2Axis.Scale.MagAuto = False

        ' Formato and PuntoDecimal are indexed by the variable and give the tick format and the
        ' decimals of the bar labels.
        myPane2.YAxis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)
        myPane2.Y2Axis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)

        Dim I_MI2 As System.Drawing.Image
        ' The logo file is read on every redraw. FromFile throws if it is missing; a copy is
        ' kept so the file is closed straight away.
        Using logoFile As System.Drawing.Image = System.Drawing.Image.FromFile(Utilities.Logos_Dir & "Planner.jpg")
            I_MI2 = New System.Drawing.Bitmap(logoFile)
        End Using

        ' The logo sits near the bottom-right corner in pane-fraction coordinates. It is added to
        ' the master pane's object list, which is the list the dispose loop above walks.
        Dim Logo_Q As New ImageObj(I_MI2, New RectangleF(0.925F, 0.91F, 0.07F, 0.08F), CoordType.PaneFraction, AlignH.Right, AlignV.Top)

        myPane.GraphObjList.Add(Logo_Q)

        ' The chosen background colour is applied to zg1's master pane, not base's, so the two
        ' only match when zg1 is passed in.
        If TS_CKBX_BACHGRND.Checked Then
            Dim holderColor As Color = colorPickerButton1.SelectedColor
            zg1.MasterPane.Fill = New Fill(holderColor, holderColor, holderColor, 45)
            myPane2.Fill = New Fill(holderColor, holderColor, holderColor, 45)
            myPane2.Chart.Border.Color = Color.Black
            myPane2.Chart.Border.Width = 3
        Else
            myPane.Fill = New Fill(Color.White, Color.White, Color.White, 90)
            myPane2.Chart.Fill = New Fill(Color.White, Color.White, 45)
            myPane2.Chart.Border.Color = Color.Black
            myPane2.Fill = New Fill(DORVANEX_APP_COLOR, Color.WhiteSmoke, DORVANEX_APP_COLOR, 45)
        End If
        myPane2.Legend.Position = LegendPos.Top
        myPane2.Legend.IsHStack = True
        ' CreateBarLabels labels the bars already in the pane, so it has to run after every bar
        ' curve has been added.
        BarItem.CreateBarLabels(myPane2, True, PuntoDecimal(TS_CBO_VARIABLE.SelectedIndex))
        myPane.Add(myPane2)
        ' AxisChange recomputes the scale ranges for the new data. SetLayout then uses a Graphics
        ' from the form to size the single pane within the master pane.
        base.AxisChange()
        base.Invalidate()

        Using g As Graphics = CreateGraphics()
            myPane.SetLayout(g, PaneLayout.SquareRowPreferred)
        End Using

    End Sub

    ''' <summary>
    ''' Supplies the hover tooltip. For a pie slice, each hover toggles the label's visibility and
    ''' returns the label text.
    ''' </summary>
    Private Function MyPointValueEvent(ByVal control As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String Handles zg1.PointValueEvent

        If curve IsNot Nothing AndAlso curve.GetType() Is GetType(PieItem) Then
            If Not curve.Label.IsVisible Then
                curve.Label.IsVisible = True
            Else
                curve.Label.IsVisible = False
            End If
            Return curve.Label.Text
        End If

        ' For any other curve the point's value is returned as the tooltip.
        Return curve.Points(iPt).Y.ToString()

    End Function

    Private Sub Form1_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
    End Sub
    Private Sub SetSize()

    End Sub

    ''' <summary>
    ''' The item and its click handler are added to the menu that ZedGraph builds each time the
    ''' context menu opens.
    ''' </summary>
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder

        Dim X_As As ToolStripMenuItem
        Dim Focus_Store As New ToolStripMenuItem()
        Focus_Store.Name = "Focus-STORE"
        Focus_Store.Tag = "Focus On STORE"
        Focus_Store.Text = "Focus On STORE"
        X_As = Focus_Store
        AddHandler X_As.Click, AddressOf AddBetaPoint
        menu.Items.Add(X_As)

    End Sub
    Private Sub AddBetaPoint(sender As Object, args As EventArgs)


    End Sub

    Private Sub Zg1_ZoomEvent(control As ZedGraphControl, oldState As ZoomState, newState As ZoomState) Handles zg1.ZoomEvent

    End Sub
    ''' <summary>
    ''' The product's volume unit is read first because several variable names end with it. Each
    ''' array has 13 entries, matching combo indexes 0 to 12.
    ''' </summary>
    Private Sub Btn_Run_Pres_Click(sender As Object, e As EventArgs) Handles TS_btn_Refresh.Click
        unit = BD.QueryView("Select VOL_UNIT From PRODS Where Ref_Prod=" & cbo_product.ComboBox.SelectedValue).Rows(0).Item(0)

        If Language = "Spanish" Then
            Var_Name = {"PARTICIPACIÓN ESTACIONES", "PARTICIPACIÓN MERCADO (%VENTAS)", "VOLUMEN TOTAL " & unit, "EFECTIVIDAD MERCADO", "VOLUMEN PROMEDIO " & unit, "VOLUMEN UBICACIÓN " & unit, "EFECTIVIDAD UBICACIONAL (VOL REAL/Vol UBIC) ", "NIVEL DE INVERSIÓN (Evaluación)", "CONTRIBUCIÓN DE LA MARCA (Evaluación)", "P. COMERCIALES (Evaluación)", "PRECIO (Evaluación)", "EFECTIVIDAD OPERACIONAL (VOL REAL/VOL OPER) ", "DESEMPEÑO DE REDES " & unit}
            Nombre_Producto = {" - GAS", " - DSL", " - T-C", " - GNV"}
        ElseIf Language = "Portuguese" Then
            Var_Name = {"PARTICIPAÇÃO POSTOS", "PARTICIPAÇÃO MERCADO (%VENDAS)", "VOLUME TOTAL " & unit, "EFFECTIVIDADE MERCADO", "VOLUME MEDIO " & unit, "VOLUME LOCALIZAÇÃO " & unit, "EFECTIVIDADE LOCACIONAL (VOL REAL/Vol LOCAL) ", "NIVEL DE INVESTIMENTO (Avaliação)", "CONTRIBUIÇÃO DA MARCA (Avaliação)", "P. COMERCIAIS (Avaliação)", "PREÇO (Avaliação)", "EFECTIVIDADE OPERACIONAL (VOL REAL/VOL OPER) ", "DESEMPENHO DAS REDES " & unit}
            Nombre_Producto = {" - GAS", " - DSL", " - T-C", " - GNV"}
        Else
            ' The first English name depends on Model. This branch does not assign
            ' Nombre_Producto, so it keeps whatever value it already had.
            Var_Name = {If(Model = "JPCST", "Store Share", "Outlet Share"), "Market Share (% Sales)", "Total Volume " & unit, " Market Effectiveness", "Average Volume " & unit, "Location Volume " & unit, "Location Effectiveness", "Facility Score ", "Brand Contribution " & unit, " Tangible Operational Practices - Score", "Price Score", "Operational effectiveness", "Network Performance " & unit}

        End If
        ' In the brands view, indexes 0 and 1 draw a pie and 2 and above draw bars. The angles set
        ' after drawing override those set inside the drawing methods.
        If Marcas.Checked = True Then
            If TS_CBO_VARIABLE.ComboBox.SelectedIndex <= 1 Then 'Pie graph
                CreatePieGraph(zg1)
                zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 45
            ElseIf TS_CBO_VARIABLE.ComboBox.SelectedIndex >= 2 Then 'Bar Graph
                Bar_Graphs(zg1)
                If TS_Vertical_labels.Checked Then
                    zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 90
                Else
                    zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 75
                End If
            End If
        ElseIf TYP_OP.Checked Then
            ' In the type-of-operation view, index 12 draws nothing new, so the previous chart
            ' remains.
            If TS_CBO_VARIABLE.SelectedIndex <> 12 Then
                CreateTypeOpGraph(zg1)
            End If
        End If
        zg1.Invalidate()
        SetSize()
    End Sub

End Class
