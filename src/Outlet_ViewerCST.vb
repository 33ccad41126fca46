' Shows one outlet's performance on a form. It has a bar chart of volume components per product, a
' grid of nearby outlets within a trade-area radius that includes an average row, and the outlet's
' photos. It also offers printing, clipboard copy and links to map, photo and modelling forms.
' Callers pass the outlet and the map through setselectedEDS_ID and iniID before the form loads.
' Load fills the product, brand and outlet combos with the loading flag raised, then selects the
' outlet so that its change handler runs Load_It (chart, title, photos) and then Load_TA_List
' (grid query and colouring). Several menu handlers read the outlet id back out of the "id| name"
' text of the outlet combo.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports ZedGraph

Public Class Outlet_ViewerCST
    ''' <summary>
    ''' Image.GetThumbnailImage needs an abort delegate; MycallBack always returns False, so
    ''' thumbnail creation is never cut short.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Outlet id supplied through setselectedEDS_ID; Load pushes it into the outlet combo as text,
    ''' which starts the first full load.
    ''' </summary>
    Dim selectedEDS_ID As Integer
    ''' <summary>
    ''' Outlet currently shown. It is written by iniID, by the outlet combo handler, by Load_It and
    ''' by the menu handlers that parse the combo text, and it is read in queries, titles and photo
    ''' file names.
    ''' </summary>
    Dim myOutlID As Integer = 0

    ''' <summary>
    ''' Map control received through iniID; the map menu recentres it, and the data and photo menus
    ''' hand it on to the forms they open.
    ''' </summary>
    Private _MyDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' True while Load fills the combos, so their change handlers ignore the intermediate values
    ''' that binding raises instead of querying for each one.
    ''' </summary>
    Dim loading As Boolean
    Private WithEvents pd As PrintDocument
    ''' <summary>
    ''' Screen capture shared by GetFormImage, GetFormImageNoTitle and the print and copy handlers,
    ''' which read it right after a capture.
    ''' </summary>
    Private formImage As Bitmap
    Private myPageAlreadySetUp As Boolean = False
    Dim Sql_Strg As String
    Dim EDS_NAME As String
    Dim myBmp As Bitmap = New Bitmap(16, 16)
    Dim TabHide7 As Boolean = False
    Dim TabHide6 As Boolean = False
    Dim TabHide5 As Boolean = False
    Dim TabHide4 As Boolean = False
    Dim TabHide3 As Boolean = False
    Dim TabHide2 As Boolean = False
    ''' <summary>
    ''' Trade-area radius used in the grid query; Load_TA_List recomputes it from LA_SIZE, dividing
    ''' by 1.609344 when the unit setting is KM.
    ''' </summary>
    Dim LARadius As Single
    Dim origWidth As Integer = 891
    Dim origHeight As Integer = 514
    Dim grid_height As Integer

    ''' <summary>
    ''' GDI bit-block transfer that both capture methods use to copy pixels from the form's device
    ''' context into the bitmap's device context.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr,
        ByVal nXDest As Integer, ByVal nYDest As Integer,
        ByVal nWidth As Integer, ByVal nHeight As Integer,
        ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer,
        ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Must be called before the form loads, because Load is where this id is selected in the
    ''' outlet combo.
    ''' </summary>
    Public Sub setselectedEDS_ID(ByVal id As Integer)
        selectedEDS_ID = id
    End Sub

    ''' <summary>
    ''' Sets the outlet id and the map used by the menus; unlike setselectedEDS_ID it does not drive
    ''' the first combo selection.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer, ByVal myMap1 As GMap.NET.WindowsForms.GMapControl)
        myOutlID = ID
        _MyDORVANEXMap = myMap1
    End Sub

