Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ZALLALIA.BCGMAIN
Imports BCGM = ZALLALIA.BCGMAIN
Imports Syncfusion.Windows.Forms.Chart
Imports System.Windows.Forms.DataVisualization.Charting
Imports ZedGraph
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms.Grid
Imports System.Data.SqlTypes
Imports System.Security.Cryptography
Imports Syncfusion.Windows.Forms
Imports System.Runtime.InteropServices.ComTypes
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports Syncfusion.Drawing
Imports System.Linq
Imports System.Data.Common
Imports Syncfusion.XlsIO
Imports Syncfusion
Imports System.Data.SqlClient
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.ComponentModel
Imports System.Data.OleDb

Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Adds one slice per row of dtPie to mypane, up to twelve slices. pie_val, Colorcito,
    ''' Displacement and Pie_Title are read by position and must line up with dtPie.Rows, so that
    ''' index i in every array describes the same brand as row i. The highlighting loops depend on
    ''' this, because row j restyles slice j + 1. Rows.Count only chooses the branch. Slice values
    ''' and labels always come from the arrays and never from the table. Each array, and Color2,
    ''' needs at least as many entries as the branch reads, or an IndexOutOfRangeException is
    ''' thrown. Any slices added before the failing index stay on mypane.
    ''' </summary>
    Sub Add_Pie(pie_val() As Double, ByVal Colorcito() As Color, ByVal Displacement() As Double, Pie_Title As String(), dtPie As DataTable, mypane As GraphPane)

        ' Reused by every highlighting loop below. It holds only the row currently being checked.
        Dim row3 As DataRow

        ' Exactly one branch runs, chosen by row count. Each branch declares its own pieItem
        ' variables, so a slice's style can only be changed inside the branch that created it.
        If dtPie.Rows.Count = 1 Then
            ' In AddPieSlice, the third argument is the second colour of the gradient fill. The
            ' fourth is the fill angle in degrees, and the fifth is how far the slice is pulled
            ' out, as a fraction of the radius. The slice itself shows only the percent, so the
            ' title text is what the legend shows. Format with "###,###" rounds to whole numbers
            ' and groups digits by the current culture, so 1234567.6 becomes "1,234,568". A value
            ' of zero formats as an empty string, leaving "Title - ". The trailing vbLf adds an
            ' empty line after the text wherever it is drawn.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            ' With PieLabelType.Percent, ZedGraph shows each slice's share of the sum of all pie
            ' slices on the pane. mypane must therefore hold only this chart's slices when it is
            ' drawn, or the shares shrink. For example, values 600, 300 and 100 show 60%, 30% and
            ' 10%. A single row, as here, always shows 100%.
            pieItem1.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 2 Then
            ' Slices are appended to the pane in index order, so the pane holds pie_val(0) first
            ' and pie_val(1) second. Calling Add_Pie twice on the same pane appends a second set
            ' of slices. With values 600, 300 and 100, the doubled pane would show 30%, 15% and 5%
            ' for each copy.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            ' No branch from one to five rows checks dtPie against the client names. A client
            ' brand in a small chart keeps the label style AddPieSlice gave it. Client
            ' highlighting happens only with six to ten rows.
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 3 Then
            ' Worked format example: pie_val(2) = 0.4 rounds to zero under "###,###" and prints no
            ' digits, so its text is "Title - " plus the line feed. A value of 2.6 prints "3".
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            ' The percent is worked out from the slice values, not from the formatted text. A
            ' value of 0.4 still takes its small share even though its number in the text is
            ' blank.
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 4 Then
            ' Four rows is the largest branch in which every title ends with the line feed and
            ' every slice uses the 45-degree fill. From five rows on, the later slices are built
            ' differently.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 5 Then
            ' Five rows also has no highlighting loop. It differs from the four-row branch only in
            ' how the fifth slice is built.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            ' From the fifth slice on, this branch uses a 30-degree fill angle and drops the
            ' trailing line feed. That shortens these legend entries compared with the first four.
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            ' The five-row branch ends here. Nothing else touches these slices, so their label
            ' fonts stay as AddPieSlice created them.
            pieItem5.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 6 Then
            ' Six rows is the smallest chart that both builds slices and reads dtPie for client
            ' brands. Slices 5 and 6 are both built with the 30-degree fill and single-line text.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            ' Compares each row's Brand with the four client names. The table needs a "Brand"
            ' column, otherwise the row indexer throws an ArgumentException. Or does not
            ' short-circuit, so all four comparisons run on every row. The comparison is
            ' late-bound on Object and follows the project's Option Compare setting. Any number of
            ' rows can match, and each matching row restyles only its own slice.
            For j As Integer = 0 To dtPie.Rows.Count - 1 Step 1
                ' This branch runs only when Rows.Count is 6, so j runs from 0 to 5 and j + 1
                ' always matches one of the six cases below. No row falls through the Select.
                row3 = dtPie.Rows(j)
                ' A row whose Brand equals two of the names is still styled once, because the four
                ' results collapse into one If. Apart from case rules the match is exact, so a
                ' Brand of "X " with a trailing blank does not equal "X". Client_Name1 to
                ' Client_Name4 are not parameters, so each call compares against whatever values
                ' they hold at that moment.
                If row3("Brand") = Client_Name1 Or row3("Brand") = Client_Name2 Or row3("Brand") = Client_Name3 Or row3("Brand") = Client_Name4 Then
                    ' j is the zero-based row index, so j + 1 is the slice number. Row 0 maps to
                    ' pieItem1, and row 5 maps to pieItem6.
                    Select Case j + 1
                        ' Each AddPieSlice call creates a new slice, so the increment starts from
                        ' that slice's own label size. Each row is visited once, so a label grows
                        ' by exactly one step per call.
                        Case 1 : pieItem1.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem1.LabelDetail.FontSpec.Size = pieItem1.LabelDetail.FontSpec.Size + 1 : pieItem1.LabelDetail.FontSpec.IsBold = True
                        ' Highlighting changes only the label font. The slice's fill colours,
                        ' displacement and text stay as built above.
                        Case 2 : pieItem2.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem2.LabelDetail.FontSpec.Size = pieItem2.LabelDetail.FontSpec.Size + 1 : pieItem2.LabelDetail.FontSpec.IsBold = True
                        ' Marks the client slice's percent label blue and bold, and makes it one
                        ' point larger. For example, a 10-point label becomes 11. Each PieItem is
                        ' styled through its own LabelDetail.FontSpec.
                        Case 3 : pieItem3.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem3.LabelDetail.FontSpec.Size = pieItem3.LabelDetail.FontSpec.Size + 1 : pieItem3.LabelDetail.FontSpec.IsBold = True
                        Case 4 : pieItem4.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem4.LabelDetail.FontSpec.Size = pieItem4.LabelDetail.FontSpec.Size + 1 : pieItem4.LabelDetail.FontSpec.IsBold = True
                        ' pieItem5 was built with the 30-degree fill and no line feed. The styling
                        ' here leaves both unchanged and touches only its label font.
                        Case 5 : pieItem5.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem5.LabelDetail.FontSpec.Size = pieItem5.LabelDetail.FontSpec.Size + 1 : pieItem5.LabelDetail.FontSpec.IsBold = True
                        Case 6 : pieItem6.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem6.LabelDetail.FontSpec.Size = pieItem6.LabelDetail.FontSpec.Size + 1 : pieItem6.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next

        ElseIf dtPie.Rows.Count = 7 Then
            ' The nine-row through Else branches repeat this slice construction with different
            ' angles and line feeds. A change to how one slice is built usually has to be copied
            ' into every branch that builds that index.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            ' The seven-row and eight-row charts keep a 45-degree fill angle for every slice. Only
            ' the line feed stops after the fourth slice.
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 45.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 45.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 45.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))

            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            ' Uses the same matching rule as the six-row loop. With exactly seven rows, j + 1
            ' covers cases 1 to 7 and each case is handled.
            For j As Integer = 0 To dtPie.Rows.Count - 1 Step 1
                row3 = dtPie.Rows(j)
                If row3("Brand") = Client_Name1 Or row3("Brand") = Client_Name2 Or row3("Brand") = Client_Name3 Or row3("Brand") = Client_Name4 Then
                    Select Case j + 1
                        ' In the seven-row chart, a client label in the first, second or seventh
                        ' position grows two points. In the third to sixth position it grows one
                        ' point.
                        Case 1 : pieItem1.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem1.LabelDetail.FontSpec.Size = pieItem1.LabelDetail.FontSpec.Size + 2 : pieItem1.LabelDetail.FontSpec.IsBold = True
                        Case 2 : pieItem2.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem2.LabelDetail.FontSpec.Size = pieItem2.LabelDetail.FontSpec.Size + 2 : pieItem2.LabelDetail.FontSpec.IsBold = True
                        Case 3 : pieItem3.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem3.LabelDetail.FontSpec.Size = pieItem3.LabelDetail.FontSpec.Size + 1 : pieItem3.LabelDetail.FontSpec.IsBold = True
                        Case 4 : pieItem4.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem4.LabelDetail.FontSpec.Size = pieItem4.LabelDetail.FontSpec.Size + 1 : pieItem4.LabelDetail.FontSpec.IsBold = True
                        Case 5 : pieItem5.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem5.LabelDetail.FontSpec.Size = pieItem5.LabelDetail.FontSpec.Size + 1 : pieItem5.LabelDetail.FontSpec.IsBold = True
                        Case 6 : pieItem6.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem6.LabelDetail.FontSpec.Size = pieItem6.LabelDetail.FontSpec.Size + 1 : pieItem6.LabelDetail.FontSpec.IsBold = True
                        ' Worked example: if a label starts at 10 points, a client in row 0 or row
                        ' 6 ends at 12 points. A client in rows 2 to 5 ends at 11.
                        Case 7 : pieItem7.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem7.LabelDetail.FontSpec.Size = pieItem7.LabelDetail.FontSpec.Size + 2 : pieItem7.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next

        ElseIf dtPie.Rows.Count = 8 Then
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 45.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 45.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 45.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 45.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))

            ' In this branch the highlighting loop runs before LabelType is set. Every slice here
            ' is added without a trailing line feed from the fifth slice on.
            For j As Integer = 0 To dtPie.Rows.Count - 1 Step 1
                ' With exactly eight rows, j + 1 reaches every case from 1 to 8. Each client row
                ' is restyled wherever it sits in the table.
                row3 = dtPie.Rows(j)
                If row3("Brand") = Client_Name1 Or row3("Brand") = Client_Name2 Or row3("Brand") = Client_Name3 Or row3("Brand") = Client_Name4 Then
                    Select Case j + 1
                        ' From eight rows on, a highlighted label grows two points, for example 10
                        ' to 12.
                        Case 1 : pieItem1.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem1.LabelDetail.FontSpec.Size = pieItem1.LabelDetail.FontSpec.Size + 2 : pieItem1.LabelDetail.FontSpec.IsBold = True
                        Case 2 : pieItem2.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem2.LabelDetail.FontSpec.Size = pieItem2.LabelDetail.FontSpec.Size + 2 : pieItem2.LabelDetail.FontSpec.IsBold = True
                        Case 3 : pieItem3.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem3.LabelDetail.FontSpec.Size = pieItem3.LabelDetail.FontSpec.Size + 2 : pieItem3.LabelDetail.FontSpec.IsBold = True
                        Case 4 : pieItem4.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem4.LabelDetail.FontSpec.Size = pieItem4.LabelDetail.FontSpec.Size + 2 : pieItem4.LabelDetail.FontSpec.IsBold = True
                        Case 5 : pieItem5.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem5.LabelDetail.FontSpec.Size = pieItem5.LabelDetail.FontSpec.Size + 2 : pieItem5.LabelDetail.FontSpec.IsBold = True
                        Case 6 : pieItem6.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem6.LabelDetail.FontSpec.Size = pieItem6.LabelDetail.FontSpec.Size + 2 : pieItem6.LabelDetail.FontSpec.IsBold = True
                        Case 7 : pieItem7.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem7.LabelDetail.FontSpec.Size = pieItem7.LabelDetail.FontSpec.Size + 2 : pieItem7.LabelDetail.FontSpec.IsBold = True
                        Case 8 : pieItem8.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem8.LabelDetail.FontSpec.Size = pieItem8.LabelDetail.FontSpec.Size + 2 : pieItem8.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 9 Then
            ' The nine-row and ten-row branches build their first nine slices identically. An edit
            ' to one of those slices here normally needs the same edit in the ten-row branch.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            ' From nine rows on, fill angles run 45 for slices 1 to 4, 30 for slices 5 to 7, and
            ' 10 for slices 8 to 10.
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 30.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 10.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim pieItem9 As PieItem = mypane.AddPieSlice(pie_val(8), Colorcito(8), Color2(8), 10.0, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            ' The percent label type is set on every slice in every branch, so the legend carries
            ' the title and value while the slice carries the share.
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent
            pieItem9.LabelType = PieLabelType.Percent

            ' Uses the same matching and position rule as the smaller charts. Nine rows give j + 1
            ' values from 1 to 9, and all of them are handled.
            For j As Integer = 0 To dtPie.Rows.Count - 1 Step 1
                row3 = dtPie.Rows(j)
                If row3("Brand") = Client_Name1 Or row3("Brand") = Client_Name2 Or row3("Brand") = Client_Name3 Or row3("Brand") = Client_Name4 Then
                    Select Case j + 1
                        Case 1 : pieItem1.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem1.LabelDetail.FontSpec.Size = pieItem1.LabelDetail.FontSpec.Size + 2 : pieItem1.LabelDetail.FontSpec.IsBold = True
                        Case 2 : pieItem2.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem2.LabelDetail.FontSpec.Size = pieItem2.LabelDetail.FontSpec.Size + 2 : pieItem2.LabelDetail.FontSpec.IsBold = True
                        Case 3 : pieItem3.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem3.LabelDetail.FontSpec.Size = pieItem3.LabelDetail.FontSpec.Size + 2 : pieItem3.LabelDetail.FontSpec.IsBold = True
                        Case 4 : pieItem4.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem4.LabelDetail.FontSpec.Size = pieItem4.LabelDetail.FontSpec.Size + 2 : pieItem4.LabelDetail.FontSpec.IsBold = True
                        Case 5 : pieItem5.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem5.LabelDetail.FontSpec.Size = pieItem5.LabelDetail.FontSpec.Size + 2 : pieItem5.LabelDetail.FontSpec.IsBold = True
                        Case 6 : pieItem6.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem6.LabelDetail.FontSpec.Size = pieItem6.LabelDetail.FontSpec.Size + 2 : pieItem6.LabelDetail.FontSpec.IsBold = True
                        Case 7 : pieItem7.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem7.LabelDetail.FontSpec.Size = pieItem7.LabelDetail.FontSpec.Size + 2 : pieItem7.LabelDetail.FontSpec.IsBold = True
                        Case 8 : pieItem8.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem8.LabelDetail.FontSpec.Size = pieItem8.LabelDetail.FontSpec.Size + 2 : pieItem8.LabelDetail.FontSpec.IsBold = True
                        ' Same result as the other positions. The bold flag is set before the size
                        ' here, and the two do not depend on each other.
                        Case 9 : pieItem9.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem9.LabelDetail.FontSpec.IsBold = True : pieItem9.LabelDetail.FontSpec.Size = pieItem9.LabelDetail.FontSpec.Size + 2
                    End Select
                End If
            Next


        ElseIf dtPie.Rows.Count = 10 Then
            ' Ten rows is the largest chart that checks client brands. From eleven rows on, no
            ' label is restyled.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 30.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 10.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim pieItem9 As PieItem = mypane.AddPieSlice(pie_val(8), Colorcito(8), Color2(8), 10.0, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim pieItem10 As PieItem = mypane.AddPieSlice(pie_val(9), Colorcito(9), Color2(9), 10.0, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent
            pieItem9.LabelType = PieLabelType.Percent
            pieItem10.LabelType = PieLabelType.Percent

            ' The ten-row chart highlights the same way as the nine-row chart for positions 1 to
            ' 9.
            For j As Integer = 0 To dtPie.Rows.Count - 1 Step 1
                row3 = dtPie.Rows(j)
                If row3("Brand") = Client_Name1 Or row3("Brand") = Client_Name2 Or row3("Brand") = Client_Name3 Or row3("Brand") = Client_Name4 Then
                    ' With ten rows, j + 1 reaches 10, the only case not present in the nine-row
                    ' Select.
                    Select Case j + 1
                        Case 1 : pieItem1.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem1.LabelDetail.FontSpec.Size = pieItem1.LabelDetail.FontSpec.Size + 2 : pieItem1.LabelDetail.FontSpec.IsBold = True
                        Case 2 : pieItem2.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem2.LabelDetail.FontSpec.Size = pieItem2.LabelDetail.FontSpec.Size + 2 : pieItem2.LabelDetail.FontSpec.IsBold = True
                        Case 3 : pieItem3.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem3.LabelDetail.FontSpec.Size = pieItem3.LabelDetail.FontSpec.Size + 2 : pieItem3.LabelDetail.FontSpec.IsBold = True
                        Case 4 : pieItem4.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem4.LabelDetail.FontSpec.Size = pieItem4.LabelDetail.FontSpec.Size + 2 : pieItem4.LabelDetail.FontSpec.IsBold = True
                        Case 5 : pieItem5.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem5.LabelDetail.FontSpec.Size = pieItem5.LabelDetail.FontSpec.Size + 2 : pieItem5.LabelDetail.FontSpec.IsBold = True
                        Case 6 : pieItem6.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem6.LabelDetail.FontSpec.Size = pieItem6.LabelDetail.FontSpec.Size + 2 : pieItem6.LabelDetail.FontSpec.IsBold = True
                        Case 7 : pieItem7.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem7.LabelDetail.FontSpec.Size = pieItem7.LabelDetail.FontSpec.Size + 2 : pieItem7.LabelDetail.FontSpec.IsBold = True
                        Case 8 : pieItem8.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem8.LabelDetail.FontSpec.Size = pieItem8.LabelDetail.FontSpec.Size + 2 : pieItem8.LabelDetail.FontSpec.IsBold = True
                        Case 9 : pieItem9.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem9.LabelDetail.FontSpec.IsBold = True : pieItem9.LabelDetail.FontSpec.Size = pieItem9.LabelDetail.FontSpec.Size + 2
                        Case 10 : pieItem10.LabelDetail.FontSpec.FontColor = Color.Blue : pieItem10.LabelDetail.FontSpec.Size = pieItem10.LabelDetail.FontSpec.Size + 2 : pieItem10.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next

        ElseIf dtPie.Rows.Count = 11 Then
            ' The eleven-row, twelve-row and Else branches have no loop over dtPie. Their rows are
            ' only counted, so the Brand column is never read and its absence cannot throw here.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & vbLf)
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & vbLf)
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & vbLf)
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & vbLf)
            ' In the eleven-row chart, the fifth label still ends with a line feed. The sixth
            ' label onward does not.
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###") & vbLf)
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 30.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 10.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim pieItem9 As PieItem = mypane.AddPieSlice(pie_val(8), Colorcito(8), Color2(8), 10.0, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim pieItem10 As PieItem = mypane.AddPieSlice(pie_val(9), Colorcito(9), Color2(9), 10.0, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            ' The eleventh slice, and the twelfth in the branches below, go back to a 30-degree
            ' fill angle.
            Dim pieItem11 As PieItem = mypane.AddPieSlice(pie_val(10), Colorcito(10), Color2(10), 30.0, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent
            pieItem9.LabelType = PieLabelType.Percent
            pieItem10.LabelType = PieLabelType.Percent
            ' The eleven-row branch ends with the label types. Client brands keep the default
            ' label style at this size.
            pieItem11.LabelType = PieLabelType.Percent

        ElseIf dtPie.Rows.Count = 12 Then
            ' From twelve rows on, no label ends with a line feed, so every legend entry is a
            ' single line.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###"))
            ' The twelve-row and Else branches build identical slices, with the same indices, fill
            ' angles and single-line text.
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###"))
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###"))
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###"))
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 30.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 10.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim pieItem9 As PieItem = mypane.AddPieSlice(pie_val(8), Colorcito(8), Color2(8), 10.0, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim pieItem10 As PieItem = mypane.AddPieSlice(pie_val(9), Colorcito(9), Color2(9), 10.0, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            Dim pieItem11 As PieItem = mypane.AddPieSlice(pie_val(10), Colorcito(10), Color2(10), 30.0, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            ' pie_val(11) is the twelfth value. Only this branch and the Else branch read index
            ' 11.
            Dim pieItem12 As PieItem = mypane.AddPieSlice(pie_val(11), Colorcito(11), Color2(11), 30.0, Displacement(11), Pie_Title(11) & " - " & Format(pie_val(11), "###,###"))
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent
            pieItem9.LabelType = PieLabelType.Percent
            pieItem10.LabelType = PieLabelType.Percent
            pieItem11.LabelType = PieLabelType.Percent
            pieItem12.LabelType = PieLabelType.Percent

        Else
            ' Reached when dtPie has zero rows or more than twelve. With fifteen rows, only
            ' indices 0 to 11 become slices, so rows 12 to 14 are left out and the percents are
            ' shares of the first twelve values. With zero rows, twelve slices are still added
            ' from the arrays. Otherwise an IndexOutOfRangeException is thrown at the first index
            ' the arrays lack, and the slices added before it stay on mypane.
            Dim pieItem1 As PieItem = mypane.AddPieSlice(pie_val(0), Colorcito(0), Color2(0), 45.0, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###"))
            Dim pieItem2 As PieItem = mypane.AddPieSlice(pie_val(1), Colorcito(1), Color2(1), 45.0, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###"))
            Dim pieItem3 As PieItem = mypane.AddPieSlice(pie_val(2), Colorcito(2), Color2(2), 45.0, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###"))
            Dim pieItem4 As PieItem = mypane.AddPieSlice(pie_val(3), Colorcito(3), Color2(3), 45.0, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###"))
            Dim pieItem5 As PieItem = mypane.AddPieSlice(pie_val(4), Colorcito(4), Color2(4), 30.0, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim pieItem6 As PieItem = mypane.AddPieSlice(pie_val(5), Colorcito(5), Color2(5), 30.0, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim pieItem7 As PieItem = mypane.AddPieSlice(pie_val(6), Colorcito(6), Color2(6), 30.0, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim pieItem8 As PieItem = mypane.AddPieSlice(pie_val(7), Colorcito(7), Color2(7), 10.0, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim pieItem9 As PieItem = mypane.AddPieSlice(pie_val(8), Colorcito(8), Color2(8), 10.0, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim pieItem10 As PieItem = mypane.AddPieSlice(pie_val(9), Colorcito(9), Color2(9), 10.0, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            Dim pieItem11 As PieItem = mypane.AddPieSlice(pie_val(10), Colorcito(10), Color2(10), 30.0, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            ' Index 11 is the highest index read in this method, so twelve entries in each array,
            ' and in Color2, cover every branch.
            Dim pieItem12 As PieItem = mypane.AddPieSlice(pie_val(11), Colorcito(11), Color2(11), 30.0, Displacement(11), Pie_Title(11) & " - " & Format(pie_val(11), "###,###"))
            ' This branch highlights no client labels, whatever the row count.
            pieItem1.LabelType = PieLabelType.Percent
            pieItem2.LabelType = PieLabelType.Percent
            pieItem3.LabelType = PieLabelType.Percent
            pieItem4.LabelType = PieLabelType.Percent
            pieItem5.LabelType = PieLabelType.Percent
            pieItem6.LabelType = PieLabelType.Percent
            pieItem7.LabelType = PieLabelType.Percent
            pieItem8.LabelType = PieLabelType.Percent
            pieItem9.LabelType = PieLabelType.Percent
            pieItem10.LabelType = PieLabelType.Percent
            pieItem11.LabelType = PieLabelType.Percent
            ' The method does not refresh or redraw anything. Showing the new slices is left to
            ' the caller.
            pieItem12.LabelType = PieLabelType.Percent
        End If

    End Sub

End Class
