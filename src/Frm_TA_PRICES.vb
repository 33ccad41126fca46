Imports ZALLALIA.Utilities

''' <summary>
''' Form that pairs a tree of market, zone and CIA nodes with a price chart (zg1) and a shared map
''' overlay. Clicking a node stores its level, id and text in the fields below, draws the zone or
''' CIA hull on the map passed to INI, and calls DrawPriceGraph, which queries prices and volumes
''' for the From/To window and the chosen product. Toolbar buttons move between sibling nodes, hide
''' the tree pane and toggle node checkboxes, while Button1 to Button3 rebuild, save or reload zone
''' polygons.
''' </summary>
Public Class Frm_TA_PRICES
    ''' <summary>
    ''' MyOutlId holds the Tag of the last level-2 node clicked; it filters level-2 queries by
    ''' PZ.CIA_ID and becomes mySO when Refresh redraws at level 2. Estacion is written only by
    ''' Populate_from_Tree_Selection, for the form caption.
    ''' </summary>
    Dim MyOutlId, Estacion As Integer
    ''' <summary>
    ''' Appears in the chart title; it is set from the clicked node's text or by
    ''' Populate_from_Tree_Selection, so the title names whatever was selected last.
    ''' </summary>
    Dim EDS_NOMBRE As String
    ''' <summary>
    ''' Passed to Logo_Line as a brand key, so the logo file looked up is this name plus .png in the
    ''' logos folder.
    ''' </summary>
    Private SettingAppName As String = "DORVANEX"
    ''' <summary>
    ''' Tree level (0, 1 or 2) of the last node clicked; Refresh_Graph and the context-menu handlers
    ''' branch on it, so a node must have been clicked before they act on the intended level.
    ''' </summary>
    Dim levelNode As Integer = 0
    ''' <summary>
    ''' Own brand name, read once on load; levels 0 and 1 compare the product's brand column against
    ''' it to split own prices from competitor prices.
    ''' </summary>
    Dim MY_BRAND As String = ""
    ''' <summary>
    ''' Map control supplied through INI; every hull drawing and saving call in this form receives
    ''' it, so INI has to run before a zone or CIA node is left-clicked or Button1/Button2 are used.
    ''' </summary>
    Dim _myBCGmap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' ZONE_ID of the last level-1 node clicked; level-1 queries and the Show menu filter PZ rows
    ''' by it.
    ''' </summary>
    Dim MyZoneId As Integer
    ''' <summary>
    ''' Stores the map reference only; nothing is drawn until a node click or a button handler uses
    ''' it.
    ''' </summary>
    Public Sub INI(ByVal map As GMap.NET.WindowsForms.GMapControl)
        _myBCGmap = map
    End Sub
    ''' <summary>
    ''' Fills the date and product combos, reads the own brand and adds the root node. The date
    ''' query aggregates with min and max, so it yields a single row holding the earliest and latest
    ''' DATE1 in PRICE, and both date combos are filled from that same table.
    ''' </summary>
    Private Sub frmShowZones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The context menu belongs to the whole tree; NodeMouseClick decides which of its items
        ' are visible for the level of the node that was right-clicked.
        TreeView1.ContextMenuStrip = Menu1
        Dim nquery As DataTable
        Dim PRIMER_NODO As TreeNode
        ' FILL COMBO TIME
        nquery = BD.QueryView("Select distinct min(DATE1), max(DATE1) from PRICE order by DATE1")

        ' Node images come from the shared image list, so the root's image key set below must
        ' exist in that list.
        TreeView1.ImageList = Utilities.photoList
        Utilities.FillComboBox(cboFrom, nquery, False, "")
        Utilities.FillComboBox(cboTO, nquery, False, "")
        cboFrom.DisplayMember = "ID" : cboTO.ValueMember = "Display" ' the one row holds (first, last) date: From is the first, To the last
        ' Only products flagged ACTIVE = 1 are offered, ordered by REF_PROD; the selected value is
        ' passed as prod to DrawPriceGraph, where it picks the P{prod}_BR_NAME column and the
        ' Product_ID filter.
        Utilities.FillComboBox(cboProduct, BD.QueryView("select  REF_PROD, ABREVIATION from PRICE_PRODS where ACTIVE =1 order by REF_PROD"), False, "")
        ' The indexes are only set when the query returns more than one row, choosing the last two
        ' rows for From and To; with a single row the combo selections are left as they are.
        If nquery.Rows.Count > 1 Then
            cboFrom.SelectedIndex = nquery.Rows.Count - 2
            cboTO.SelectedIndex = nquery.Rows.Count - 1
        End If
        ' Expects ZONES_SETTINGS to hold at least one row; Rows(0) on an empty result raises an
        ' exception that is not caught here, so the load stops at this point.
        MY_BRAND = BD.QueryView("Select CLIENT_NAME from ZONES_SETTINGS;").Rows(0).Item(0)


        ' The root is labelled with Market_Name; the click handler expects level-1 and level-2
        ' nodes beneath it to carry integer ids in Tag.
        PRIMER_NODO = TreeView1.Nodes.Add(Market_Name)
        PRIMER_NODO.SelectedImageKey = "DORVANEXLogo.PNG"
        PRIMER_NODO.ImageKey = "DORVANEXLogo.PNG"
        PRIMER_NODO.TreeView.ShowPlusMinus = True

    End Sub

    ''' <summary>
    ''' Public entry for drawing with an explicit filter: selected becomes the where text applied to
    ''' OUTL_ID and myOUTL becomes mySO, using the product chosen in cboProduct and the current
    ''' EDS_NOMBRE for the title. The where text must use the bare name OUTL_ID, since
    ''' DrawPriceGraph rewrites it to OUTL.OUTL_ID.
    ''' </summary>
    Public Sub setSelected(selected As String, level As Integer, myOUTL As String)
        DrawPriceGraph(zg1, level, cboProduct.SelectedValue, selected, myOUTL)
    End Sub
    ''' <summary>
    ''' Routes a click by mouse button and node level. Right-clicks only record the node's id and
    ''' name and choose the visible menu items (item 0 for levels 0 and 1, item 1 for level 2);
    ''' left-clicks also draw the map hull and the price chart. The first matching branch wins, so
    ''' the order of the ElseIf tests matters.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim dt As DataTable
        ' Selecting the node explicitly makes right-clicks change SelectedNode too, which the
        ' toolbar navigation handlers read.
        TreeView1.SelectedNode = e.Node
        If e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 0 Then
            ' Nivel 1
            Menu1.Items(0).Visible = False
            levelNode = 0
            Menu1.Items(1).Visible = False 'ADJUST

            ' The market level draws prices across all outlets with no where filter, using
            ' MY_BRAND as the own series.
            DrawPriceGraph(zg1, 0, cboProduct.SelectedValue, "", MY_BRAND)

        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 0 Then
            Menu1.Items(0).Visible = True
            levelNode = 0

        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 2 Then
            ' Tag is converted to Integer implicitly; a Tag that is not numeric raises a
            ' conversion exception here.
            MyOutlId = e.Node.Tag
            EDS_NOMBRE = e.Node.Text
            Menu1.Items(0).Visible = False
            Menu1.Items(1).Visible = True
            levelNode = 2
        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 1 Then
            EDS_NOMBRE = e.Node.Text
            ' Stored so that a later Show menu click acts on this zone without a left-click first.
            MyZoneId = e.Node.Tag

            ' nivel 2
            Menu1.Items(1).Visible = False
            Menu1.Items(0).Visible = True
            levelNode = 1


        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 0 Then
            ' Nivel 1
            levelNode = 0

        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 1 Then
            ' Nivel ZONES
            levelNode = 1
            ' Shows and enables the second panel of the split container before the chart inside it
            ' is redrawn.
            SplitContainer1.Panel2Collapsed = False
            SplitContainer1.Panel2.Enabled = True
            SplitContainer1.Panel2.VerticalScroll.Enabled = True
            EDS_NOMBRE = e.Node.Text
            MyZoneId = e.Node.Tag
            Try
                ' Active PZ rows of this zone joined to OUTL coordinates, one row per
                ' Competitor_ID, ordered by latitude then longitude, with CIA_ID returned as SO.
                ' The zone id is concatenated unquoted, so it must be numeric.
                dt = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1 and PZ.ZONE_ID=" & MyZoneId & " Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")

                ' Clearing the shared overlay first leaves only this zone's hull on the map;
                ' Button1 instead clears once and accumulates every zone.
                Utilities.polygons.Polygons.Clear()
                ' dt.Rows(0) assumes at least one active competitor; an empty zone raises an
                ' exception that the Catch reports in a message box, and the chart is then not
                ' redrawn.
                Draw_Center_Polygon_Hull(_myBCGmap, True, dt, Utilities.polygons, "Zone " & dt.Rows(0).Item("ZONE_ID"), "Zone")
                ' Level 1 passes an empty where, so DrawPriceGraph filters by MyZoneId through PZ
                ' instead.
                DrawPriceGraph(zg1, 1, cboProduct.SelectedValue, "", MY_BRAND)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 2 Then
            ' Nivel CIA
            levelNode = 2
            SplitContainer1.Panel2Collapsed = False
            SplitContainer1.Panel2.Enabled = True
            SplitContainer1.Panel2.VerticalScroll.Enabled = True
            EDS_NOMBRE = e.Node.Text
            MyOutlId = e.Node.Tag
            Try
                ' Same query as the zone branch but filtered by CIA_ID, so the SO column of every
                ' row, including the first, is the clicked id.
                dt = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1 and  CIA_ID=" & MyOutlId & " Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")
                Utilities.polygons.Polygons.Clear()
                Draw_Center_Polygon_Hull(_myBCGmap, True, dt, Utilities.polygons, "CIA: " & dt.Rows(0).Item("SO"), "CIA")
                ' mySO is the CIA id as text; level-2 queries compare it with OUTL.OUTL_ID as a
                ' quoted literal, so the CIA id is used as an outlet id there.
                DrawPriceGraph(zg1, 2, cboProduct.SelectedValue, "", dt.Rows(0).Item("SO").ToString)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the chart for one tree level. It clears the pane, builds the own series (prices1
    ''' from prices_SO, volume bars prices2 and last-year bars prices3) when chbSO or a volume box
    ''' is checked, then competitor series precio1 to precio9 from DT_temp when any KC box is
    ''' checked, and finally lays out the KC boxes and repaints. Level_Click picks the query family:
    ''' 0 market, 1 zone by MyZoneId, 2 CIA by MyOutlId or mySO; a non-empty where adds an OUTL_ID
    ''' filter. Prices go on Y2, volumes on Y.
    ''' </summary>
    Private Sub DrawPriceGraph(zgc As ZedGraph.ZedGraphControl, Level_Click As Byte, prod As Integer, where As String, mySO As String)
        ' Compares the displayed texts, so two combos showing the same date stop the draw before
        ' the pane is touched and the previous chart stays on screen.
        If cboFrom.Text = cboTO.Text Then
            MsgBox("Two diferents dates must be selected!")
            Return
        End If
        ' The new pane is replaced at once; every edit below goes to the control's own GraphPane,
        ' so the chart is updated in place.
        Dim myPane As New ZedGraph.GraphPane
        myPane = zgc.GraphPane


        ' Removes every curve, bar and graph object from the previous draw; without this the new
        ' series would be stacked onto the old ones.
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        zgc.IsShowPointValues = True

        ' EDS_NOMBRE is whatever node or station was set last, which after navigation or Refresh
        ' need not be the level being drawn.
        myPane.Title.Text = "Price Trend & Performance - " & EDS_NOMBRE & " - " & cboProduct.Text
        myPane.XAxis.Title.Text = If(Language = "Spanish", "Fecha", "Date")
        ' Y holds the volume bars, so its title is the volume unit (the TA_UNIT setting unless
        ' Language is Spanish), while Y2 holds the price curves.
        myPane.YAxis.Title.Text = If(Language = "Spanish", "Galones", My.Settings.TA_UNIT)
        myPane.Y2Axis.Title.Text = If(Language = "Spanish", "Pesos", "Cents")

        ' --------
        '   THIS IS FOR PRICE
        ' --------
        Dim prices1 As New ZedGraph.DataSourcePointList,
            precio1 As New ZedGraph.PointPairList,
            precio2 As New ZedGraph.PointPairList,
            precio3 As New ZedGraph.PointPairList,
            precio4 As New ZedGraph.PointPairList,
            precio5 As New ZedGraph.PointPairList,
            precio6 As New ZedGraph.PointPairList,
            precio7 As New ZedGraph.PointPairList,
            precio8 As New ZedGraph.PointPairList,
            precio9 As New ZedGraph.PointPairList,
            prices2 As New ZedGraph.DataSourcePointList,
            prices3 As New ZedGraph.DataSourcePointList,
            mySet As New DataSet,
            mySet2 As New DataSet,
            mySet3 As New DataSet,
            prices_SO As New DataSet,
            prices As New DataTable,
            nquery As New DataTable,
            oRow As DataRow = Nothing,
            bds As New DataSet

        ' From and To dates in the form AssembleDate produces; the queries below rebuild the same
        ' strings inline from the combos.
        Dim myDate1 As String = AssembleDate(CDate(cboFrom.SelectedValue)),
            myDate2 As String = AssembleDate(CDate(cboTO.SelectedValue))


        Try
            ' nquery only supplies recN_Ene, its row count, which later decides whether competitor
            ' symbols shrink. With where set it counts OUTL rows matching the filter; otherwise it
            ' counts distinct brands for this product at level 0, or distinct competitors of the
            ' zone or CIA at levels 1 and 2.
            If where.Length > 0 Then
                nquery = BD.QueryView("select OUTL_ID from OUTL where " & where)

            Else
                If Level_Click = 0 Then
                    ' The brand column name is built from the product id, so product 2 reads
                    ' P2_BR_NAME; every product offered in the combo needs such a column in OUTL.
                    nquery = BD.QueryView("select distinct P" & prod & "_BR_NAME from OUTL")
                ElseIf Level_Click = 1 Then
                    nquery = BD.QueryView("select distinct PZ.Competitor_ID as KC_ID from PZ where  PZ.ZONE_ID=" & MyZoneId & " order by Competitor_ID")
                ElseIf Level_Click = 2 Then
                    nquery = BD.QueryView("select distinct PZ.Competitor_ID as KC_ID from PZ where PZ.CIA_ID=" & MyOutlId & " order by Competitor_ID")
                End If
            End If
            ' num_Outls stays 0 in branches that do not count outlets, which then appears as (0)
            ' in the own legend at levels 0 and 1.
            Dim recN_Ene As Integer = nquery.Rows.Count, num_Outls As Integer = 0, myQuerySore As String = ""
            ' Own-brand data is fetched whenever any of the three own-series boxes is checked;
            ' prices_SO is queried even if only a volume box is on, though the price curve is
            ' added only for chbSO.
            If chbSO.Checked Or chbVolume.Checked Or chbVolumeLastYear.Checked Then
                If where.Length > 0 Then
                    If Level_Click = 0 Then
                        ' The inner query keeps distinct (outlet, date, price) rows of this brand
                        ' for the product and window; the outer one averages price per date and
                        ' brand, and countTot is the number of rows in each group. Example: three
                        ' outlets priced 10, 11 and 12 on one date give price 11 with countTot 3.
                        prices_SO = BD.QueryViewDataSet(" select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                 " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                                 " Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        If chbVolume.Checked Then
                            ' Volume uses the same shape but sums instead of averaging, so each
                            ' bar is the brand's total volume across its outlets on that date.
                            mySet = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                            " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                            " Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        End If
                        If chbVolumeLastYear.Checked Then

                            ' ADDDATE with interval -1 year shifts both ends of the window back
                            ' one year; a loop further down moves the returned dates forward again
                            ' so these bars share this year's axis.
                            mySet2 = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                                     " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between  ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year))  " &
                                                     " Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        End If
                    ElseIf Level_Click = 1 Then
                        ' The filter is qualified because PRICE and OUTL both have an OUTL_ID
                        ' column: a where of OUTL_ID in (3,7) becomes OUTL.OUTL_ID in (3,7). Text
                        ' already written as OUTL.OUTL_ID would be rewritten a second time, so the
                        ' bare name is required.
                        prices_SO = BD.QueryViewDataSet(" select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                       " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                                       " and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ")  Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        ' Counts distinct outlets with at least one non-null price in the window
                        ' and filter; count(*) always returns exactly one row, so Rows(0) exists
                        ' even when nothing matches and the count is 0.
                        num_Outls = BD.QueryView(" select count(*)  from (SELECT distinct PRICE.OUTL_ID  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                       " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                       " and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ")) as tb1").Rows(0).Item(0)
                        If chbVolume.Checked Then
                            mySet = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                               " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                               " and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ")  Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")

                        End If
                        If chbVolumeLastYear.Checked Then

                            mySet2 = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                                                      " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year)) " &
                                                                      " and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ")  Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")

                        End If
                    ElseIf Level_Click = 2 Then
                        ' Level 2 is not aggregated: each row is one outlet's price on one date,
                        ' with KC_ID as the outlet id, and mySO is matched as a quoted string
                        ' against OUTL.OUTL_ID.
                        prices_SO = BD.QueryViewDataSet("SELECT distinct PRICE.OUTL_ID as KC_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                               " WHERE PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                               " and ( OUTL.OUTL_ID='" & mySO & "')   Order by PRICE.OUTL_ID, Fecha")
                        If chbVolume.Checked Then
                            mySet = BD.QueryViewDataSet("SELECT distinct VOLUME.OUTL_ID as KC_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                             " WHERE VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                             " and ( OUTL.OUTL_ID='" & mySO & "')   Order by VOLUME.OUTL_ID, Fecha")

                        End If
                        If chbVolumeLastYear.Checked Then

                            mySet2 = BD.QueryViewDataSet("SELECT distinct VOLUME.OUTL_ID as KC_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                                         " WHERE VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year)) " &
                                                         " and ( OUTL.OUTL_ID='" & mySO & "')   Order by VOLUME.OUTL_ID, Fecha")

                        End If
                    End If

                Else
                    If Level_Click = 0 Then
                        ' Level 0 without a filter takes all outlets in the market whose brand
                        ' column for this product equals mySO.
                        myQuerySore = " select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                                " Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha "
                        prices_SO = BD.QueryViewDataSet(myQuerySore)

                        ' The same outlet count without the where clause; it supplies the number
                        ' in brackets in the own legend.
                        num_Outls = BD.QueryView(" select count(*)   from (SELECT distinct PRICE.OUTL_ID  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                 " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                                 ")  as tb1 ").Rows(0).Item(0)
                        If chbVolume.Checked Then
                            mySet = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                        " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                        " Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        End If
                        If chbVolumeLastYear.Checked Then

                            mySet2 = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                                     " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year))  " &
                                                     " Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        End If
                    ElseIf Level_Click = 1 Then
                        ' Level 1 limits prices to the zone by joining PZ on Competitor_ID and
                        ' filtering PZ.ZONE_ID; an outlet listed in several PZ rows of the zone is
                        ' collapsed by the distinct in the inner query, since no PZ columns are
                        ' selected.
                        myQuerySore = " select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE INNER JOIN PZ ON (PRICE.OUTL_ID = PZ.Competitor_ID) inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                      " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and  PZ.ZONE_ID=" & MyZoneId & "  Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha "
                        prices_SO = BD.QueryViewDataSet(myQuerySore)
                        num_Outls = BD.QueryView(" select count(*)  from (SELECT distinct PRICE.OUTL_ID  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID INNER JOIN PZ ON (PRICE.OUTL_ID = PZ.Competitor_ID)   " &
                                       " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and  PZ.ZONE_ID=" & MyZoneId & " ) as tb1").Rows(0).Item(0)
                        If chbVolume.Checked Then
                            ' Zone volume joins PZ on CIA_ID, so the bars sum the outlets listed
                            ' as CIA_ID in this zone.
                            mySet = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID INNER JOIN PZ ON (VOLUME.OUTL_ID = PZ.CIA_ID)   " &
                                        " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and ( PZ.ZONE_ID=" & MyZoneId & ")  Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                        End If
                        If chbVolumeLastYear.Checked Then

                            mySet2 = BD.QueryViewDataSet(" select sum(VOLUME) as VOLUME,Fecha, brand , count(*) as countTot  from (SELECT distinct VOLUME.OUTL_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID INNER JOIN PZ ON (VOLUME.OUTL_ID = PZ.CIA_ID)  " &
                                                  " WHERE OUTL.P" & prod & "_BR_NAME = '" & mySO & "' and VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year))  and ( PZ.ZONE_ID=" & MyZoneId & ")  Order by VOLUME.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")

                        End If
                    ElseIf Level_Click = 2 Then
                        ' Same per-outlet query as the filtered level-2 case; no PZ join is used,
                        ' only the outlet id held in mySO.
                        prices_SO = BD.QueryViewDataSet("SELECT distinct PRICE.OUTL_ID as KC_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                      " WHERE PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                      " and ( OUTL.OUTL_ID='" & mySO & "')   Order by PRICE.OUTL_ID, Fecha")
                        If chbVolume.Checked Then
                            mySet = BD.QueryViewDataSet("SELECT distinct VOLUME.OUTL_ID as KC_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                        " WHERE VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                                        " and ( OUTL.OUTL_ID='" & mySO & "')   Order by VOLUME.OUTL_ID, Fecha")
                        End If
                        If chbVolumeLastYear.Checked Then
                            mySet2 = BD.QueryViewDataSet("SELECT distinct VOLUME.OUTL_ID as KC_ID, (VOLUME.Date1) as Fecha, VOLUME.VOLUME as VOLUME, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM VOLUME inner join OUTL on VOLUME.OUTL_ID=OUTL.OUTL_ID  " &
                                                       " WHERE VOLUME.VOLUME is not null AND (VOLUME.Product_ID=" & prod & ") AND (VOLUME.Date1 Between ADDDATE('" & AssembleDate(CDate(cboFrom.SelectedValue)) & "', interval -1 year) AND ADDDATE('" & AssembleDate(CDate(cboTO.SelectedValue)) & "', interval -1 year)) " &
                                                       " and ( OUTL.OUTL_ID='" & mySO & "')   Order by VOLUME.OUTL_ID, Fecha")
                        End If
                    End If
                End If
                ' Fills gaps in the price column: a null in the first row becomes 0 and any later
                ' null takes the previous row's value. Example: 10, null, null becomes 10, 10, 10.
                ' Price and PRICE reach the same column because DataTable column names fall back
                ' to case-insensitive matching.
                For j As Integer = 0 To prices_SO.Tables(0).Rows.Count - 1
                    oRow = prices_SO.Tables(0).Rows(j)
                    If IsDBNull(oRow.Item("Price")) Then
                        If j = 0 Then
                            oRow.Item("Price") = 0
                        Else
                            Dim prevRow As DataRow = prices_SO.Tables(0).Rows(j - 1)
                            oRow.Item("Price") = prevRow.Item("PRICE")
                        End If
                    End If
                Next
                ' DataSourcePointList reads points straight from the table by column name, so
                ' these names must match the query aliases Fecha and Price (any case).
                prices1.DataSource = prices_SO.Tables(0)
                prices1.XDataMember = "Fecha"
                prices1.YDataMember = "Price"
                prices1.TagDataMember = "Price"
            End If

            If chbVolume.Checked Then

                ' Null volumes become 0 instead of being carried forward, so such a date shows a
                ' zero bar.
                For j As Integer = 0 To mySet.Tables(0).Rows.Count - 1
                    oRow = mySet.Tables(0).Rows(j)
                    If IsDBNull(oRow.Item("Volume")) Then
                        oRow.Item("Volume") = 0
                    End If
                Next
                prices2.DataSource = mySet.Tables(0)
                prices2.XDataMember = "Fecha"
                prices2.YDataMember = "Volume"
                prices2.TagDataMember = "Volume"

            End If
            If chbVolumeLastYear.Checked Then

                For j As Integer = 0 To mySet2.Tables(0).Rows.Count - 1
                    oRow = mySet2.Tables(0).Rows(j)
                    If IsDBNull(oRow.Item("Volume")) Then
                        oRow.Item("Volume") = 0
                    End If
                    ' Moves each last-year date forward one year so its bar sits on the matching
                    ' day of the current window; prices3 reads the table by column name, so it
                    ' plots the shifted values.
                    Dim fecha = CDate(oRow.Item("Fecha"))
                    oRow.Item("Fecha") = DateAdd(DateInterval.Year, 1, fecha)
                Next
                prices3.DataSource = mySet2.Tables(0)
                prices3.XDataMember = "Fecha"
                prices3.YDataMember = "Volume"
                prices3.TagDataMember = "Volume"

            End If

            ' Curva para GAS1
            Dim curv As ZedGraph.LineItem
            ' The own price curve goes on Y2 with the competitor curves; level 2 labels it with
            ' the outlet id, other levels with MY_BRAND and the outlet count, for example Price X
            ' (5).
            If chbSO.Checked Then
                If Level_Click = 2 Then
                    curv = myPane.AddCurve("Price " & mySO, prices1, Color.OrangeRed, ZedGraph.SymbolType.Square)
                Else
                    curv = myPane.AddCurve("Price " & MY_BRAND & " (" & num_Outls & ")", prices1, Color.OrangeRed, ZedGraph.SymbolType.Square)

                End If
                ' Logo_Line runs twice; the second call, with MY_BRAND, replaces the symbol fill
                ' set by the first, so the marker image is the own brand's logo or the fallback
                ' image.
                Logo_Line(SettingAppName, curv)
                curv.Symbol.Size = 8
                curv.Line.Width = 3
                curv.IsY2Axis = True
                Logo_Line(MY_BRAND, curv)
            End If

            ' A date axis works in OLE automation dates, the same scale that XDate.XLDate and
            ' ToOADate produce below, so points and the axis limits line up.
            myPane.XAxis.Type = ZedGraph.AxisType.Date
            myPane.XAxis.MajorGrid.IsVisible = True

            myPane.XAxis.Scale.FontSpec.Angle = 90
            ' Date range specific properties
            myPane.XAxis.Scale.MinorStep = 1.0
            myPane.XAxis.Scale.FormatAuto = True
            myPane.XAxis.Scale.MinorUnit = ZedGraph.DateUnit.Day
            myPane.XAxis.Scale.MinorStepAuto = True
            myPane.XAxis.Scale.MajorStep = 7.0
            myPane.XAxis.Scale.FontSpec.Size = 6

            ' Labels show weekday, month, day and two-digit year, rotated 90 degrees at font size
            ' 6 to fit a dense daily axis.
            myPane.XAxis.Scale.Format = "ddd-MMM-dd-yy"


            ' The axis spans exactly the selected window, so points dated outside it are not
            ' visible.
            myPane.XAxis.Scale.Min = Convert.ToDateTime(Me.cboFrom.SelectedValue).ToOADate
            myPane.XAxis.Scale.Max = Convert.ToDateTime(Me.cboTO.SelectedValue).ToOADate


            myPane.YAxis.Scale.FontSpec.FontColor = Color.Red
            myPane.YAxis.Title.FontSpec.FontColor = Color.Red

            myPane.YAxis.MajorTic.IsOpposite = False
            myPane.YAxis.MinorTic.IsOpposite = False

            ' Do not display the Y=0 line
            myPane.YAxis.MajorGrid.IsZeroLine = False

            ' Align the Y axis labels so they are flush to the axis
            myPane.YAxis.Scale.Align = ZedGraph.AlignP.Inside
            myPane.YAxis.Scale.MaxAuto = True
            ' Y carries the volume bars and starts at 0; Y2 auto-scales both ends so small price
            ' differences stay visible.
            myPane.YAxis.Scale.Min = 0

            ' Enable the Y2 axis display
            myPane.Y2Axis.IsVisible = True
            myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Blue
            myPane.Y2Axis.Title.FontSpec.FontColor = Color.Blue

            ' Same deal as the Y Axis
            myPane.Y2Axis.MajorTic.IsOpposite = False
            myPane.Y2Axis.MinorTic.IsOpposite = False

            ' Important: Turn on the grid for the Y2 axis
            myPane.Y2Axis.MajorGrid.IsVisible = True

            ' Align the Y axis labels so they are flush to the axis
            myPane.Y2Axis.Scale.Align = ZedGraph.AlignP.Inside
            myPane.Y2Axis.Scale.MaxAuto = True
            myPane.Y2Axis.Scale.MinAuto = True
            myPane.Y2Axis.Scale.FontSpec.Size = 8
            myPane.YAxis.Scale.FontSpec.Size = 8

            ' DT_temp holds competitor prices; i_datatables is the 1-based slot (1 to 9) of the
            ' series being filled, matching precio1 to precio9 and KC1 to KC9.
            Dim DT_temp As New DataSet

            Dim i_datatables As Integer = 1

            ' The competitor block runs only if at least one KC box is checked; when it is skipped
            ' i_datatables stays 1, so only KC1 is shown afterwards.
            If (KC1.Checked Or KC2.Checked Or KC3.Checked Or KC4.Checked Or KC5.Checked _
                Or KC6.Checked Or KC7.Checked Or KC8.Checked Or KC9.Checked) Then
                If where.Length > 0 Then
                    If Level_Click = 0 Then
                        ' Levels 0 and 1 use the same aggregated shape as the own query but with
                        ' <> mySO, so each other brand becomes one averaged series per date.
                        DT_temp = BD.QueryViewDataSet(" select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                 " WHERE OUTL.P" & prod & "_BR_NAME <> '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                                 " Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                    ElseIf Level_Click = 1 Then
                        ' The filtered zone view excludes the own brand and also, through
                        ' OUTL.OUTL_ID <> mySO, the outlet whose id equals mySO.
                        DT_temp = BD.QueryViewDataSet(" select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                 " WHERE OUTL.P" & prod & "_BR_NAME <> '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ") and OUTL.OUTL_ID<>'" & mySO & "'  Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                    ElseIf Level_Click = 2 Then
                        ' Filtered level 2 returns raw per-outlet rows of the filter except the
                        ' outlet in mySO, ordered by outlet then date for the grouping loop.
                        DT_temp = BD.QueryViewDataSet("SELECT distinct PRICE.OUTL_ID as KC_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                        " WHERE PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "') " &
                        " and (" & where.Replace("OUTL_ID", "OUTL.OUTL_ID") & ") and OUTL.OUTL_ID<>'" & mySO & "'    Order by PRICE.OUTL_ID, Fecha")
                    End If

                Else
                    If Level_Click = 0 Then

                        DT_temp = BD.QueryViewDataSet(" select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                                 " WHERE OUTL.P" & prod & "_BR_NAME <> '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  " &
                                                 " Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha ")
                    ElseIf Level_Click = 1 Then
                        myQuerySore = " select avg(price) as price,Fecha, brand , count(*) as countTot  from (SELECT distinct PRICE.OUTL_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE INNER JOIN PZ ON (PRICE.OUTL_ID = PZ.Competitor_ID) inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                                      " WHERE OUTL.P" & prod & "_BR_NAME <> '" & mySO & "' and PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and  PZ.ZONE_ID=" & MyZoneId & "  Order by PRICE.OUTL_ID, Fecha) as tb1 group by Fecha,brand order by brand, Fecha "
                        DT_temp = BD.QueryViewDataSet(myQuerySore)
                    ElseIf Level_Click = 2 Then
                        ' Unfiltered level 2 takes every competitor linked to MyOutlId as CIA_ID
                        ' in PZ, one raw row per outlet and date.
                        DT_temp = BD.QueryViewDataSet("SELECT distinct PRICE.OUTL_ID as KC_ID, (PRICE.Date1) as Fecha, PRICE.PRICE as Price, OUTL.OUTL_NAME as name, OUTL.P1_BR_NAME as brand  FROM PRICE INNER JOIN PZ ON (PRICE.OUTL_ID = PZ.Competitor_ID) inner join OUTL on PRICE.OUTL_ID=OUTL.OUTL_ID  " &
                            " WHERE PRICE.PRICE is not null AND (PRICE.Product_ID=" & prod & ") AND (PRICE.Date1 Between '" & AssembleDate(CDate(cboFrom.SelectedValue)) & "' AND '" & AssembleDate(CDate(cboTO.SelectedValue)) & "')  and PZ.CIA_ID=" & MyOutlId & "  Order by PRICE.OUTL_ID, Fecha")
                    End If
                End If
                ' Same carry-forward as for the own prices: a first null becomes 0 and a later
                ' null copies the previous row, even across a change of brand or outlet.
                For j As Integer = 0 To DT_temp.Tables(0).Rows.Count - 1
                    oRow = DT_temp.Tables(0).Rows(j)
                    If IsDBNull(oRow.Item("PRICE")) Then
                        If j = 0 Then
                            oRow.Item("PRICE") = 0
                        Else
                            Dim prevRow As DataRow = DT_temp.Tables(0).Rows(j - 1)
                            oRow.Item("PRICE") = prevRow.Item("PRICE")
                        End If
                    End If
                Next

                Dim dateX As Double
                Dim oldBrand As String = ""
                Dim oldName As String = ""
                Dim numOutl As Integer
                Dim OutlId As Integer = 0

                ' AREA DE DECISIONES
                Dim iter = 0
                Dim totesunafecha As Integer = 0
                ' Groups the ordered rows into series: consecutive rows with the same brand feed
                ' one precio list, and a change of brand flushes that list as a curve. The sort by
                ' brand then Fecha makes this work; unsorted rows would split one brand into
                ' several series.
                If Level_Click = 0 Or Level_Click = 1 Then
                    If DT_temp.Tables(0).Rows.Count > 0 Then
                        ' iter runs from 0 to Rows.Count inclusive. At iter = Rows.Count no new
                        ' row is loaded, oRow keeps the last row, and the iter <= Count - 1 test
                        ' fails, which forces the final series to be flushed.
                        While Not (iter > DT_temp.Tables(0).Rows.Count)
                            If iter < DT_temp.Tables(0).Rows.Count Then
                                oRow = DT_temp.Tables(0).Rows(iter)
                            Else
                                totesunafecha = 0
                            End If
                            ' The first row seeds the current brand and numOutl, so the legend
                            ' count is the countTot of a brand's first date: a brand with 4
                            ' outlets on its first date and 6 later shows (4).
                            If iter = 0 Then
                                oldBrand = oRow("Brand")
                                numOutl = oRow("countTot")
                            End If
                            ' On a match the point is added and iter advances; on a change iter
                            ' stays put, so the same row is examined again after the reset and
                            ' starts the next series.
                            If oldBrand = oRow("Brand") And iter <= DT_temp.Tables(0).Rows.Count - 1 Then
                                ' Rebuilding the date from year, month and day drops any time
                                ' part, so points fall exactly on whole days.
                                dateX = New ZedGraph.XDate(CDate(oRow("Fecha")).Year, CDate(oRow("Fecha")).Month, CDate(oRow("Fecha")).Day).XLDate
                                Select Case i_datatables
                                    Case 1
                                        precio1.Add(dateX, CDbl(oRow("Price")))
                                    Case 2
                                        precio2.Add(dateX, CDbl(oRow("Price")))
                                    Case 3
                                        precio3.Add(dateX, CDbl(oRow("Price")))
                                    Case 4
                                        precio4.Add(dateX, CDbl(oRow("Price")))
                                    Case 5
                                        precio5.Add(dateX, CDbl(oRow("Price")))
                                    Case 6
                                        precio6.Add(dateX, CDbl(oRow("Price")))
                                    Case 7
                                        precio7.Add(dateX, CDbl(oRow("Price")))
                                    Case 8
                                        precio8.Add(dateX, CDbl(oRow("Price")))
                                    Case 9
                                        precio9.Add(dateX, CDbl(oRow("Price")))

                                End Select
                                iter = iter + 1
                            Else
                                ' The name is stored for the tooltip even when the slot's box is
                                ' unchecked; only checked slots add a curve and rename their box
                                ' to the brand.
                                KC_Graph_Name(i_datatables) = oldBrand
                                Select Case i_datatables
                                    Case 1
                                        If KC1.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio1, Color.Green, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            ' Logo_Line sets symbol size 8; when nquery returned
                                            ' more than 14 rows the symbols shrink to 7 to reduce
                                            ' overlap.
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC1.Text = oldBrand
                                        End If
                                    Case 2
                                        If KC2.Checked Then
                                            If iter = DT_temp.Tables(0).Rows.Count - 1 Then
                                                precio2.Add(dateX, CDbl(oRow("Price")))
                                            End If
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio2, Color.Brown, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC2.Text = oldBrand
                                        End If

                                    Case 3
                                        If KC3.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio3, Color.Blue, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC3.Text = oldBrand
                                        End If
                                    Case 4
                                        If KC4.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio4, Color.Teal, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC4.Text = oldBrand
                                        End If
                                    Case 5
                                        If KC5.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio5, Color.Violet, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC5.Text = oldBrand
                                        End If
                                    Case 6
                                        If KC6.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio6, Color.SandyBrown, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC6.Text = oldBrand
                                        End If
                                    Case 7
                                        If KC7.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio7, Color.SlateGray, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC7.Text = oldBrand
                                        End If
                                    Case 8
                                        If KC8.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio8, Color.Tomato, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC8.Text = oldBrand
                                        End If
                                    Case 9
                                        If KC9.Checked Then
                                            curv = myPane.AddCurve(oldBrand & "(" & numOutl.ToString & ")", precio9, Color.Turquoise, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC9.Text = oldBrand
                                        End If
                                End Select
                                'now we reset: plus i_dates, oldBrand as string, new indexes were 0.
                                If iter <= DT_temp.Tables(0).Rows.Count - 1 Then
                                    i_datatables = i_datatables + 1
                                Else
                                    Exit While
                                End If
                                If i_datatables >= 10 Then
                                    Exit While
                                End If
                                ' oRow is the first row of the new brand here, because iter was
                                ' not advanced when the change was found.
                                oldBrand = oRow("Brand")
                                numOutl = oRow("countTot")
                            End If
                        End While
                    End If
                ElseIf Level_Click = 2 Then
                    ' Level 2 groups by outlet id (KC_ID) instead of brand; rows are ordered by
                    ' OUTL_ID then date, so each outlet's points are contiguous.
                    If DT_temp.Tables(0).Rows.Count > 0 Then
                        While Not (iter > DT_temp.Tables(0).Rows.Count)
                            If iter < DT_temp.Tables(0).Rows.Count Then
                                oRow = DT_temp.Tables(0).Rows(iter)
                            Else
                                ' Past the last row, writing 0 into the last row's KC_ID makes it
                                ' differ from OutlId so the final series is flushed; this relies
                                ' on no outlet having id 0 and changes that row of DT_temp.
                                oRow.Item("KC_ID") = 0
                            End If
                            If iter = 0 Then
                                ' Each level-2 series is labelled by outlet, but its logo still
                                ' comes from the outlet's brand.
                                OutlId = oRow("KC_ID")
                                oldBrand = oRow("Brand")
                                oldName = oRow("Name")
                            End If
                            If OutlId = oRow("KC_ID") Then
                                dateX = New ZedGraph.XDate(CDate(oRow("Fecha")).Year, CDate(oRow("Fecha")).Month, CDate(oRow("Fecha")).Day).XLDate
                                Select Case i_datatables
                                    Case 1
                                        precio1.Add(dateX, CDbl(oRow("Price")))
                                    Case 2
                                        precio2.Add(dateX, CDbl(oRow("Price")))
                                    Case 3
                                        precio3.Add(dateX, CDbl(oRow("Price")))
                                    Case 4
                                        precio4.Add(dateX, CDbl(oRow("Price")))
                                    Case 5
                                        precio5.Add(dateX, CDbl(oRow("Price")))
                                    Case 6
                                        precio6.Add(dateX, CDbl(oRow("Price")))
                                    Case 7
                                        precio7.Add(dateX, CDbl(oRow("Price")))
                                    Case 8
                                        precio8.Add(dateX, CDbl(oRow("Price")))
                                    Case 9
                                        precio9.Add(dateX, CDbl(oRow("Price")))

                                End Select
                                iter = iter + 1
                            Else
                                KC_Graph_Name(i_datatables) = oldBrand
                                ' Legend text is the outlet id and name: outlet 42 named North
                                ' gives 42/North.
                                Dim ListNames As String = OutlId.ToString & "/" & oldName
                                Select Case i_datatables
                                    Case 1
                                        If KC1.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio1, Color.Green, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            ' The box text becomes the outlet id, while the
                                            ' tooltip set later shows the brand stored in
                                            ' KC_Graph_Name.
                                            KC1.Text = OutlId
                                        End If
                                    Case 2
                                        If KC2.Checked Then
                                            If iter = DT_temp.Tables(0).Rows.Count - 1 Then
                                                precio2.Add(dateX, CDbl(oRow("Price")))
                                            End If
                                            curv = myPane.AddCurve(ListNames, precio2, Color.Brown, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC2.Text = OutlId
                                        End If

                                    Case 3
                                        If KC3.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio3, Color.Blue, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC3.Text = OutlId
                                        End If
                                    Case 4
                                        If KC4.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio4, Color.Teal, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC4.Text = OutlId
                                        End If
                                    Case 5
                                        If KC5.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio5, Color.Violet, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC5.Text = OutlId
                                        End If
                                    Case 6
                                        If KC6.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio6, Color.SandyBrown, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC6.Text = OutlId
                                        End If
                                    Case 7
                                        If KC7.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio7, Color.SlateGray, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC7.Text = OutlId
                                        End If
                                    Case 8
                                        If KC8.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio8, Color.Tomato, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC8.Text = OutlId
                                        End If
                                    Case 9
                                        If KC9.Checked Then
                                            curv = myPane.AddCurve(ListNames, precio9, Color.Turquoise, ZedGraph.SymbolType.Square)
                                            Logo_Line(oldBrand, curv)
                                            curv.Line.Width = 2
                                            If recN_Ene > 14 Then
                                                curv.Symbol.Size = 7
                                            End If
                                            curv.IsY2Axis = True
                                            KC9.Text = OutlId
                                        End If
                                End Select
                                'now we reset: plus i_dates, oldBrand as string, new indexes were 0.
                                If iter <= DT_temp.Tables(0).Rows.Count - 1 Then
                                    i_datatables = i_datatables + 1
                                Else
                                    Exit While
                                End If
                                If i_datatables >= 10 Then
                                    Exit While
                                End If
                                OutlId = oRow("KC_ID")
                                oldBrand = oRow("Brand")
                                oldName = oRow("Name")


                            End If
                        End While
                    End If
                End If
            End If
            ' Shows the first i_datatables KC boxes and resizes their panel; with 9 or more slots
            ' the legend font drops to 8 so it fits.
            Turn_kC_On_off(i_datatables)
            If i_datatables >= 9 Then
                myPane.Legend.FontSpec.Size = 8
            Else
                myPane.Legend.FontSpec.Size = 10
            End If

            Dim myBar As ZedGraph.BarItem
            ' Bars are added after all curves; neither bar series sets IsY2Axis, so both are
            ' scaled on the Y axis that starts at 0.
            If chbVolumeLastYear.Checked Then
                If Level_Click = 2 Then
                    myBar = myPane.AddBar("Vol Año Pasado " & mySO, prices3, Color.Green)
                Else
                    myBar = myPane.AddBar("Vol Año Pasado", prices3, Color.Green)
                End If
                myBar.Bar.Fill = New ZedGraph.Fill(Color.Green, Color.LightGreen, Color.Green)
            End If
            If chbVolume.Checked Then
                If Level_Click = 2 Then
                    myBar = myPane.AddBar("Vol Actual" & mySO, prices2, Color.Blue)
                Else
                    myBar = myPane.AddBar("Vol Actual ", prices2, Color.Blue)
                End If
                myBar.Bar.Fill = New ZedGraph.Fill(Color.Blue, Color.LightBlue, Color.Blue)
            End If


            myPane.Chart.Fill = New ZedGraph.Fill(Color.White, Color.Khaki, 45.0F)


            myPane.Chart.Border.GradientFill = New ZedGraph.Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)


            myPane.Fill = New ZedGraph.Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)


            ' AxisChange recalculates scales from the new data and Invalidate repaints; without
            ' AxisChange the auto-scaled axes would keep their previous ranges.
            zgc.AxisChange()
            zgc.Invalidate()
        Catch ex As Exception
            ' Any failure only shows its message; curves added before the error stay on the pane,
            ' which was cleared at the start, and AxisChange is not reached.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Gives a curve's symbols an image fill: the brand's logo file if it exists, otherwise
    ''' GAS1.png from the same folder. The brand text is used directly as the file name, so brand X
    ''' looks for X.png under Logos_Dir. If the fallback is missing as well, FromFile throws and the
    ''' caller's Catch shows the message.
    ''' </summary>
    Private Sub Logo_Line(KC_Brand As String, ByRef myCurve As ZedGraph.LineItem)
        Dim bmp As System.Drawing.Bitmap

        If System.IO.File.Exists(Utilities.Logos_Dir & KC_Brand & ".png") Then
            bmp = System.Drawing.Image.FromFile(Utilities.Logos_Dir & KC_Brand & ".png", True)
        Else
            bmp = System.Drawing.Image.FromFile(Utilities.Logos_Dir & "GAS1.png", True)
        End If
        ' Size 8 and a hidden border are set on every call, so a caller that wants another size
        ' must set it after calling.
        myCurve.Symbol.Size = 8
        myCurve.Symbol.Border.IsVisible = False
        myCurve.Symbol.Fill = New ZedGraph.Fill(bmp, System.Drawing.Drawing2D.WrapMode.Clamp)

    End Sub

    ''' <summary>
    ''' Formats a date as year-month-day without zero padding, so month 3 and day 5 end in -3-5; the
    ''' queries embed this text as quoted date literals in Between comparisons.
    ''' </summary>
    Function AssembleDate(ByVal fecha As Date) As String
        AssembleDate = fecha.Year & "-" & fecha.Month & "-" & fecha.Day
    End Function

    ''' <summary>
    ''' Brand of each competitor slot, indexes 1 to 9 matching KC1 to KC9, with index 0 unused.
    ''' Entries persist between draws, so a slot not reached this time keeps the previous draw's
    ''' name as its tooltip.
    ''' </summary>
    Dim KC_Graph_Name(9) As String

    ''' <summary>
    ''' Hides every KC box, refreshes tooltips, lines the boxes up left to right 5 pixels apart on
    ''' KC1's row, then shows the first N_Eds and widens Panel1. Example: N_Eds 3 with widths 60, 70
    ''' and 80 gives 5*3 + 50 + 210 = 275. N_Eds 1 gives 50 plus KC1's width; values outside 1 to 9
    ''' leave every box hidden and the width unchanged.
    ''' </summary>
    Private Sub Turn_kC_On_off(N_Eds As Integer)
        KC1.Visible = False
        KC2.Visible = False
        KC3.Visible = False
        KC4.Visible = False
        KC5.Visible = False
        KC6.Visible = False
        KC7.Visible = False
        KC8.Visible = False
        KC9.Visible = False

        ToolTip1.SetToolTip(KC1, KC_Graph_Name(1))
        ToolTip1.SetToolTip(KC2, KC_Graph_Name(2))
        ToolTip1.SetToolTip(KC3, KC_Graph_Name(3))
        ToolTip1.SetToolTip(KC4, KC_Graph_Name(4))
        ToolTip1.SetToolTip(KC5, KC_Graph_Name(5))
        ToolTip1.SetToolTip(KC6, KC_Graph_Name(6))
        ToolTip1.SetToolTip(KC7, KC_Graph_Name(7))
        ToolTip1.SetToolTip(KC8, KC_Graph_Name(8))
        ToolTip1.SetToolTip(KC9, KC_Graph_Name(9))


        ' Positions are computed from widths before visibility is set, so each box keeps its slot:
        ' it starts where the previous one ends, plus 5 pixels.
        KC2.Location = New Drawing.Point(KC1.Location.X + KC1.Size.Width + 5, KC1.Location.Y)
        KC3.Location = New Drawing.Point(KC2.Location.X + KC2.Size.Width + 5, KC1.Location.Y)
        KC4.Location = New Drawing.Point(KC3.Location.X + KC3.Size.Width + 5, KC1.Location.Y)
        KC5.Location = New Drawing.Point(KC4.Location.X + KC4.Size.Width + 5, KC1.Location.Y)
        KC6.Location = New Drawing.Point(KC5.Location.X + KC5.Size.Width + 5, KC1.Location.Y)
        KC7.Location = New Drawing.Point(KC6.Location.X + KC6.Size.Width + 5, KC1.Location.Y)
        KC8.Location = New Drawing.Point(KC7.Location.X + KC7.Size.Width + 5, KC1.Location.Y)
        KC9.Location = New Drawing.Point(KC8.Location.X + KC8.Size.Width + 5, KC1.Location.Y)


        Select Case N_Eds
            Case 1
                KC1.Visible = True
                Panel1.Width = 50 + KC1.Size.Width
            Case 2
                KC1.Visible = True
                KC2.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width
            Case 3
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width
            Case 4
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width
            Case 5
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                KC5.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width + KC5.Size.Width
            Case 6
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                KC5.Visible = True
                KC6.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width + KC5.Size.Width + KC6.Size.Width
            Case 7
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                KC5.Visible = True
                KC6.Visible = True
                KC7.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width + KC5.Size.Width + KC6.Size.Width + KC7.Size.Width
            Case 8
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                KC5.Visible = True
                KC6.Visible = True
                KC7.Visible = True
                KC8.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width + KC5.Size.Width + KC6.Size.Width + KC7.Size.Width + KC8.Size.Width
            Case 9
                KC1.Visible = True
                KC2.Visible = True
                KC3.Visible = True
                KC4.Visible = True
                KC5.Visible = True
                KC6.Visible = True
                KC7.Visible = True
                KC8.Visible = True
                KC9.Visible = True
                Panel1.Width = 5 * N_Eds + 50 + KC1.Size.Width + KC2.Size.Width + KC3.Size.Width + KC4.Size.Width + KC5.Size.Width + KC6.Size.Width + KC7.Size.Width + KC8.Size.Width + KC9.Size.Width
        End Select
    End Sub

    ''' <summary>
    ''' Master switch for all series: sets chbSO and KC1 to KC9 together. It does not redraw; the
    ''' new selection applies on the next draw, for example through Refresh.
    ''' </summary>
    Private Sub chbEnableGraph2_CheckedChanged(sender As Object, e As EventArgs) Handles chbEnableGraph2.CheckedChanged
        If chbEnableGraph2.Checked Then
            chbSO.Checked = True
            KC1.Checked = True
            KC2.Checked = True
            KC3.Checked = True
            KC4.Checked = True
            KC5.Checked = True
            KC6.Checked = True
            KC7.Checked = True
            KC8.Checked = True
            KC9.Checked = True
        Else
            chbSO.Checked = False
            KC1.Checked = False
            KC2.Checked = False
            KC3.Checked = False
            KC4.Checked = False
            KC5.Checked = False
            KC6.Checked = False
            KC7.Checked = False
            KC8.Checked = False
            KC9.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Redraws at the last clicked level with no where filter; level 2 passes the stored CIA id as
    ''' mySO, other levels the own brand.
    ''' </summary>
    Private Sub Refresh_Graph_Click(sender As Object, e As EventArgs) Handles Refresh_Graph.Click
        DrawPriceGraph(zg1, levelNode, cboProduct.SelectedValue, "", If(levelNode = 2, MyOutlId.ToString, MY_BRAND))
    End Sub

    ''' <summary>
    ''' Tag holds the toggle state: 1 means the tree pane is shown and this click hides it; the
    ''' image and tooltip flip to offer the opposite action.
    ''' </summary>
    Private Sub tsbCollapse_Click(sender As Object, e As EventArgs) Handles tsbCollapse.Click

        If tsbCollapse.Tag = 1 Then
            SplitContainer1.Panel1Collapsed = True
            tsbCollapse.Image = My.Resources.restore
            tsbCollapse.Tag = 0
            tsbCollapse.ToolTipText = "Restore"
        Else
            SplitContainer1.Panel1Collapsed = False
            tsbCollapse.Image = My.Resources.collapse1
            tsbCollapse.Tag = 1
            tsbCollapse.ToolTipText = "Hide"
        End If

    End Sub

    ''' <summary>
    ''' Toggles node checkboxes on the tree; Tag 1 means they are off. The selected node is saved
    ''' before CheckBoxes changes and restored after, so the toggle keeps the current selection.
    ''' </summary>
    Private Sub tsbCheckBox_Click(sender As Object, e As EventArgs) Handles tsbCheckBox.Click
        Dim mynodo As New System.Windows.Forms.TreeNode

        If tsbCheckBox.Tag = 1 Then
            mynodo = TreeView1.SelectedNode
            TreeView1.CheckBoxes = True
            TreeView1.SelectedNode = mynodo
            tsbCheckBox.Image = My.Resources.UnCheck
            tsbCheckBox.Tag = 0
            tsbCheckBox.ToolTipText = "Exclude Selection"
        Else
            mynodo = TreeView1.SelectedNode
            TreeView1.CheckBoxes = False
            TreeView1.SelectedNode = mynodo
            tsbCheckBox.Image = My.Resources.Check
            tsbCheckBox.Tag = 1
            tsbCheckBox.ToolTipText = "Include Selection"
        End If


    End Sub


    ''' <summary>
    ''' Updates the station id, name and form caption only; it neither redraws the chart nor touches
    ''' the map.
    ''' </summary>
    Public Sub Populate_from_Tree_Selection(EDS_ID As Integer, name As String)

        Estacion = EDS_ID
        EDS_NOMBRE = name
        Me.Text = "Estacion: " & EDS_NOMBRE & " (" & Estacion & ")"
    End Sub

    ''' <summary>
    ''' Jumps to the first sibling of the selected node; nothing happens with no selection or at the
    ''' root, because the jump goes through Parent. A level-2 target also updates the caption.
    ''' </summary>
    Private Sub tsbFirstNode_Click(sender As Object, e As EventArgs) Handles tsbFirstNode.Click
        ClearAll()

        If TreeView1.SelectedNode Is Nothing OrElse TreeView1.SelectedNode.Parent Is Nothing Then
            Return
        End If
        TreeView1.SelectedNode = TreeView1.SelectedNode.Parent.FirstNode
        TreeView1.Focus()
        If TreeView1.SelectedNode.Level = 2 Then
            Populate_from_Tree_Selection(TreeView1.SelectedNode.Tag, TreeView1.SelectedNode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Steps to the previous sibling and does nothing on the first one; it expects a node to be
    ''' selected, and only a level-2 target updates the caption.
    ''' </summary>
    Private Sub tsbPreviousNode_Click(sender As Object, e As EventArgs) Handles tsbPreviousNode.Click

        ClearAll()
        If TreeView1.SelectedNode.PrevNode IsNot Nothing Then
            TreeView1.SelectedNode = TreeView1.SelectedNode.PrevNode
            TreeView1.Focus()
            If TreeView1.SelectedNode.Level = 2 Then
                Populate_from_Tree_Selection(TreeView1.SelectedNode.Tag, TreeView1.SelectedNode.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Steps to the next sibling and does nothing on the last one; it expects a node to be
    ''' selected, and only a level-2 target updates the caption.
    ''' </summary>
    Private Sub tsbNextNode_Click(sender As Object, e As EventArgs) Handles tsbNextNode.Click
        ClearAll()
        If TreeView1.SelectedNode.NextNode IsNot Nothing Then
            TreeView1.SelectedNode = TreeView1.SelectedNode.NextNode
            TreeView1.Focus()
            If TreeView1.SelectedNode.Level = 2 Then
                Populate_from_Tree_Selection(TreeView1.SelectedNode.Tag, TreeView1.SelectedNode.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last sibling, with the same root and empty-selection guard as the first-node
    ''' button.
    ''' </summary>
    Private Sub tsbLastNode_Click(sender As Object, e As EventArgs) Handles tsbLastNode.Click
        ClearAll()


        If TreeView1.SelectedNode Is Nothing OrElse TreeView1.SelectedNode.Parent Is Nothing Then
            Return
        End If
        TreeView1.SelectedNode = TreeView1.SelectedNode.Parent.LastNode
        TreeView1.Focus()
        If TreeView1.SelectedNode.Level = 2 Then
            Populate_from_Tree_Selection(TreeView1.SelectedNode.Tag, TreeView1.SelectedNode.Text)
        End If
    End Sub

    Public Sub ClearAll()

    End Sub

    ''' <summary>
    ''' Acts on the level stored by the last click. Level 1 walks each CIA of the zone and level 0
    ''' each active zone, reading the coordinates of their active competitors ordered by latitude
    ''' then longitude; only level 0 then redraws the chart.
    ''' </summary>
    Private Sub ShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowToolStripMenuItem.Click
        Dim dt, dt2 As DataTable
        Dim mydata(2), myCoordinates(3) As Object

        If levelNode = 1 Then
            ' Nivel ZONES
            dt2 = BD.QueryView("Select  `CIA_ID`  From PZ Where  ACTIVE=1 and  PZ.ZONE_ID=" & MyZoneId)

            For j As Integer = 0 To dt2.Rows.Count - 1

                ' The CIA id is concatenated unquoted, so CIA_ID values must be numeric.
                dt = BD.QueryView("Select  OUTL.Laty_Num, OUTL.LonX_Num  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where  ACTIVE=1 and  CIA_ID=" & dt2.Rows(j).Item(0) & " Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")

                For iP As Integer = 0 To dt.Rows.Count - 1
                    ' Four points at plus or minus 0.0005 in latitude and longitude around each
                    ' outlet are written in turn into mydata, with indexes iP to iP+3.
                    mydata(0) = dt.Rows(iP).Item("Laty_Num") - 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") - 0.0005
                    mydata(2) = iP

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") + 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") + 0.0005
                    mydata(2) = iP + 1

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") - 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") + 0.0005
                    mydata(2) = iP + 2

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") + 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") - 0.0005
                    mydata(2) = iP + 3
                Next
                myCoordinates(0) = 0
                myCoordinates(1) = 0

                myCoordinates(2) = "CI ID " & dt2.Rows(j).Item(0)

            Next

        ElseIf levelNode = 0 Then
            ' Nivel 0 - All ON

            dt2 = BD.QueryView("Select distinct PZ.ZONE_ID From PZ where  ACTIVE=1  order by PZ.ZONE_ID")

            For j As Integer = 0 To dt2.Rows.Count - 1

                dt = BD.QueryView("Select OUTL.Laty_Num, OUTL.LonX_Num  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1 and  PZ.ZONE_ID=" & dt2.Rows(j).Item(0) & " Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")

                For iP As Integer = 0 To dt.Rows.Count - 1
                    mydata(0) = dt.Rows(iP).Item("Laty_Num") - 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") - 0.0005
                    mydata(2) = iP

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") + 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") + 0.0005
                    mydata(2) = iP + 1

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") - 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") + 0.0005
                    mydata(2) = iP + 2

                    mydata(0) = dt.Rows(iP).Item("Laty_Num") + 0.0005
                    mydata(1) = dt.Rows(iP).Item("LonX_Num") - 0.0005
                    mydata(2) = iP + 3
                Next
                myCoordinates(0) = 0
                myCoordinates(1) = 0

                myCoordinates(2) = "Zone " & dt2.Rows(j).Item(0)

            Next
            ' Only the market level redraws the chart after the loop, always for the own brand.
            DrawPriceGraph(zg1, 0, cboProduct.SelectedValue, "", MY_BRAND)
        End If


    End Sub

    Private Sub AdjustToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdjustToolStripMenuItem.Click

        If levelNode = 2 Then

        End If


    End Sub

    ''' <summary>
    ''' Draws a hull for every zone found in PZ. All active competitor rows are loaded once and
    ''' split per zone in memory with DataTable.Select; dtNO_zona, loaded with limit 1, only
    ''' provides the column layout and is emptied before each zone.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim dtareas, dt, dtNO_zona As DataTable
        dtareas = BD.QueryView("select distinct ZONE_ID from PZ order by ZONE_ID")

        dt = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1  Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")

        ' Loaded with limit 1 just for its columns; even when no active row exists the returned
        ' table still has these columns.
        dtNO_zona = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1  Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num limit 1")


        ' The overlay is cleared once, so each zone's hull is added beside the earlier ones and
        ' all zones appear together.
        polygons.Polygons.Clear()
        For junk As Integer = 0 To dtareas.Rows.Count - 1
            dtNO_zona.Rows.Clear()

            ' The filter text is ZONE_ID = n, which needs a numeric zone id; sorting by the same
            ' column keeps the rows in their original order within one zone.
            Dim rows() As DataRow = dt.Select("ZONE_ID = " & dtareas.Rows(junk).Item("ZONE_ID"), "ZONE_ID")

            For Each oRow As DataRow In rows

                ' Six columns are copied; Competitor_ID is not, so the hull routine gets SO, zone,
                ' coordinates, type and product for each row.
                Dim row1 As DataRow = dtNO_zona.NewRow()

                row1.Item("SO") = oRow.Item("SO")
                row1.Item("ZONE_ID") = oRow.Item("ZONE_ID")
                row1.Item("Laty_Num") = oRow.Item("Laty_Num")
                row1.Item("LonX_Num") = oRow.Item("LonX_Num")
                row1.Item("Type_Comp") = oRow.Item("Type_Comp")
                row1.Item("Ref_Prod") = oRow.Item("Ref_Prod")


                dtNO_zona.Rows.Add(row1)
            Next

            Draw_Center_Polygon_Hull(_myBCGmap, False, dtNO_zona, polygons, "Zone " & dtareas.Rows(junk).Item("ZONE_ID"), "Zone")

        Next

        MsgBox("finish")
    End Sub

    ''' <summary>
    ''' Recomputes and stores each zone's hull: for each zone it deletes the ZONES row and its
    ''' ZONES_COORDINATES, inserts a fresh ZONES row named Zona n, then saves the hull points.
    ''' Deleting first keeps reruns from duplicating rows; the statements run separately, so an
    ''' error after the deletes leaves that zone without coordinates.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim dtareas, dt, dtNO_zona As DataTable
        dtareas = BD.QueryView("select distinct ZONE_ID from PZ order by ZONE_ID")

        dt = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1  Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num")

        dtNO_zona = BD.QueryView("Select  `CIA_ID` as SO, PZ.ZONE_ID, `Competitor_ID`, OUTL.Laty_Num, OUTL.LonX_Num, `Type_Comp`,`Ref_Prod`  From PZ INNER JOIN OUTL on OUTL.OUTL_ID=PZ.`Competitor_ID` Where ACTIVE=1  Group by `Competitor_ID` Order by OUTL.Laty_Num, OUTL.LonX_Num limit 1")


        polygons.Polygons.Clear()
        For junk As Integer = 0 To dtareas.Rows.Count - 1
            dtNO_zona.Rows.Clear()

            Dim rows() As DataRow = dt.Select("ZONE_ID = " & dtareas.Rows(junk).Item("ZONE_ID"), "ZONE_ID")

            For Each oRow As DataRow In rows

                Dim row1 As DataRow = dtNO_zona.NewRow()

                row1.Item("SO") = oRow.Item("SO")
                row1.Item("ZONE_ID") = oRow.Item("ZONE_ID")
                row1.Item("Laty_Num") = oRow.Item("Laty_Num")
                row1.Item("LonX_Num") = oRow.Item("LonX_Num")
                row1.Item("Type_Comp") = oRow.Item("Type_Comp")
                row1.Item("Ref_Prod") = oRow.Item("Ref_Prod")


                dtNO_zona.Rows.Add(row1)
            Next
            BD.QueryDelete("delete from ZONES where zone_id=" & dtareas.Rows(junk).Item("ZONE_ID"))
            BD.QueryDelete("delete from ZONES_COORDINATES where zone_id=" & dtareas.Rows(junk).Item("ZONE_ID"))
            ' Values are positional (id, 0, 'Zona n'), so they follow the column order of ZONES.
            BD.QueryInsert("insert into ZONES values(" & dtareas.Rows(junk).Item("ZONE_ID") & ",0,'Zona " & dtareas.Rows(junk).Item("ZONE_ID") & "')")

            ' Hands this zone's rows and id to the save routine along with the map control and
            ' overlay.
            save_Polygon_Hull(_myBCGmap, dtNO_zona, polygons, dtareas.Rows(junk).Item("ZONE_ID"))

        Next

        MsgBox("finish")
    End Sub

    ''' <summary>
    ''' Reloads saved zone polygons onto the shared overlay. Coordinates come ordered by ZONE_ID
    ''' then ID, so each zone's points are contiguous and in saved order; a change of zone closes
    ''' the previous polygon, and the last zone is added after the loop.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim dt As DataTable

        dt = BD.QueryView("select Lat, Lon, ZONE_ID  from ZONES_COORDINATES order by ZONE_ID, ID")

        Dim activeZone As Integer = 0
        Dim activePolygonList As New List(Of GMap.NET.PointLatLng)

        Dim avgLatitude As Single = 0
        Dim avgLongitude As Single = 0
        polygons.Polygons.Clear()
        For Each Row2 As DataRow In dt.Rows
            ' activeZone starts at 0, so the first row never closes a polygon; rows with ZONE_ID 0
            ' would simply extend the initial list.
            If activeZone <> Row2("ZONE_ID") Then
                If activeZone <> 0 Then

                    Dim polygon As New GMap.NET.WindowsForms.GMapPolygon(activePolygonList, "polygon")
                    ' Alpha 40 gives a translucent red fill with a 5-pixel black border; the zone
                    ' id is kept in Name and Tag for later lookup.
                    polygon.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
                    polygon.Name = activeZone.ToString

                    polygon.Stroke = New Pen(Color.Black, 5)
                    polygon.Tag = activeZone
                    polygons.Polygons.Add(polygon)

                End If

                activeZone = Row2("ZONE_ID")
                activePolygonList = New List(Of GMap.NET.PointLatLng)
                ' Values go through ToString and Double.Parse, which uses the current culture's
                ' decimal separator.
                activePolygonList.Add(New GMap.NET.PointLatLng(Double.Parse(Row2("lat").ToString), Double.Parse(Row2("lon").ToString)))

                avgLatitude += Row2("lat")
                avgLongitude += Row2("lon")

            Else
                activePolygonList.Add(New GMap.NET.PointLatLng(Double.Parse(Row2("lat").ToString), Double.Parse(Row2("lon").ToString)))
            End If
        Next
        avgLatitude = avgLatitude / dt.Rows.Count
        avgLongitude = avgLongitude / dt.Rows.Count

        ' After the loop the remaining list holds the last zone; it is added with Name a1 and hit
        ' testing on. With an empty table this becomes an empty polygon with Tag 0.
        Dim polygon2 As New GMap.NET.WindowsForms.GMapPolygon(activePolygonList, "polygon")

        polygon2.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
        polygon2.Name = "a1"
        polygon2.Stroke = New Pen(Color.Black, 5)
        polygon2.Tag = activeZone
        polygon2.IsHitTestVisible = True
        polygons.Polygons.Add(polygon2)
    End Sub
End Class
