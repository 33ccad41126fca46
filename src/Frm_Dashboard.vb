' Shows a dashboard for one outlet and the area around it. On load it reads the outlet's
' coordinates, gets a ring of points around it from Isochrone, and turns the ring into polygon
' text that later queries splice in so they only return outlets inside that area. It then fills a
' column chart with six volume series for the outlet, shows population and household totals for
' the area, and binds a grouping grid of the area's outlets with volumes, scores, gap columns and
' a quadrant label. INI must run before the form loads, because Load reads the outlet ID that INI
' stores. ApplyChartStyles is shared and can style any chart control.
Imports Syncfusion.Drawing
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Chart
Imports GMap.NET.WindowsForms
Imports Syncfusion.Chart
Imports Syncfusion.Grouping

Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid


Public Class Frm_Dashboard

    ''' <summary>
    ''' Map control passed in through INI.
    ''' </summary>
    Private _myDORVANEXMap As GMapControl
    ''' <summary>
    ''' Outlet ID set by INI. The Load handler uses it for the coordinate lookups and passes it to
    ''' the chart and summary methods, so it is 0 if INI was not called first.
    ''' </summary>
    Private _SITE_ID As Integer
    Private myfieldChooser As FieldChooser
    Private ReadOnly contextMenuStrip1 As New ContextMenuStrip
    ''' <summary>
    ''' Table bound to the grid. Its TableName is also used later to find the grid's table
    ''' descriptor, so both must stay in step.
    ''' </summary>
    Dim Grid_dt As DataTable
    ''' <summary>
    ''' Ring of points around the outlet, in the order the polygon text lists them.
    ''' </summary>
    Dim gpoints As New List(Of GMap.NET.PointLatLng)

    ''' <summary>
    ''' Polygon wrapped in an ST_GEOMFROMTEXT call, with a leading space so that "(Select" plus this
    ''' field gives "(Select ST_GEOMFROMTEXT(...))" in each area query.
    ''' </summary>
    Dim mypoly As String
    ''' <summary>
    ''' The same polygon as bare text without the function wrapper.
    ''' </summary>
    Dim mypoly2 As String

    ''' <summary>
    ''' Product labels indexed by the Ref_Prod value. Index 0 is empty so that codes 1 to 4 map
    ''' straight to a label, for example Ref_Prod 3 gives "CST".
    ''' </summary>
    Dim MyProds() As String = {"", "GAS", "DSL", "CST", "GNV"}

    ''' <summary>
    ''' Average local volume of grid rows whose Calc Vol is above zero. It keeps its old value when
    ''' no such row exists.
    ''' </summary>
    Dim avg_loc As Double

    ''' <summary>
    ''' Stores the map and the outlet ID. ID is passed ByRef but only read, so the caller's variable
    ''' is never changed.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMapControl, ByRef ID As Integer)
        _myDORVANEXMap = mymap
        _SITE_ID = ID
    End Sub

    ''' <summary>
    ''' The order matters here: the polygon fields must be built before Dempgraphics_Summary and
    ''' Load_GridGroupingCntl, because both splice mypoly into their SQL.
    ''' </summary>
    Private Sub Frm_CST_DASHBOARD_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim llat As Double
        Dim llong As Double

        ' Panel1 starts hidden when the form loads.
        Panel1.Visible = False

        ' These two lookups sit outside the Try, so an outlet with no OUTL row throws from the
        ' Load handler instead of showing a message box. Each query takes the first column of its
        ' first row.
        llat = CDbl(BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & CStr(_SITE_ID)).Rows(0)(0))
        llong = CDbl(BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & CStr(_SITE_ID)).Rows(0)(0))

        Try

            ' The third argument is passed through unchanged and the returned list replaces
            ' gpoints.
            gpoints = Isochrone.Generate_Isocrone(llat, llong, 3000)
            mypoly = " ST_GEOMFROMTEXT('POLYGON(("
            mypoly2 = "POLYGON(("

            Dim i As Integer
            For i = 0 To gpoints.Count - 1
                ' Each point is written as "lat lng," with the invariant culture, so the decimal
                ' separator is always a dot whatever the user's locale. Latitude comes first,
                ' matching point(LATY_NUM, LONX_NUM) in the queries.
                mypoly = mypoly & gpoints(i).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & gpoints(i).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                mypoly2 = mypoly2 & gpoints(i).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & gpoints(i).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            Next

            ' Removes the trailing comma and closes the ring. For example, points (1,2) and (3,4)
            ' give "...POLYGON((1 2,3 4,", which becomes "...POLYGON((1 2,3 4))')". An empty list
            ' would leave text that is not a valid polygon.
            mypoly = Strings.Left(mypoly, Len(mypoly) - 1)
            mypoly = mypoly & "))')"
            mypoly2 = Strings.Left(mypoly2, Len(mypoly2) - 1)
            mypoly2 = mypoly2 & "))"

            ' The outlet chart does not depend on the polygon, but the summary and the grid after
            ' it do.
            InitializeChartData(_SITE_ID)

            Dempgraphics_Summary(_SITE_ID)

            Load_GridGroupingCntl(0)

        Catch ex As Exception
            ' Any failure from the isochrone onward is shown as a message box, and the steps after
            ' the failing one are skipped.
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Reads the outlet's row for tactic 0 and product 3, then builds one column series per volume
    ''' stage, each plotting that volume under its product label. Because the query fixes Ref_Prod
    ''' to 3, each series has one point per matching row, all labelled "CST".
    ''' </summary>
    Protected Sub InitializeChartData(ByRef Outlet_Clicked As Integer)

        ' The outlet ID is concatenated into the SQL as text. Column names such as BRD_VOL and
        ' Oper_VOL are read later in a different case than they are selected here.
        Dim dtt = BD.queryDataTable("Select Ref_Prod, LOC_VOL, FL_VOL, Brd_VOL, Price_VOL, OPER_VOL, CALC_VOL  From VVSR_TAC Where OUTL_ID=" & Outlet_Clicked & " and Tactic_ID=0 and Ref_Prod=3;")

        Dim ChartSeries_LOC As New ChartSeries()
        ChartSeries_LOC.Name = "Loc"
        ChartSeries_LOC.Type = ChartSeriesType.Column
        ChartSeries_LOC.Text = "Loc"

        With ChartSeries_LOC
            For i As Integer = 0 To dtt.Rows.Count - 1
                ' MyProds is indexed by the row's Ref_Prod value, so a code outside 0 to 4 would
                ' throw an index error.
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("LOC_VOL"))
            Next
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.Green)

        End With

        Dim ChartSeries_Func As New ChartSeries()

        With ChartSeries_Func
            .Name = "Fac"
            .Type = ChartSeriesType.Column
            ' Uses the Name set two lines above, so the legend text follows the series name.
            .Text = ChartSeries_Func.Name

            For i As Integer = 0 To dtt.Rows.Count - 1
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("FL_VOL"))
            Next
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.Yellow)
        End With

        Dim ChartSeries_Brand As New ChartSeries()

        With ChartSeries_Brand
            .Name = "Brand"
            .Type = ChartSeriesType.Column
            .Text = ChartSeries_Brand.Name
            For i As Integer = 0 To dtt.Rows.Count - 1
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("BRD_VOL"))
            Next
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.Tomato)
        End With

        Dim ChartSeries_PRICE As New ChartSeries()
        ChartSeries_PRICE.Name = "Price"
        ChartSeries_PRICE.Type = ChartSeriesType.Column
        ChartSeries_PRICE.Text = "Price"

        With ChartSeries_PRICE
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.Orange)
            For i As Integer = 0 To dtt.Rows.Count - 1
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("Price_VOL"))
            Next
        End With

        Dim ChartSeries_OP As New ChartSeries()
        ChartSeries_OP.Name = "Oper"
        ChartSeries_OP.Type = ChartSeriesType.Column
        ChartSeries_OP.Text = "Oper"

        With ChartSeries_OP
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.LightSkyBlue)
            For i As Integer = 0 To dtt.Rows.Count - 1
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("Oper_VOL"))
            Next
        End With

        Dim ChartSeries_CALC As New ChartSeries()
        ChartSeries_CALC.Name = "Calc"
        ChartSeries_CALC.Type = ChartSeriesType.Column
        ChartSeries_CALC.Text = "Calc"

        With ChartSeries_CALC
            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.DarkGray)
            For i As Integer = 0 To dtt.Rows.Count - 1
                .Points.Add(MyProds(dtt.Rows(i)("Ref_Prod")), dtt.Rows(i)("Calc_VOL"))
            Next
        End With

        ' Series are added in pipeline order, Loc, Fac, Brand, Price, Oper, Calc, which sets the
        ' column order within each category.
        With ChartControl1

            .Series.Add(ChartSeries_LOC)
            .Series.Add(ChartSeries_Func)
            .Series.Add(ChartSeries_Brand)
            .Series.Add(ChartSeries_PRICE)
            .Series.Add(ChartSeries_OP)
            .Series.Add(ChartSeries_CALC)

            With .PrimaryXAxis
                ' A category axis places points by product label rather than by number.
                .ValueType = ChartValueType.Category
                .LabelRotate = True
                .LabelRotateAngle = -45
                .LabelsOffset = 5
            End With
            .Title.Text = "Benchmark Volumes"
        End With

        ' Styling runs after the series exist, because ApplyChartStyles walks the legend items.
        ApplyChartStyles(ChartControl1)


    End Sub

    ''' <summary>
    ''' Applies a shared look to any chart control: skin, border, antialiasing, axis settings, a Y
    ''' axis titled "Gallons", and legend placement.
    ''' </summary>
    Public Overloads Shared Sub ApplyChartStyles(ByVal chart As ChartControl)


        chart.Skins = Skins.Default

        chart.BorderAppearance.SkinStyle = ChartBorderSkinStyle.DarkBevel
        chart.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        chart.ChartArea.PrimaryXAxis.HidePartialLabels = True

        chart.ElementsSpacing = 1

        ' The Set range type is applied to the X axis.
        chart.PrimaryXAxis.RangeType = ChartAxisRangeType.[Set]

        chart.Text = "Performance "
        chart.PrimaryYAxis.Title = "Gallons"

        ' The legend settings are applied inside the item loop. When the legend has no items, none
        ' of them take effect, and with several items the chart-wide ones are simply set again for
        ' each item.
        For it As Integer = 0 To chart.Legend.Items.Length - 1
            chart.Legend.Items(it).Spacing = 2
            chart.Legend.ItemsSize = New Size(13, 13)
            chart.Legend.Items(it).TextAligment = VerticalAlignment.Bottom
            chart.Legend.BackColor = Color.Transparent
            chart.LegendsPlacement = ChartPlacement.Outside
            chart.LegendAlignment = ChartAlignment.Center
            chart.LegendPosition = ChartDock.Right
            chart.Legend.Font = New System.Drawing.Font("Segoe UI", 8.25)
        Next
    End Sub

    ''' <summary>
    ''' Totals households and population for source rows whose point lies inside the polygon, then
    ''' shows the two counts with thousands separators.
    ''' </summary>
    Private Sub Dempgraphics_Summary(ByRef Outlet_Clicked As Integer)


        ' Inc is a household-weighted average income. For example, 100 households at 50 and 300 at
        ' 30 give (5000+9000)/400 = 35. Only Pop and HHLD are shown below.
        Dim cQ = "Select  SUM(D.HSEHLD_CNT) As HHLD, SUM(D.POPULATION_CNT) As Pop, Round(SUM(D.MED_HH_INC_AMT*HSEHLD_CNT)/SUM(D.HSEHLD_CNT),0)  As Inc From D  where  ST_CONTAINS((Select" & mypoly & "), point( LATY_NUM, LONX_NUM)) ;"
        Dim dt = BD.QueryView(cQ)

        ' Reads row 0 only. The query has aggregates and no GROUP BY, so it returns a single row.
        txt_Population.Text = Format(dt.Rows(0)("Pop"), "##,###")

        Txt_HHLD.Text = Format(dt.Rows(0)("HHLD"), "##,###")

    End Sub

    ''' <summary>
    ''' Fills the second chart with one bar per outlet inside the polygon that has a positive
    ''' calculated volume, labelled by outlet name. It needs mypoly to be built first.
    ''' </summary>
    Protected Sub InitializeTAChartData(ByRef Outlet_Clicked As Integer)

        ' Clearing first lets repeated calls replace the bars instead of stacking another series
        ' on top.
        ChartControl2.Series.Clear()


        Dim dt = BD.queryDataTable("Select  OUTL_ID, OUTL_NAME, BR_NAME, LOC_VOL, FL_VOL, Brd_VOL, Price_VOL, OPER_VOL, CALC_VOL  From VVSR_TAC Where Tactic_ID=0 and Ref_Prod=3 and calc_vol>0 and ST_CONTAINS((Select" & mypoly & "), point( LATY_NUM, LONX_NUM)) ;")

        Dim TAC_Series As New ChartSeries("Trade Area", ChartSeriesType.Bar)

        With TAC_Series
            For i As Integer = 0 To dt.Rows.Count - 1

                .Points.Add(dt.Rows(i)("OUTL_NAME"), dt.Rows(i)("CALC_VOL"))
            Next

            .Style.Font.Bold = True
            .Style.Interior = New Syncfusion.Drawing.BrushInfo(Color.Green)
            .Style.DisplayText = True
            .Style.TextOrientation = ChartTextOrientation.RegionCenter
            ' Each bar shows a text label using the "{c}" format, placed at the centre of its
            ' region.
            .Style.TextFormat = "{c}"
        End With


        With ChartControl2
            With .PrimaryXAxis
                .ValueType = ChartValueType.Category
                .LabelRotate = True
                .LabelRotateAngle = -45
                .LabelsOffset = 5
            End With
            .Title.Text = "Benchmark Volumes"

            .Series.Add(TAC_Series)

        End With

    End Sub


    ''' <summary>
    ''' Builds and runs the grid query, binds the result, then sets up the check-box column, summary
    ''' rows, filters, grouping options and the context menu.
    ''' </summary>
    Private Sub Load_GridGroupingCntl(ByRef _Tactic_ID As Integer)

        ' The SQL sets the session variable @MKT3 to the average positive CALC_AFT_CIERRE for
        ' tactic @TAC_ID, then selects outlets not overridden for that tactic from OUTL together
        ' with the tactic's rows from OUTL_TAC, both limited to P3_VOL>0. Each is joined to its
        ' tactic-0, product-3 row and kept only when inside the polygon. @TAC_ID is read as a
        ' session variable and is not assigned in this text. UNION takes its column names from the
        ' first SELECT, so the aliases in the second one have no effect. The gaps are successive
        ' differences whose sum equals Loc Gap; for example, LOC 500, FL 650 and BRD 700 give Fac
        ' Gap 150 and Brand Gap 50. QUAD compares both volumes with @MKT3. With @MKT3 at 1000,
        ' CALC 1200 and LOC 800 give 'LPot-HPer'. A value exactly equal to @MKT3, or a null @MKT3,
        ' falls through to 'AVG'.
        Dim cQ = " Set @MKT3=(Select Avg(CALC_AFT_CIERRE) FROM VVSR_TAC WHERE Ref_Prod=3 And Tactic_ID= @TAC_ID And CALC_AFT_CIERRE>0); " & _
     "Select myTable.*, VVSR_TAC.LOC_Vol As 'Loc Vol', VVSR_TAC.FL_VOL As 'Fac Vol', VVSR_TAC.BRD_VOL As 'Brand Vol', VVSR_TAC.PRICE_VOL As 'Price Vol', VVSR_TAC.OPER_VOL As 'Oper Vol', VVSR_TAC.CALC_AFT_CIERRE As 'Calc Vol', VVSR_TAC.DMD_SCR As 'DMD SCR', VVSR_TAC.TRAFFIC_SCR As 'Traffic SCR', VVSR_TAC.FAC_SCR As 'FAC SCR', VVSR_TAC.Merch_SCR As 'MERCH SCR', VVSR_TAC.OPER_SCR As 'OPE SCR', VVSR_TAC.PRICE_SCR As 'PRICE SCR', VVSR_TAC.BC_SCR* 100 As 'BC SCR',  VVSR_TAC.BA_SCR As 'BA SCR', " & _
     "VVSR_TAC.AREA_SCR As 'AREA SCR', BR_NAME as Brand, 'CST' as Prod, " & _
     " if(TAC_TYPE=1,'ALTER', if(TAC_TYPE=0,'Base',If(TAC_TYPE=2,'New BUILD','Closure')))  AS Strat, " & _
     " GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As 'T Op', (Select GET_LK(JEFE_ZONA_ID,2,'JEFE_ZONA') as JEFE_ZONA_ID From OUTL Where OUTL_ID=VVSR_TAC.OUTL_ID) as 'Area Manager', " & _
     " (CALC_AFT_CIERRE - LOC_VOL) as 'Loc Gap', FL_VOL - LOC_VOL As 'Fac Gap',BRD_VOL - FL_VOL As 'Brand Gap', Price_VOL - BRD_VOL As 'Price Gap',OPER_VOL - Price_VOL As 'MerchArea Gap', CALC_AFT_CIERRE -Oper_VOL As 'Oper Gap', " & _
     " Case    WHEN CALC_AFT_CIERRE>@MKT3 And LOC_VOL>@MKT3 THEN 'HPot-HPer'  " & _
     " When CALC_AFT_CIERRE<@MKT3 And LOC_VOL>@MKT3 THEN 'HPot-LPer'    " & _
     " WHEN CALC_AFT_CIERRE>@MKT3 And LOC_VOL<@MKT3 THEN 'LPot-HPer'  " & _
     " WHEN CALC_AFT_CIERRE<@MKT3 And LOC_VOL<@MKT3 THEN 'LPot-LPer'   " & _
     " Else 'AVG'   End  As QUAD  " & _
     "From VVSR_TAC " & _
     "INNER Join ( " & _
     "Select 0 As Col1, OUTL_ID As 'DORVANEX ID', 'CST' as Prod, 3 as Prod_ID,  ADDRESS, ADDRESS_PRIMARY AS 'PRIMARY St.', ADDRESS_SECONDARY AS 'Secondary St.', DEPARTAMENTO AS State, Municipio AS Municipality, " & _
     " ACCESSIBILITY_RATING AS Access, VISIBILITY_RATING As Visibility, APPEARANCE_RATING As Appearance, " & _
     " CST_SEATS AS Seats, CST_WINE_LIQUOR AS 'Wine/liquor', CST_COOLER_DOORS AS 'Cooler Doors', CST_HOT_DRINKS, CST_FF_MODULE, CST_INSIDE_APPEARANCE AS 'CST App', CST_LOTO, " & _
     "   CST_GONDOLAS_SIZE, CST_GONDOLAS, CST_STORE_TYPE, CST_SELLING_AREA, " & _
     " CST_PED_RATE, CST_CIGARRETES, CST_DED_PARK_SPACES, CST_HEALTHY_FOODS, CST_BAKERY, CST_BEER, CST_COFFEE, CST_FRIED_CHICKEN, " & _
     " CST_PROMOTION_RATE, CST_MERCH_RATE, CST_PRICE_Rate, CST_FF_WINGS, CST_EXPRESSO_AMERICANO, " & _
     " GAS_ATTD_CANOPY_FP AS 'SFP ATTD',GAS_ATTD_NO_CANOPY_FP AS 'SFP ATTD No Canopy',GAS_SELF_NO_CANOPY_FP, " & _
     " GAS_OCT1_SFP, GAS_OCT2_SFP, GAS_OCT3_SFP, " & _
     " LONX_NUM, LATY_NUM, NORMAL_OIL_CHANGE_BAYS, OIL_CHANGE_VOL, P1_VOL AS 'GAS Surveyed Vol',P2_VOL AS 'DSL Surveyed Vol',P3_VOL AS 'C-ST Surveyed Vol',P4_VOL AS 'GNV Surveyed Vol',FORECOURT_LAYOUT AS 'FORECOURT LAYOUT', " & _
     "  CLIENT_ID, WSH_BAYS, WSH_VOL " & _
     " From OUTL " & _
     " Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID=@TAC_ID) And P3_VOL>0  " & _
     " UNION " & _
     " Select 0 As Col1, OUTL_ID, 'CST' as Prod, 3 as Prod_ID,  " & _
     " ADDRESS, ADDRESS_PRIMARY AS 'PRIMARY St', ADDRESS_SECONDARY, DEPARTAMENTO, Municipio, " & _
     " ACCESSIBILITY_RATING As Access, VISIBILITY_RATING As Visibility, APPEARANCE_RATING As Appearance,  CST_SEATS As Seats, CST_WINE_LIQUOR As 'Wine/liquor', CST_COOLER_DOORS AS 'Cooler Doors', CST_HOT_DRINKS, CST_FF_MODULE, CST_INSIDE_APPEARANCE AS 'CST App', CST_LOTO, " & _
     " CST_GONDOLAS_SIZE, CST_GONDOLAS, CST_STORE_TYPE, CST_SELLING_AREA, " & _
     " CST_PED_RATE, CST_CIGARRETES, CST_DED_PARK_SPACES, CST_HEALTHY_FOODS, CST_BAKERY, CST_BEER, CST_COFFEE, CST_FRIED_CHICKEN, " & _
     " CST_PROMOTION_RATE, CST_MERCH_RATE, CST_PRICE_Rate, CST_FF_WINGS, CST_EXPRESSO_AMERICANO, " & _
     " GAS_ATTD_CANOPY_FP AS 'SFP ATTD',GAS_ATTD_NO_CANOPY_FP AS 'SFP ATTD No Canopy',GAS_SELF_NO_CANOPY_FP, " & _
     " GAS_OCT1_SFP, GAS_OCT2_SFP, GAS_OCT3_SFP, " & _
     " LONX_NUM, LATY_NUM, NORMAL_OIL_CHANGE_BAYS, OIL_CHANGE_VOL, P1_VOL AS 'GAS Surveyed Vol',P2_VOL AS 'DSL Surveyed Vol',P3_VOL AS 'C-ST Surveyed Vol',P4_VOL AS 'GNV Surveyed Vol',FORECOURT_LAYOUT AS 'FORECOURT LAYOUT', " & _
     " CLIENT_ID, WSH_BAYS, WSH_VOL " & _
     " From OUTL_TAC Where TACTIC_ID =@TAC_ID  And P3_VOL>0  " & _
     " )   AS myTable " & _
     " On VVSR_TAC.Ref_Prod=3 And VVSR_TAC.OUTL_ID = myTable.`DORVANEX ID` And VVSR_TAC.TACTIC_ID=0 " & _
     " WHERE ST_CONTAINS((Select" & mypoly & "), Point(VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM))  "


        ' A new field chooser is attached to the grid each time this method runs.
        myfieldChooser = New FieldChooser(GridGroupingControl1)

        ' Unbinds the grid before the new table is loaded.
        GridGroupingControl1.DataSource = Nothing

        ' The cursor is reset after the Try, so it returns to normal even when an error is caught
        ' and shown.
        Me.Cursor = Cursors.WaitCursor

        Try

        Grid_dt = BD.queryDataTable(cQ)

        ' This name is what GetTableDescriptor looks up further down when it adds the "Sum" row.
        Grid_dt.TableName = Utilities.Market_Name

        GridGroupingControl1.DataSource = Grid_dt




            GridGroupingControl1.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False


            ' Col1 is the constant 0 from the query, turned into an editable check-box column that
            ' stores "1" or "0" and is headed "Select".
            With CType(GridGroupingControl1.TableDescriptor.Columns("Col1"), GridColumnDescriptor)
                .Appearance.AnyRecordFieldCell.CellType = "CheckBox"
                .Appearance.AnyRecordFieldCell.Enabled = True
                .Appearance.AnyRecordFieldCell.HorizontalAlignment = GridHorizontalAlignment.Center
                .Appearance.AnyRecordFieldCell.CheckBoxOptions = New GridCheckBoxCellInfo("1", "0", "", True)
                .HeaderText = "Select"
            End With


            GridGroupingControl1.TableOptions.ShowRowHeader = False

            GridGroupingControl1.TopLevelGroupOptions.ShowCaption = True

            ' Summary columns that show the average of each volume column. They take effect only
            ' when added to a summary row.
            Dim sumColDescLoc As New GridSummaryColumnDescriptor("Loc Vol", SummaryType.DoubleAggregate, "Loc Vol", "{Average:##,###}")
            sumColDescLoc.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center
            Dim sumColDescFal As New GridSummaryColumnDescriptor("Fac Vol", SummaryType.DoubleAggregate, "Fac Vol", "{Average:##,###}")
            sumColDescFal.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center
            Dim sumColDescCal As New GridSummaryColumnDescriptor("CALC Vol", SummaryType.DoubleAggregate, "Calc Vol", "{Average:##,###}")
            sumColDescCal.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center
            Dim sumColDESCBRD As New GridSummaryColumnDescriptor("Diff", SummaryType.DoubleAggregate, "Diff", "{Average:##,###}")
            sumColDESCBRD.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center


            Dim sumColDescFBRD As New GridSummaryColumnDescriptor("Brand", SummaryType.Int32Aggregate, "Brand Vol", "{Average:##,###}")
            sumColDescFBRD.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center

            Dim sumColDescPro As New GridSummaryColumnDescriptor("Price", SummaryType.Int32Aggregate, "Price Vol", "{Average:##,###}")
            sumColDescPro.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center

            Dim sumColDescOPE As New GridSummaryColumnDescriptor("Oper", SummaryType.Int32Aggregate, "Oper Vol", "{Average:##,###}")
            sumColDescOPE.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center


            Dim sumRowDescLoc As New GridSummaryRowDescriptor()
            ' Adds the averages for Loc, Calc, Fac, Brand, Oper and Price to one summary row with
            ' a light yellow background. Each call to this method appends another such row.
            sumRowDescLoc.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {sumColDescLoc, sumColDescCal, sumColDescFal, sumColDescFBRD, sumColDescOPE, sumColDescPro})
            sumRowDescLoc.Appearance.AnySummaryCell.Interior = New BrushInfo(System.Drawing.Color.FromArgb(255, 231, 162))
            GridGroupingControl1.TableDescriptor.SummaryRows.Add(sumRowDescLoc)

            ' A second row named "Row 2" sums Loc Vol and Calc Vol and counts the distinct values
            ' in the Brand column.
            GridGroupingControl1.TableDescriptor.SummaryRows.Add _
            (New GridSummaryRowDescriptor("Row 2", New GridSummaryColumnDescriptor() _
                {New GridSummaryColumnDescriptor("Loc", SummaryType.DoubleAggregate, _
                    "Loc Vol", "{Sum:##,###}"), _
                    New GridSummaryColumnDescriptor("Brand", SummaryType.DistinctCount, "Brand", "{Count:##,###}"), _
                    New GridSummaryColumnDescriptor("Fac", SummaryType.DoubleAggregate, _
                    "Calc Vol", "{Sum:##,###}")}))


            ' Adds spreadsheet-style filter drop-downs to the grid's column headers.
            Dim gridExcelFilter As GridExcelFilter = New GridExcelFilter
            gridExcelFilter.WireGrid(GridGroupingControl1)


            Dim dt As DataTable = BD.queryDataTable("Select `VAR_NAME`, `AVAILABLE`, `SORT_ORDER` From `QUERY_FIELDS` Where `AVAILABLE`=0")

            AddHandler GridGroupingControl1.TableModel.QueryColWidth, New GridRowColSizeEventHandler(AddressOf Me.TableModel_QueryColWidth)

            With GridGroupingControl1
                .Table.DefaultColumnHeaderRowHeight = 32

                .ShowGroupDropArea = True

                .TopLevelGroupOptions.ShowCaptionPlusMinus = True
                .ChildGroupOptions.ShowCaptionPlusMinus = True

                .NestedTableGroupOptions.ShowCaptionPlusMinus = True

                ' Expands every record once the grid is bound, so rows start opened.
                .Table.ExpandAllRecords()

                .Appearance.AlternateRecordFieldCell.BackColor = Color.LightSkyBlue

                .AllowProportionalColumnSizing = True

                .Table.DefaultRecordRowHeight = 22

                .TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False

                .NestedTableGroupOptions.ShowAddNewRecordBeforeDetails = False
                .ChildGroupOptions.ShowAddNewRecordBeforeDetails = False

                .OptimizeFilterPerformance = True

                ' Only the left mouse button selects cells.
                .TableModel.Options.SelectCellsMouseButtonsMask = MouseButtons.Left
            End With


            GridGroupingControl1.GroupDropPanel.Height = 30

            ' Turns on filtering for every column descriptor the bound table produced.
            Dim eCol As GridColumnDescriptorCollectionEnumerator = GridGroupingControl1.TableDescriptor.Columns.GetEnumerator

            Do While eCol.MoveNext
                Dim colx As GridColumnDescriptor = eCol.Current
                colx.AllowFilter = True
            Loop

            ' If no row has Calc Vol > 0, Compute returns DBNull and avg_loc keeps its value.
            Dim avgObj As Object = Grid_dt.Compute("Avg([Loc Vol])", "[Calc Vol]>0")
            If Not IsDBNull(avgObj) Then avg_loc = CDbl(avgObj)

            ' The same menu instance is reused. Its items are appended below, so each call to this
            ' method adds another set of three entries.
            GridGroupingControl1.ContextMenuStrip = contextMenuStrip1

            With contextMenuStrip1

                Dim RoDatatool As New ToolStripMenuItem() With {
                  .Name = "ROData",
                  .Size = New Size(175, 24),
                  .Text = "RO DATA"
                }

                Dim Phototool As New ToolStripMenuItem() With {
                  .Name = "PHOTO",
                  .Size = New Size(175, 24),
                  .Text = "Photo"
                }

                Dim CenterMap As New ToolStripMenuItem() With {
                  .Name = "CenterMap",
                  .Size = New Size(175, 24),
                  .Text = "Center Map"
                }

                .Items.AddRange(New ToolStripItem() {RoDatatool, Phototool, CenterMap})

                .Name = "contextMenuStrip1"
                .Size = New Size(176, 104)

            End With

            AddHandler GridGroupingControl1.TableControlCellCursor, AddressOf Me.GridGroupingControl1_TableControlCellCursor

            ' The "Sum" row shows the average calculated volume, the number of sites and the
            ' average local volume.
            Dim sumColDesc_Pot As New GridSummaryColumnDescriptor("1", SummaryType.Int32Aggregate, "Calc Vol", "{Average:#,###}")
            Dim sumColDesc_Count As New GridSummaryColumnDescriptor("2", SummaryType.Int32Aggregate, "DORVANEX ID", "{Count:#} : Sites")
            Dim sumColDesc_Base As New GridSummaryColumnDescriptor("3", SummaryType.Int32Aggregate, "Loc Vol", "{Average:#,###}")
            Dim sumRowDesc As New GridSummaryRowDescriptor("Sum")
            sumRowDesc.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Left
            sumRowDesc.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {sumColDesc_Pot, sumColDesc_Count, sumColDesc_Base})
            ' Looked up by the table name set earlier. The row name "Sum" must match
            ' CaptionSummaryRow below.
            GridGroupingControl1.GetTableDescriptor(Grid_dt.TableName).SummaryRows.Add(sumRowDesc)


            GridGroupingControl1.ChildGroupOptions.ShowCaptionSummaryCells = True
            ' Group footers are hidden, and the "Sum" values appear in each group's caption line
            ' instead.
            GridGroupingControl1.ChildGroupOptions.ShowSummaries = False
            GridGroupingControl1.ChildGroupOptions.CaptionSummaryRow = "Sum"
            ' Group captions read as "column caption: value".
            GridGroupingControl1.ChildGroupOptions.CaptionText = "{CategoryCaption}: {Category}"
            GridGroupingControl1.ChildGroupOptions.ShowCaptionPlusMinus = True
            GridGroupingControl1.TableDescriptor.Appearance.GroupCaptionSummaryCell.BackColor = Color.Transparent

            GridGroupingControl1.Appearance.GroupCaptionCell.CellType = "Static"

            GridGroupingControl1.Appearance.GroupCaptionCell.Borders.Top = New GridBorder(GridBorderStyle.Solid)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs after the Try, whether the block finished or an error was caught.
        Me.Cursor = Cursors.Default


    End Sub


    Private Sub TableModel_QueryColWidth(ByVal sender As Object, ByVal e As GridRowColSizeEventArgs)

    End Sub

    Private Sub GridGroupingControl1_TableControlCellCursor(sender As Object, e As GridTableControlCellCursorEventArgs)


    End Sub


End Class
