' Builds a trend bar chart on a ZedGraph control for the product and variable chosen in the
' toolbar, and handles the chart's events and refresh. Bar_Graphs clears the control's master pane
' and runs the by-brand query for the selection. It reads the list of comparison periods from
' TREND_ANALYSIS and adds one bar series per period. For product values up to 4 it also adds one
' level average line per period. The refresh button and the variable change both redraw through
' Bar_Graphs or Regional_Bar_Graphs, chosen by the region option, and the button then replaces the
' X label angle that Bar_Graphs set.
Imports System.Drawing.Drawing2D
Imports ZedGraph
Imports System.Drawing.Text
Imports System.Runtime.InteropServices


Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Rebuilds the whole chart in base on each call. DT is read as column 0 for the category name,
    ''' then one value column per TREND_ANALYSIS row, then one count column per row. For example,
    ''' with two periods, columns 1 and 2 hold values and columns 3 and 4 hold the counts shown as
    ''' "(n1-n2)" in the label. Only period counts 1 to 4 have a case; for any other count no bars
    ''' are added and the text labels stay unset.
    ''' </summary>
    Public Sub Bar_Graphs(ByVal base As ZedGraph.ZedGraphControl)

        Dim X_Axis() As String
        Dim Data_Gas() As Double
        Dim Data_Client() As Double
        Dim Data_Last_Measure() As Double
        Dim Data_Pre_Last_Measure() As Double
        Dim Data_Last_Year() As Double
        Dim Pre_Data_Last_Year() As Double
        Dim Prev_Data_Last_Year() As Double
        Dim Last_Data_Last_Year() As Double
        Dim Data_Avg_1() As Double
        Dim Data_Avg_2() As Double
        Dim Data_Avg_3() As Double
        Dim Data_Avg_4() As Double
        Dim CadTotal As String
        Dim row As DataRow

        Dim myMasterPane As MasterPane = base.MasterPane

        ' Logo images are loaded with Image.FromFile, which keeps the file open until the image is
        ' disposed, so the previous call's images are disposed here before Clear drops their
        ' panes.
        For Each oldPane As GraphPane In myMasterPane.PaneList
            For Each obj As GraphObj In oldPane.GraphObjList
                If TypeOf obj Is ImageObj AndAlso CType(obj, ImageObj).Image IsNot Nothing Then CType(obj, ImageObj).Image.Dispose()
            Next
        Next
        myMasterPane.PaneList.Clear()
        myMasterPane.Title.IsVisible = True
        ' The title has two lines: the market and variable name, then the description from PRODS
        ' for the selected product, all upper-cased at the next step. The product value goes
        ' through CInt before it is concatenated into the SQL.
        myMasterPane.Title.Text = Utilities.Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.SelectedIndex) & vbLf &
            BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue)).Rows(0).Item(0).ToString

        myMasterPane.Title.Text = myMasterPane.Title.Text.ToUpper
        Dim myPane As GraphPane = New GraphPane
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()


        Dim DT As New DataTable
        Try
            ' The variable index passed to the generator is one-based, hence SelectedIndex + 1;
            ' the text is kept in the class-level Sql_Strg.
            Sql_Strg = ByBrandQueryGenerator(TS_CBO_PRODUCT.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex + 1)
            DT = BD.queryDataTable(Sql_Strg)
        Catch ex As Exception
            ' On failure DT stays the empty table created above, so every array below is sized to
            ' zero elements. A query that BD itself reports (an empty one, for instance) also gives
            ' a table without columns, and the chart is drawn empty.
            MsgBox("Error in query " & Var_Name(TS_CBO_VARIABLE.SelectedIndex))
        End Try

        ' With an empty DT each ReDim gets upper bound -1, which yields zero-length arrays, so the
        ' row loop below does nothing and the chart has no categories.
        ReDim Data_Gas(DT.Rows.Count - 1)
        ReDim Data_Last_Measure(DT.Rows.Count - 1)
        ReDim X_Axis(DT.Rows.Count - 1)
        ReDim Data_Last_Year(DT.Rows.Count - 1)
        ReDim Prev_Data_Last_Year(DT.Rows.Count - 1)
        ReDim Data_Pre_Last_Measure(DT.Rows.Count - 1)
        ReDim Last_Data_Last_Year(DT.Rows.Count - 1)
        ' Ordered by id, so row 0 is the first period; the bar cases below pair the last
        ' TREND_ANALYSIS row with DT column 1 and row 0 with column n.
        Dim TRE As DataTable = BD.QueryView("select * from TREND_ANALYSIS order by id")

        ReDim Pre_Data_Last_Year(DT.Rows.Count - 1)
        ReDim Data_Avg_1(DT.Rows.Count - 1)
        ReDim Data_Avg_2(DT.Rows.Count - 1)
        ReDim Data_Avg_3(DT.Rows.Count - 1)
        ReDim Data_Avg_4(DT.Rows.Count - 1)

        ' Average lines are drawn only when the product value is 4 or less and the variable text
        ' maps to a column name below; otherwise only bars appear.
        If TS_CBO_PRODUCT.ComboBox.SelectedValue <= 4 Then
            For I = 0 To DT.Rows.Count - 1

                ' Zero-filled X values shared by every average line.
                Pre_Data_Last_Year(I) = 0
            Next

            ' Maps the visible variable text to the column averaged in each period's VVSR table;
            ' text that matches none leaves CadTotal empty and skips the averages.
            CadTotal = ""
            If TS_CBO_VARIABLE.ComboBox.Text = "Volume" Then
                CadTotal = "CALC_VOL"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Location" Then
                CadTotal = "LOC_VOL"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Area Scr" Then
                CadTotal = "AREA_SCR"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Traffic" Then
                CadTotal = "Traffic_SCR"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Demand" Then
                CadTotal = "DMD_SCR"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Facility" Then
                CadTotal = "FAC_SCR"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Merch" Then
                CadTotal = "Merch_SCR"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Brand" Then
                CadTotal = "BRD_VOL"
            ElseIf TS_CBO_VARIABLE.ComboBox.Text = "Price" Then
                CadTotal = "Price_SCR"
            End If

            If CadTotal <> "" Then

                ' One average line per TREND_ANALYSIS row, up to four; the row's BD column
                ' supplies the schema placed in front of VVSR.
                For I = 0 To TRE.Rows.Count - 1
                    If I = 0 Then
                        ' The single average is copied into every slot so the line runs level
                        ' across all categories; with 5 categories, Data_Avg_1 becomes five copies
                        ' of that value.
                        Data_Avg_1(0) = NZ(
                        BD.QueryView("select avg(" & CadTotal & ") from " & TRE.Rows(I).Item("BD") & ".VVSR where Ref_Prod=" &
                        CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue).ToString & "").Rows(0).Item(0), 0)
                        For K = 1 To DT.Rows.Count - 1
                            Data_Avg_1(K) = Data_Avg_1(0)
                        Next
                        Dim A1 As System.Drawing.Color
                        ' Colours are chosen so each average line matches the bar of the same
                        ' period. With 3 periods, row 0 is plotted as the Brown bar below
                        ' (Last_Data_Last_Year), so its line is Brown too.
                        Select Case TRE.Rows.Count

                            Case 1
                                A1 = System.Drawing.Color.Blue
                            Case 2
                                A1 = System.Drawing.Color.Green
                            Case 3
                                A1 = System.Drawing.Color.Brown
                            Case 4
                                A1 = System.Drawing.Color.Red

                        End Select

                        Dim MYCURVE90 As LineItem = myPane.AddCurve("AVG " & TRE.Rows(I).Item("alias"),
                         Pre_Data_Last_Year, Data_Avg_1, A1, SymbolType.Default)
                        MYCURVE90.Line.Width = 3
                        MYCURVE90.Symbol.Fill = New Fill(A1)

                    ElseIf I = 1 Then
                        Data_Avg_2(0) = NZ(
                        BD.QueryView("select avg(" & CadTotal & ") from " & TRE.Rows(I).Item("BD") & ".VVSR where Ref_Prod=" &
                        CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue).ToString & "").Rows(0).Item(0), 0)
                        For K = 1 To DT.Rows.Count - 1
                            Data_Avg_2(K) = Data_Avg_2(0)
                        Next
                        Dim A1 As System.Drawing.Color
                        ' Row 1 is the second-to-last bar set, so its colour is Blue with 2
                        ' periods, Green with 3 and Brown with 4.
                        Select Case TRE.Rows.Count

                            Case 1
                                A1 = System.Drawing.Color.Blue
                            Case 2
                                A1 = System.Drawing.Color.Blue
                            Case 3
                                A1 = System.Drawing.Color.Green
                            Case 4
                                A1 = System.Drawing.Color.Brown

                        End Select

                        Dim MYCURVE90 As LineItem = myPane.AddCurve("AVG " & TRE.Rows(I).Item("alias"),
                         Pre_Data_Last_Year, Data_Avg_2, A1, SymbolType.Default)
                        MYCURVE90.Line.Width = 3
                        MYCURVE90.Symbol.Fill = New Fill(A1)
                    ElseIf I = 2 Then
                        Data_Avg_3(0) = NZ(
                        BD.QueryView("select avg(" & CadTotal & ") from " & TRE.Rows(I).Item("BD") & ".VVSR where Ref_Prod=" &
                        CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue).ToString & "").Rows(0).Item(0), 0)
                        For K = 1 To DT.Rows.Count - 1
                            Data_Avg_3(K) = Data_Avg_3(0)
                        Next
                        Dim A1 As System.Drawing.Color
                        Select Case TRE.Rows.Count

                            Case 1
                                A1 = System.Drawing.Color.Blue
                            Case 2
                                A1 = System.Drawing.Color.Blue
                            Case 3
                                A1 = System.Drawing.Color.Blue
                            Case 4
                                A1 = System.Drawing.Color.Green

                        End Select

                        Dim MYCURVE90 As LineItem = myPane.AddCurve("AVG " & TRE.Rows(I).Item("alias"),
                         Pre_Data_Last_Year, Data_Avg_3, A1, SymbolType.Default)
                        MYCURVE90.Line.Width = 3
                        MYCURVE90.Symbol.Fill = New Fill(A1)
                    ElseIf I = 3 Then
                        Data_Avg_4(0) = NZ(
                        BD.QueryView("select avg(" & CadTotal & ") from " & TRE.Rows(I).Item("BD") & ".VVSR where Ref_Prod=" &
                        CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue).ToString & "").Rows(0).Item(0), 0)
                        For K = 1 To DT.Rows.Count - 1
                            Data_Avg_4(K) = Data_Avg_4(0)
                        Next
                        ' Row 3 exists only with four periods, where it pairs with the Red bar.
                        Dim A1 As System.Drawing.Color = System.Drawing.Color.Red

                        Dim MYCURVE90 As LineItem = myPane.AddCurve("AVG " & TRE.Rows(I).Item("alias"),
                         Pre_Data_Last_Year, Data_Avg_4, A1, SymbolType.Default)
                        MYCURVE90.Line.Width = 3
                        MYCURVE90.Symbol.Fill = New Fill(A1)
                    End If
                Next

            End If

        End If

        ReDim Data_Client(DT.Rows.Count - 1)

        Dim rowIndex As Integer

        rowIndex = 0

        Dim B = New PointPairList()
        ' Any non-zero row count is taken as True here.
        If DT.Rows.Count Then
            For I = 0 To DT.Rows.Count - 1
                row = DT.Rows(rowIndex)

                ' The row whose name equals Client_Name1, ignoring case, is marked 2, and every
                ' other row is marked 1.
                If UCase(row.Item(0)) = UCase(Client_Name1) Then
                    Data_Client(rowIndex) = 2
                Else
                    Data_Client(rowIndex) = 1
                End If

                ' PointPair(x, y, z) stores the client mark as the Z value.
                B.Add(New PointPair(Data_Last_Measure(rowIndex), Data_Gas(rowIndex), Data_Client(rowIndex)))

                ' Value columns fill the period arrays from DT column 1 upward, and the count
                ' columns after them are cast to whole numbers for the label. For example, with 3
                ' periods a row ("North", 120, 110, 95, 4, 4, 3) gives Data_Last_Year=120,
                ' Prev_Data_Last_Year=110, Last_Data_Last_Year=95 and the label "North (4-4-3)".
                Select Case TRE.Rows.Count

                    Case 1

                        Data_Last_Year(rowIndex) = NZ(row.Item(1), 0)
                        X_Axis(rowIndex) = row.Item(0) & " (" & CInt(NZ(row.Item(2), 0)) & ")"

                    Case 2
                        Data_Last_Year(rowIndex) = NZ(row.Item(1), 0)
                        Prev_Data_Last_Year(rowIndex) = NZ(row.Item(2), 0)
                        X_Axis(rowIndex) = row.Item(0) & " (" & CInt(NZ(row.Item(3), 0)) & "-" &
                                      CInt(NZ(row.Item(4), 0)) & ")"

                    Case 3
                        Data_Last_Year(rowIndex) = NZ(row.Item(1), 0)
                        Prev_Data_Last_Year(rowIndex) = NZ(row.Item(2), 0)
                        Last_Data_Last_Year(rowIndex) = NZ(row.Item(3), 0)
                        X_Axis(rowIndex) = row.Item(0) & " (" & CInt(NZ(row.Item(4), 0)) & "-" & CInt(NZ(row.Item(5), 0)) & "-" &
                                      CInt(NZ(row.Item(6), 0)) & ")"
                    Case 4
                        Data_Last_Year(rowIndex) = NZ(row.Item(1), 0)
                        Prev_Data_Last_Year(rowIndex) = NZ(row.Item(2), 0)
                        Last_Data_Last_Year(rowIndex) = NZ(row.Item(3), 0)
                        Data_Pre_Last_Measure(rowIndex) = NZ(row.Item(4), 0)
                        X_Axis(rowIndex) = row.Item(0) & " (" & CInt(NZ(row.Item(5), 0)) & "-" & CInt(NZ(row.Item(6), 0)) & "-" &
                                      CInt(NZ(row.Item(7), 0)) & "-" & CInt(NZ(row.Item(8), 0)) & ")"
                End Select
                ' rowIndex advances in step with I, so both always point at the same row.
                rowIndex = rowIndex + 1
            Next
        End If

        Dim myyy As String
        If DT.Columns.Count > 1 Then myyy = DT.Columns.Item(1).ColumnName
        myPane.YAxis.Title.IsVisible = False
        myPane.YAxis.Type = AxisType.Linear


        Dim cv1 As Color() = {Color.LightGreen, Color.White, Color.LightGreen}

        Dim fill1 As New Fill(cv1)
        fill1.Type = FillType.GradientByColorValue
        fill1.SecondaryValueGradientColor = Color.White
        fill1.RangeMin = 1
        fill1.RangeMax = 2
        ' DT column 1 is labelled with the last TREND_ANALYSIS row's alias and drawn Blue, column
        ' 2 with the row before it in Green, and so on. The legend lists series in the order they
        ' are added, so periods appear in reverse id order.
        Select Case TRE.Rows.Count

            Case 1
                myPane.AddBar(TRE.Rows(0).Item("alias"), Data_Last_Measure, Data_Last_Year, Color.Blue)
            Case 2
                myPane.AddBar(TRE.Rows(1).Item("alias"), Data_Last_Measure, Data_Last_Year, Color.Blue)
                myPane.AddBar(TRE.Rows(0).Item("alias"), Data_Last_Measure, Prev_Data_Last_Year, Color.Green)
            Case 3
                myPane.AddBar(TRE.Rows(2).Item("alias"), Data_Last_Measure, Data_Last_Year, Color.Blue)
                myPane.AddBar(TRE.Rows(1).Item("alias"), Data_Last_Measure, Prev_Data_Last_Year, Color.Green)
                myPane.AddBar(TRE.Rows(0).Item("alias"), Data_Last_Measure, Last_Data_Last_Year, Color.Brown)
            Case 4
                myPane.AddBar(TRE.Rows(3).Item("alias"), Data_Last_Measure, Data_Last_Year, Color.Blue)
                myPane.AddBar(TRE.Rows(2).Item("alias"), Data_Last_Measure, Prev_Data_Last_Year, Color.Green)
                myPane.AddBar(TRE.Rows(1).Item("alias"), Data_Last_Measure, Last_Data_Last_Year, Color.Brown)
                myPane.AddBar(TRE.Rows(0).Item("alias"), Data_Last_Measure, Data_Pre_Last_Measure, Color.Red)
        End Select
        myPane.Legend.FontSpec.Size = 10

        myPane.Legend.Position = LegendPos.Top
        myPane.Legend.IsHStack = True
        myPane.Legend.IsVisible = True


        ' The category labels built above replace numeric ticks. The angle of 70 set here lasts
        ' only when the caller does not override it, as the refresh button does.
        myPane.XAxis.Scale.TextLabels = X_Axis
        myPane.XAxis.Scale.FontSpec.IsBold = True
        myPane.XAxis.Scale.FontSpec.Size = 14
        myPane.XAxis.Scale.FontSpec.Angle = 70
        myPane.XAxis.Type = AxisType.Text
        myPane.XAxis.Title.IsVisible = True
        myPane.XAxis.Scale.IsVisible = True
        myPane.XAxis.IsVisible = True
        myPane.XAxis.Scale.MagAuto = False
        myPane.Y2Axis.IsVisible = True
        myPane.YAxis.IsVisible = True
        myPane.YAxis.Scale.IsVisible = True


        myPane.YAxis.Scale.MagAuto = False
        myPane.Y2Axis.Scale.MagAuto = False

        ' Both Y axes show their numbers in the same format, chosen by the selected variable.
        myPane.YAxis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)
        myPane.Y2Axis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)

        myMasterPane.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 90)

        myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45)

        myPane.Chart.Border.Color = Color.Black

        myPane.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.LightSteelBlue, 45)

        myPane.Legend.Position = ZedGraph.LegendPos.Top
        myPane.Legend.IsHStack = True


        ' Writes each bar's value beside it in that same format; it runs after all bars are added
        ' so that every series gets labels.
        ZedGraph.BarItem.CreateBarLabels(myPane, True, Formato(TS_CBO_VARIABLE.SelectedIndex))

        ' The logo is loaded again on every redraw, and the loop at the top disposes it on the
        ' next call. The rectangle is given in fractions of the pane, which places the logo near
        ' the lower-right corner.
        Dim img As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
        ' Create an ImageObj from the Image and specify the location
        ' and size coordinates
        Dim io As ImageObj = New ImageObj(img, New RectangleF(0.92F, 0.91F, 0.075F, 0.08F), CoordType.PaneFraction,
            AlignH.Right, AlignV.Top)

        ' Add the new ImageObj to the GraphObjList collection.
        myPane.GraphObjList.Add(io)

        myMasterPane.Add(myPane)



        ' Calculate the Axis Scale Ranges
        base.AxisChange()
        ' Invalidate comes after AxisChange so that the repaint uses the new ranges.
        base.Invalidate()

        ' SetLayout needs a Graphics to measure titles and legend; the form's Graphics is used and
        ' then released by Using.
        Using g As Graphics = CreateGraphics()
            myMasterPane.SetLayout(g, PaneLayout.SquareColPreferred)
        End Using
    End Sub


    ''' <summary>
    ''' Supplies the tooltip text for a hovered point. Curves labelled "Gas Data" show "EDS "
    ''' followed by the point's Tag. Any other curve returns the Boolean True, which the String
    ''' return type turns into "True".
    ''' </summary>
    Private Function MyPointValueEvent(ByVal control As ZedGraph.ZedGraphControl, ByVal pane As GraphPane,
                                       ByVal curve As CurveItem, ByVal iPt As Integer) As String Handles zg1.PointValueEvent

        Dim pt As PointPair = curve(iPt)
        If curve.Label.Text = "Gas Data" Then
            Return "EDS " + (pt.Tag).ToString
        Else
            Return True
        End If
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' Runs whenever ZedGraph builds the right-click menu, and appends one "Focus on STORE" item
    ''' whose click goes to AddBetaPoint.
    ''' </summary>
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraph.ZedGraphControl, ByVal menu As ContextMenuStrip,
                                     ByVal mousePt As Point,
                                     ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder

        Dim nodesMenuItem As New ToolStripMenuItem
        ' Custom menu items don't require a name, but if you intend to do a lot
        ' of processing on these events, it might be worthwhile
        nodesMenuItem.Name = "Focus-STORE"
        ' The Tag property is a great place to store data related to the menu item
        nodesMenuItem.Tag = "Focus on STORE"
        ' This is the user-defined Text property for the menu item.  This is what will
        ' actually appear on the context menu
        nodesMenuItem.Text = "Focus on STORE"

        ' Add the handler for our custom item.
        AddHandler nodesMenuItem.Click, AddressOf AddBetaPoint
        ' Add the custom item to the context menu
        menu.Items.Add(nodesMenuItem)

    End Sub

    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)

    End Sub


    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState,
                              ByVal newState As ZoomState) Handles zg1.ZoomEvent

    End Sub

    ''' <summary>
    ''' Refresh picks the regional or the standard chart according to the region option. For the
    ''' standard chart, the 70-degree label angle set inside Bar_Graphs is replaced with 90 when
    ''' vertical labels are checked and with 75 otherwise.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TS_REFRESH.Click
        If TS_rb_Region.Checked Then
            Regional_Bar_Graphs(zg1)
        Else
            Bar_Graphs(zg1)

            If TS_Vertical_labels.Checked Then
                ' MasterPane(0) is the only pane, added by Bar_Graphs just before.
                zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 90
            Else
                zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 75
            End If
        End If

        SetSize()
    End Sub

    ''' <summary>
    ''' Redraws the same way as the refresh button but without the angle override, so standard-chart
    ''' labels keep the 70 degrees set by Bar_Graphs.
    ''' </summary>
    Private Sub Variable_SelectedIndexChanged(sender As Object, e As EventArgs)
        If TS_rb_Region.Checked Then
            Regional_Bar_Graphs(zg1)
        Else
            Bar_Graphs(zg1)
        End If
    End Sub
End Class