#Region " We are using Drawing.Printing"

    ''' <summary>
    ''' Prints the most recent form capture as a single page, drawn 100 units in from the top-left
    ''' of the page's drawing area.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        e.Graphics.DrawImage(formImage, 100, 100)
        e.HasMorePages = False
    End Sub

#End Region

    ''' <summary>
    ''' Sets up the controls in a fixed order: numeric radius, product combo, brand combo, outlet
    ''' combo, then the stored outlet selection, grid styling and print document.
    ''' </summary>
    Private Sub Outlet_Viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        Try
            ' Kept True while the combos are filled, then lowered just before the stored outlet is
            ' selected, so that this single selection runs the full outlet load.
            loading = True
            ' Value 1 is set while the default range still applies. The saved TA_Distance must
            ' then fall between 0.1 and 10; otherwise the assignment throws and the Catch shows
            ' the message and skips the remaining setup.
            LA_SIZE.Value = 1
            LA_SIZE.Maximum = 10
            LA_SIZE.Minimum = 0.1
            LA_SIZE.Increment = 0.1
            LA_SIZE.DecimalPlaces = 1
            LA_SIZE.Value = My.Settings.TA_Distance
            FillComboBox(Producto, queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
            Producto.SelectedValue = "1" ' FillComboBox keeps ids as text
            Me.Text = Translated_Str(Me.Text)
            ' The brand list depends on the selected product and the outlet list depends on the
            ' brand, so these two calls must stay in this order.
            Bind_Brand_Combo()
            Load_ID_Combo()

            ' Clearing the selection while loading is still True raises a change the handler
            ' ignores, so the next assignment is a real change.
            EDS_ID.SelectedIndex = -1
            loading = False
            EDS_ID.SelectedValue = CStr(selectedEDS_ID) ' FillComboBox keeps ids as text (Mono matches no Integer)

            ' Setting the outlet selection runs its handler synchronously, so by this point the
            ' grid may already hold the trade-area data these settings style.
            With DataGridView1
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 35
                ' The fixed widths assume that at least four columns exist whenever any column
                ' exists.
                If .ColumnCount > 0 Then
                    .Columns.Item(0).Width = 43
                    .Columns.Item(1).Width = 48
                    .Columns.Item(3).Width = 85

                End If
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .BorderStyle = BorderStyle.Fixed3D
                .ScrollBars = ScrollBars.Both
            End With
            ' The third header is coloured only when the grid has more than ten columns, which
            ' happens once a trade-area load has filled it.
            If DataGridView1.Columns.Count > 10 Then DataGridView1.Columns.Item(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen

            ' Assigning the WithEvents field wires pd_PrintPage to this document.
            pd = New PrintDocument

            Me.StartPosition = FormStartPosition.CenterScreen


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Refills BrandCombo for the selected product, with brands ordered by N_SITES descending. Both
    ''' selected columns are Br_name, so value and display text are the same name. It does nothing
    ''' when no product is selected.
    ''' </summary>
    Sub Bind_Brand_Combo()
        If Producto.SelectedIndex = -1 Then Exit Sub
        Dim ds As New DataSet
        Dim Sql_Strg1 As String = "Select Br_name,Br_name from Brand where Ref_Prod=" & Producto.SelectedValue & " Order By N_SITES DESC;"

        FillComboBox(BrandCombo, QueryView(Sql_Strg1), False, "")

    End Sub

    ''' <summary>
    ''' Fills the outlet combo with outlets that carry the selected product. Product id n selects
    ''' the columns Pn_Vol, Pn_OFFR_ANS and Pn_BR_NAME, so product 2 filters on P2_Vol&lt;&gt;0,
    ''' P2_OFFR_ANS=1 and Type_of_Operation below 5. The list is not refilled when the product value
    ''' is 0 or less.
    ''' </summary>
    Sub Load_ID_Combo()
        Dim product_ As Integer
        product_ = Producto.SelectedValue
        If product_ > 0 Then
            'must consider the brand...
            If BrandCombo.Text = "ALL" Then
                ' With brand "ALL" the brand condition is left out, so every outlet that carries
                ' the product is listed. Each item's text is "id| name", which the menu handlers
                ' later split at the bar.
                Sql_Strg = "SELECT OUTL_ID,  concat(convert(OUTL_ID, char(10)),'| ', OUTL_Name)  from OUTL where (P" & Producto.SelectedValue & "_Vol<>0 " &
                   " and (P" & Producto.SelectedValue & "_OFFR_ANS=1)  " &
                   " And (Type_of_Operation<5)) Order by OUTL_ID;"
            Else
                ' Backslashes are doubled before quotes are escaped, so the backslash added for a
                ' quote is not doubled again; a brand written a"b becomes a\"b inside the
                ' double-quoted literal.
                Sql_Strg = "SELECT OUTL_ID,  concat(convert(OUTL_ID, char(10)),'| ', OUTL_Name)  from OUTL where ((P" & Producto.SelectedValue & "_BR_NAME=""" &
                   BrandCombo.Text.Replace("\", "\\").Replace("""", "\""") & """) And P" & Producto.SelectedValue & "_Vol<>0 " &
                  " and (P" & Producto.SelectedValue & "_OFFR_ANS=1)  " &
                  " And (Type_of_Operation<5)) Order by OUTL_ID;"
            End If

            FillComboBox(EDS_ID, queryDataTable(Sql_Strg), False, "")
        End If
    End Sub

    ''' <summary>
    ''' Draws six bar series for the selected outlet: location, facility, brand, price, operation
    ''' and actual volume. Each series has one bar per product row in VVSR. It draws on
    ''' ZedGraphControl1's pane and invalidates the control it is given; Load_It passes
    ''' ZedGraphControl1.
    ''' </summary>
    Private Sub CreateGraph(ByVal zg1 As ZedGraph.ZedGraphControl)
        Dim My_Sql As String
        ' get a reference to the GraphPane instance in the ZedGraphControl
        Dim myPane As GraphPane = ZedGraphControl1.GraphPane

        ' Set the title and axis labels
        ' set x,y axis titles

        myPane.CurveList.Clear()
        ' Curves and objects are cleared first so a new outlet never stacks bars on the old ones.
        ' If the query returns no rows, the pane stays cleared under the new title and the method
        ' returns without invalidating.
        myPane.GraphObjList.Clear()

        myPane.Title.Text = "Performance Analysis - " & myOutlID
        myPane.Title.FontSpec.Size = 20
        myPane.Title.FontSpec.IsBold = True

        myPane.XAxis.Title.Text = "Products"
        myPane.YAxis.Title.Text = "Volumes"
        Dim dr As DataRow
        Dim dt_list As New DataTable

        My_Sql = "Select Loc_Vol, FL_Vol, BRD_Vol, PRICE_VOL, OPer_Vol, Calc_Vol, Ref_Prod " & _
                " from VVSR where OUTL_ID=" & EDS_ID.SelectedValue & " Order by Ref_Prod;"

        dt_list = queryDataTable(My_Sql)
        If dt_list.Rows.Count > 0 Then
            dr = dt_list.Rows(0)
        Else
            Exit Sub
        End If

        ' Each array holds one value per returned product row and is sized from the row count,
        ' which is at least one at this point.
        Dim tlist(dt_list.Rows.Count - 1) As Double
        Dim dlrlist(dt_list.Rows.Count - 1) As Double
        Dim hdvlist(dt_list.Rows.Count - 1) As Double
        Dim oplist(dt_list.Rows.Count - 1) As Double
        Dim urldlist(dt_list.Rows.Count - 1) As Double
        Dim reallist(dt_list.Rows.Count - 1) As Double
        Dim prods(dt_list.Rows.Count - 1) As String

        ' Indexed by the Ref_Prod value in column 6, so Ref_Prod must lie between 0 and 4;
        ' Ref_Prod 2 labels its group "Super". Rows come ordered by Ref_Prod, so labels follow the
        ' same order as the bars.
        Dim prodsnames() As String = {"", "CVS", "Super", "T-C", "GNV"}

        For i = 0 To dt_list.Rows.Count - 1
            prods(i) = prodsnames(dt_list.Rows(i)(6))
            ' NZ with a default of 0 keeps a null component from reaching the Double arrays, so a
            ' missing component draws as a zero-height bar.
            tlist(i) = NZ(dt_list.Rows(i)(0), 0)
            dlrlist(i) = NZ(dt_list.Rows(i)(1), 0)
            hdvlist(i) = NZ(dt_list.Rows(i)(2), 0)
            oplist(i) = NZ(dt_list.Rows(i)(3), 0)
            urldlist(i) = NZ(dt_list.Rows(i)(4), 0)
            reallist(i) = NZ(dt_list.Rows(i)(5), 0)
        Next

        ' add the bar with specified legend
        Dim myCurve As BarItem
        ' AddBar gets no X values, so bars are placed by position and named through the text axis
        ' set below; each Fill blends its colour to white at -45 degrees.
        myCurve = myPane.AddBar("Loc", Nothing, tlist, Color.Green)
        myCurve.Bar.Fill = New Fill(Color.MediumSeaGreen, Color.White, -45)
        ' add the bar with specified legend
        myCurve = myPane.AddBar("Fac", Nothing, dlrlist, Color.YellowGreen)
        myCurve.Bar.Fill = New Fill(Color.Yellow, Color.White, -45)
        ' add the bar with specified legend
        myCurve = myPane.AddBar("Brand", Nothing, hdvlist, Color.Red)
        myCurve.Bar.Fill = New Fill(Color.Tomato, Color.White, -45)
        ' add the bar with specified legend
        myCurve = myPane.AddBar("Price", Nothing, oplist, Color.Orange)
        myCurve.Bar.Fill = New Fill(Color.Orange, Color.White, -45)
        myCurve = myPane.AddBar("Oper", Nothing, urldlist, Color.Blue)
        myCurve.Bar.Fill = New Fill(Color.LightSkyBlue, Color.White, -45)
        myCurve = myPane.AddBar("Actual", Nothing, reallist, Color.Black)
        myCurve.Bar.Fill = New Fill(Color.White, Color.Black, -45)

        ' Major tics between labels and a solid major grid mark the boundaries between product
        ' groups.
        myPane.XAxis.MajorTic.IsBetweenLabels = True
        myPane.XAxis.MajorGrid.IsVisible = True
        ' This is the lined Major Grid pattern
        myPane.XAxis.MajorGrid.DashOff = 0

        myPane.XAxis.Scale.TextLabels = prods
        myPane.XAxis.Scale.FontSpec.IsBold = True
        myPane.XAxis.Scale.FontSpec.Size = 14
        ' On a text axis, TextLabels apply by position, so the first label names the first group
        ' of six bars.
        myPane.XAxis.Type = AxisType.Text

        ' Fill the chart background with a color gradient
        myPane.Chart.Fill = New Fill(Color.White, _
            Color.FromArgb(255, 255, 166), 90.0F)

        ' Fill the pane background
        myPane.Fill = New Fill(Color.FromArgb(250, 250, 255))


        ' Tell ZedGraph to calculate the axis ranges
        myPane.AxisChange()

        ' Create labels
        Try
            ' Labels are created after AxisChange so they use the computed scale. Any exception
            ' here is ignored, so the chart is still redrawn without labels.
            BarItem.CreateBarLabels(myPane, True, "#,###,###", "Arial", 8, _
                Color.Black, True, False, False)
        Catch ex As Exception

        End Try

        zg1.Invalidate()

    End Sub

    ''' <summary>
    ''' Reloads the outlet list when the brand changes outside Load. DataRowView values appear while
    ''' the combo is being bound, and they are skipped.
    ''' </summary>
    Private Sub BrandCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrandCombo.SelectedValueChanged
        If TypeOf BrandCombo.SelectedValue Is DataRowView Then Exit Sub
        If BrandCombo.SelectedValue <> "" And Not loading Then
            Load_ID_Combo()


        End If
    End Sub

    ''' <summary>
    ''' Swaps in the logo image only when a first photo is already shown; the message appears every
    ''' time.
    ''' </summary>
    Private Sub Clear_Photo()
        'clear just the selected webb browser and set up to not this one
        'upload a pic saying there is no image for this tab selected
        If ImageControl1.Image IsNot Nothing Then
            ImageControl1.Image = Image.FromFile(Logos_Dir & "DORVANEX1.JPG")

        End If
        MsgBox("No Picture available for outlet " & myOutlID)
    End Sub

    ''' <summary>
    ''' Runs the full outlet load: Load_It for the chart, title and photos, then Load_TA_List for
    ''' the grid, then header translation and number formats by column type.
    ''' </summary>
    Private Sub OUTL_ID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EDS_ID.SelectedValueChanged
        If TypeOf EDS_ID.SelectedValue Is DataRowView Then Exit Sub
        If Not loading Then
            Cursor.Current = Cursors.WaitCursor
            If Producto.SelectedIndex = -1 Then Exit Sub
            ' The combo keeps ids as text, so this assignment converts the selected value to
            ' Integer.
            myOutlID = EDS_ID.SelectedValue
            Load_It()
            Load_TA_List()
            For z = 0 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns(z).HeaderText = Translated_Str(DataGridView1.Columns(z).Name)
            Next
            With DataGridView1
                For cc As Integer = 0 To .ColumnCount - 1
                    If .Columns(cc).ValueType IsNot Nothing Then
                        ' Integer types, whose names contain "Int" such as Int32 or Int64, get
                        ' thousands grouping with no decimals. Double and Decimal get up to two
                        ' decimals. Other types keep their format.
                        If .Columns(cc).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(cc).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(cc).ValueType.Name = "Double" Or .Columns(cc).ValueType.Name = "Decimal" Then
                            .Columns(cc).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Builds the trade-area grid. It registers the outlet's coordinates, converts the radius, then
    ''' queries every outlet linked from this one in CR within the radius for products 1 and 2 under
    ''' the active tactic, plus their average. It binds the sorted result, adds a logo column,
    ''' colours cells against the average row or the column to the left, and styles the headers.
    ''' </summary>
    Private Sub Load_TA_List()
        Dim My_Column As String = ""
        ' TA_Source 0 filters CR on ATCF and any other value filters on CONV_RATE; the chosen
        ' column is compared against LARadius.
        If My.Settings.TA_Source = 0 Then
            My_Column = "ATCF"
        Else
            My_Column = "CONV_RATE"

        End If
        Dim Column_Heads() As String = {"Store",
            "Name",
            "BRAND",
            "Loc Vol",
            "FL Vol",
            "Brand Vol",
            "Price Vol",
            "Oper Vol",
            "Actual Vol",
            "Dmd Scr",
            "Traf Scr",
            "Fac Scr",
            "BA Scr",
            "BC Scr",
            "Price Scr",
            "Merch Scr",
            "Area Scr",
            "OP Scr"}

        Dim dr As DataRow
        Dim dt_list As New DataTable


        ' Reads the outlet's own row to register its coordinates and to keep its name in EDS_NAME
        ' for the form title.
        dt_list = queryDataTable("Select * from OUTL where OUTL_ID =" & myOutlID & ";")
        'First load the IND_Adress lat/lon reference

        For x = 1 To 1
            If dt_list.Rows.Count > 0 Then
                dr = dt_list.Rows(0)
                Populate_Latlon_Reference(myOutlID, dr("LATY_NUM"), dr("LONX_NUM"), x)

                EDS_NAME = dr("OUTL_NAME")
            End If

        Next
        ' With KM the entered radius is divided by 1.609344 before filtering, and the query
        ' multiplies Dist by the same factor; an entry of 5 becomes about 3.107 in the filter.
        If My.Settings.TA_UNIT = "KM" Then
            LARadius = CDbl(LA_SIZE.Value) / 1.609344
        Else
            LARadius = LA_SIZE.Value
        End If


        ' The union puts one row per nearby store together with a single trade-area average row.
        ' The average row has Dist 0 and Rank -1, and 'T. Area' sits in the first column because
        ' union column names come from the first select. Ordered by Rank, then sorted by Dist with
        ' ties kept in that order, it is row 0, which the colouring code below reads as the average.
        Sql_Strg = "select  tab1.* from " &
            "  (  SELECT  OUTL_NAME As NAME, " &
            " Round(VVSR_TAC.LOC_VOL,0) AS `Vol Ubic`, " &
            " Round(VVSR_TAC.FL_Vol,0) AS `Vol Inver`, " &
            " Round(VVSR_TAC.BRD_Vol,0) AS 'Vol Marca'," &
            " Round(VVSR_TAC.PRICE_Vol,0) AS `Vol Precio`,  " &
            " Round(VVSR_TAC.OPer_Vol,0) AS `Vol OPer`,  " &
            " Round(VVSR_TAC.Calc_Vol,0) AS `Vol Real`,  " &
            " Round(VVSR_TAC.DMD_SCR,0) AS `Var Dem`,  " &
            "  Round(VVSR_TAC.Traffic_SCR,0) AS `Var Traffic`,  " &
            " Round(VVSR_TAC.Fac_SCR,0) AS `Var Inver`," &
            " Round(VVSR_TAC.BA_SCR,0) AS `Var PM`," &
            " Round(VVSR_TAC.BC_SCR*100,0) AS `Var GM`,  " &
            " Round(VVSR_TAC.Price_SCR,0) AS `VAR Price`,    " &
            " Round(VVSR_TAC.Merch_SCR,0) AS `Var Merch`,  " &
            " Round(VVSR_TAC.AREA_SCR,0) AS `Var Area`,   " &
            " Round(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol,2) AS `Oper Efft` ," &
            "Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR.CONV_RATE ,2) As Dist, " &
            "Round(CR.CONV_RATE ,2) As Rank,  Ref_Prod, OUTL_ID As ID, br_name as Brand " &
            " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID   " &
            " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID & " ) " &
            " WHERE(" &
            "VVSR_TAC.Calc_Vol > 0)    " &
            "And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & " " &
            " AND CR." & My_Column & "<= " & LARadius.ToString(Globalization.CultureInfo.InvariantCulture) & "   " &
            "  And CR.FR_OUTL_ID=" & myOutlID & "  " &
            "AND (REF_PROD =1 or REF_PROD =2) Union " &
            " SELECT 'T. Area' As ID,  " &
            " Round(Avg(VVSR_TAC.LOC_VOL),0) AS `Vol Ubic`, " &
            " Round(Avg(VVSR_TAC.FL_Vol),0) AS `Vol Inver`,   " &
            "  Round(Avg(VVSR_TAC.BRD_Vol),0) AS `Vol Marca`, " &
            " Round(Avg(VVSR_TAC.PRICE_Vol),0) AS `Vol Precio`,  " &
            " Round(Avg(VVSR_TAC.OPer_Vol),0) AS `Vol OPer`,   " &
            " Round(Avg(VVSR_TAC.Calc_Vol),0) AS `Vol Real`,    " &
            " Round(Avg(VVSR_TAC.DMD_SCR),0) AS `Var Dem`,    " &
            "  Round(Avg(VVSR_TAC.Traffic_SCR),0) AS `Var Flujo`, " &
            "    Round(Avg(VVSR_TAC.Fac_SCR),0) AS `Var Inver`," &
            "   Round(Avg(VVSR_TAC.BA_SCR),0) AS `Var PM`,  " &
            " Round(Avg(VVSR_TAC.BC_SCR*100),0) AS `Var GM`,    " &
            "  Round(Avg(VVSR_TAC.Price_SCR),0) AS `VAR Precio`,  " &
            "     Round(Avg(VVSR_TAC.Merch_SCR),0) AS `Var Merc`,    " &
            "  Round(Avg(VVSR_TAC.AREA_SCR),0) AS `Var Entor`,   " &
            "  Round(Avg(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol),2) AS `Oper Efft` , " &
            "   0 as Dist , -1 as Rank, ref_prod, OUTL_NAME, 'NADA1'  " &
            "  FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID   " &
            " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID & " ) " &
            "WHERE(VVSR_TAC.Calc_Vol > 0)   " &
            "AND CR." & My_Column & "<= " & LARadius.ToString(Globalization.CultureInfo.InvariantCulture) & " And CR.FR_OUTL_ID=" & myOutlID & " AND (REF_PROD =1 or REF_PROD =2)  " &
            "And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & ") tab1  " &
        "inner join  PRODS ON PRODS.ref_prod=tab1.ref_prod  order by tab1.rank "

        ' Sorts the view by Dist ascending with an empty secondary key; this reorders the
        ' displayed rows without re-running the query.
        Dim msqlDt As DataTable
        Dim primary As String = "Dist"
        Dim secondary As String = ""
        Dim orderPattern = "{0} {1}"
        msqlDt = queryDataTable(Sql_Strg)


        msqlDt.DefaultView.Sort = String.Format(orderPattern, primary, secondary)

        Dim i As Integer = 0
        With DataGridView1
            ' Clearing the columns before rebinding removes the previous load's Sign column, so
            ' exactly one image column is inserted.
            .Columns.Clear()
            .DataSource = msqlDt
            .AutoGenerateColumns = True
            Dim dgvImgCol As New DataGridViewImageColumn
            Dim img As Image = Image.FromFile(Logos_Dir & "CVS.png")
            dgvImgCol.Image = img
            dgvImgCol.Name = "Sign"
            ' Inserting at index 1 shifts every query column one place right. NAME stays at 0,
            ' Sign is 1, the volumes start at 2, Dist is 17, Rank 18, Ref_Prod 19, ID 20 and Brand
            ' 21, and the loops below rely on these indexes.
            .Columns.Insert(1, dgvImgCol)
            .Columns(1).Width = 50
            .Columns("Ref_Prod").Visible = False ' the name as the query gives it (Mono matches column names with case)
            .Columns("Rank").Visible = False
            .Columns("ID").Visible = False
            .Columns("Brand").Visible = False
            For i = 0 To .RowCount - 1
                ' Each row's sign is a 16x16 thumbnail of the PNG named after its brand, falling
                ' back to CVS.png when no such file exists. For the average row, the brand value
                ' is 'NADA1' from the union.
                If System.IO.File.Exists(Logos_Dir & DataGridView1.Item(21, i).Value & ".png") Then
                    DataGridView1.Item(1, i).Value = Image.FromFile(Logos_Dir & DataGridView1.Item(21, i).Value & ".png").GetThumbnailImage(16, 16, CallBack, Nothing)
                Else
                    DataGridView1.Item(1, i).Value = Image.FromFile(Logos_Dir & "CVS.png").GetThumbnailImage(16, 16, CallBack, Nothing)
                End If

                DataGridView1.Item(1, i).ToolTipText = NZ(DataGridView1.Item(21, i).Value.ToString, "")
            Next
        End With
        ' Colours columns 4 to 18 of each row except row 0: red below the reference, blue above it
        ' and black when equal. Column 4 and columns 10 to 18 are compared with row 0; columns 5
        ' to 9 are compared with the column on their left in the same row. Widths become 53 for
        ' columns 4 to 9 and 37 for the rest.
        For i = 4 To 18

            With DataGridView1

                For x = 0 To .RowCount - 1
                    ' Row 0 is the area average and is never coloured itself. Column 4 is
                    ' compared against the value in row 0 of the same column.
                    If i = 4 And Not x = 0 Then 'Red = Under Average, Blue = Over Average

                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(4, 0).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(4, 0).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                        .Columns(i).Width = 53
                    ElseIf i > 4 And i < 10 And Not x = 0 Then
                        'Red = Under Average, Blue = Over Average
                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(i - 1, x).Value, 0) Then

                            .Item(i, x).Style.ForeColor = Color.Red

                            ' The tooltip shows this column minus the one on its left. With 800 in
                            ' column 6 and 1,000 in column 5 it reads "Fac below Avg-> -: -200".
                            ' Column 5 falls to Case Else and gets an empty tooltip.
                            Select Case i
                                Case 6
                                    DataGridView1.Item(i, x).ToolTipText = "Fac below Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 7
                                    DataGridView1.Item(i, x).ToolTipText = "Brand below Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 8
                                    DataGridView1.Item(i, x).ToolTipText = "Competive Prices-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 9
                                    DataGridView1.Item(i, x).ToolTipText = "(Merch & Area S.) Neg Contribution-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 10
                                    DataGridView1.Item(i, x).ToolTipText = "Bad operations Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case Else
                                    DataGridView1.Item(i, x).ToolTipText = ""

                            End Select


                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(i - 1, x).Value, 0) Then
                            ' The mirror case: 1,200 in column 6 against 1,000 in column 5 turns
                            ' blue with "Fac above Avg-> +: 200".
                            .Item(i, x).Style.ForeColor = Color.Blue
                            Select Case i
                                Case 6
                                    DataGridView1.Item(i, x).ToolTipText = "Fac above Avg-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 7
                                    DataGridView1.Item(i, x).ToolTipText = "Brand above Avg-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 8
                                    DataGridView1.Item(i, x).ToolTipText = "High Prices-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 9
                                    DataGridView1.Item(i, x).ToolTipText = "(Merch & Area S.) Neg Contribution-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 10
                                    DataGridView1.Item(i, x).ToolTipText = "Good operations-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case Else
                                    DataGridView1.Item(i, x).ToolTipText = ""

                            End Select
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                        .Columns(i).Width = 53
                    ElseIf (i > 9 Or i < 17) And Not x = 0 Then

                        ' The reference is the same column in row 0, the trade-area average row.
                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(i, 0).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(i, 0).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                        .Columns(i).Width = 37
                    ElseIf i = 17 And Not x = 0 Then

                        If NZ(.Item(i, x).Value, 0) < 95 Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > 105 Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                        .Columns(i).Width = 37

                    End If
                Next
            End With
        Next
        ' Header colours group the columns by index, so they depend on the column layout described
        ' at the Sign insertion.
        With DataGridView1
            .Columns.Item(19).Width = 35
            .EnableHeadersVisualStyles = False

            .Columns(0).HeaderCell.Style.BackColor = Color.LightGray
            .Columns(1).HeaderCell.Style.BackColor = Color.LightGray
            .Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(3).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(4).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(5).HeaderCell.Style.BackColor = Color.Orange
            .Columns(6).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(6).DefaultCellStyle.Format = "#.00"
            .Columns(7).HeaderCell.Style.BackColor = Color.Black
            .Columns(7).HeaderCell.Style.ForeColor = Color.White
            .Columns(8).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(8).ToolTipText = "Demand or Residential Support"
            .Columns(9).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(10).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(11).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(11).ToolTipText = "Brand Presence"
            .Columns(12).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(12).ToolTipText = "Brand Operation"

            .Columns(13).HeaderCell.Style.BackColor = Color.Orange
            .Columns(14).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(15).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(18).HeaderCell.Style.BackColor = Color.Black
            .Columns(16).HeaderCell.Style.ForeColor = Color.White
            .Columns(16).DefaultCellStyle.Format = "0.00"
            .Columns(14).DefaultCellStyle.Format = 0
            .Columns(16).DefaultCellStyle.Format = "0.00"
            .Columns(17).DefaultCellStyle.Format = "0.00"
            For i = 4 To 9
                .Columns(i).DefaultCellStyle.Format = "###,###,###"
            Next

        End With

        ' Headers are translated from each column's Name, which for query columns is the SQL
        ' alias.
        DataGridView1.ClearSelection()
        For z = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(z).HeaderText = Translated_Str(DataGridView1.Columns(z).Name)
        Next
        ' Ends any edit and repaints the grid and its container so the new styles show at once.
        DataGridView1.EndEdit()
        DataGridView1.Refresh()
        DataGridView1.Parent.Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' For the Sign column, it shows a BMP named after the row's Brand value when one exists. This
    ''' replaces the PNG thumbnail on screen only and leaves the cell value as set in Load_TA_List.
    ''' It needs the Brand column that Load_TA_List binds.
    ''' </summary>
    Private Sub DGV_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' Setting image in additional column

        If DataGridView1.Columns(e.ColumnIndex).Name = "Sign" Then
            If System.IO.File.Exists(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value.ToString & ".BMP") Then
                e.Value = Image.FromFile(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value.ToString & ".BMP")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the chart, the title and the photos for the outlet chosen in the combo; the grid is
    ''' left as it is.
    ''' </summary>
    Private Sub Load_It()
        Dim i As Integer = 0
        Dim f As Integer = 1

        myOutlID = EDS_ID.SelectedValue
        CreateGraph(ZedGraphControl1)
        ' EDS_NAME holds whatever Load_TA_List stored last, and the outlet handler calls Load_It
        ' before Load_TA_List.
        Me.Text = myOutlID & " / STORE: " & NZ(EDS_NAME, "")
        ' The upper-case extension is tried before the lower-case one, and only the first match is
        ' loaded. If neither exists, the previous image stays in place.
        If ExistWebPic(Photos_Dir & myOutlID & "A.JPG") Then
            LoadWebImageToPictureBox(ImageControl1, Photos_Dir & myOutlID & "A.JPG")
        ElseIf ExistWebPic(Photos_Dir & myOutlID & "A.jpg") Then
            LoadWebImageToPictureBox(ImageControl1, Photos_Dir & myOutlID & "A.jpg")
        End If

        TabPage6.Dispose()  'Number 7 is 6 on the tab index


        ' A "B" photo, when present, makes TabPage2 visible and fills ImageControl2.
        If ExistWebPic(Photos_Dir & myOutlID & "B.JPG") Then
            TabPage2.Visible = True
            LoadWebImageToPictureBox(ImageControl2, Photos_Dir & myOutlID & "B.JPG")
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the general view through its default form instance for the current outlet.
    ''' </summary>
    Private Sub GeneralToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneralToolStripMenuItem.Click
        Entor_Gen.iniID(myOutlID)
        Entor_Gen.Show()


    End Sub

    ''' <summary>
    ''' Load_TA_List recomputes LARadius from LA_SIZE before it queries, so the value stored here is
    ''' replaced at the next grid load.
    ''' </summary>
    Private Sub LA_Size_ValueChanged(sender As Object, e As EventArgs) Handles LA_SIZE.ValueChanged
        LARadius = LA_SIZE.Value

    End Sub

    ''' <summary>
    ''' Only the brand list is rebound here; the resulting brand change then reloads the outlets
    ''' through BrandCombo's handler.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Producto.SelectedValueChanged
        If TypeOf Producto.SelectedValue Is DataRowView Then Exit Sub
        If Producto.SelectedValue > 0 And Not loading Then Bind_Brand_Combo()

    End Sub

    ''' <summary>
    ''' Captures the whole window into formImage. The bitmap is the size of the form, and the copy
    ''' source is shifted up and left by the border sizes. For a 907x553 form with an 891x514 client
    ''' area, the borders are 16 and 39, so the copy starts at (-8, -31) and spans 907x553.
    ''' </summary>
    Private Sub GetFormImage()
        ' Print window
        ' Get a graphics object for the Form
        Dim formGraphics As Graphics =
        CreateGraphics()

        Dim formSize As Size = Size

        ' Create a bitmap
        formImage = New Bitmap(
         formSize.Width, formSize.Height, formGraphics)

        ' Create a graphics object for the Bitmap
        Dim bmGraphics As Graphics =
         Graphics.FromImage(formImage)

        ' Get a hdc (handle to device context)
        Dim formhDC As IntPtr = formGraphics.GetHdc()
        Dim bmhDC As IntPtr = bmGraphics.GetHdc()

        ' Get width differences for Form and ClientRectangle
        Dim borderWidths As Integer =
         Width - ClientRectangle.Width

        Dim borderHeights As Integer =
         Height - ClientRectangle.Height

        Dim cornerBorderWidth As Integer =
         borderWidths \ 2

        Dim topBorderHeight As Integer =
         borderHeights - cornerBorderWidth

        ' Use "bit block transfer" to link the device contexts
        BitBlt(bmhDC, 0, 0,
         ClientRectangle.Width + borderWidths,
         ClientRectangle.Height + borderHeights,
         formhDC, -cornerBorderWidth,
         -topBorderHeight, 13369376)

        ' Release the hdc
        formGraphics.ReleaseHdc(formhDC)
        ' Both device-context handles are released after BitBlt, which returns the Graphics
        ' objects to normal use.
        bmGraphics.ReleaseHdc(bmhDC)

    End Sub

    ''' <summary>
    ''' Captures without the title area. The bitmap is 18 pixels narrower and 100 pixels shorter
    ''' than the form, and it is filled from the client area starting 55 pixels down, placed 5
    ''' pixels left. A 907x553 form gives an 889x453 bitmap.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        ' Print window
        ' Get a graphics object for the Form
        Dim formGraphics As Graphics =
        CreateGraphics()

        Dim formSize As Size = Size

        ' Create a bitmap
        formImage = New Bitmap(
         formSize.Width - 18, formSize.Height - 100, formGraphics)

        ' Create a graphics object for the Bitmap
        Dim bmGraphics As Graphics =
         Graphics.FromImage(formImage)

        ' Get a hdc (handle to device context)
        Dim formhDC As IntPtr = formGraphics.GetHdc()
        Dim bmhDC As IntPtr = bmGraphics.GetHdc()

        ' Get width differences for Form and ClientRectangle
        Dim borderWidths As Integer =
         Width - ClientRectangle.Width

        Dim borderHeights As Integer =
         Height - ClientRectangle.Height

        Dim cornerBorderWidth As Integer =
         borderWidths \ 2

        Dim topBorderHeight As Integer =
         borderHeights - cornerBorderWidth

        ' Use "bit block transfer" to link the device contexts
        BitBlt(bmhDC, -5, 0,
         ClientRectangle.Width,
         ClientRectangle.Height,
         formhDC, 0,
         55, 13369376)

        ' Release the hdc
        formGraphics.ReleaseHdc(formhDC)
        bmGraphics.ReleaseHdc(bmhDC)

    End Sub

    ''' <summary>
    ''' Captures the form before the page setup dialog opens, so the dialog is not in the image.
    ''' Unless page setup is marked as done, the defaults are landscape with 50 margins (hundredths
    ''' of an inch).
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        GetFormImage()
        Dim dm As New System.Windows.Forms.PageSetupDialog
        With dm
            .AllowMargins = True
            .AllowOrientation = True
            .AllowPaper = True
            .AllowPrinter = True
            .ShowHelp = True
            .ShowNetwork = True
            .Document = pd
        End With
        If Not myPageAlreadySetUp Then
            With dm.Document.DefaultPageSettings
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                .Landscape = True
            End With
        End If
        dm.ShowDialog()
        pd.Print()


    End Sub

    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        GetFormImageNoTitle()
        ' Puts the capture without the title area on the clipboard as a bitmap.
        System.Windows.Forms.Clipboard.SetDataObject(formImage)
    End Sub

    ''' <summary>
    ''' Reloads only the chart, the title and the photos; the grid keeps its last data.
    ''' </summary>
    Private Sub PictureBoxRefresh_Click(sender As Object, e As EventArgs)

        Cursor.Current = Cursors.WaitCursor
        If Producto.SelectedIndex = -1 Then Exit Sub
        Load_It()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same reload as the picture refresh: the chart, the title and the photos, but not the
    ''' trade-area grid.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem1.Click
        Cursor.Current = Cursors.WaitCursor
        If Producto.SelectedIndex = -1 Then Exit Sub
        Load_It()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Recentres the shared map on the outlet whose id starts the combo text.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click

        Dim lenstr As Integer
        Dim left, start As Integer

        'Open the Map Viewer
        start = 0
        left = 1
        lenstr = Len(NZ(Val(EDS_ID.Text), 1))
        ' The id is the text before the first bar: for "123| Name", InStr gives 4 and Mid returns
        ' "123", so the combo text must contain the bar.
        start = InStr(left, EDS_ID.Text, "|")
        myOutlID = Val(Mid(EDS_ID.Text, left, start - left))

        Dim dt_list As New DataTable
        Dim dr As DataRow

        Dim My_Sql As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID & ";"
        dt_list = queryDataTable(My_Sql)
        If dt_list.Rows.Count > 0 Then
            dr = dt_list.Rows(0)
            ' PointLatLng takes latitude first, so LATY_NUM precedes LONX_NUM. _MyDORVANEXMap is
            ' set only through iniID and must be assigned before this menu is used.
            _MyDORVANEXMap.Position = New GMap.NET.PointLatLng(dr("LATY_NUM"), dr("LONX_NUM"))
        End If


    End Sub

    ''' <summary>
    ''' Opens the modelling form chosen by the global Model. JPCST opens frmRO_JP_Planner, LAGAS and
    ''' NAGAS open frmGasLat with the map, HOCST and CLSUPER do nothing, and any other value shows a
    ''' message naming Country_name.
    ''' </summary>
    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        Dim lenstr As Integer
        Dim left, start As Integer

        start = 0
        left = 1
        lenstr = Len(NZ(Val(EDS_ID.Text), 1))
        start = InStr(left, EDS_ID.Text, "|")
        myOutlID = Val(Mid(EDS_ID.Text, left, start - left))
        If Model = "JPCST" Then
            'The Modeling Form to introduce initial data form Japan
            If IsLoaded(frmRO_JP_Planner) Then frmRO_JP_Planner.Close()
            ' Any open default instance is closed first, and then a new instance owned by this
            ' form is shown.
            Dim f1 As New frmRO_JP_Planner
            f1.iniID(myOutlID)
            f1.Show(Me)
        ElseIf Model = "HOCST" Then

        ElseIf Model = "CLSUPER" Then

        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            'The Modeling Form
            If IsLoaded(frmGasLat) Then frmGasLat.Close()
            Dim f1 As New frmGasLat
            f1.iniID(myOutlID, _MyDORVANEXMap)
            f1.Show(Me)
        Else
            MsgBox("No form for study:" & Country_name)
        End If

    End Sub

    ''' <summary>
    ''' Opens the photo viewer only when an "A" photo exists under either case of the extension;
    ''' otherwise it reports that none is available.
    ''' </summary>
    Private Sub FotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotosToolStripMenuItem.Click
        Dim lenstr As Integer
        Dim left, start As Integer

        'Open the Web Photos's
        start = 0
        left = 1
        lenstr = Len(NZ(Val(EDS_ID.Text), 1))
        start = InStr(left, EDS_ID.Text, "|")
        myOutlID = Val(Mid(EDS_ID.Text, left, start - left))


        If ExistWebPic(Photos_Dir & myOutlID & "A.JPG") Then
            Dim MyPhotos As New MyPhotos1
            MyPhotos.iniID(myOutlID, _MyDORVANEXMap)
            MyPhotos.Show()
        ElseIf ExistWebPic(Photos_Dir & myOutlID & "A.jpg") Then
            Dim MyPhotos As New MyPhotos1
            MyPhotos.iniID(myOutlID, _MyDORVANEXMap)
            MyPhotos.Show()

        Else
            MsgBox("No Picture available for outlet " & myOutlID)

        End If

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Sorting from a header moves rows, so the colours are recomputed against the trade-area
    ''' average row (Rank -1), wherever the sort put it.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        'repaint
        Dim Av As Integer = 0
        ' Rank is hidden but can still be read by name. If no row has Rank -1, Av stays 0 and row
        ' 0 serves as the reference.
        For Each r As DataGridViewRow In DataGridView1.Rows
            If NZ(r.Cells("Rank").Value, 0) = -1 Then Av = r.Index
        Next
        With DataGridView1
            For i = 4 To 18
                For x = 0 To .RowCount - 1
                    ' Same colour and tooltip rules as Load_TA_List, with Av in place of row 0;
                    ' column widths stay as Load_TA_List set them.
                    If i = 4 And Not x = Av Then 'Red = Under Average, Blue = Over Average
                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(4, Av).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(4, Av).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                    ElseIf i > 4 And i < 10 And Not x = Av Then
                        'Red = Under Average, Blue = Over Average
                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(i - 1, x).Value, 0) Then

                            .Item(i, x).Style.ForeColor = Color.Red

                            Select Case i
                                Case 6
                                    DataGridView1.Item(i, x).ToolTipText = "Fac below Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 7
                                    DataGridView1.Item(i, x).ToolTipText = "Brand below Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 8
                                    DataGridView1.Item(i, x).ToolTipText = "Competive Prices-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 9
                                    DataGridView1.Item(i, x).ToolTipText = "(Merch & Area S.) Neg Contribution-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 10
                                    DataGridView1.Item(i, x).ToolTipText = "Bad operations Avg-> -: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case Else
                                    DataGridView1.Item(i, x).ToolTipText = ""

                            End Select


                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(i - 1, x).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                            Select Case i
                                Case 6
                                    DataGridView1.Item(i, x).ToolTipText = "Fac above Avg-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 7
                                    DataGridView1.Item(i, x).ToolTipText = "Brand above Avg-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 8
                                    DataGridView1.Item(i, x).ToolTipText = "High Prices-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 9
                                    DataGridView1.Item(i, x).ToolTipText = "(Merch & Area S.) Neg Contribution-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case 10
                                    DataGridView1.Item(i, x).ToolTipText = "Good operations-> +: " & NZ(.Item(i, x).Value, 0) - NZ(.Item(i - 1, x).Value, 0)
                                Case Else
                                    DataGridView1.Item(i, x).ToolTipText = ""

                            End Select
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                    ElseIf (i > 9 Or i < 17) And Not x = Av Then

                        If NZ(.Item(i, x).Value, 0) < NZ(.Item(i, Av).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > NZ(.Item(i, Av).Value, 0) Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If
                    ElseIf i = 17 And Not x = Av Then

                        If NZ(.Item(i, x).Value, 0) < 95 Then
                            .Item(i, x).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, x).Value, 0) > 105 Then
                            .Item(i, x).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, x).Style.ForeColor = Color.Black
                        End If

                    End If
                Next
            Next
        End With


    End Sub

    ''' <summary>
    ''' Loads a photo in one of two ways chosen by GET_PHOTOS_WEB_WAY. In web mode it only starts
    ''' WebBrowser1 navigation and returns True when the Uri parses. The image then reaches
    ''' ImageControl2 through DocumentCompleted, not pb. Otherwise HTTP addresses are downloaded
    ''' into memory and local paths are read through a FileStream. Failures return False with the
    ''' message in error1.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As ImageControl, ByVal ImageURL As String, Optional ByRef error1 As String = "") As Boolean
        'Quite importan it must close the filesteam nedeed to upload the image; in this way the file is not locked
        If My.Settings.GET_PHOTOS_WEB_WAY Then
            Try
                WebBrowser1.Url = New Uri(ImageURL) 'use the original pic
                Return True

            Catch ex As Exception
                Return False
            End Try

        Else
            Try
                ' The prefix check ignores case. A string shorter than four characters makes
                ' Substring throw, which the Catch turns into False.
                If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then
                    Dim theImageStream As IO.MemoryStream
                    Dim theRequest As System.Net.WebClient
                    Dim dataBuffer As Byte()

                    'sometimes the strin load is corrupted with lead/trail blank spaces that difficults
                    'the loading of the page, we need to trim the blans and invalid data for the query

                    Dim strin As String = Trim(ImageURL)
                    ' Initialize the Stream to contain the web file
                    theRequest = New System.Net.WebClient

                    ' Download the web media file to byte array
                    dataBuffer = theRequest.DownloadData(strin)

                    ' Convert data byte array to memory stream
                    theImageStream = New System.IO.MemoryStream(dataBuffer)

                    ' Set this memory stream to the Picture Box
                    pb.Image = Image.FromStream(theImageStream)
                    'Return value
                    Return True
                Else
                    Using fstr As New IO.FileStream(ImageURL, IO.FileMode.Open,
                    IO.FileAccess.Read)
                        pb.Image = Image.FromStream(fstr)
                    End Using

                    Return True
                End If
            Catch ex As Exception
                error1 = ex.Message
                Return False
            End Try
        End If

    End Function

    ''' <summary>
    ''' When a page finishes loading, a body containing "404" anywhere clears ImageControl2.
    ''' Otherwise the first img element is put in a control range, copied to the clipboard and read
    ''' back into ImageControl2, which replaces what the clipboard held.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Dim html As mshtml.IHTMLDocument2 = WebBrowser1.Document.DomDocument


        'Page cannot be found
        If html.body.innerHTML.Contains("404") Then

            ImageControl2.Image = Nothing

        Else

            If Not html Is Nothing Then

                For Each element As mshtml.IHTMLElement In html.all


                    ' Images are found by the element's type name, and Exit For keeps only the
                    ' first one.
                    If element.GetType().ToString() = "mshtml.HTMLImgClass" Then

                        Dim r As mshtml.IHTMLControlRange
                        Dim ctrlRange As mshtml.IHTMLElement2

                        ctrlRange = html.body
                        r = ctrlRange.createControlRange

                        r.add(element)
                        r.execCommand("Copy", False, Nothing)
                        ImageControl2.Image = Clipboard.GetImage


                        Exit For
                    End If
                Next

            End If
        End If


    End Sub

End Class
