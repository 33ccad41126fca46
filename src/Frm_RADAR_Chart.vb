' Builds a radar chart for one outlet that compares the averaged scores of its trade area with the
' scores of individual outlets in that area. The caller passes the outlet id to Ini, which must
' happen before the form loads, because the Load handler runs Radar straight away using that id.
' Radar reads settings to build a spatial filter and queries VVSR_TAC joined to CR twice: once for
' averages and once for outlet rows ordered by distance. Each row becomes a nine-point radar
' series, and the axis-label handler maps X positions 0–8 to the labels array, so point indexes
' and label indexes must stay aligned.
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.Chart

Public Class Frm_RADAR_Chart
    ''' <summary>
    ''' The order matches point indexes 0–8 in Radar: index 0 "Volume" receives CALC_VOL and index 4
    ''' "Brand" receives BC_SCR.
    ''' </summary>
    Dim labels() As String = {"Volume", "Traffic", "Demand", "Facilities", "Brand", "Price", "Merch", "Area", "Oper Efft"}

    Private mOUTL_ID As Integer
    ''' <summary>
    ''' Stores the outlet to chart; call this before the form is shown, since Load reads mOUTL_ID at
    ''' once.
    ''' </summary>
    Sub Ini(id As Integer)
        mOUTL_ID = id
    End Sub
    Private Sub Radar()
        ' Clearing first means that running Radar again replaces the series instead of stacking
        ' them.
        ChartControl1.Series.Clear()
        ChartControl1.ChartArea.BorderColor = Color.LightYellow
        Dim series As ChartSeries
        Dim Series_Trafic1, Series_Trafic2, Series_Trafic3 As ChartSeries
        Dim Where_CLause = ""
        Dim Spatial_Col As String = ""
        ' TA_Source chooses the filter: 0 and 1 compare a CR distance column (ATCF or CONV_RATE)
        ' with the configured distance, and 2 keeps rows whose point lies inside the outlet's
        ' AREAS.BOUNDS. Any other value leaves both strings empty, so no spatial condition is
        ' appended.
        If My.Settings.TA_Source = 0 Then
            Spatial_Col = "ATCF"
            ' A KM distance is divided by 1.609344 before the comparison, so a TA_Distance of
            ' 16.09344 becomes 10. InvariantCulture keeps a dot as the decimal separator in the
            ' SQL text in every locale.
            Where_CLause = " AND CR." & Spatial_Col & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) & "  "
        ElseIf My.Settings.TA_Source = 1 Then
            Spatial_Col = "CONV_RATE"
            Where_CLause = " AND CR." & Spatial_Col & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) & "  "
        ElseIf My.Settings.TA_Source = 2 Then
            Spatial_Col = "CONV_RATE"
            ' Spatial_Col is still set in this branch because the second query rounds CR.CONV_RATE
            ' into Dist for ordering.
            Where_CLause = " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & mOUTL_ID & "), point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM)) "
        End If
        ' Averages each score over the filtered rows for the active tactic and product; the WHERE
        ' fixes a single REF_PROD, so grouping by it yields at most one row. Calc_Vol divided by
        ' 1000 and BC_SCR multiplied by 100 match the scaling of the second query. Oper_SCR is
        ' calculated volume as a percentage of oper volume, so 800 over 1000 gives 80.
        Dim dt As DataTable = BD.queryDataTable(" SELECT BR_NAME, AVG(VVSR_TAC.LOC_VOL) AS `LOC_VOL`, " &
            "  AVG(VVSR_TAC.Calc_Vol )/1000 AS `Calc_Vol`,  " &
            " AVG(VVSR_TAC.DMD_SCR) AS `DMD_SCR`,   " &
            " AVG(VVSR_TAC.Traffic_SCR) AS `Traffic_SCR`,  " &
            " AVG(VVSR_TAC.Fac_SCR) AS `Fac_SCR`, AVG(VVSR_TAC.BA_SCR) AS `.BA_SCR`, AVG(VVSR_TAC.BC_SCR*100) AS `BC_SCR`,  " &
            " AVG(VVSR_TAC.Price_SCR) AS `Price_SCR`,    " &
            " AVG(VVSR_TAC.Merch_SCR) AS `Merch_SCR`,  " &
            " AVG(VVSR_TAC.AREA_SCR) AS `AREA_SCR`,   " &
            " Round(AVG(100*VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol),2) AS `Oper_SCR` " &
            " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID   " &
            " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID & " ) " &
            " WHERE(VVSR_TAC.Calc_Vol > 0)   " &
            " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & Where_CLause & " And CR.FR_OUTL_ID=" & mOUTL_ID & "  AND REF_PROD =" & Active_Product & " Group By REF_PROD;")
        ' No rows means nothing passed the filter, and the chart stays empty because its series
        ' were already cleared.
        If dt.Rows.Count = 0 Then
            MsgBox("TA not set...")
            Exit Sub
        End If
        Series = New Syncfusion.Windows.Forms.Chart.ChartSeries("Trade Area", ChartSeriesType.Radar)
        Series.Text = Series.Name
        ' DataRow lookup by column name falls back to a case-insensitive match, so "CALC_VOL"
        ' finds the Calc_Vol alias.
        Series.Points.Add(0, dt.Rows(0)("CALC_VOL"))
        Series.Points.Add(1, dt.Rows(0)("TRAFFIC_SCR"))
        Series.Points.Add(2, dt.Rows(0)("DMD_SCR"))
        Series.Points.Add(3, dt.Rows(0)("FAC_SCR"))
        Series.Points.Add(4, dt.Rows(0)("BC_SCR"))
        Series.Points.Add(5, dt.Rows(0)("Price_SCR"))
        Series.Points.Add(6, dt.Rows(0)("Merch_SCR"))
        Series.Points.Add(7, dt.Rows(0)("Area_SCR"))
        Series.Points.Add(8, dt.Rows(0)("OPER_SCR"))

        Series.ConfigItems.RadarItem.Type = ChartRadarDrawType.Symbol ' the new series: Series(0) is not added yet (the collection was just cleared)
        Series.Style.Symbol.Size = New Size(5, 5)
        Series.Style.Border.Width = 3
        Series.Style.Border.Color = Color.LightGray
        ' The Area draw type replaces the earlier Symbol setting. The alpha of 175 on the
        ' gray-to-white gradient leaves the outlet series visible through the fill.
        Series.ConfigItems.RadarItem.Type = ChartRadarDrawType.Area
        Series.Style.Interior = New BrushInfo(175, New BrushInfo(GradientStyle.Horizontal, New BrushInfoColorArrayList(Color.Gray, Color.White)))
        ChartControl1.Series.Add(Series)
        ' The trade-area series gets the highest ZOrder of the four series built here; the outlet
        ' series use 1 to 3.
        Series.ZOrder = 4
        Series = Nothing
        ' Uses the same joins and filters as the averages query, but returns rows per outlet. In
        ' KM mode, Dist multiplies the spatial column back by 1.609344, so 10 becomes 16.09, and
        ' the ascending sort puts the nearest outlet first.
        Dim sql As String = "Select OUTL_ID, OUTL_NAME,  BR_NAME, CALC_VOL/1000 as CALC_VOL, TRAFFIC_SCR, DMD_SCR, FAC_SCR, BC_SCR*100 as  BC_SCR, BA_SCR, Merch_SCR, Price_SCR, AREA_SCR as AREA_SCR, 100*calc_vol/oper_vol as OPER_SCR ,Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Spatial_Col & ",2) As Dist " &
            " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID   " &
            " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID & " ) " &
            " WHERE(VVSR_TAC.Calc_Vol > 0)   " &
            " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & Where_CLause & " And CR.FR_OUTL_ID=" & mOUTL_ID & "  AND REF_PROD =" & Active_Product & " Order by Dist Asc Limit 1"
        dt = BD.queryDataTable(sql)

        Series_Trafic1 = New Syncfusion.Windows.Forms.Chart.ChartSeries(dt.Rows(0)("OUTL_ID") & "-" & dt.Rows(0)("OUTL_NAME"), ChartSeriesType.Radar)
        Series_Trafic1.Text = Series_Trafic1.Name
        Series_Trafic1.Points.Add(0, dt.Rows(0)("CALC_VOL"))
        Series_Trafic1.Points.Add(1, dt.Rows(0)("TRAFFIC_SCR"))
        Series_Trafic1.Points.Add(2, dt.Rows(0)("DMD_SCR"))
        Series_Trafic1.Points.Add(3, dt.Rows(0)("FAC_SCR"))
        Series_Trafic1.Points.Add(4, dt.Rows(0)("BC_SCR"))
        Series_Trafic1.Points.Add(5, dt.Rows(0)("Price_SCR"))
        Series_Trafic1.Points.Add(6, dt.Rows(0)("Merch_SCR"))
        Series_Trafic1.Points.Add(7, dt.Rows(0)("Area_SCR"))
        Series_Trafic1.Points.Add(8, dt.Rows(0)("OPER_SCR"))

        ' The shared image list is cleared before each series adds its single logo, so ImageIndex
        ' 0 points at the logo that was just added.
        imageListAdv1.Images.Clear()
        Series_Trafic1.ConfigItems.RadarItem.Type = ChartRadarDrawType.Symbol
        Series_Trafic1.Style.Symbol = New ChartSymbolInfo() With {
                .Shape = ChartSymbolShape.Image
            }
        ' The logo path is Logos_Dir plus the brand name plus ".png", passed through
        ' DoesImageexist before Image.FromFile loads it.
        imageListAdv1.Images.Add(Image.FromFile(DoesImageexist(Logos_Dir & dt.Rows(0)("BR_NAME") & ".png"), True))
        Series_Trafic1.Style.Images = New ChartImageCollection(imageListAdv1.Images)
        Series_Trafic1.Style.Symbol.ImageIndex = 0
        Series_Trafic1.Style.Symbol.Size = New Size(16, 16)
        Series_Trafic1.Style.Border.Width = 3
        Series_Trafic1.Style.Border.Color = Color.Blue
        ChartControl1.Series.Add(Series_Trafic1)
        Series_Trafic1.ZOrder = 1
        Series_Trafic1 = Nothing

        ' A second row, when present, is drawn with a red border, circle symbols and ZOrder 2.
        If dt.Rows.Count >= 2 Then
            Series_Trafic2 = New Syncfusion.Windows.Forms.Chart.ChartSeries(dt.Rows(1)("OUTL_ID") & "-" & dt.Rows(1)("OUTL_NAME"), ChartSeriesType.Radar)
            Series_Trafic2.Text = Series_Trafic2.Name
            Series_Trafic2.Points.Add(0, dt.Rows(1)("CALC_VOL"))
            Series_Trafic2.Points.Add(1, dt.Rows(1)("TRAFFIC_SCR"))
            Series_Trafic2.Points.Add(2, dt.Rows(1)("DMD_SCR"))
            Series_Trafic2.Points.Add(3, dt.Rows(1)("FAC_SCR"))
            Series_Trafic2.Points.Add(4, dt.Rows(1)("BC_SCR"))
            Series_Trafic2.Points.Add(5, dt.Rows(1)("Price_SCR"))
            Series_Trafic2.Points.Add(6, dt.Rows(1)("Merch_SCR"))
            Series_Trafic2.Points.Add(7, dt.Rows(1)("Area_SCR"))
            Series_Trafic2.Points.Add(8, dt.Rows(1)("OPER_SCR"))
            Series_Trafic2.Style.Border.Color = Color.Red
            Series_Trafic2.Style.Border.Width = 4

            imageListAdv1.Images.Clear()
            Series_Trafic2.Style.Symbol = New ChartSymbolInfo() With {
                .Shape = ChartSymbolShape.Circle
            }
            imageListAdv1.Images.Add(Image.FromFile(DoesImageexist(Logos_Dir & dt.Rows(0)("BR_NAME") & ".png"), True))
            Series_Trafic2.Style.Images = New ChartImageCollection(imageListAdv1.Images)
            Series_Trafic2.Style.Symbol.ImageIndex = 0
            Series_Trafic2.Style.Symbol.Size = New Size(16, 16)
            Series_Trafic2.ConfigItems.RadarItem.Type = ChartRadarDrawType.Symbol
            ChartControl1.Series.Add(Series_Trafic2)
            Series_Trafic2.ZOrder = 2
            Series_Trafic2 = Nothing
        End If

        ' A third row, when present, is drawn with a green border, diamond symbols and ZOrder 3.
        If dt.Rows.Count >= 3 Then
            Series_Trafic3 = New Syncfusion.Windows.Forms.Chart.ChartSeries(dt.Rows(2)("OUTL_ID") & "-" & dt.Rows(2)("OUTL_NAME"), ChartSeriesType.Radar)
            Series_Trafic3.Text = Series_Trafic3.Name
            Series_Trafic3.Points.Add(0, dt.Rows(2)("CALC_VOL"))
            Series_Trafic3.Points.Add(1, dt.Rows(2)("TRAFFIC_SCR"))
            Series_Trafic3.Points.Add(2, dt.Rows(2)("DMD_SCR"))
            Series_Trafic3.Points.Add(3, dt.Rows(2)("FAC_SCR"))
            Series_Trafic3.Points.Add(4, dt.Rows(2)("BC_SCR"))
            Series_Trafic3.Points.Add(5, dt.Rows(2)("Price_SCR"))
            Series_Trafic3.Points.Add(6, dt.Rows(2)("Merch_SCR"))
            Series_Trafic3.Points.Add(7, dt.Rows(2)("Area_SCR"))
            Series_Trafic3.Points.Add(8, dt.Rows(2)("OPER_SCR"))

            Series_Trafic3.ConfigItems.RadarItem.Type = ChartRadarDrawType.Symbol
            Series_Trafic3.Style.Border.Color = Color.Green
            Series_Trafic3.Style.Border.Width = 4
            imageListAdv1.Images.Clear()
            Series_Trafic3.Style.Symbol = New ChartSymbolInfo()
            Series_Trafic3.Style.Symbol.Shape = ChartSymbolShape.Diamond
            imageListAdv1.Images.Add(Image.FromFile(DoesImageexist(Logos_Dir & dt.Rows(0)("BR_NAME") & ".png"), True))
            Series_Trafic3.Style.Images = New ChartImageCollection(imageListAdv1.Images)
            Series_Trafic3.Style.Symbol.ImageIndex = 0
            Series_Trafic3.Style.Symbol.Size = New Size(16, 16)

            ChartControl1.Series.Add(Series_Trafic3)
            Series_Trafic3.ZOrder = 3
            Series_Trafic3 = Nothing
        End If
        ' Fixed ranges put every series on one scale: Y runs from 0 to 250 in steps of 10, and X
        ' runs from 0 to 9 in steps of 1, giving positions for the nine points plus one extra
        ' tick.
        ChartControl1.PrimaryYAxis.RangeType = ChartAxisRangeType.Set
        ChartControl1.PrimaryYAxis.Range = New MinMaxInfo(0, 250, 10)
        ChartControl1.PrimaryXAxis.RangeType = ChartAxisRangeType.Set
        ChartControl1.PrimaryXAxis.Range = New MinMaxInfo(0, 9, 1)
        ChartControl1.Text = "Variable Strenght"
    End Sub

    Private Sub Frm_RADAR_Chart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Radar runs before the forced redraw, so the redraw includes the new series.
        Radar()
        DORVANEX_background(Me, Logos_Dir & "DORVANEX1.bmp")
        ChartControl1.Redraw(True)
    End Sub

    ''' <summary>
    ''' Vertical labels get a "$" prefix. Horizontal positions index into labels, so 3 shows
    ''' "Facilities", while 9, the end of the range, falls outside the nine entries and shows blank.
    ''' Setting Handled to True makes the chart use these labels.
    ''' </summary>
    Private Sub ChartControl1_ChartFormatAxisLabel(sender As Object, e As ChartFormatAxisLabelEventArgs) Handles ChartControl1.ChartFormatAxisLabel
        If e.AxisOrientation = ChartOrientation.Vertical Then
            e.Label = String.Format("${0}", e.Value)
        Else
            Dim idx As Integer = CInt(e.Value)
            If idx >= 0 AndAlso idx < labels.Length Then
                e.Label = labels(idx)
            Else
                e.Label = ""
            End If
        End If
        e.Handled = True
    End Sub

    Private Sub ChartControl1_Click(sender As Object, e As EventArgs) Handles ChartControl1.Click

    End Sub
End Class
