' Shows the consolidated results for one tactic, or the base case when the tactic ID is 0, in a
' grouping grid, and links the selected rows to a map. The load handler sets the theme and title,
' then LOAD_Grid binds the stored-procedure result, seeds the field table on first use, hides
' fields marked unavailable, and wires up summaries, filters, the context menu and the style
' events. The Col1 checkbox on each row is the shared selection state. The checkbox, double-click
' and group-caption handlers change it, and the circle and marker toolbar buttons read it to draw
' on the map overlays. _TACTIC_ID is read during load, while _MyMap and _ImageList are read later
' by the map handlers and cell painting, so the code that opens the form sets them.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports ZALLALIA.MYBCG.NET
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.GroupingGridExcelConverter
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping

Public Class Frm_Query_Tactic
    ''' <summary>
    ''' Tactic being shown. 0 gives the "Base Case" title, and the value is placed unchanged in the
    ''' stored-procedure call and in the coordinate query of the map handlers.
    ''' </summary>
    Public _TACTIC_ID As Integer
    ''' <summary>
    ''' Map whose position the Center Map and Trade Area handlers set and that the circle button
    ''' refreshes. The photo form also receives it.
    ''' </summary>
    Public _MyMap As GMapControl
    ''' <summary>
    ''' Images drawn in column 0 of record rows, picked by brand through Key_Num in the style
    ''' handler.
    ''' </summary>
    Public _ImageList As ImageList
    ''' <summary>
    ''' Created in LOAD_Grid after the data source is bound, so it can see the result columns. Its
    ''' menu replaces the row menu when a column header is right-clicked.
    ''' </summary>
    Private myfieldChooser As FieldChooser
    Private loadingTree As Boolean = True
    ''' <summary>
    ''' Row context menu, filled in LOAD_Grid. The mouse-down handler puts it back as the grid's
    ''' menu whenever the click is not a right-click on a header.
    ''' </summary>
    Private ReadOnly contextMenuStrip1 As New ContextMenuStrip
    Private ReadOnly ROToolStripMenuItem1 As ToolStripMenuItem
    Private ReadOnly fotoToolStripMenuItem2 As ToolStripMenuItem
    ''' <summary>
    ''' Result of the stored procedure. It is the grid's data source and the table used to compute
    ''' avg_loc, and its TableName is the key used to find the descriptor that receives the "Sum"
    ''' summary row.
    ''' </summary>
    Private Grid_dt As DataTable
    ''' <summary>
    ''' Threshold for red Loc Vol text in the style handler. It is set once per load from rows with
    ''' a positive Calc Vol.
    ''' </summary>
    Private avg_loc As Double
    Private avg_dmd As Double
    Private avg_traf As Double
    ''' <summary>
    ''' Remembers the last checkbox state of each group, keyed by the group name, ":::" and the
    ''' category, with "1" meaning checked. The name is part of the key so equal category values
    ''' under different groupings stay separate.
    ''' </summary>
    Public GroupCheckValue As New Hashtable()

    ''' <summary>
    ''' The theme is chosen from the application colour before the grid is loaded. Any exception in
    ''' this handler is caught and shown in a message box, so the form can open with loading unfinished.
    ''' </summary>
    Private Sub Frm_New_Query_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The shared background helper runs before the theme colours below, so the settings
            ' here apply on top of it.
            DORVANEX_background(Me, "")
            ToolStripEx1.Office12Mode = True
            ' Color equality compares all four ARGB components, so only an exact match of one of
            ' the three application colours changes the toolbar and grid scheme. Any other colour
            ' keeps the designer defaults.
            If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
                ToolStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Managed
                GridGroupingControl1.Office2007ScrollBarsColorScheme = Office2007ColorScheme.Blue
                GridGroupingControl1.ColorStyles = ColorStyles.Blue
                GridGroupingControl1.TableOptions.GridVisualStyles = GridVisualStyles.Office2007Blue
            ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
                ToolStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2007Black
                GridGroupingControl1.Office2007ScrollBarsColorScheme = Office2007ColorScheme.Silver
                GridGroupingControl1.ColorStyles = ColorStyles.Black
                GridGroupingControl1.TableOptions.GridVisualStyles = GridVisualStyles.Office2007Black
            ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
                ToolStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Blue
                GridGroupingControl1.Office2007ScrollBarsColorScheme = Office2007ColorScheme.Black
                GridGroupingControl1.ColorStyles = ColorStyles.Silver
                GridGroupingControl1.TableOptions.GridVisualStyles = GridVisualStyles.Office2010Silver
            End If
            ' A non-zero ID takes the first column of the first row returned for that tactic. If
            ' no row comes back, Rows(0) throws, the Catch shows the message, and the grid is
            ' never loaded.
            If _TACTIC_ID = 0 Then
                Me.Text = "Base Case"
            Else
                Me.Text = BD.QueryView("Select TACTIC_DESC From TACTIC Where TACTIC_ID=" & _TACTIC_ID).Rows(0)(0)
            End If

            ' LOAD_Grid has its own Try that shows its own message and returns, so a data error
            ' there does not reach this Catch.
            LOAD_Grid()
            ' The double-click handler is added here and not in LOAD_Grid. Load runs once per
            ' form, so the handler is attached once.
            AddHandler GridGroupingControl1.TableControlCellDoubleClick, AddressOf gridGroupingControl1_TableControlCellDoubleClick

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub LOAD_Grid()
        ' The old source is cleared before rebinding so the grid rebuilds its column descriptors
        ' from the new table.
        GridGroupingControl1.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim SQL_CALC As String = If(Utilities.Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")
            ' The query table name ends in the client name of the product with REF_PROD=1, with
            ' hyphens removed. If there is no such product, Rows(0) throws and the Catch below
            ' reports it.
            Dim SSQL As String = "Select `QUERY` from DORVANEX_GENERIC_TBLS.QRY_BY_PROD_BY_TAC_" & NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0)(0).ToString.Replace("-", ""), "")
            Dim dtvarss = BD.queryDataTable(SSQL)
            ' The stored procedure's result is the grid's data source. Col1, DORVANEX ID, Brand
            ' and the volume columns used below are expected in it.
            Dim Mysql = "CALL Consolidated_Data(" & _TACTIC_ID & ");"
            ' The stored procedure's columns decide every name the rest of this form uses, so a
            ' renamed column fails later, either at the descriptor lookups or in the style
            ' handler's GetValue calls.
            Grid_dt = BD.queryDataTable(Mysql)
            Grid_dt.TableName = Utilities.Market_Name
            GridGroupingControl1.DataSource = Grid_dt

            ' Creates the field table if it is missing, so the seed and the hiding query below
            ' also work on a database that does not have it yet.
            BD.ConsultWithOutAlerts(vbTab & "CREATE TABLE If Not EXISTS `QUERY_FIELDS` (  " & vbTab & " " & vbTab & "  `ID` int(11) Not NULL AUTO_INCREMENT,  " & vbTab & " " & vbTab & "  `VAR_NAME` varchar(255) COLLATE utf8_unicode_ci Default '',  " & vbTab & " " & vbTab & "  `ENGLISH` varchar(500) COLLATE utf8_unicode_ci DEFAULT '',  " & vbTab & " " & vbTab & "  `SPANISH` varchar(100) COLLATE utf8_unicode_ci DEFAULT '',  " & vbTab & " " & vbTab & "  `JAPANESE` varchar(500) COLLATE utf8_unicode_ci DEFAULT '',  " & vbTab & " " & vbTab & "  `AVAILABLE` TINYINT(1) UNSIGNED NOT NULL DEFAULT '0', " & vbTab & "  `SORT_ORDER` TINYINT(1) UNSIGNED NOT NULL DEFAULT '0', " & vbTab & "  PRIMARY KEY (`ID`) " & vbTab & " " & vbTab & ") ENGINE=InnoDB AUTO_INCREMENT=1 DEFAULT CHARSET=utf8 COLLATE=utf8_unicode_ci ROW_FORMAT=COMPACT;")
            Dim dtvar As DataTable = BD.queryDataTable("Select * From `QUERY_FIELDS`")
            ' Seeding runs only when the field table is empty. It adds one row per grid column
            ' starting at index 1, with AVAILABLE=1 and SORT_ORDER equal to the column index, so
            ' column 0 is never listed. Backslashes and single quotes are doubled for the SQL
            ' literal: a column named O'Neil\A is written as 'O''Neil\\A'.
            If dtvar.Rows.Count = 0 Then
                For cc As Integer = 1 To Grid_dt.Columns.Count - 1
                    BD.ConsultWithOutAlerts("INSERT INTO `QUERY_FIELDS`  (`VAR_NAME`, `AVAILABLE`, `SORT_ORDER`) VALUES ('" & Grid_dt.Columns(cc).ColumnName.Replace("\", "\\").Replace("'", "''") & "', 1, " & cc & ")")
                Next
            End If


            myfieldChooser = New FieldChooser(GridGroupingControl1)
            GridGroupingControl1.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
            ' Col1 becomes the row selection checkbox, storing "1" when checked and "0" when
            ' clear. The circle and marker buttons test it against 1, and the double-click handler
            ' does too.
            With GridGroupingControl1.TableDescriptor.Columns("Col1")
                .Appearance.AnyRecordFieldCell.CellType = "CheckBox"
                .Appearance.AnyRecordFieldCell.Enabled = True
                .Appearance.AnyRecordFieldCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
                .Appearance.AnyRecordFieldCell.CheckBoxOptions = New Syncfusion.Windows.Forms.Grid.GridCheckBoxCellInfo("1", "0", "", True)
                .HeaderText = "Select"
            End With
            GridGroupingControl1.TableOptions.ShowRowHeader = False
            GridGroupingControl1.TopLevelGroupOptions.ShowCaption = True

            ' Each descriptor takes a summary name, an aggregate type, the mapped column and a
            ' format. The {Average:##,###} format rounds to whole numbers with thousands
            ' separators, so an average of 1234.6 shows as 1,235.
            Dim summaryCol As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Loc Vol", SummaryType.DoubleAggregate, "Loc Vol", "{Average:##,###}")
            summaryCol.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summary_DemandVol As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Fac Vol", SummaryType.DoubleAggregate, "Fac Vol", "{Average:##,###}")
            summary_DemandVol.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summaryCalcVol As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("CALC Vol", SummaryType.DoubleAggregate, "Calc Vol", "{Average:##,###}")
            summaryCalcVol.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summaryCalcDiff As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Diff", SummaryType.DoubleAggregate, "Diff", "{Average:##,###}")
            summaryCalcDiff.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summaryBrand_Texas As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Brand", SummaryType.Int32Aggregate, "Brand Vol", "{Average:##,###}")
            summaryBrand_Texas.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summaryPriceVol As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Price", SummaryType.Int32Aggregate, "Price Vol", "{Average:##,###}")
            summaryPriceVol.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            Dim summaryOper As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("Oper", SummaryType.Int32Aggregate, "Oper Vol", "{Average:##,###}")
            summaryOper.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center

            'Configures summary row 1.
            Dim summaryRowDesc As GridSummaryRowDescriptor = New GridSummaryRowDescriptor
            ' The first summary row shows averages for Loc, Calc, Fac, Brand, Oper and Price
            ' volumes on a light amber background.
            summaryRowDesc.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {summaryCol, summaryCalcVol, summary_DemandVol, summaryBrand_Texas, summaryOper, summaryPriceVol})
            summaryRowDesc.Appearance.AnySummaryCell.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer)))
            GridGroupingControl1.TableDescriptor.SummaryRows.Add(summaryRowDesc)

            'Configures summary row 2.
            GridGroupingControl1.TableDescriptor.SummaryRows.Add(New GridSummaryRowDescriptor("Row 2", New GridSummaryColumnDescriptor() {New GridSummaryColumnDescriptor("Loc", SummaryType.DoubleAggregate, "Loc Vol", "{Sum:##,###}"), New GridSummaryColumnDescriptor("Brand", SummaryType.DistinctCount, "Brand", "{Count:##,###}"), New GridSummaryColumnDescriptor("Fac", SummaryType.DoubleAggregate, "Calc Vol", "{Sum:##,###}")}))

            Dim filter As New GridExcelFilter

            ' Adds Excel-style filter dropdowns to the column headers. Every column is also marked
            ' filterable after this block.
            filter.WireGrid(GridGroupingControl1)

            ' Only fields flagged AVAILABLE=0 are fetched, in SORT_ORDER, and those are the ones
            ' hidden below.
            Dim dtvar_Status As DataTable = BD.queryDataTable("Select `VAR_NAME`, `AVAILABLE`, `SORT_ORDER` From `QUERY_FIELDS` Where `AVAILABLE`=0 Order by `SORT_ORDER`")

            ' Starts at index 1 so the first column is never hidden. For each column, the inner
            ' loop looks for its name among the unavailable fields and removes it from
            ' VisibleColumns at the first match.
            For a As Integer = 1 To GridGroupingControl1.TableDescriptor.VisibleColumns.Count - 1
                For c As Integer = 0 To dtvar_Status.Rows.Count - 1
                    If GridGroupingControl1.TableDescriptor.Columns(a).GetName = dtvar_Status.Rows(c)("VAR_NAME") Then
                        GridGroupingControl1.TableDescriptor.VisibleColumns.Remove(GridGroupingControl1.TableDescriptor.Columns(a).GetName)
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        'DELEGATES & OTHER STUFF
        AddHandler GridGroupingControl1.TableModel.QueryColWidth, AddressOf TableModel_QueryColWidth
        'THIS GRID SETTINGS
        With GridGroupingControl1
            .Table.DefaultColumnHeaderRowHeight = 32
            .ShowGroupDropArea = True
            .TopLevelGroupOptions.ShowCaptionPlusMinus = True
            .ChildGroupOptions.ShowCaptionPlusMinus = True
            .NestedTableGroupOptions.ShowCaptionPlusMinus = True
            ' All records start expanded. The toolbar buttons expand or collapse them later.
            .Table.ExpandAllRecords()
            .Appearance.AlternateRecordFieldCell.BackColor = Color.LightSkyBlue
            .AllowProportionalColumnSizing = True
            .Table.DefaultRecordRowHeight = 22
            .TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
            .NestedTableGroupOptions.ShowAddNewRecordBeforeDetails = False
            .ChildGroupOptions.ShowAddNewRecordBeforeDetails = False
            .OptimizeFilterPerformance = True
            .TableModel.Options.SelectCellsMouseButtonsMask = MouseButtons.Left
        End With
        GridGroupingControl1.GroupDropPanel.Height = 30

        For Each col As GridColumnDescriptor In GridGroupingControl1.TableDescriptor.Columns
            col.AllowFilter = True
        Next
        ' This is the average Loc Vol over rows whose Calc Vol is above zero. For example, Loc Vol
        ' 100 and 200 with Calc Vol above zero, plus 50 with Calc Vol 0, gives 150. If no row
        ' matches, Compute returns DBNull, and the average is taken as 0.
        Dim avgLocValue As Object = Grid_dt.Compute("Avg([Loc Vol])", "[Calc Vol]>0")
        avg_loc = If(IsDBNull(avgLocValue), 0, CDbl(avgLocValue))

        GridGroupingControl1.ContextMenuStrip = contextMenuStrip1
        Dim ROToolStripMenuItem_fUN As New ToolStripMenuItem() With {.Name = "ROData", .Size = New System.Drawing.Size(175, 24), .Text = "RO DATA"}
        Dim fotoToolStripMenuItem As New ToolStripMenuItem() With {.Name = "PHOTO", .Size = New System.Drawing.Size(175, 24), .Text = "Photo"}
        Dim centerToolStripMenuItem As New ToolStripMenuItem() With {.Name = "CenterMap", .Size = New System.Drawing.Size(175, 24), .Text = "Center Map"}
        Dim TA_ToolStripMenuItem As New ToolStripMenuItem() With {.Name = "TA", .Size = New System.Drawing.Size(175, 24), .Text = "Trade Area"}
        ' Only the RO DATA, Photo and Center Map items go into the menu. Each of their handlers
        ' acts on the grid's current record.
        contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ROToolStripMenuItem_fUN, fotoToolStripMenuItem, centerToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(176, 104)

        AddHandler ROToolStripMenuItem_fUN.Click, AddressOf ROToolStripMenuItem_Click
        AddHandler fotoToolStripMenuItem.Click, AddressOf PhotoToolStripMenuItem_Click
        AddHandler centerToolStripMenuItem.Click, AddressOf CenterMapToolStripMenuItem_Click
        AddHandler TA_ToolStripMenuItem.Click, AddressOf TA_ToolStripMenuItem_Click
        ' Cell styling, cursor handling and the group checkbox toggling are wired after binding,
        ' so they apply to the loaded columns.
        AddHandler GridGroupingControl1.QueryCellStyleInfo, AddressOf GridGroupingControl1_QueryCellStyleInfo
        AddHandler GridGroupingControl1.TableControlCellCursor, AddressOf GridGroupingControl1_TableControlCellCursor
        AddHandler GridGroupingControl1.TableControlCheckBoxClick, AddressOf GridGroupingControl1_TableControlCheckBoxClick

        ' These summaries are named "1" to "9" only to keep them unique within the row. The
        ' DORVANEX ID count gives the number of sites per group.
        Dim summaryCalcVol_FUNSION As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("1", SummaryType.Int32Aggregate, "Calc Vol", "{Average:#,###}")

        ' Counts the ID column per group and shows it with the suffix " : Sites".
        Dim summaryBCGID As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("2", SummaryType.Int32Aggregate, "DORVANEX ID", "{Count:#} : Sites")

        Dim summaryLoc_vOl As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("3", SummaryType.Int32Aggregate, "Loc Vol", "{Average:#,###}")

        Dim summary_Vol_Dem As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("4", SummaryType.Int32Aggregate, "Fac Vol", "{Average:#,###}")

        Dim summarybRAND_Vol As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("5", SummaryType.Int32Aggregate, "Brand Vol", "{Average:#,###}")

        Dim summaryPriceVol_Console As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("6", SummaryType.Int32Aggregate, "Price Vol", "{Average:#,###}")

        ' The Access, Visibility and Appearance averages use one decimal (#.#), while the volume
        ' averages use whole numbers.
        Dim summaryAccessConsole As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("7", SummaryType.Int32Aggregate, "Access", "{Average:#.#}")

        Dim summaryVisibConsole As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("8", SummaryType.Int32Aggregate, "Visibility", "{Average:#.#}")

        Dim summaryAppearanceConsole As GridSummaryColumnDescriptor = New GridSummaryColumnDescriptor("9", SummaryType.Int32Aggregate, "Appearance", "{Average:#.#}")

        'Creates The Summary Decriptor
        Dim summaryRowDesc1 As GridSummaryRowDescriptor = New GridSummaryRowDescriptor("Sum")
        ' This row is named "Sum" because CaptionSummaryRow below looks it up by that name.
        summaryRowDesc1.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center

        'Adds The Summary Columns
        summaryRowDesc1.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {summaryCalcVol_FUNSION, summaryBCGID, summaryLoc_vOl, summary_Vol_Dem, summarybRAND_Vol, summaryPriceVol_Console, summaryAccessConsole, summaryVisibConsole, summaryAppearanceConsole})

        'Adds the Summary Rows
        GridGroupingControl1.GetTableDescriptor(Grid_dt.TableName).SummaryRows.Add(summaryRowDesc1)


        With Me.GridGroupingControl1
            ' Group captions show the "Sum" row's cells inline. ShowSummaries False hides the
            ' separate summary rows under each child group, so the group figures appear only in
            ' the captions.
            .ChildGroupOptions.ShowCaptionSummaryCells = True
            .ChildGroupOptions.ShowSummaries = False
            .ChildGroupOptions.CaptionSummaryRow = "Sum"
            ' Caption text such as "Brand: X", where X is the grouped value.
            .ChildGroupOptions.CaptionText = "{CategoryCaption}: {Category}"
            .ChildGroupOptions.ShowCaptionPlusMinus = True
            .TableDescriptor.Appearance.GroupCaptionSummaryCell.BackColor = Color.Transparent
            .Appearance.GroupCaptionCell.CellType = "Static"
            .Appearance.GroupCaptionCell.Borders.Top = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid)
        End With

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CenterMapToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Uses the current record, meaning the row with the current cell, not the Col1 checkboxes.
        Dim rec As Record = CType(GridGroupingControl1.Table, Table).CurrentRecord
        If rec IsNot Nothing Then
            ' The record's ID and the form's tactic select one coordinate row. If there is no row
            ' the map stays where it is, and a null coordinate makes CDbl throw, which the Catch
            ' shows.
            Dim myquery As String = "SELECT LONX_NUM, LATY_NUM from " & "VVSR_TAC" & " where OUTL_ID= " & rec.GetValue("DORVANEX ID").ToString() & " And TACTIC_ID=" & _TACTIC_ID & ";"
            Dim dtOUTL = BD.QueryView(myquery)
            Dim rows_OUtl = dtOUTL.Rows
            Dim r_OUT As DataRow
            If rows_OUtl.Count > 0 Then
                r_OUT = dtOUTL.Rows(0)
                Try
                    ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM.
                    _MyMap.Position = New PointLatLng(CDbl(r_OUT("LATY_NUM")), CDbl(r_OUT("LONX_NUM")))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub
    Private Sub TA_ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Same lookup and map centring as Center Map, using the current record's ID and the form's
        ' tactic.
        Dim rec As Record = CType(GridGroupingControl1.Table, Table).CurrentRecord
        If rec IsNot Nothing Then
            Dim myquery As String = "SELECT LONX_NUM, LATY_NUM from " & "VVSR_TAC" & " where OUTL_ID= " & rec.GetValue("DORVANEX ID").ToString() & " And TACTIC_ID=" & _TACTIC_ID & ";"
            Dim dtOUTL = BD.QueryView(myquery)
            Dim rows_OUtl = dtOUTL.Rows
            Dim r_OUT As DataRow
            If rows_OUtl.Count > 0 Then
                r_OUT = dtOUTL.Rows(0)
                Try
                    _MyMap.Position = New PointLatLng(CDbl(r_OUT("LATY_NUM")), CDbl(r_OUT("LONX_NUM")))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub
    Private Sub ROToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim rec As Record = CType(GridGroupingControl1.Table, Table).CurrentRecord

        If rec IsNot Nothing Then
            ' The global Model value decides which one-pager form opens with the record's ID. Any
            ' other model only shows a message with the country name.
            If Model = "JPCST" Then
                Dim NewForm As New frmOnePAGER_JP
                NewForm.iniID(CInt(rec.GetValue("DORVANEX ID")))
                NewForm.Show()
            ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
                Dim NewForm As New frmOnePAGER
                NewForm.iniID(CInt(rec.GetValue("DORVANEX ID")))
                NewForm.Show()
            Else
                MsgBox("No RO form for current study:" & Country_name)
            End If
        End If
    End Sub
    Private Sub PhotoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim rec As Record = CType(GridGroupingControl1.Table, Table).CurrentRecord
        If rec IsNot Nothing Then
            ' The photo form receives the record's ID and the map, and opens modeless.
            Dim frm As MyPhotos1 : frm = New MyPhotos1
            frm.iniID(CInt(rec.GetValue("DORVANEX ID").ToString()), _MyMap)
            frm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Runs for every cell each time it is painted, so everything here is re-evaluated on scrolling
    ''' and repaint. It first sets borders by cell type, then header colours, then the brand image
    ''' in column 0, then number formats and red text for record cells.
    ''' </summary>
    Private Sub GridGroupingControl1_QueryCellStyleInfo(sender As Object, e As GridTableCellStyleInfoEventArgs)

        Dim ColorBlue As Color = Color.FromArgb(111, 157, 217)
        Dim ColorLightBlue As Color = Color.FromArgb(227, 239, 255)
        Dim ColorDarkBlue As Color = Color.FromArgb(55, 100, 160)

        Select Case e.TableCellIdentity.TableCellType

            ' Captions get a double top border. The alternate-row, plain-row and summary styles
            ' below set their own borders and text.
            Case GridTableCellType.CaptionCell
                With e.Style
                    .Font.Facename = "Arial"
                    .Borders.Top = New GridBorder(GridBorderStyle.Double, ColorBlue, GridBorderWeight.Medium)
                    .Borders.Bottom = New GridBorder(GridBorderStyle.None, ColorBlue, GridBorderWeight.Medium)
                End With
            Case GridTableCellType.AlternateRecordFieldCell
                With e.Style
                    .Themed = False
                    .BackColor = Color.White
                    .Borders.Top = New GridBorder(GridBorderStyle.Solid, ColorBlue, GridBorderWeight.ExtraThick)
                    .Borders.Bottom = New GridBorder(GridBorderStyle.None, ColorBlue, GridBorderWeight.ExtraThick)
                    .TextColor = ColorDarkBlue
                    .Font.Bold = True
                    .TextMargins.Bottom = 5
                    .VerticalAlignment = GridVerticalAlignment.Bottom
                End With
            Case GridTableCellType.RecordFieldCell
                With e.Style
                    .CellAppearance = GridCellAppearance.Flat
                    .Borders.Top = New GridBorder(GridBorderStyle.Solid)
                    .Borders.Bottom = New GridBorder(GridBorderStyle.None, ColorBlue, GridBorderWeight.ExtraThick)
                End With
            Case GridTableCellType.SummaryCell
                With e.Style
                    .Borders.Top = New GridBorder(GridBorderStyle.Solid)
                    .Borders.Bottom = New GridBorder(GridBorderStyle.None, Color.FromArgb(227, 239, 255), GridBorderWeight.Thin)
                End With
        End Select

        ' By De Morgan this holds for stacked header cells, the top-left cell and stacked header
        ' bottom cells. They turn amber only when the grid is grouped by two or more columns.
        If Not (e.TableCellIdentity.TableCellType <> GridTableCellType.StackedHeaderRowCell AndAlso e.TableCellIdentity.TableCellType <> GridTableCellType.TopLeftCell) OrElse e.TableCellIdentity.TableCellType = GridTableCellType.StackedHeaderRowBottomCell Then
            If GridGroupingControl1.TableDescriptor.GroupedColumns.Count > 1 Then
                e.Style.BackColor = Color.FromArgb(253, 238, 201)
            End If
        End If

        If e.TableCellIdentity.TableCellType = GridTableCellType.RecordRowHeaderCell Then
        End If

        ' Header colours by column name. Calc Vol gets white text on black so it stays readable.
        ' Other headers keep the theme text colour, with borders removed and theming off.
        If e.TableCellIdentity.Column IsNot Nothing Then
            If e.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell Then
                e.Style.Borders.All = New GridBorder(GridBorderStyle.None, ColorBlue, GridBorderWeight.ExtraThick)

                e.Style.Themed = False

                If e.TableCellIdentity.Column.Name = "Loc Vol" Then
                    e.Style.BackColor = System.Drawing.Color.LightGreen
                ElseIf e.TableCellIdentity.Column.Name = "Fac Vol" Then
                    e.Style.BackColor = System.Drawing.Color.Yellow
                ElseIf e.TableCellIdentity.Column.Name = "Brand Vol" Then
                    e.Style.BackColor = Color.Tomato
                ElseIf e.TableCellIdentity.Column.Name = "Oper Vol" Then
                    e.Style.BackColor = Color.LightBlue
                ElseIf e.TableCellIdentity.Column.Name = "Price Vol" Then
                    e.Style.BackColor = Color.Orange
                ElseIf e.TableCellIdentity.Column.Name = "Calc Vol" Then
                    e.Style.BackColor = Color.Black
                    e.Style.TextColor = Color.White
                End If
            End If
        End If


        ' Column 0 of a record row becomes an image cell. The index comes from Key_Num applied to
        ' the row's Brand with 1 as the second argument, so the brand decides which _ImageList
        ' image appears.
        If e.TableCellIdentity.ColIndex = 0 AndAlso e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then

            If e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then
                If e.TableCellIdentity.DisplayElement.ParentRecord IsNot Nothing Then
                    Dim valueImage As String = e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Brand").ToString()
                    e.Style.CellType = GridCellTypeName.Image
                    e.Style.ImageList = _ImageList
                    e.Style.ImageIndex = Key_Num(valueImage, 1)
                    valueImage = ""
                End If
            End If
        End If

        ' Record cells past column 0 only. BC SCR keeps up to two decimals ("0.##", so 3.456 shows
        ' as 3.46). Every other column uses "#,###", so 12345.6 shows as 12,346.
        If e.TableCellIdentity.ColIndex > 0 And e.Style.TableCellIdentity.Column IsNot Nothing AndAlso e.TableCellIdentity.DisplayElement IsNot Nothing AndAlso e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then
            With e.Style
                If e.Style.TableCellIdentity.Column.Name = "BC SCR" Then
                    .Format = "0.##"
                Else
                    .Format = "#,###"
                End If
                .VerticalAlignment = GridVerticalAlignment.Middle
                .HorizontalAlignment = GridHorizontalAlignment.Center
            End With
            ' Any of the six gap columns turns red when its value is negative, for example -15 in
            ' Brand Gap.
            If e.Style.TableCellIdentity.Column.Name = "Loc Gap" _
                Or e.Style.TableCellIdentity.Column.Name = "Fac Gap" _
                Or e.Style.TableCellIdentity.Column.Name = "Brand Gap" _
                Or e.Style.TableCellIdentity.Column.Name = "Price Gap" _
                Or e.Style.TableCellIdentity.Column.Name = "MerchArea Gap" _
                Or e.Style.TableCellIdentity.Column.Name = "Oper Gap" Then
                If CDbl(e.Style.CellValue) < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If
            ' With avg_loc = 150, a Loc Vol of 120 is red and 180 keeps its colour. Each call also
            ' resets the Loc Vol header colour to green in the column descriptor.
            If e.Style.TableCellIdentity.Column.Name = "Loc Vol" Then
                e.Style.TableCellIdentity.Column.Appearance.ColumnHeaderCell.BackColor = Color.Green
                If CDbl(e.Style.CellValue) < avg_loc Then
                    e.Style.TextColor = Color.Red
                End If
            End If

            If e.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell Then
                e.Style.TextColor = Color.White
                If e.TableCellIdentity.Column.MappingName = "Col0" Then
                    e.Style.CellType = "Static"
                    e.Style.BackColor = Color.SteelBlue
                End If
            End If

            ' The six volumes form a chain, and each stage is red when it is lower than the stage
            ' before it: Fac below Loc, Brand below Fac, Price below Brand, Oper below Price, and
            ' Calc below Oper. For Loc 500 and Fac 450, Fac Vol is red.
            Dim col1 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Fac Vol"))
            Dim col2 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Loc Vol"))
            Dim col3 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Brand Vol"))
            Dim col4 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Price Vol"))
            Dim col5 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Oper Vol"))
            Dim col6 As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Calc Vol"))


            If e.Style.TableCellIdentity.Column.Name = "Fac Vol" Then
                If col1 - col2 < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If

            If e.Style.TableCellIdentity.Column.Name = "Brand Vol" Then
                If col3 - col1 < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If
            If e.Style.TableCellIdentity.Column.Name = "Price Vol" Then
                If col4 - col3 < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If
            If e.Style.TableCellIdentity.Column.Name = "Oper Vol" Then
                If col5 - col4 < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If

            If e.Style.TableCellIdentity.Column.Name = "Calc Vol" Then
                If col6 - col5 < 0 Then
                    e.Style.TextColor = Color.Red
                End If
            End If
            If e.Style.TableCellIdentity.Column.Name = "QUAD" Then
                ' In VB, CInt(True) is -1, so this test is true exactly when Calc Vol is above Loc
                ' Vol. For Calc 600 and Loc 500 the comparison gives True, which becomes -1, and
                ' QUAD turns blue.
                If CInt(col6 > col2) < 0 Then
                    e.Style.TextColor = Color.Blue
                End If
            End If
        End If

    End Sub
    Private Sub TableModel_QueryColWidth(ByVal sender As Object, ByVal e As GridRowColSizeEventArgs)
        ' Setting Handled stops the grid from sizing column 0 itself, so the image column stays 35
        ' pixels wide.
        If e.Index = 0 Then
            e.Size = 35
            e.Handled = True
        End If
    End Sub
    Private Sub GridGroupingControl1_TableControlCellCursor(sender As Object, e As GridTableControlCellCursorEventArgs)
        ' The current-cell move is kept only for column 0 of row 1 onward. Anywhere else it is
        ' cancelled and the hand cursor is shown.
        If e.Inner.ColIndex = 0 And e.Inner.RowIndex > 0 Then
        Else
            e.Inner.Cancel = True
            e.Inner.Cursor = Cursors.Hand
        End If
    End Sub
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles TS_btn_Expand.Click
        GridGroupingControl1.Table.ExpandAllRecords()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TS_btn_Collapse.Click
        ' Records and groups are both collapsed, so nested groups close as well as the rows inside
        ' them.
        GridGroupingControl1.Table.CollapseAllRecords()
        GridGroupingControl1.Table.CollapseAllGroups()
    End Sub

    Private Sub GridGroupingControl1_TableControlCheckBoxClick(sender As Object, e As GridTableControlCellClickEventArgs)

        Dim rowNominees As Integer = e.Inner.RowIndex
        Dim colNominees As Integer = e.Inner.ColIndex

        ' Negative indexes are rejected before the style lookup. Only cells whose type is
        ' AlternateRecordFieldCell go on to toggle a group.
        If rowNominees > -1 AndAlso colNominees > -1 Then
            Dim Nomineeselectionstyle As GridTableCellStyleInfo = e.TableControl.Model(rowNominees, colNominees)

            If Nomineeselectionstyle IsNot Nothing Then
                If Nomineeselectionstyle.TableCellIdentity.TableCellType = GridTableCellType.AlternateRecordFieldCell Then

                    Dim De As Element = Nomineeselectionstyle.TableCellIdentity.DisplayElement
                    If De IsNot Nothing AndAlso De.ParentGroup IsNot Nothing Then
                        ' A group with an empty category, such as the top-level table group, is
                        ' skipped, so a click there never checks every row.
                        If Not De.ParentGroup.Category.ToString() = String.Empty Then
                            ' The first click on a group stores "1" and checks all its rows. Later
                            ' clicks flip between "0" and "1" and write the new state to every
                            ' record under the group. A stored empty value leaves the rows
                            ' unchanged.
                            If GroupCheckValue.Contains(De.ParentGroup.Name & ":::" & De.ParentGroup.Category) Then
                                Dim ValuePrevious As Object = GroupCheckValue.Item(De.ParentGroup.Name & ":::" & De.ParentGroup.Category)
                                If ValuePrevious IsNot Nothing AndAlso ValuePrevious.ToString() <> String.Empty Then

                                    If ValuePrevious.ToString() = "1" Then
                                        GroupCheckValue.Item(De.ParentGroup.Name & ":::" & De.ParentGroup.Category) = "0"
                                        SetCheckStatus(De.ParentGroup, "Col1", False)
                                    Else
                                        GroupCheckValue.Item(De.ParentGroup.Name & ":::" & De.ParentGroup.Category) = "1"
                                        SetCheckStatus(De.ParentGroup, "Col1", True)
                                    End If
                                End If
                            Else
                                GroupCheckValue.Add(De.ParentGroup.Name & ":::" & De.ParentGroup.Category, "1")
                                SetCheckStatus(De.ParentGroup, "Col1", True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Depth first: each subgroup is handled recursively, then the group's own records, so every
    ''' record below g gets bvalue in ColumnName. A group with no subgroups and no records changes
    ''' nothing.
    ''' </summary>
    Private Sub SetCheckStatus(g As Syncfusion.Grouping.Group, ColumnName As String, bvalue As Boolean)
        For Each grp As Syncfusion.Grouping.Group In g.Groups
            SetCheckStatus(grp, ColumnName, bvalue)
        Next
        For Each r As Record In g.Records
            r.SetValue(ColumnName, bvalue)
        Next
    End Sub

    Private Sub TS_btn_Collapse_Click(sender As Object, e As EventArgs) Handles TS_btn_Excel.Click
        Dim excelConverterControl As GridGroupingExcelConverterControl = New GridGroupingExcelConverterControl()
        ' FlatData exports plain rows without group captions.
        excelConverterControl.ExportMode = GridGroupingExcelConverterBase.ExportingMode.FlatData
        Dim exportOptions As ExcelExportingOptions = New ExcelExportingOptions()
        'Export the Table and show it in Excel
        excelConverterControl.ExportToExcel(Me.GridGroupingControl1, My.Settings.SettingPermissFolder + "\MyFileName" + ".Xlsx", exportOptions)
        System.Diagnostics.Process.Start(My.Settings.SettingPermissFolder + "\MyFileName" + ".xlsx")
    End Sub

    Private Sub GridGroupingControl1_TableControlMouseDown_1(sender As Object, e As GridTableControlMouseEventArgs) Handles GridGroupingControl1.TableControlMouseDown
        Dim rowIndex As Integer = 0
        Dim colIndex As Integer = 0
        ' Converts the mouse point to a grid row and column so the cell under the click can be
        ' examined.
        GridGroupingControl1.TableControl.PointToRowCol(e.Inner.Location, rowIndex, colIndex)

        Dim style As GridTableCellStyleInfo = GridGroupingControl1.TableControl.GetTableViewStyleInfo(rowIndex, colIndex)
        ' MouseDown fires before the context menu opens, so switching menus here decides which
        ' menu that right-click shows: the field chooser on a column header, the row menu anywhere
        ' else.
        If style IsNot Nothing AndAlso style.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell AndAlso e.Inner.Button = MouseButtons.Right Then
            'load a chooser for the grid to choose columns, allowing the user to turn column headers off and on.
            GridGroupingControl1.ContextMenuStrip = Me.myfieldChooser.ContextMenu
        Else
            GridGroupingControl1.ContextMenuStrip = Me.contextMenuStrip1
        End If
    End Sub

    Private Sub TS_btn_Select_Vars_Click(sender As Object, e As EventArgs) Handles TS_btn_Select_Vars.Click
        ' Opens the field selection form modeless. This handler does not reload the grid.
        Dim frm As New frmTASummaryFields
        With frm
            .Show()
        End With
    End Sub
    Private Sub gridGroupingControl1_TableControlCellDoubleClick(sender As Object, e As GridTableControlCellClickEventArgs)

        ' A double-click toggles each record of the clicked element's group on its own: a Col1 of
        ' 1 becomes 0 and any other value becomes 1. Rows with 1, 0 and 0 end as 0, 1 and 1. The
        ' initial m = 2 is overwritten before it is used.
        Dim Style As GridTableCellStyleInfo = e.TableControl.GetTableViewStyleInfo(e.Inner.RowIndex, e.Inner.ColIndex)
        Dim el As Element = Style.TableCellIdentity.DisplayElement

        If el IsNot Nothing Then
            Dim m As Integer = 2
            For Each R As Record In el.ParentGroup.Records
                If R.GetValue("Col1") = 1 Then
                    m = 0
                Else
                    m = 1
                End If
                R.SetValue("Col1", m)
            Next
        End If
    End Sub

    Private Sub TS_btn_Show_Circles_Click(sender As Object, e As EventArgs) Handles TS_btn_Show_Circles.Click

        ' When the unit is KM the distance is divided by 1.609344, so 5 km becomes about 3.107
        ' before it goes to DrawCircleSCB. Any other unit passes the setting through unchanged.
        Dim CircleRadiusNew As Single = If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)

        For i = 0 To CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records.Count - 1
            Dim popup_ As String = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("Col1").ToString()
            ' Only records whose Col1 text converts to 1 are drawn. Their coordinates come from
            ' the OUTL table by ID, not from the grid's latitude and longitude columns.
            If popup_ = 1 Then
                Dim OUTL_ID As Integer = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("DORVANEX ID")
                Dim _dt As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL.OUTL_ID = " & OUTL_ID)

                If _dt.Rows.Count > 0 Then
                    'Show into circle
                    Dim polygon As GMapPolygon = New GMapPolygon(Utilities.DrawCircleSCB(New PointLatLng(_dt.Rows(0)("laty_num"), _dt.Rows(0)("lonx_num")), CircleRadiusNew), "polygon")
                    ' Alpha 50 gives a translucent fill in the configured colour, and the Tag
                    ' keeps the outlet ID on the polygon.
                    Dim br2 As New SolidBrush(Color.FromArgb(50, My.Settings.TA_COLOR))
                    polygon.Fill = br2
                    polygon.Stroke = New Pen(Color.Black, 3)
                    polygon.Tag = OUTL_ID
                    ' Circle_Overlay is not cleared in this handler, so polygons from earlier
                    ' clicks stay on the map.
                    Circle_Overlay.Polygons.Add(polygon)

                End If
            End If
        Next
        _MyMap.Refresh()
        MessageBox.Show("Circles have been drawn...")
    End Sub

    Private Sub TS_btn_View_selected_Click(sender As Object, e As EventArgs) Handles TS_btn_View_selected.Click
        Dim jj = 0
        Dim p_ As PointLatLng
        Dim marker_ As GMapMarkerImage
        ' The markers are cleared first, so the overlay holds only the rows checked at the time of
        ' this click.
        Outlet_Overlay.Markers.Clear()
        For i = 0 To CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records.Count - 1
            Dim popup_ As String = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("Col1").ToString()
            If popup_ = 1 Then
                Dim OUTL_ID As Integer = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("DORVANEX ID")
                ' Unlike the circle button, marker positions come from the grid's LATY_NUM and
                ' LONX_NUM columns.
                Dim lat As Double = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("LATY_NUM")
                Dim lon As Double = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("LONX_NUM")
                Dim brand_ As String = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("Brand")
                Dim descr_ As String = CType(GridGroupingControl1.Table, Syncfusion.Grouping.Table).Records(i).GetValue("Outl_Name")
                p_ = New PointLatLng(lat, lon)
                ' The marker image is chosen by brand and the active product through Key_Num. A
                ' null brand goes through NZ before CStr.
                marker_ = New GMapMarkerImage(p_, photoList.Images(Key_Num(CStr(NZ(brand_, "")), Active_Product)), False)
                With marker_
                    .Size = New Size(19, 19)
                    .IsVisible = True
                    ' jj counts only the checked rows, starting at 0, so the third checked outlet
                    ' with ID 42 gets the tag "OUTLET|42|2".
                    .Tag = "OUTLET|" & OUTL_ID & "|" & jj.ToString
                    .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(marker_)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    ' The tooltip shows the outlet name, then a CR LF line break, then the ID,
                    ' when the mouse is over the marker.
                    .ToolTipText = descr_ & Chr(13) & Chr(10) & (OUTL_ID)
                    .ToolTip.Fill = Brushes.WhiteSmoke
                End With
                Outlet_Overlay.Markers.Add(marker_)
                jj = jj + 1
            End If
        Next
    End Sub
End Class
