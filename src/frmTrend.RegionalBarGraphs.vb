' Draws a regional comparison chart in a ZedGraph control for the variable and product chosen in
' the toolbar. The SQL text is read from a per-client regional-queries table and run, and each
' result row becomes one bar, one point on a black average line and one x-axis label. Brand_Color
' turns the name in column 0 into the bar's fill color, and Bind_Variable_Combo fills the variable
' combo from Var_Name. When variable index 12 is picked with the trend option checked, the query
' is read with extra columns and five more bar series are added.
Imports System
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports ZedGraph
Imports System.Drawing.Printing
Imports System.Math
Imports Syncfusion.Windows.Forms.Tools
Imports GMap
Imports Shapefile
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.String
Imports System.Reflection.Emit


Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Rebuilds the master pane from scratch on each call. Expected columns are the name (0), the
    ''' bar value (1), then either the average (2) and a label suffix (3), or for index 12 with
    ''' trend the five extra series (2 to 6), the average (7) and a label suffix (8).
    ''' </summary>
    Sub Regional_Bar_Graphs(ByVal base As ZedGraphControl)
        Dim Variable As String
        'Declaracion
        Dim MyPane As MasterPane = base.MasterPane
        MyPane.PaneList.Clear()
        Dim Fecha As String
        ' Only the first MKT row is read, and NZ turns a null date into an empty string for the
        ' title.
        Fecha = NZ(BD.QueryView("Select SRVY_DATE From MKT;").Rows(0).Item(0), "")

        'Titulo del Graph
        MyPane.Title.IsVisible = True
        ' Two-line title joined with vbLf: the market and variable name, then the upper-cased
        ' product description and the survey date.
        MyPane.Title.Text = Utilities.Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.SelectedIndex) & vbLf &
            BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue).Rows(0).Item(0).ToString & " - " & Fecha

        Dim myPane1 As GraphPane = New GraphPane
        myPane1.CurveList.Clear()
        ' Logo images added on earlier draws are disposed before the list is cleared, so their
        ' bitmaps are released now instead of waiting for the finalizer.
        For Each obj As GraphObj In MyPane.GraphObjList
            If TypeOf obj Is ZedGraph.ImageObj AndAlso CType(obj, ZedGraph.ImageObj).Image IsNot Nothing Then CType(obj, ZedGraph.ImageObj).Image.Dispose()
        Next
        MyPane.GraphObjList.Clear()
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim Average() As Double
        Dim Average2() As Double
        Dim bar() As Double
        Dim Eje_x_labels() As String
        Dim Future() As Double
        Dim Investment() As Double
        Dim Remodelation() As Double
        Dim CVS() As Double
        Dim VIS() As Double
        Dim colors() As System.Drawing.Color
        Dim X_axis() As Double
        Dim Totals As New PointPairList
        Try
            Dim XX As DataTable
            ' The table name ends with the client name of product 1. The row is chosen by ID equal
            ' to the combo index, so IDs must line up with Var_Name positions.
            XX = BD.QueryView("select `QUERY` from DORVANEX_GENERIC_TBLS.REGIONAL_QUERIES_" & NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0), "") & " where ID=" & Me.TS_CBO_VARIABLE.SelectedIndex)

            ' When there is no row, a message is shown and the sub ends with the panes already
            ' cleared.
            If XX.Rows.Count = 0 Then
                MsgBox("This variable doesnt have Regional Comparison")
                Exit Sub
            End If
            Sql_Strg = XX.Rows(0).Item(0)
            ' An empty query text ends the sub silently.
            If Sql_Strg = "" Then Exit Sub
            dt = BD.queryDataTable(Sql_Strg)
        Catch ex As Exception
            ' If the query fails, the error is shown and no chart is drawn.
            MsgBox("Error in query " & Var_Name(TS_CBO_VARIABLE.SelectedIndex))
        End Try
        ' A failed query (here or in BD, which shows its own message) leaves dt without columns.
        If dt.Columns.Count = 0 Then Exit Sub

        'Definen el fianl de los Array por la tabla
        ReDim Average(dt.Rows.Count - 1)
        ReDim Average2(dt.Rows.Count - 1)
        ReDim bar(dt.Rows.Count - 1)
        ReDim Eje_x_labels(dt.Rows.Count - 1)
        ReDim Future(dt.Rows.Count - 1)
        ReDim Investment(dt.Rows.Count - 1)
        ReDim Remodelation(dt.Rows.Count - 1)
        ReDim CVS(dt.Rows.Count - 1)
        ReDim VIS(dt.Rows.Count - 1)

        ReDim X_axis(dt.Rows.Count - 1)
        ReDim colors(dt.Rows.Count - 1)

        If dt.Rows.Count <> 0 Then
            For A = 0 To dt.Rows.Count - 1
                dr = dt.Rows(A)
                ' bar() is never assigned, so every X value passed to the bars and the average
                ' curve is 0.
                Average(A) = dr(1)
                X_axis(A) = A
                colors(A) = Brand_Color(dr(0))
                ' Z holds the row index and drives the per-bar gradient fill. For example, with 3
                ' rows, row 1 gets Z=1.
                Totals.Add(New PointPair(bar(A), Average(A), X_axis(A)))
                If Me.TS_CBO_VARIABLE.SelectedIndex = 12 And Me.TS_rb_TREND.Checked Then
                    Future(A) = dr(2)
                    Investment(A) = dr(3)
                    CVS(A) = dr(4)
                    Remodelation(A) = dr(5)
                    VIS(A) = dr(6)
                    Average2(A) = dr(7)
                    ' The label is the column 0 name followed by column 8 in parentheses, e.g.
                    ' "ESSO (12)" when column 8 is 12.
                    Eje_x_labels(A) = dr(0) & " (" & dr(8) & ")"

                Else
                    Average2(A) = dr(2)
                    Eje_x_labels(A) = dr(0) & " (" & dr(3) & ")"

                End If
            Next
        End If
        Variable = dt.Columns.Item(1).ColumnName


        myPane1.YAxis.Title.IsVisible = False
        myPane1.YAxis.Type = AxisType.Linear


        If Me.TS_CBO_VARIABLE.SelectedIndex = 12 And Me.TS_rb_TREND.Checked Then
            ' Color is taken from each point's Z inside RangeMin 1 to RangeMax 2. Z below 1 clamps
            ' to the first color and Z above 2 clamps to the last.
            Dim c() As System.Drawing.Color = {Color.LightGreen, Color.White, Color.LightGreen}
            Dim MyFill As New Fill(c)
            MyFill.Type = FillType.GradientByColorValue
            MyFill.SecondaryValueGradientColor = Color.White
            MyFill.RangeMin = 1
            MyFill.RangeMax = 2

            ' In this branch the index is always 12, so the IIf always yields "Ubic".
            Dim myBar As BarItem = myPane1.AddBar(IIf(Me.TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), Totals, Color.LightGreen)
            myBar.Bar.Fill = MyFill
            Dim myBar2 As BarItem = myPane1.AddBar("Inver.", bar, Future, Color.Yellow)
            Dim myBar21 As BarItem = myPane1.AddBar("Marca", bar, Investment, Color.LightSalmon)
            Dim myBar22 As BarItem = myPane1.AddBar("Price", bar, CVS, Color.Orange)
            Dim myBar23 As BarItem = myPane1.AddBar("Oper.", bar, Remodelation, Color.LightSkyBlue)
            Dim myBar24 As BarItem = myPane1.AddBar("Real", bar, VIS, Color.Black)
            myPane1.Legend.FontSpec.Size = 10
            ' The average line's legend text is the name of column 7 here and of column 2 in the
            ' other branch.
            Average_Variable_name = dt.Columns.Item(7).ColumnName

        Else
            Dim MyBar1 As BarItem = myPane1.AddBar(IIf(Me.TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), Totals, Color.LightGreen)
            MyBar1.Bar.Fill = New Fill(colors)
            MyBar1.Bar.Fill.Type = FillType.GradientByZ
            MyBar1.Bar.Fill.RangeMin = 0
            ' The gradient range spans Z from 0 to count-1, so row A picks colors(A). With 3 rows,
            ' Z=1 falls on colors(1). With one row the range is 0 to 0.
            MyBar1.Bar.Fill.RangeMax = dt.Rows.Count - 1
            MyBar1.Bar.Fill.SecondaryValueGradientColor = Color.Transparent
            Average_Variable_name = dt.Columns.Item(2).ColumnName


        End If

        'Agrega Linea de Promedio del Bar
        Dim curve_Average As LineItem = myPane1.AddCurve(Average_Variable_name, bar, Average2, Color.Black, SymbolType.HDash)
        ' HDash symbols put a short horizontal mark at each bar's average. The line width makes it
        ' stand out over the bars.
        curve_Average.Line.Width = 3

        myPane1.Legend.Position = LegendPos.Top
        myPane1.Legend.IsHStack = True
        myPane1.Legend.IsVisible = True

        'Cambia el formato de labels en el eje X para que se vean inclinadas
        myPane1.XAxis.Scale.TextLabels = Eje_x_labels
        myPane1.XAxis.Scale.FontSpec.IsBold = True
        myPane1.XAxis.Scale.FontSpec.Size = 8
        myPane1.XAxis.Scale.FontSpec.Angle = 90
        ' With a text axis the labels come from Eje_x_labels. Angle 90 writes them vertically so
        ' long names fit.
        myPane1.XAxis.Type = AxisType.Text

        myPane1.XAxis.Title.IsVisible = True
        myPane1.XAxis.Scale.IsVisible = True
        myPane1.XAxis.IsVisible = True
        myPane1.XAxis.Scale.FormatAuto = True

        ' With MagAuto off, axis values are not divided by a power of ten with a magnitude tag.
        ' Formato supplies the number format for the variable.
        myPane1.XAxis.Scale.MagAuto = False

        myPane1.Y2Axis.IsVisible = True
        myPane1.YAxis.IsVisible = True
        myPane1.YAxis.Scale.IsVisible = True
        myPane1.YAxis.Scale.MagAuto = False
        myPane1.Y2Axis.Scale.MagAuto = False

        myPane1.YAxis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)
        myPane1.Y2Axis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)

        'Agregar logo grade
        Dim grafica As System.Drawing.Image = System.Drawing.Image.FromFile(Logos_Dir & "Planner.jpg")
        ' The logo is loaded from disk on every draw and placed by pane fractions near the
        ' bottom-right corner. The next call disposes it through the loop above.
        Dim io As ZedGraph.ImageObj = New ZedGraph.ImageObj(grafica, New RectangleF(0.925, 0.91, 0.07, 0.08), ZedGraph.CoordType.PaneFraction, ZedGraph.AlignH.Right, ZedGraph.AlignV.Top)

        base.MasterPane.GraphObjList.Add(io)

        ' The master pane fill has the same color three times, which gives a solid steel-blue
        ' background.
        MyPane.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 90.0F)
        myPane1.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
        myPane1.Chart.Border.Color = Color.Black
        myPane1.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.LightSteelBlue, 45.0F)

        myPane1.Legend.Position = LegendPos.Top
        myPane1.Legend.IsHStack = True
        ' isBarCenter True centers the value labels inside the bars. PuntoDecimal gives the number
        ' format, and the labels go into myPane1's object list.
        BarItem.CreateBarLabels(myPane1, True, PuntoDecimal(TS_CBO_VARIABLE.SelectedIndex))
        MyPane.Add(myPane1)
        ' AxisChange must run after all curves are added so the scales fit the data. Invalidate
        ' then repaints the control.
        base.AxisChange()
        base.Invalidate()

        ' A Graphics from the form is needed to measure the layout. With a single pane,
        ' ForceSquare gives it the whole master area.
        Using g As Graphics = CreateGraphics()
            MyPane.SetLayout(g, PaneLayout.ForceSquare)
        End Using


    End Sub


    ''' <summary>
    ''' Trimming and upper-casing let "  esso" and "ESSO" match the same case. Names not listed,
    ''' including an empty string, fall to Indigo.
    ''' </summary>
    Function Brand_Color(ByVal Brando As String) As System.Drawing.Color
        Dim BR As String = Microsoft.VisualBasic.Trim(Brando).ToString.ToUpper
        Select Case BR
            Case "ESSO"
                Return Color.Red
            Case "TEXACO"
                Return Color.Black
            Case "MOBIL"
                Return Color.Blue
            Case "TERPEL"
                Return Color.OrangeRed
            Case "ACCEL"
                Return Color.Red
            Case "CARREFOUR"
                Return Color.GreenYellow
            Case "PETROBRAS"
                Return Color.LightGoldenrodYellow
            Case "ECOSPETROLEO"
                Return Color.LightYellow
            Case "SAVE"
                Return Color.LightGreen
            Case "BIOMAX"
                Return Color.DarkGreen
            Case "BRIO"
                Return Color.LawnGreen
            Case "PETROMIL"
                Return Color.LightBlue
            Case "FULLGAS"
                Return Color.WhiteSmoke
            Case "ZEUSS"
                Return Color.Aqua
            Case "SHELL"
                Return Color.LightGoldenrodYellow
            Case "ECOMAXX"
                Return Color.LightCyan
            Case "WHITE FLAG"
                Return Color.White
            Case "TOTAL"
                Return Color.Red
            Case "PUMA"
                Return Color.Green
            Case "TORAL"
                Return Color.Orange
            Case "GULF"
                Return Color.Orange
            Case "EXITO"
                Return Color.Yellow
            Case "GAZEL"
                Return Color.Gray
            Case "INDEPENDIENTE"
                Return Color.White
            Case "GN AUTO"
                Return Color.RoyalBlue
            Case "GNAUTO"
                Return Color.RoyalBlue
            Case "ON THE RUN"
                Return Color.LightYellow
            Case "MERCADITO"
                Return Color.Tomato
            Case "SUPER 7"
                Return Color.OrangeRed
            Case "FLASH MART"
                Return Color.LightBlue
            Case "FOOD MART"
                Return Color.Black
            Case "OTROS"
                Return Color.DarkViolet
            Case "OTHER"
                Return Color.DarkGray
            Case Else
                Return Color.Indigo
        End Select
    End Function

    Sub Bind_Variable_Combo()

        With TS_CBO_VARIABLE
            ' The combo's items are replaced with Var_Name. Index 2 becomes the default, so
            ' Var_Name needs at least three entries or setting SelectedIndex throws
            ' ArgumentOutOfRangeException.
            .Items.Clear() : .Items.AddRange(Var_Name) : .SelectedIndex = 2
        End With


    End Sub

End Class
