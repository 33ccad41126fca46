' Lets users enter and review traffic counts kept in the MySQL table FLUJOS_INPUT_DATA, then
' average them and push the results first into FLUJOS and then into OUTL. On load the form creates
' its tables if they are missing, fills the territory and counting-day combo boxes, and binds the
' grid to the rows for that territory and day. Edits made in the grid are written back to the
' database one cell at a time through EndEdit, unless the grid is showing the aggregated view,
' which the calc_traffic flag marks. The usual order is: import markers, enter counts, calculate
' averages, assign them to FLUJOS, then copy them to OUTL.
Imports System.Configuration
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Edit
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Controls.Input
Imports Syncfusion.Windows.Controls.Gauge
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Grouping
Imports Syncfusion.Drawing
Imports MySql.Data.MySqlClient
Public Class Frm_Traffic_Entry
    Private filter As GridOffice2007Filter
    ''' <summary>
    ''' Holds the editable rows currently bound to the grid. It is replaced with a new query result
    ''' on every reload, so any earlier reference to it goes stale.
    ''' </summary>
    Dim dt_TAC As DataTable
    ''' <summary>
    ''' True while the grid shows the grouped averages from tsbCalcTraffic. Those rows have no ID
    ''' column, so grid edits must not be written back while it is set.
    ''' </summary>
    Dim calc_traffic As Boolean = False
    Private Sub Frm_Traffic_Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, Utilities.Logos_Dir & "DORVANEX1.bmp")
        ' Matches the application colour against three fixed colours to pick the grid and
        ' toolstrip themes. Any other colour leaves the designer defaults in place.
        If Utilities.DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
            GridGroupingControl1.GridVisualStyles = CType(3, GridVisualStyles)
            ToolStripEx1.OfficeColorScheme = CType(3, ToolStripEx.ColorScheme)
        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            GridGroupingControl1.GridVisualStyles = CType(2, GridVisualStyles)
            ToolStripEx1.OfficeColorScheme = CType(2, ToolStripEx.ColorScheme)
        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            GridGroupingControl1.GridVisualStyles = CType(4, GridVisualStyles)
            ToolStripEx1.OfficeColorScheme = CType(4, ToolStripEx.ColorScheme)
        End If
        GridGroupingControl1.DataSource = Nothing

        GridGroupingControl1.TableOptions.ListBoxSelectionMode = SelectionMode.One
        GridGroupingControl1.AllowProportionalColumnSizing = True


        ' Creates the input table on first use, so the SELECTs that follow succeed on an empty
        ' database. Its columns are the ones the queries in this form read and update.
        BD.ConsultWithOutAlerts("CREATE TABLE IF Not EXISTS `FLUJOS_INPUT_DATA` (  " &
                    vbTab & "`ID` INT(11) NOT NULL AUTO_INCREMENT," &
                    vbTab & "  " & vbTab & "`MONTH` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`DAY` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`TCT_NUM` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`DAY_OF_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`ORDER` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`TrafficID` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`Nombre_EDS` VARCHAR(255) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`SiteID_1` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`StreetName` VARCHAR(45) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`ST_TYPE` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`TYPE_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`START_TIME` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`END_TIME` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`GAS_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`CAMPEROS_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`DSL_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`TAXIS_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`MOTOS_COUNT` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`READY_TO_USE` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`USE_IN_AVG` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`PrimSec_1` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`GASOLINE_TRAFFIC` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`DSL_TRAFFIC` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`GNV_TRAFFIC` INT(11) NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`GAS_Vehicles_Adjusted` DOUBLE NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`DSL_Vehicles_Adjusted` DOUBLE NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "`GNV_Vehicles_Adjusted` DOUBLE NULL DEFAULT NULL," &
                    vbTab & "  " & vbTab & "PRIMARY KEY (`ID`)" &
                    vbTab & "  " & vbTab & ")" &
                    vbTab & "  " & vbTab & "COLLATE='utf8_general_ci'" &
                    vbTab & "  " & vbTab & "ENGINE=InnoDB" &
                    vbTab & "  " & vbTab & "ROW_FORMAT=DYNAMIC" &
                    vbTab & "  " & vbTab & "AUTO_INCREMENT=1 ")

        ' Selects each distinct territory number twice, as the two columns of the table that
        ' FillStripComboBox receives.
        Dim dt As DataTable = BD.queryDataTable("Select Distinct TCT_NUM,TCT_NUM From `FLUJOS_INPUT_DATA` ")
        Utilities.FillStripComboBox(Me.TS_CBO_TERRITORY, dt, False, "")

        dt = BD.queryDataTable("Select Distinct DAY_OF_COUNT,DAY_OF_COUNT From `FLUJOS_INPUT_DATA` ")
        Utilities.FillStripComboBox(Me.TS_cbo_COUNTING_DAY, dt, False, "")

        ' Filters by whatever text the two combo boxes hold after being filled. ORDER is a
        ' reserved word in MySQL, which is why it is quoted in backticks. Both values are escaped
        ' and placed in quotes.
        Dim sqlstring = "Select ID,DAY_OF_COUNT,`ORDER`,TrafficID,SiteID_1,Nombre_EDS,StreetName,ST_TYPE,TYPE_COUNT,START_TIME,END_TIME,GAS_COUNT,DSL_COUNT,TAXIS_COUNT,CAMPEROS_COUNT,MOTOS_COUNT,Ready_To_Use,GASOLINE_TRAFFIC,DSL_TRAFFIC,GNV_TRAFFIC  From FLUJOS_INPUT_DATA  Where TCT_NUM='" + MySqlHelper.EscapeString(TS_CBO_TERRITORY.Text) + "' And DAY_OF_COUNT= '" + MySqlHelper.EscapeString(TS_cbo_COUNTING_DAY.Text) + "' Order by `Order`"

        dt_TAC = BD.queryDataTable(sqlstring)
        GridGroupingControl1.DataSource = dt_TAC

        ' Creates the settings table with its default ratios if it does not exist. This form never
        ' reads these columns itself.
        BD.ConsultWithOutAlerts("CREATE TABLE IF Not EXISTS `FLUJOS_SETTINGS` (  " &
                vbTab & "  `Taxis_Per_GNV` DOUBLE NULL DEFAULT '0'," &
                "  `CTAS_Camperos_Per_GNV` DOUBLE NULL DEFAULT '0'," &
                "  `Automobiles_Per_GNV` DOUBLE NULL DEFAULT '0'," &
                "  `Camiones_Per_GNV` DOUBLE NULL DEFAULT '0'," &
                "  `Motos_per_Vehicle` DOUBLE NULL DEFAULT '5'," &
                "  `CTAS_Camperos_Per_Gasoline` DOUBLE NULL DEFAULT '0.7'" &
                "  ) ENGINE= InnoDB ;")

    End Sub

    ''' <summary>
    ''' Fires after a cell edit ends and sends the edit to the database. It does nothing in the
    ''' aggregated view, whose rows cannot be mapped back to FLUJOS_INPUT_DATA by ID.
    ''' </summary>
    Private Sub GridGroupingControl1_TableControlCurrentCellEditingComplete(sender As Object, e As GridTableControlEventArgs) Handles GridGroupingControl1.TableControlCurrentCellEditingComplete
        If calc_traffic Then
            Exit Sub
        End If
        EndEdit(e.TableControl.Table)
    End Sub

    ''' <summary>
    ''' Walks every property of the grid's current record and sends one UPDATE for each modified
    ''' field other than ID, keyed on that record's ID. For example, changing GAS_COUNT to 120 on
    ''' record 7 sends: Update FLUJOS_INPUT_DATA Set GAS_COUNT = '120' Where ID = 7. The column name
    ''' comes from the grid's field descriptor, so it must match a real table column. After all the
    ''' UPDATEs are sent, every modified property is committed to the grid, including ID.
    ''' </summary>
    Public Sub EndEdit(ByVal table As GridTable)
        Dim m_updatedProperties As CurrentRecordPropertyCollection = table.CurrentRecordManager.Properties
        Dim al As New ArrayList
        For Each currentrecordproperty As CurrentRecordProperty In m_updatedProperties
            If currentrecordproperty.IsModified Then
                al.Add(currentrecordproperty)
                If currentrecordproperty.FieldDescriptor.Name <> "ID" Then
                    ' The value is always sent as a quoted string, and MySQL converts it to the
                    ' type of the column. There is no check on how many rows the UPDATE affects.
                    Dim sql = "Update FLUJOS_INPUT_DATA Set " & currentrecordproperty.FieldDescriptor.Name & " = '" & MySqlHelper.EscapeString(Convert.ToString(currentrecordproperty.ModifiedValue)) & "'" & " Where ID = " & currentrecordproperty.Record("ID")
                    BD.QueryUpdate(sql)
                End If
            End If
        Next

        For Each cp As CurrentRecordProperty In al
            cp.SaveChanges()
        Next

    End Sub
    ''' <summary>
    ''' Only marks the rows of dt_TAC as unchanged in memory. The database writes have already
    ''' happened in EndEdit.
    ''' </summary>
    Private Sub StatusStripButton1_Click(sender As Object, e As EventArgs)
        'Save data
        dt_TAC.AcceptChanges()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        RefreshGrid()
    End Sub
    ''' <summary>
    ''' Reloads the editable rows for the selected territory. If ToolStripRadioButton1 is checked,
    ''' it shows every counting day sorted by marker, site, street and day. Otherwise it shows one
    ''' day sorted by ORDER. Unlike the load query, it also returns PrimSec_1 and USE_IN_AVG, so
    ''' those can be edited here.
    ''' </summary>
    Public Sub RefreshGrid()
        Dim sqlstring As String = ""
        ' Leaving the aggregated view turns write-back on again for grid edits.
        calc_traffic = False
        GridGroupingControl1.DataSource = Nothing
        If ToolStripRadioButton1.Checked Then
            sqlstring = "Select ID,DAY_OF_COUNT,`ORDER`,TrafficID,SiteID_1,PrimSec_1,Nombre_EDS,StreetName,ST_TYPE,TYPE_COUNT,START_TIME,END_TIME,GAS_COUNT,DSL_COUNT,TAXIS_COUNT,CAMPEROS_COUNT,MOTOS_COUNT,Ready_To_Use, USE_IN_AVG, GASOLINE_TRAFFIC,DSL_TRAFFIC,GNV_TRAFFIC  From FLUJOS_INPUT_DATA  Where TCT_NUM='" + MySqlHelper.EscapeString(TS_CBO_TERRITORY.Text) + "' Order by TrafficID, SiteID_1, StreetName, DAY_OF_COUNT"
        Else
            sqlstring = "Select ID,DAY_OF_COUNT,`ORDER`,TrafficID,SiteID_1,PrimSec_1,Nombre_EDS,StreetName,ST_TYPE,TYPE_COUNT,START_TIME,END_TIME,GAS_COUNT,DSL_COUNT,TAXIS_COUNT,CAMPEROS_COUNT,MOTOS_COUNT,Ready_To_Use, USE_IN_AVG, GASOLINE_TRAFFIC,DSL_TRAFFIC,GNV_TRAFFIC  From FLUJOS_INPUT_DATA  Where TCT_NUM='" + MySqlHelper.EscapeString(TS_CBO_TERRITORY.Text) + "' And DAY_OF_COUNT='" + MySqlHelper.EscapeString(TS_cbo_COUNTING_DAY.Text) + "'  Order by `Order`"
        End If
        dt_TAC = BD.queryDataTable(sqlstring)
        GridGroupingControl1.DataSource = dt_TAC
        GridGroupingControl1.TableOptions.ListBoxSelectionMode = SelectionMode.One
        GridGroupingControl1.AllowProportionalColumnSizing = True

        ' Adds one summary cell for each traffic column, formatted from its Average value. For
        ' example, an average of 12345.6 displays as 12,346.
        Dim summaryCol = New GridSummaryColumnDescriptor("GASOLINE_TRAFFIC", CType(6, SummaryType), "GASOLINE_TRAFFIC", "{Average:##,###}")
        summaryCol.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right

        Dim summaryCol2 = New GridSummaryColumnDescriptor("DSL_TRAFFIC", CType(6, SummaryType), "DSL_TRAFFIC", "{Average:##,###}")
        summaryCol2.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right

        Dim summaryCol3 = New GridSummaryColumnDescriptor("GNV_TRAFFIC", CType(6, SummaryType), "GNV_TRAFFIC", "{Average:##,###}")
        summaryCol3.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right



        ' Puts the three summary cells into one shaded row at the bottom of the grid.
        Dim bottomRowCaption As GridSummaryRowDescriptor = New GridSummaryRowDescriptor()
        bottomRowCaption.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {summaryCol, summaryCol2, summaryCol3})
        bottomRowCaption.Appearance.AnySummaryCell.Interior = New BrushInfo(Color.FromArgb(255, 231, 162))
        bottomRowCaption.Appearance.AnySummaryCell.HorizontalAlignment = GridHorizontalAlignment.Right

        bottomRowCaption.Appearance.AnySummaryCell.Format = "##,###"
        GridGroupingControl1.TableDescriptor.SummaryRows.Add(bottomRowCaption)

    End Sub

    ''' <summary>
    ''' Hands the calculation to TrafficCountsCurves. This form does not reload the grid afterwards.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim tac As New TrafficCountsCurves
        tac.Calculate_Traffic()
    End Sub

    ''' <summary>
    ''' Shows one row per TrafficID and SiteID_1 pair for the selected territory, averaging only the
    ''' rows that have USE_IN_AVG=1. For example, gasoline counts of 100, 110 and 121 average to
    ''' 110.33, which is rounded to 110. Because these rows have no ID column, calc_traffic is set
    ''' first so that edits are ignored.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tsbCalcTraffic.Click
        calc_traffic = True
        GridGroupingControl1.DataSource = Nothing
        Dim dt = BD.queryDataTable("Select  TrafficID, SiteID_1, max(PrimSec_1) as PrimSec_1, Max(Nombre_EDS) as Nombre, max(StreetName) as Street, round(avg(GASOLINE_TRAFFIC)) as GASOLINE_TRAFFIC, round(avg(DSL_TRAFFIC)) as DSL_TRAFFIC, round(avg(GNV_TRAFFIC)) as GNV_TRAFFIC  From FLUJOS_INPUT_DATA where USE_IN_AVG=1 and TCT_NUM='" + MySqlHelper.EscapeString(TS_CBO_TERRITORY.Text) + "'  Group By TrafficID, SiteID_1 order by TrafficID")
        GridGroupingControl1.DataSource = dt
        GridGroupingControl1.TableOptions.ListBoxSelectionMode = SelectionMode.One
        GridGroupingControl1.AllowProportionalColumnSizing = True


    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles tsbAssignTraffic.Click
        ' Finds input rows whose TrafficID has no matching marker in FLUJOS. The count is of rows,
        ' not of distinct markers, so a marker counted on three days adds three.
        Dim dt = BD.QueryView("select trafficID from FLUJOS_INPUT_DATA where trafficID not in (select trafficID from FLUJOS)")
        If dt.Rows.Count > 0 Then
            MsgBox("There are " & dt.Rows.Count & " counts that aren't in the Traffic Markers")
            Dim sqlstring As String = ""
            ' Shows only the unmatched rows, across all territories, so they can be corrected
            ' before the averages are assigned.
            sqlstring = "Select ID, DAY_OF_COUNT,`ORDER`,TrafficID,SiteID_1,PrimSec_1,Nombre_EDS,StreetName,ST_TYPE,TYPE_COUNT,START_TIME,END_TIME,GAS_COUNT,DSL_COUNT,TAXIS_COUNT,CAMPEROS_COUNT,MOTOS_COUNT,Ready_To_Use,GASOLINE_TRAFFIC,DSL_TRAFFIC,GNV_TRAFFIC  From FLUJOS_INPUT_DATA  Where trafficID not in (select TrafficID from FLUJOS ) Order by  SiteID_1, StreetName, DAY_OF_COUNT"
            calc_traffic = False
            GridGroupingControl1.DataSource = Nothing
            dt_TAC = BD.queryDataTable(sqlstring)
            GridGroupingControl1.DataSource = dt_TAC
        Else
            ' Markers with no USE_IN_AVG rows are not touched by the join update below. Resetting
            ' them first stops them from keeping stale values.
            Dim result = MsgBox("You want to set the traffic data to zero from markers? ", MsgBoxStyle.YesNo, " Reset to Zero ")
            If result = MsgBoxResult.Yes Then
                BD.QueryUpdate("update FLUJOS set GASOLINE_TRAFFIC=0, DIESEL_TRAFFIC=0,GNV_TRAFFIC=0 ")
            End If
            ' Averages the USE_IN_AVG rows across all territories, with no territory filter, and
            ' copies them into FLUJOS by TrafficID. DSL_TRAFFIC is written into the column
            ' DIESEL_TRAFFIC.
            BD.QueryUpdate("update FLUJOS inner join (Select  TrafficID,SiteID_1, round(avg(GASOLINE_TRAFFIC)) as GASOLINE_TRAFFIC,  round(avg(DSL_TRAFFIC)) as DSL_TRAFFIC, round(avg(GNV_TRAFFIC)) as GNV_TRAFFIC   from FLUJOS_INPUT_DATA where USE_IN_AVG=1 group by TrafficID, SiteID_1) as tab1 on tab1.TrafficID=FLUJOS.TrafficID  set FLUJOS.GASOLINE_TRAFFIC=tab1.GASOLINE_TRAFFIC,FLUJOS.DIESEL_TRAFFIC=tab1.DSL_TRAFFIC,FLUJOS.GNV_TRAFFIC= tab1.GNV_TRAFFIC;")
            MsgBox("Assigned")
            Return

        End If
    End Sub

    Private Sub tsbTrafficToOUTL_Click(sender As Object, e As EventArgs) Handles tsbTrafficToOUTL.Click
        ' Offers to clear every traffic column in OUTL, with No as the default button. The copy
        ' below runs whichever answer is given.
        Dim result = MsgBox("You want to clean all the traffic data from OUTL? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " CLEAN ")
        If result = MsgBoxResult.Yes Then
            BD.QueryUpdate("update OUTL set ADDRESS1_TRAFFIC= NULL,CNG_ADDR1_TRAFF=NULL,DSL_ADR1_AADT_TRAFF=NULL,ADDRESS2_TRAFFIC= NULL,CNG_ADDR2_TRAFF=NULL,DSL_ADR2_AADT_TRAFF=NULL;")
        End If
        ' For each of the four site slots in FLUJOS, the outlet whose OUTL_ID matches receives the
        ' marker's traffic. A PrimSec value of 1 fills the ADDRESS1 columns and a value of 2 fills
        ' the ADDRESS2 columns. The updates run in slot order, so when an outlet appears in more
        ' than one slot with the same PrimSec value, the later slot's figures win. For example, a
        ' SiteID_3 primary match overwrites a SiteID_1 primary match.
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_1 set ADDRESS1_TRAFFIC= GASOLINE_Traffic, CNG_ADDR1_TRAFF=GNV_Traffic, DSL_ADR1_AADT_TRAFF=DIESEL_Traffic where `PrimSec_1`=1;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_1 set ADDRESS2_TRAFFIC= GASOLINE_Traffic, CNG_ADDR2_TRAFF=GNV_Traffic, DSL_ADR2_AADT_TRAFF=DIESEL_Traffic where `PrimSec_1`=2;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_2 set ADDRESS1_TRAFFIC= GASOLINE_Traffic, CNG_ADDR1_TRAFF=GNV_Traffic, DSL_ADR1_AADT_TRAFF=DIESEL_Traffic where `PrimSec_2`=1;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_2 set ADDRESS2_TRAFFIC= GASOLINE_Traffic, CNG_ADDR2_TRAFF=GNV_Traffic, DSL_ADR2_AADT_TRAFF=DIESEL_Traffic where `PrimSec_2`=2;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_3 set ADDRESS1_TRAFFIC= GASOLINE_Traffic, CNG_ADDR1_TRAFF=GNV_Traffic, DSL_ADR1_AADT_TRAFF=DIESEL_Traffic where `PrimSec_3`=1;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_3 set ADDRESS2_TRAFFIC= GASOLINE_Traffic, CNG_ADDR2_TRAFF=GNV_Traffic, DSL_ADR2_AADT_TRAFF=DIESEL_Traffic where `PrimSec_3`=2;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_4 set ADDRESS1_TRAFFIC= GASOLINE_Traffic, CNG_ADDR1_TRAFF=GNV_Traffic, DSL_ADR1_AADT_TRAFF=DIESEL_Traffic where `PrimSec_4`=1;")
        BD.QueryUpdate("update OUTL inner join FLUJOS on OUTL.OUTL_ID=FLUJOS.SiteID_4 set ADDRESS2_TRAFFIC= GASOLINE_Traffic, CNG_ADDR2_TRAFF=GNV_Traffic, DSL_ADR2_AADT_TRAFF=DIESEL_Traffic where `PrimSec_4`=2;")
        MsgBox("Assigned")

    End Sub

    Private Sub tsbImportFromMarker_Click(sender As Object, e As EventArgs) Handles tsbImportFromMarker.Click
        ' Adds one input row for each FLUJOS marker that has no input rows yet, tagged with the
        ' selected territory. The column Nombre_OUTL is copied into Nombre_EDS. DAY_OF_COUNT is
        ' left NULL, so these new rows fail the single-day filter and appear only in the all-days
        ' view.
        BD.QueryInsert("insert into FLUJOS_INPUT_DATA(TCT_NUM,TrafficID,Nombre_EDS,SiteID_1,StreetName,PrimSec_1) select '" + MySqlHelper.EscapeString(TS_CBO_TERRITORY.Text) + "',TrafficID,Nombre_OUTL,SiteID_1,StreetName,PrimSec_1 from FLUJOS where trafficID not in (select trafficID from FLUJOS_INPUT_DATA)")
        RefreshGrid()
    End Sub


    Private Sub tsbSettingsFlujos_Click(sender As Object, e As EventArgs) Handles tsbSettingsFlujos.Click
        ' Opens the settings form as a modal dialog. Nothing on this form is reloaded when it
        ' closes.
        Dim setting As New Frm_Traffic_Settings
        setting.ShowDialog()
    End Sub
End Class
