' Builds a dashboard of one or two pie charts in a ZedGraph control for the product selected in
' the product combo box. The first pane is always rebuilt. Its title comes from a
' count-and-total-volume query, and its slices come from ByBrandQueryGenerator with index 0. A
' second pane, plus a master title, is built only when the variable combo box is at index 1. For
' each pane, Pie_Stuff fills the form-level values Pie_val, Colorcito, Displacement and Pie_Title,
' which Add_Pie then reads, so the two calls must stay in that order.
Option Strict Off
Option Explicit On

Imports ZALLALIA.Clases.Utilities
Imports ZALLALIA.Clases.Data_Base
Imports ZedGraph
Imports Microsoft.Web.WebView2.Core
Imports Syncfusion.Windows.Forms

Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "Dashboard"

    ''' <summary>
    ''' Empties the master pane, rebuilds each pane from fresh queries, then lays them out on the
    ''' given control.
    ''' </summary>
    Private Sub CreatePieGraph(ByVal zgc As ZedGraph.ZedGraphControl)

        ' get a reference to the MasterPane
        Dim myMaster As MasterPane = zgc.MasterPane

        ' initialize the MasterPane
        '-------------------------------------------------------------------------------
        ' Clean the Master Pane
        myMaster.PaneList.Clear()

        ' Set the master pane title
        myMaster.Title.IsVisible = False

        ' Add graph Panes that we need to display
        '-------------------------------------------------------------------------------
        Dim graphPane_First As New ZedGraph.GraphPane()

        ' This pane is always created, but it is only added to the master pane inside the
        ' variable-index-1 branch.
        Dim graphPane_Second As New ZedGraph.GraphPane()


        ' Clean Graph Pane Curves
        graphPane_First.CurveList.Clear()
        graphPane_First.GraphObjList.Clear()

        graphPane_Second.CurveList.Clear()
        graphPane_Second.GraphObjList.Clear()

        ' ----- PANE CORRESPONDING TO FIRST CHART ------
        'Customizing Pies Chart
        graphPane_First.Chart.Fill = New ZedGraph.Fill(Color.White, Color.Khaki, 45.0F)
        graphPane_First.Chart.Border.GradientFill = New ZedGraph.Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
        graphPane_First.Fill = New ZedGraph.Fill(System.Drawing.Color.SteelBlue, System.Drawing.Color.SteelBlue, System.Drawing.Color.SteelBlue, 45.0F)
        graphPane_First.Legend.IsVisible = False

        Dim data_table_VOL As New DataTable, data_table_VOL2 As DataTable
        Dim TotalSTO As String = ""
        Dim varChart As String = ""


        ' Returns one row: the count of this product's rows with positive volume, and their summed
        ' volume formatted with thousands separators. CInt means a non-numeric selected value
        ' throws here.
        Sql_Strg = "SELECT count(CALC_VOL), format(sum(calc_VOL),'###,###') FROM VVSR WHERE CALC_VOL>0 and Ref_Prod =" & CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue) & ";"
        data_table_VOL = queryDataTable(Sql_Strg)

        Dim querySTO As DataRow
        Dim StoreE As String = ""
        ' For any other Model, StoreE stays empty, so the English label is just the count followed
        ' by a space.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            StoreE = "Estaciones"
        ElseIf Model = "JPCST" Then
            StoreE = "Stores"
        Else

        End If

        ' With no row returned, TotalSTO and varChart keep their empty strings, so the titles show
        ' only the variable names.
        If data_table_VOL.Rows.Count > 0 Then

            querySTO = data_table_VOL.Rows(0)


            If Language = "Spanish" Then
                TotalSTO = querySTO(0).ToString() + " E/S en el Mercado"
                varChart = "Volumen Mercado - " & querySTO(1).ToString() & " " & unit
            ElseIf Language = "English" Then
                TotalSTO = querySTO(0).ToString() + " " + StoreE
                varChart = "Market Volume - " & querySTO(1).ToString() & " " & unit
            Else
                ' For other languages the count and StoreE are joined with no space, for example
                ' 12 and Stores give "12Stores in the Market".
                TotalSTO = querySTO(0).ToString() + StoreE + " in the Market"
                varChart = "Market Volume - " & querySTO(1).ToString() & " " & unit
            End If
        End If

        ' Set the titles and axis labels
        With graphPane_First
            ' vbLf puts the store count on a second title line under the first variable name.
            .Title.Text = Var_Name(0) & vbLf & TotalSTO
            .Title.FontSpec.IsItalic = False
            .Title.FontSpec.Size = 16
            .Title.FontSpec.Family = "ARIAL"
        End With

        data_table_VOL = New DataTable
        data_table_VOL.Columns.Clear()
        data_table_VOL.Rows.Clear()

        ' Index 0 requests data for the first variable; the second pane passes the combo's
        ' selected index instead.
        Sql_Strg = ByBrandQueryGenerator(TS_CBO_PRODUCT.ComboBox.SelectedValue, 0)
        data_table_VOL = queryDataTable(Sql_Strg)
        Pie_Stuff(data_table_VOL, 1) 'This Subroutine have to run before Add_Pie
        Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, data_table_VOL, graphPane_First)

        data_table_VOL.Dispose()
        data_table_VOL = Nothing

        ' Add the first pane to the MasterPane
        myMaster.Add(graphPane_First)


        ' ----- PANE CORRESPONDING TO Second CHART ------
        data_table_VOL2 = New DataTable
        data_table_VOL2.Columns.Clear()
        data_table_VOL2.Rows.Clear()

        ' When the index is not 1, the master pane keeps the hidden title set at the start and
        ' holds only the first pane.
        If Me.TS_CBO_VARIABLE.SelectedIndex = 1 Then

            Sql_Strg = ByBrandQueryGenerator(TS_CBO_PRODUCT.ComboBox.SelectedValue, Me.TS_CBO_VARIABLE.SelectedIndex)
            data_table_VOL2 = queryDataTable(Sql_Strg)
            Pie_Stuff(data_table_VOL2, 2) 'This Subroutine have to run before Add_Pie
            Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, data_table_VOL2, graphPane_Second)

            myMaster.Add(graphPane_Second)
            ' Set the Titles and axis labels
            With graphPane_Second
                ' varChart carries the total market volume from the first query into the second
                ' pane's title.
                .Title.Text = Var_Name(1) & vbLf & varChart
                .Title.FontSpec.IsItalic = False
                .Title.FontSpec.Size = 14
                .Title.FontSpec.Family = "ARIAL"
                .Legend.IsVisible = False

                'Customizing Pies Chart
                .Chart.Fill = New ZedGraph.Fill(Color.White, Color.Khaki, 45.0F)
                .Chart.Border.Color = Color.Black
                .Fill = New ZedGraph.Fill(System.Drawing.Color.SteelBlue, System.Drawing.Color.SteelBlue, System.Drawing.Color.SteelBlue, 45.0F)

                .Chart.IsRectAuto = True
                .IsFontsScaled = True
            End With


            ' Set the titles and axis labels
            myMaster.Title.IsVisible = True

            ' Takes Rows(0) of the PRODS lookup without checking it, so a product code with no
            ' PRODS row makes this line throw.
            myMaster.Title.Text = Market_Name & " - " & QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(TS_CBO_PRODUCT.ComboBox.SelectedValue)).Rows(0).Item(0).ToString()

            ' Fill the pane background with a color gradient
            With myMaster
                .Border.GradientFill = New ZedGraph.Fill(Color.LightSteelBlue, Color.LightSteelBlue, Color.LightSteelBlue, 45.0F)

                .Fill = New ZedGraph.Fill(System.Drawing.Color.SteelBlue, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.SteelBlue, 45.0F)

                'Configure Legend
                With .Legend
                    .IsVisible = False
                    .Position = ZedGraph.LegendPos.TopCenter
                    .IsHStack = True
                End With

            End With

        End If


        ' If the branch was skipped, this disposes the empty table created above rather than a
        ' query result.
        data_table_VOL2.Dispose()
        data_table_VOL2 = Nothing


        ' Tell ZedGraph to calculate the axis ranges
        zgc.AxisChange()

        ' Make sure the Graph gets redrawn
        zgc.Invalidate()

        ' Tell ZedGraph to calculate the chart sizes
        Using g As Graphics = CreateGraphics()

            ' SquareColPreferred sizes the one or two panes to the control, and the AxisChange
            ' that follows recomputes axis scaling for the new pane rectangles.
            myMaster.SetLayout(g, ZedGraph.PaneLayout.SquareColPreferred)
        End Using

        zgc.AxisChange()

    End Sub


#End Region


End Class
