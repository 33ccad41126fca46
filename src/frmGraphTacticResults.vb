Imports System.Data
Imports System.Windows.Forms
Imports ZedGraph
''' <summary>
''' Form that draws a grouped bar chart of volume components per product for one outlet under one
''' tactic, where TacID 0 is treated as the base case. The chart is built on the first tick of
''' Timer1 from the values stored by ini_.
''' </summary>
Public Class frmGraphTacticResults
    ''' <summary>
    ''' Outlet and tactic ids written by ini_ and read only by Timer1_Tick, which passes them to
    ''' Generate_Graph.
    ''' </summary>
    Dim MyOUTLID As Integer
    Dim MyGphTacID As Integer
    Public Sub New()
        ' Llamada necesaria para el diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only stores the ids and draws nothing, so it must run before Timer1 first ticks or the chart
    ''' is built for outlet 0 and tactic 0.
    ''' </summary>
    Public Sub ini_(ByVal OUTLID As Integer, ByVal TacID As Integer)
        MyOUTLID = OUTLID
        MyGphTacID = TacID
    End Sub
    ''' <summary>
    ''' Clears the pane's curves and graph objects first, so a repeated call replaces the chart
    ''' instead of stacking new bars on the old ones.
    ''' </summary>
    Private Sub Generate_Graph(ByVal OUTLID As Integer, ByVal TacID As Integer)
        Try
            Dim Real_Table As DataSet = New DataSet
            Dim Tac_Table As DataSet = New DataSet
            Dim strSQL As String
            Dim myPane As GraphPane = zg1.GraphPane
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()

            ' With TacID 0 the outlet label comes from OUTL and the suffix is "BASE CASE";
            ' otherwise the label comes from OUTL_TAC and the suffix is the TACTIC description. If
            ' a lookup returns no rows, Rows(0) throws and the outer Catch shows the message, with
            ' no title set.
            myPane.Title.Text = "Performance Analysis - " & If(TacID = 0, BD.QueryView("Select cast(Concat(OUTL_ID, ' ', OUTL_NAME) as char) From OUTL Where OUTL_ID=" & OUTLID.ToString).Rows(0).Item(0), BD.QueryView("Select cast(Concat(OUTL_ID, ' ', OUTL_NAME) as char) From OUTL_TAC Where OUTL_ID=" & OUTLID.ToString & " And TACTIC_ID=" & TacID.ToString).Rows(0).Item(0)) & " - " & If(TacID = 0, "BASE CASE", BD.QueryView("Select TACTIC_DESC from TACTIC where TACTIC_ID=" & TacID.ToString).Rows(0).Item(0))
            myPane.Title.FontSpec.Size = 20
            myPane.Title.FontSpec.IsBold = True
            myPane.XAxis.Title.Text = "Products"
            myPane.YAxis.Title.Text = "Volumen"
            Dim Fill_Table As DataTable = New DataTable
            Try
                ' The loop below reads these columns by position 0 to 6, so their order here must
                ' match. Only rows with CALC_VOL above zero are kept, and ordering by Ref_Prod
                ' sets the left-to-right order of the products on the X axis.
                strSQL = "Select Loc_Vol,FL_Vol, BRD_Vol, Price_Vol, OPer_Vol, CALC_AFT_CIERRE, Ref_Prod " & _
                    " from VVSR_TAC " & _
                    " Where OUTL_ID=" & OUTLID & " And TACTIC_ID=" & TacID & " and CALC_VOL>0 Order by Ref_Prod;"
                Fill_Table = BD.queryDataTable(strSQL)
                ' On no rows the method leaves after the pane was already cleared, so the chart is
                ' left empty.
                If Fill_Table.Rows.Count = 0 Then
                    MsgBox("it couldn't find the tactic")
                    Exit Sub
                End If
                Dim Fill As DataRow = Fill_Table.Rows(0)
                ' VB array bounds are upper indexes, so Rows.Count - 1 gives exactly one slot per
                ' row; for 3 rows each array holds indexes 0 to 2.
                Dim loc_v(Fill_Table.Rows.Count - 1) As Double
                Dim fl_vol(Fill_Table.Rows.Count - 1) As Double
                Dim brd_vol(Fill_Table.Rows.Count - 1) As Double
                Dim pri_vol(Fill_Table.Rows.Count - 1) As Double
                Dim oper_vol(Fill_Table.Rows.Count - 1) As Double
                Dim calc_vol(Fill_Table.Rows.Count - 1) As Double
                Dim CATEGORY_NAME(Fill_Table.Rows.Count - 1) As String
                Dim Loc_Vol() As String 'Pasa a cadena de caracteres
                ' Ref_Prod is used directly as an index into this label array. For a model other
                ' than JPCST, Ref_Prod 2 labels its bars "DSL". A Ref_Prod outside 0 to 4 throws
                ' inside the inner Try, and its Catch shows the message.
                If Model = "JPCST" Then
                    Loc_Vol = New String() {"", "T-C", "", "", ""}
                Else
                    Loc_Vol = New String() {"", "GAS", "DSL", "T-C", "GNV"}
                End If
                Dim bar1 As BarItem
                For i = 0 To Fill_Table.Rows.Count - 1

                    loc_v(i) = NZ(Fill_Table.Rows(i).Item(0), 0)
                    fl_vol(i) = NZ(Fill_Table.Rows(i).Item(1), 0)
                    brd_vol(i) = NZ(Fill_Table.Rows(i).Item(2), 0)
                    pri_vol(i) = NZ(Fill_Table.Rows(i).Item(3), 0)
                    oper_vol(i) = NZ(Fill_Table.Rows(i).Item(4), 0)
                    calc_vol(i) = NZ(Fill_Table.Rows(i).Item(5), 0)
                    CATEGORY_NAME(i) = Loc_Vol(Fill_Table.Rows(i).Item(6))
                Next
                ' Each AddBar adds one series with one bar per product row. The legend text and
                ' the gradient Fill set the look, and the Fill replaces the solid colour passed to
                ' AddBar, which is why Brand and Price still differ although both pass Color.Red.
                bar1 = myPane.AddBar("Loc", Nothing, loc_v, Color.Green)
                bar1.Bar.Fill = New Fill(Color.MediumSeaGreen, Color.White, -45)
                bar1 = myPane.AddBar("Inver", Nothing, fl_vol, Color.YellowGreen)
                bar1.Bar.Fill = New Fill(Color.Yellow, Color.White, -45)

                bar1 = myPane.AddBar("Brand", Nothing, brd_vol, Color.Red)
                bar1.Bar.Fill = New Fill(Color.Tomato, Color.White, -45)

                bar1 = myPane.AddBar("Price", Nothing, pri_vol, Color.Red)
                bar1.Bar.Fill = New Fill(Color.Orange, Color.White, -45)
                bar1 = myPane.AddBar("Oper", Nothing, oper_vol, Color.Blue)
                bar1.Bar.Fill = New Fill(Color.LightSkyBlue, Color.White, -45)
                bar1 = myPane.AddBar("Real", Nothing, calc_vol, Color.Black)
                bar1.Bar.Fill = New Fill(Color.White, Color.Black, -45)


                ' Display the X axis tic marks between labels
                myPane.XAxis.MajorTic.IsBetweenLabels = True
                ' Display major grid lines on the X axis
                myPane.XAxis.MajorGrid.IsVisible = True
                ' Make the grid lines solid
                myPane.XAxis.MajorGrid.DashOff = 0
                ' Tell the X axis to get its tic labels from the CATEGORY_NAME string array
                myPane.XAxis.Scale.TextLabels = (CATEGORY_NAME)
                ' Make the tic labels large and bold
                myPane.XAxis.Scale.FontSpec.IsBold = True
                myPane.XAxis.Scale.FontSpec.Size = 14
                ' Set the type to Text
                myPane.XAxis.Type = AxisType.Text
                ' Fill the chart area with a gradient
                myPane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)
                ' Fill the pane background with a color
                myPane.Fill = New Fill(Color.FromArgb(250, 250, 255))
                ' Let the PaneBase class handle the axis calculation
                zg1.AxisChange()
                myPane.Legend.FontSpec.Size = 10
                Try
                    ' Values are written with a thousands separator. Any failure here is ignored,
                    ' so the chart is still shown, only without value labels.
                    BarItem.CreateBarLabels(zg1.GraphPane, True, "#,###", "Arial", 16, Color.Black, True, False, False)
                Catch ex As Exception

                End Try

                zg1.Invalidate()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Timer1 is used as a one-shot: the first tick applies the background, builds the chart from
    ''' the ids stored by ini_, and then disables itself so the chart is not rebuilt on later ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DORVANEX_SKIN.DORVANEX_background(Me, Logos_Dir + "DORVANEX1.bmp")
        Generate_Graph(MyOUTLID, MyGphTacID)
        Timer1.Enabled = False

    End Sub
End Class
