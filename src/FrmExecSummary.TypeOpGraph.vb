' Builds and draws a bar chart of one score per brand, split by type of operation, for the product
' chosen on the form. TypOPQuery first reads the product's rounded averages from VVSR_TAC, then
' returns the SQL that CreateTypeOpGraph runs against TYPE_OP_DATA joined to N_OUTLETS_TYPE_OP.
' CreateTypeOpGraph maps each returned row into one array per operation type, adds those arrays as
' bar series and can add a market-average line. It then places the single GraphPane in the
' control's MasterPane. Bind_Variable_Combo must fill TS_CBO_VARIABLE first, because its selected
' index picks the score, the number format and the label precision.
Imports ZedGraph
Imports System.Collections.Generic
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing
Imports ZALLALIA.Utilities
Imports Syncfusion.Windows.Forms

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Returns a SQL string, not data. Indice selects both the label matched against
    ''' TYPE_OP_DATA.Data and the market-average value that is embedded in the query.
    ''' </summary>
    Public Function TypOPQuery(Producto As Integer, Indice As Integer)
        Dim I As Integer

        I = Indice

        ' Each index here must line up with the position of the same variable in TS_CBO_VARIABLE,
        ' because the combo's SelectedIndex is passed in as Indice.
        VAR_SCR(0) = "Outlet Share"
        VAR_SCR(1) = "Market Share"
        VAR_SCR(3) = "Market Effectiveness"
        VAR_SCR(2) = "Total Market Volume"

        VAR_SCR(4) = "V1_vol"
        VAR_SCR(5) = "V2_Vol"

        VAR_SCR(6) = "Location Effectiveness"
        VAR_SCR(7) = "Fac_SCR"
        VAR_SCR(8) = "Brand Contribution"
        VAR_SCR(9) = "merch_scr"
        VAR_SCR(10) = "price_scr"
        VAR_SCR(11) = "Operational Effectiveness"

        ' Holds market averages for indices 0 to 11. The query below fills only 4 to 10, and
        ' indices 3, 6 and 11 are fixed at 1.
        Dim Prom_Mkt(11)

        Dim ds As New DataTable

        ' The seven averages come back by position and land in Prom_Mkt(4) to Prom_Mkt(10). The
        ' constant 1 column keeps Prom_Mkt(6) at 1.
        Sql_Strg = "SELECT Avg(" & Vol_TO_USE & "),Avg(loc_VOL), 1 as Loc_eff, Avg(FAC_SCR) As Fac_Scr, Avg(BA_SCR) As  BA_Scr, Avg(MERCH_SCR) As Merch_Scr, Avg(Price_SCR) As Price_Scr " _
                           & "FROM VVSR_TAC " _
                           & "WHERE CALC_VOL>0   " _
                           & "GROUP BY Ref_Prod having Ref_Prod =" & Producto & ";"

        Dim data_rw As DataRow
        Dim rs As DataTable = BD.queryDataTable(Sql_Strg)

        Prom_Mkt(3) = 1
        Prom_Mkt(6) = 1  ' Loc eff por ahora

        Prom_Mkt(11) = 1  ' Operational eff

        If rs.Rows.Count > 0 Then
            data_rw = rs.Rows(0)

            For ii = 0 To 6
                ' Int(x + 0.5) rounds halves up for positive averages, so an average of 12.5
                ' becomes 13 and 12.4 becomes 12.
                Prom_Mkt(4 + ii) = Int(data_rw(ii) + 0.5)
            Next ii

        End If

        ' The minimum outlet count is read from the text box each time the query is built, so only
        ' brands whose four type counts add up to more than this value are returned.
        Min_Outlets_Per_Brand = Min_N_OUTL.Text

        ' Column order matters to CreateTypeOpGraph, which reads OTHER as index 4 and the market
        ' average as index 10. The average's alias includes the number itself, for example `Mkt
        ' Avg 13`, so it can only be read by position.
        TypOPQuery = "SELECT  TYPE_OP_DATA.Brand, TYPE_OP_DATA.`CODO` AS CODO, TYPE_OP_DATA.`COCO` AS COCO, " _
                   & " TYPE_OP_DATA.`DODO` AS DODO, " _
                   & " TYPE_OP_DATA.`OTHER` AS OTHER, " _
                   & " N_OUTLETS_TYPE_OP.`1`, N_OUTLETS_TYPE_OP.`2`, " _
                   & " N_OUTLETS_TYPE_OP.`3`, N_OUTLETS_TYPE_OP.`4`, " _
                   & " (N_OUTLETS_TYPE_OP.`1`+ N_OUTLETS_TYPE_OP.`2`+N_OUTLETS_TYPE_OP.`3`+ N_OUTLETS_TYPE_OP.`4`) As BRAND_EDS, " _
                   & Int(Prom_Mkt(Indice) + 0.5) & " AS `Mkt Avg " & Int(Prom_Mkt(Indice) + 0.5) & "`, TYPE_OP_DATA.`BRAND TOTAL` " _
                   & " FROM TYPE_OP_DATA INNER JOIN N_OUTLETS_TYPE_OP ON (TYPE_OP_DATA.Product = N_OUTLETS_TYPE_OP.Product) AND (TYPE_OP_DATA.Brand = N_OUTLETS_TYPE_OP.Brand) " _
                   & " Where((TYPE_OP_DATA.Data=""" & VAR_SCR(Indice) & """) AND" _
                   & "(TYPE_OP_DATA.Product= " & Producto & " ))" _
                   & " And ((N_OUTLETS_TYPE_OP.`1`+ N_OUTLETS_TYPE_OP.`2`+N_OUTLETS_TYPE_OP.`3`+ N_OUTLETS_TYPE_OP.`4`) >" & Min_Outlets_Per_Brand & ") " _
                   & " Order by TYPE_OP_DATA.`BRAND TOTAL` Desc ;"

        rs.Dispose()

    End Function
    Public Sub Bind_Variable_Combo()
        Dim tscb_var As ComboBox = TS_CBO_VARIABLE.ComboBox
        tscb_var.Items.Clear()
        tscb_var.Items.AddRange(Var_Name)
        ' Starts on the fifth variable, so the first graph drawn uses VAR_SCR(4).
        tscb_var.SelectedIndex = 4
    End Sub
    ''' <summary>
    ''' Rebuilds the whole chart on each call. Any exception, including a missing LK label row, is
    ''' caught and shown as a message box, leaving the chart as it was.
    ''' </summary>
    Private Sub CreateTypeOpGraph(zgc As ZedGraph.ZedGraphControl)
        Try
            Dim MyPane As ZedGraph.MasterPane = zgc.MasterPane

            ' Removes the previous graph so that repeated calls replace it instead of stacking
            ' panes.
            MyPane.PaneList.Clear()

            MyPane.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            MyPane.Title.IsVisible = True
            MyPane.Title.FontSpec.IsBold = True
            ' The title joins market, variable, product and survey date, with the product and date
            ' on a second line.
            MyPane.Title.Text = Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.SelectedIndex) & vbLf & cbo_product.Text & " - " & Survey_Date

            ' Relleno de color al fondo general del gráfico
            If TS_CKBX_BACHGRND.Checked Then
                Dim Selected_color As Color = colorPickerButton1.SelectedColor

                MyPane.Fill = New Fill(Selected_color, Selected_color, Selected_color, 45.0F)
                If MyPane.PaneList.Count > 0 Then
                    MyPane(0).Chart.Fill = New Fill(Selected_color, Selected_color, Selected_color, 45.0F)
                End If
            Else

                MyPane.Fill = New Fill(DORVANEX_APP_COLOR, Color.WhiteSmoke, DORVANEX_APP_COLOR, 45.0F)
            End If
            MyPane.Legend.IsVisible = False
            MyPane.Legend.Position = LegendPos.TopCenter
            MyPane.Legend.IsHStack = True

            ' A new GraphPane is built on each call and added to the master pane only after all
            ' its series are set.
            Dim MyPane1 As New GraphPane()

            MyPane1.CurveList.Clear()
            MyPane1.GraphObjList.Clear()

            Dim dtable As New DataTable
            Dim DataRowTable As DataRow
            Dim Codo(), coco(), Dodo(), other(), Promedio(), Total(), other_var(), scr_price() As Double
            Dim Brand() As String
            Dim bar As ZedGraph.BarItem

            dtable = BD.queryDataTable(TypOPQuery(cbo_product.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex))

            ' All arrays get one slot per returned row. With zero rows ReDim(-1) gives empty
            ' arrays, so every bar series is empty.
            ReDim Brand(dtable.Rows.Count - 1)

            ReDim Codo(dtable.Rows.Count - 1)
            ReDim coco(dtable.Rows.Count - 1)
            ReDim Dodo(dtable.Rows.Count - 1)
            ReDim other(dtable.Rows.Count - 1)
            ReDim Promedio(dtable.Rows.Count - 1)
            ReDim Total(dtable.Rows.Count - 1)
            ReDim other_var(dtable.Rows.Count - 1)
            ReDim scr_price(dtable.Rows.Count - 1)

            If dtable.Rows.Count > 0 Then

                For ii = 0 To dtable.Rows.Count - 1

                    DataRowTable = dtable.Rows(ii)

                    Brand(ii) = DataRowTable("Brand") & " (" & DataRowTable("1") & "-" & DataRowTable("2") & "-" & DataRowTable("3") & "-" & DataRowTable("4") & " )"

                    ' For indices above 1, a type's score is copied only when that type has
                    ' outlets. Otherwise it keeps its default of 0, which also avoids reading a
                    ' value for a missing type.
                    If TS_CBO_VARIABLE.SelectedIndex > 1 Then

                        If DataRowTable("1") > 0 Then Codo(ii) = DataRowTable("CODO")
                        If DataRowTable("2") > 0 Then coco(ii) = DataRowTable("COCO")
                        If DataRowTable("3") > 0 Then Dodo(ii) = DataRowTable("DODO")
                        If DataRowTable("4") > 0 Then other(ii) = DataRowTable("OTHER")
                        Total(ii) = DataRowTable("Brand Total")

                    Else

                        ' For indices 0 and 1, a null score becomes 0. For example, a DBNull DODO
                        ' gives Dodo(ii) = 0.
                        Codo(ii) = Val(IIf(IsDBNull(DataRowTable("CODO")), 0, DataRowTable("CODO")))
                        coco(ii) = Val(IIf(IsDBNull(DataRowTable("COCO")), 0, DataRowTable("COCO")))
                        Dodo(ii) = Val(IIf(IsDBNull(DataRowTable("DODO")), 0, DataRowTable("DODO")))
                        Total(ii) = Val(IIf(IsDBNull(DataRowTable("Brand Total")), 0, DataRowTable("Brand Total")))
                        other(ii) = Val(IIf(IsDBNull(DataRowTable("OTHER")), 0, DataRowTable("OTHER")))

                    End If
                    ' Column 4 is OTHER. The value stored is the type 1 outlet count, or 0 when
                    ' OTHER is null.
                    other_var(ii) = Val(IIf(IsDBNull(DataRowTable(4)), 0, DataRowTable("1")))

                    ' Column 10 is the market average, which is the same on every row, so
                    ' scr_price draws as a flat line.
                    scr_price(ii) = Val(IIf(IsDBNull(DataRowTable(10)), 0, DataRowTable(10)))

                Next ii
            End If

            ' Takes the average from the last row, which equals every other row, and falls back to
            ' 0 when no rows came back.
            Average_Variable_name = IIf(Language = "Spanish", "Promedio Mercado - ", "Market Average - ") & Format(If(dtable.Rows.Count > 0, scr_price(dtable.Rows.Count - 1), 0.0), Formato(TS_CBO_VARIABLE.SelectedIndex))

            ' Legend names for the four operation types come from the LK lookup in the column
            ' named by Language. Base codes 1 to 4 match the CODO, COCO, DODO and OTHER series in
            ' that order.
            Dim Price_Eff_Name As String = BD.QueryView("Select " & Language & " From LK Where LK.LK_GRP_NAME='TYPE_OF_OPERATION' and base_code=1").Rows(0)(0)

            ' Only this first series is given X values (other_var). Every later series passes
            ' Nothing.
            bar = MyPane1.AddBar(If(Language = "Spanish", Price_Eff_Name, Price_Eff_Name), other_var, Codo, Color.Red)

            bar.Bar.Fill = New Fill(Color.Red, Color.White, Color.Red)

            Dim label_name As String = BD.QueryView("Select " & Language & " From LK Where LK.LK_GRP_NAME='TYPE_OF_OPERATION' and base_code=2").Rows(0)(0)
            bar = MyPane1.AddBar(If(Language = "Spanish", label_name, label_name), Nothing, coco, Color.Blue)
            bar.Bar.Fill = New Fill(Color.Blue, Color.White, Color.Blue)

            Dim label_name1 As String = BD.QueryView("Select " & Language & " From LK Where LK.LK_GRP_NAME='TYPE_OF_OPERATION' and base_code=3").Rows(0)(0)
            bar = MyPane1.AddBar(If(Language = "Spanish", label_name1, label_name1), Nothing, Dodo, Color.Green)
            bar.Bar.Fill = New Fill(Color.Green, Color.White, Color.Green)

            Dim label_name4 As String = BD.QueryView("Select " & Language & " From LK Where LK.LK_GRP_NAME='TYPE_OF_OPERATION' and base_code=4").Rows(0)(0)
            bar = MyPane1.AddBar(label_name4, Nothing, other, Color.OrangeRed)
            bar.Bar.Fill = New Fill(Color.Orange, Color.White, Color.Orange)


            ' The brand's all-network total is added last, so it sits to the right of the four
            ' type bars for each brand.
            bar = MyPane1.AddBar(If(Language = "Spanish", "TODA LA RED", "All Network"), Nothing, Total, Color.Green)
            bar.Bar.Fill = New Fill(Color.Black, Color.White, Color.Black)

            ' The average line is drawn only for indices 3 to 11 other than 8.
            If TS_CBO_VARIABLE.SelectedIndex > 2 And TS_CBO_VARIABLE.SelectedIndex <> 8 Then
                Dim Average_Line As LineItem = MyPane1.AddCurve(Average_Variable_name, Nothing, scr_price, Color.Black, SymbolType.HDash)
                Average_Line.Line.Width = 3
            End If

            MyPane1.XAxis.MajorTic.IsBetweenLabels = True

            MyPane1.XAxis.MajorGrid.IsVisible = True

            MyPane1.XAxis.MajorGrid.DashOff = 0

            ' Each text label reads as brand plus its outlet counts per type, as in "X (3-0-1-2
            ' )". The labels are rotated 75 degrees so long names fit.
            MyPane1.XAxis.Scale.TextLabels = Brand

            MyPane1.XAxis.Scale.FontSpec.Size = 9
            MyPane1.XAxis.Scale.FontSpec.IsBold = True
            MyPane1.XAxis.Scale.FontSpec.Family = "ARIAL"
            MyPane1.XAxis.Type = AxisType.Text
            MyPane1.XAxis.Scale.FontSpec.Angle = 75

            MyPane1.XAxis.Scale.MagAuto = False
            MyPane1.YAxis.Scale.MagAuto = False
            MyPane1.Y2Axis.Scale.MagAuto = False
            ' Formato and PuntoDecimal are both indexed by the same variable index, so the axis
            ' format and the bar-label format follow the chosen score.
            MyPane1.YAxis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)

            MyPane1.Chart.Fill = New Fill(Color.White, Color.White, 45.0F)

            ' Relleno de color al fondo del gráfico
            If TS_CKBX_BACHGRND.Checked Then
                Dim Selected_color As Color = colorPickerButton1.SelectedColor
                MyPane1.Border.Color = Color.Black
                MyPane1.Border.Width = 3
                MyPane1.Chart.Fill = New Fill(Selected_color, Selected_color, Selected_color, 45.0F)
            Else
                MyPane1.Chart.Border.GradientFill = New Fill(DORVANEX_APP_COLOR, DORVANEX_APP_COLOR, Color.White, 45.0F)
                MyPane1.Fill = New Fill(DORVANEX_APP_COLOR, DORVANEX_APP_COLOR, DORVANEX_APP_COLOR, 45.0F)
            End If


            ' Writes each bar's value above it, using the precision for the selected variable.
            ZedGraph.BarItem.CreateBarLabels(MyPane1, True, PuntoDecimal(TS_CBO_VARIABLE.SelectedIndex))

            ' AxisChange recomputes the scales from the data. It is called again after the pane
            ' joins the master pane, and Invalidate then repaints the control.
            zgc.AxisChange()
            MyPane.Add(MyPane1)
            zgc.AxisChange()
            zgc.Invalidate()

            ' SetLayout needs a Graphics to measure text. The form's Graphics is disposed right
            ' after the layout is computed.
            Using g As Graphics = CreateGraphics()
                MyPane.SetLayout(g, PaneLayout.SquareRowPreferred)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Looks up a brand's display color in BRAND_COLORS and returns WhiteSmoke when no row matches.
    ''' </summary>
    Public Function Brand_Color(Brando As String) As Color
        ' The whole table is queried on every call.
        Dim data As DataTable = BD.queryDataTable("SELECT * From BRAND_COLORS;")
        Dim encontrado As Boolean = False
        For i = 0 To data.Rows.Count - 1
            ' Only the argument is trimmed, and both sides are upper-cased. So " abc " matches a
            ' BR_NAME of "ABC", but a stored name with spaces around it never matches. The first
            ' matching row wins.
            If Trim(Brando.ToString.ToUpper) = data.Rows(i)("BR_NAME").ToString.ToUpper Then

                Brand_Color = ColorTranslator.FromHtml(data.Rows(i)("COLOR").ToString)
                Exit Function
            End If
        Next
        ' Reached only when no row matched, because a match exits the function early.
        If Not (encontrado) Then
            Brand_Color = Color.WhiteSmoke
        Else

        End If
    End Function

End Class
