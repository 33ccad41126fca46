' Shows a per-outlet volume gap analysis for one tactic in a Syncfusion grouping grid, and links
' each row to a map, a photo viewer and a one-pager form. On load, one SQL batch over VVSR_TAC
' returns a row per outlet and product. Each row holds the volume chain Loc, Fac, Brand, Price,
' Oper and Calc, the gaps between neighbouring stages, and a quadrant label measured against that
' product's market average. The result is bound to the grid with summary rows and grouping by
' outlet ID. The cell-style handler then colours cells as they are drawn, using the row's own
' values and the avg_loc field computed at load. The context menu handlers act on the current
' record's DORVANEX ID and use the public fields, which the caller must set: _TACTIC_ID before
' Load runs, _MyMap and _ImageList before the menu or images are used.
Imports Syncfusion.Windows.Shared
Imports Syncfusion.GroupingGridExcelConverter
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Drawing
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping

Public Class frm_TacticReportSyncGapAnalysis
    ''' <summary>
    ''' Tactic whose rows are queried; Load concatenates it into its SQL and Center Map filters on
    ''' it, so it must be assigned before the form loads.
    ''' </summary>
    Public _TACTIC_ID As Integer
    ''' <summary>
    ''' Map that Center Map repositions; it is also handed to the photo form.
    ''' </summary>
    Public _MyMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Source of the brand images drawn in column 0 of record rows.
    ''' </summary>
    Public _ImageList As ImageList
    ''' <summary>
    ''' Query result bound to the grid; avg_loc is computed from it right after binding.
    ''' </summary>
    Private dt_TAC As DataTable
    Dim contextMenuStrip1 As New ContextMenuStrip()
    Dim ROToolStripMenuItem1 As ToolStripMenuItem
    Dim fotoToolStripMenuItem2 As ToolStripMenuItem
    Dim centerMapToolStripMenuItem3 As ToolStripMenuItem
    ''' <summary>
    ''' Average Loc Vol over the loaded rows, used as the threshold below which Loc Vol cells turn
    ''' red; it is 0 when the query returns no rows.
    ''' </summary>
    Private avg_loc As Double
    Private avg_dmd As Double
    Private avg_traf As Double



    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.GridGroupingControl2.Table.ExpandAllRecords()
    End Sub

    ''' <summary>
    ''' Collapsing records and groups together folds each outlet group down to its caption row.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.GridGroupingControl2.Table.CollapseAllRecords()
        Me.GridGroupingControl2.Table.CollapseAllGroups()
    End Sub

    Private Sub Frm_TacticReportSyncNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Compares the global application colour with three fixed RGB values to choose a matching
        ' Office 2010 scheme for the grid and status strip; any other colour leaves the designer
        ' settings in place.
        If (DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)) Then
            GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2010Blue
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2010Blue
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217)) Then
            GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2010Silver
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2010Silver
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)) Then
            GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2010Black
            StatusStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Office2010Black
        End If
        ' Unbinds the grid before the query runs, so no previous data is shown while the wait
        ' cursor is up.
        GridGroupingControl2.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Dim SqlCalcField As String
        ' With no active tactic the raw CALC_VOL column is used, otherwise CALC_AFT_CIERRE; the
        ' chosen column feeds Calc Vol, every gap ending at Calc, the quadrant tests and the >0
        ' row filters.
        If Active_TACTIC_ID = 0 Then SqlCalcField = "CALC_VOL" Else SqlCalcField = "CALC_AFT_CIERRE"
        Dim Sql As String
        ' @MKT1 and @MKT2 hold the average CALC_AFT_CIERRE for Ref_Prod 1 (GAS) and 2 (DSL) over
        ' rows where the chosen calc column is positive. Each gap is a stage minus the stage
        ' before it, so the Fac, Brand, Price, MerchArea and Oper gaps add up to Loc Gap; Loc
        ' 4000, Fac 4500 and Brand 4200 give a Fac Gap of 500 and a Brand Gap of -300. QUAD uses
        ' strict comparisons: calc 6000 and Loc 4000 against an average of 5000 give 'LPot-HPer',
        ' and a value exactly equal to the average falls through to 'AVG'.
        Sql = "SET @MKT1=(SELECT Avg(CALC_AFT_CIERRE) FROM VVSR_TAC WHERE Ref_Prod=1 and Tactic_ID= " & _TACTIC_ID & " AND " & SqlCalcField & ">0); " &
            "SET @MKT2=(SELECT Avg(CALC_AFT_CIERRE) FROM VVSR_TAC WHERE Ref_Prod=2 and Tactic_ID= " & _TACTIC_ID & " AND " & SqlCalcField & ">0);  " &
            "Select BR_NAME as Brand, if(Ref_Prod = 1,'GAS','DSL') as Prod, " &
            " if(TAC_TYPE=1,'ALTER', if(TAC_TYPE=0,'Base',If(TAC_TYPE=2,'New BUILD','Closure')))  AS Strat, " &
            " GET_LK(TYPE_OF_OPERATION,2,'TYPE_OF_OPERATION') As 'T Op', " &
            " (Select GET_LK(JEFE_ZONA_ID,2,'JEFE_ZONA') as JEFE_ZONA_ID From OUTL Where OUTL_ID=VVSR_TAC.OUTL_ID) as 'Area Manager', " &
            " OUTL_ID AS 'DORVANEX ID', OUTL_NAME as 'NAME', " &
            " LOC_VOL As 'Loc Vol', " &
            " FL_VOL As 'Fac Vol', BRD_VOL As 'Brand Vol', Price_VOL As 'Price Vol', OPer_VOL As 'Oper Vol', " & SqlCalcField & " As 'Calc Vol', VVSR_TAC.Diff as 'Tac Diff',(" & SqlCalcField & " - LOC_VOL) as 'Loc Gap', " &
            "FL_VOL - LOC_VOL As 'Fac Gap',BRD_VOL - FL_VOL As 'Brand Gap',Price_VOL - BRD_VOL As 'Price Gap',OPER_VOL - Price_VOL As 'MerchArea Gap'," & SqlCalcField & " - Oper_VOL As 'Oper Gap', " &
            "If(Ref_Prod=1,CASE " &
            "    WHEN " & SqlCalcField & ">@MKT1 And LOC_VOL>@MKT1 THEN 'HPot-HPer' " &
            "    When " & SqlCalcField & "<@MKT1 And LOC_VOL>@MKT1 THEN 'HPot-LPer' " &
            "    WHEN " & SqlCalcField & ">@MKT1 And LOC_VOL<@MKT1 THEN 'LPot-HPer'" &
            "    WHEN " & SqlCalcField & "<@MKT1 And LOC_VOL<@MKT1 THEN 'LPot-LPer'" &
            "    Else 'AVG' " &
            "END , " &
            "  If (Ref_Prod = 2,CASE " &
            "    WHEN " & SqlCalcField & ">@MKT2 and LOC_VOL>@MKT2 THEN 'HPot-HPer'" &
            "    When " & SqlCalcField & "<@MKT2 And LOC_VOL>@MKT2 THEN 'HPot-LPer' " &
            "    WHEN " & SqlCalcField & ">@MKT2 And LOC_VOL<@MKT2 THEN 'LPot-HPer'" &
            "    WHEN " & SqlCalcField & "<@MKT2 And LOC_VOL<@MKT2 THEN 'LPot-LPer' " &
            "    Else 'AVG' " &
            "END,0)) As QUAD " &
            " From VVSR_TAC Where VVSR_TAC.TACTIC_ID=" & _TACTIC_ID & " And (REF_PROD=1 Or REF_PROD=2) And " & SqlCalcField & ">0 " &
            " Order by OUTL_ID;"
        dt_TAC = BD.queryDataTable(Sql)
        GridGroupingControl2.DataSource = dt_TAC
        ' The Office2016DarkGray style goes on the table options after binding, separate from the
        ' control-level scheme chosen above.
        Me.GridGroupingControl2.TableOptions.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2016DarkGray
        Dim sum_LocVol As New GridSummaryColumnDescriptor("Loc Vol", SummaryType.DoubleAggregate, "Loc Vol", "Avg={Average:##,###}")
        sum_LocVol.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
        Dim sum_FacVol As New GridSummaryColumnDescriptor("Fac Vol", SummaryType.DoubleAggregate, "Fac Vol", "{Average:##,###}")
        sum_FacVol.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
        Dim sum_CalcVol As New GridSummaryColumnDescriptor("CALC Vol", SummaryType.DoubleAggregate, "Calc Vol", "{Average:##,###}")
        sum_CalcVol.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
        Dim sum_Diff As New GridSummaryColumnDescriptor("Diff", SummaryType.DoubleAggregate, "Diff", "{Average:##,###}")
        sum_Diff.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
        Dim sum_Brand As New GridSummaryColumnDescriptor("Brand", SummaryType.Int32Aggregate, "Brand Vol", "{Average:##,###}")
        sum_Brand.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
        Dim sum_Oper As New GridSummaryColumnDescriptor("Oper", SummaryType.Int32Aggregate, "Oper Vol", "{Average:##,###}")
        sum_Oper.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right

        'You can set the properties of the conditions using the following code
        Dim summaryRow As New GridSummaryRowDescriptor()
        ' Only the Loc Vol and Calc Vol averages go into this first summary row, shaded pale
        ' yellow; the second row added below shows the Loc Vol sum, a count of Brand values and
        ' the Calc Vol sum.
        summaryRow.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {sum_LocVol, sum_CalcVol})
        summaryRow.Appearance.AnySummaryCell.Interior = New BrushInfo(Color.FromArgb(255, 231, 162))
        Me.GridGroupingControl2.TableDescriptor.SummaryRows.Add(summaryRow)

        ' You can also directly add the summary row to the table descriptor of the grid...

        Me.GridGroupingControl2.TableDescriptor.SummaryRows.Add(New GridSummaryRowDescriptor("Row 2", New GridSummaryColumnDescriptor() {
            New GridSummaryColumnDescriptor("Loc", SummaryType.DoubleAggregate, "Loc Vol", "Sum={Sum:##,###}"),
            New GridSummaryColumnDescriptor("Brand", SummaryType.Count, "Brand", "Count={Count:##,###}"),
            New GridSummaryColumnDescriptor("Fac", SummaryType.DoubleAggregate, "Calc Vol", "{Sum:##,###}")}))

        ' Grouping by outlet ID gathers each outlet's GAS and DSL rows under one caption, in the
        ' same ascending order the SQL already sorts by.
        Me.GridGroupingControl2.TableDescriptor.GroupedColumns.Add("DORVANEX ID", ComponentModel.ListSortDirection.Ascending)
        GridGroupingControl2.Appearance.AlternateRecordFieldCell.BackColor = Color.LightSkyBlue
        GridGroupingControl2.AllowProportionalColumnSizing = True
        ' Wires Excel-style column filtering onto the bound grid, plus a field chooser for showing
        ' and hiding columns.
        Dim excelFilter As New GridExcelFilter()
        excelFilter.WireGrid(Me.GridGroupingControl2)
        Dim fieldChooser As New FieldChooser(GridGroupingControl2)


        ' Both handlers are attached in code, not through Handles, and the style handler refers to
        ' GridGroupingControl2 directly.
        AddHandler GridGroupingControl2.QueryCellStyleInfo, AddressOf GridGroupingControl1_QueryCellStyleInfo
        AddHandler GridGroupingControl2.TableControlCellCursor, AddressOf GridGroupingControl1_TableControlCellCursor

        GridGroupingControl2.Table.DefaultColumnHeaderRowHeight = 50
        ' Compute averages only the rows with a positive Calc Vol; the SQL already drops every
        ' other row, so in practice all rows count. An empty table returns DBNull, which is mapped
        ' to 0.
        Dim avgLocObj As Object = dt_TAC.Compute("Avg([Loc Vol])", "[Calc Vol]>0")
        avg_loc = If(IsDBNull(avgLocObj), 0, CDbl(avgLocObj))

        ' The menu is attached before its items exist; they are created and added just below.
        GridGroupingControl2.ContextMenuStrip = Me.contextMenuStrip1

        ' 
        ' contextMenuStrip1
        ' 
        Dim ROToolStripMenuItem1 As New ToolStripMenuItem() With {.Name = "ROData", .Size = New Size(175, 24), .Text = "RO DATA"}
        ' The menu items are created as locals at run time, so their Click handlers are wired with
        ' AddHandler after the AddRange.
        Dim fotoToolStripMenuItem2 As New ToolStripMenuItem() With {.Name = "PHOTO", .Size = New Size(175, 24), .Text = "Photo"}
        Dim centerMapToolStripMenuItem3 As New ToolStripMenuItem() With {.Name = "CenterMap", .Size = New System.Drawing.Size(175, 24), .Text = "Center Map"}

        ' Menu order is RO DATA, Photo, Center Map.
        Me.contextMenuStrip1.Items.AddRange(New ToolStripItem() {ROToolStripMenuItem1, fotoToolStripMenuItem2, centerMapToolStripMenuItem3})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(176, 104)


        AddHandler ROToolStripMenuItem1.Click, AddressOf ROToolStripMenuItem_Click
        AddHandler fotoToolStripMenuItem2.Click, AddressOf PhotoToolStripMenuItem_Click
        AddHandler centerMapToolStripMenuItem3.Click, AddressOf CenterMapToolStripMenuItem_Click

        ' The cursor is only restored here, so an exception thrown earlier in Load leaves the wait
        ' cursor showing.
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Fetches the stored coordinates of the current record's outlet for this tactic and recentres
    ''' _MyMap. PointLatLng takes latitude first, so LATY_NUM is passed before LONX_NUM. If no row
    ''' is found the map stays put; a failed conversion or map error is shown in a message box.
    ''' </summary>
    Private Sub CenterMapToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim CurrentRow As Record = Me.GridGroupingControl2.Table.CurrentRecord
        If CurrentRow Is Nothing Then Exit Sub
        Dim Sql As String = "SELECT LONX_NUM, LATY_NUM from VVSR_TAC where OUTL_ID= " & CurrentRow.GetValue("DORVANEX ID").ToString() & " And TACTIC_ID=" & _TACTIC_ID & ";"
        Dim DT As DataTable = BD.QueryView(Sql)
        Dim DR As DataRow
        If DT.Rows.Count > 0 Then
            DR = DT.Rows(0)
            Try
                _MyMap.Position = New GMap.NET.PointLatLng(DR("LATY_NUM"), DR("LONX_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The global Model picks the one-pager form: JPCST uses frmOnePAGER_JP, and LAGAS or NAGAS use
    ''' frmOnePAGER. Any other model shows a message naming Country_name. Each form is shown
    ''' modeless and given the outlet ID.
    ''' </summary>
    Private Sub ROToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim CurrentRow = Me.GridGroupingControl2.Table.CurrentRecord
        If CurrentRow Is Nothing Then Exit Sub
        If Model = "JPCST" Then
            Dim RO As New frmOnePAGER_JP
            RO.iniID(CurrentRow.GetValue("DORVANEX ID"))
            RO.Show()
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim RO As New frmOnePAGER
            RO.iniID(CurrentRow.GetValue("DORVANEX ID"))
            RO.Show()
        Else
            MsgBox("No RO form for current study:" & Country_name)
        End If
    End Sub

    ''' <summary>
    ''' Opens a modeless photo form for the current outlet and passes it the shared map.
    ''' </summary>
    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim CurrentRow = Me.GridGroupingControl2.Table.CurrentRecord
        If CurrentRow Is Nothing Then Exit Sub
        Dim Photo As New MyPhotos1
        Photo.iniID(CurrentRow.GetValue("DORVANEX ID").ToString, _MyMap)
        Photo.Show()
    End Sub

    ''' <summary>
    ''' Runs for each cell every time it is drawn, so every style here is recomputed from the
    ''' current record and the form fields and never depends on draw order. Tests run in sequence,
    ''' so a later matching block overrides colours set by an earlier one.
    ''' </summary>
    Private Sub GridGroupingControl1_QueryCellStyleInfo(sender As Object, e As Syncfusion.Windows.Forms.Grid.Grouping.GridTableCellStyleInfoEventArgs)

        ' evenColor draws borders, oddColor is the thin caption plus-minus border, and innerColor
        ' is the group caption text.
        Dim evenColor As Color = Color.FromArgb(111, 157, 217)
        Dim oddColor As Color = Color.FromArgb(227, 239, 255)
        Dim innerColor As Color = Color.FromArgb(55, 100, 160)

        ' Record cells get Arial text with medium borders top and bottom in evenColor.
        If e.TableCellIdentity.TableCellType = GridTableCellType.RecordFieldCell Then
            e.Style.Font.Facename = "Arial"

            e.Style.Borders.Top = New GridBorder(GridBorderStyle.Standard, evenColor, GridBorderWeight.Medium)
            e.Style.Borders.Bottom = New GridBorder(GridBorderStyle.Solid, evenColor, GridBorderWeight.Medium)
        End If
        ' Group captions (one per outlet) turn off theming so the white background, thick bottom
        ' border and bold bottom-aligned text take effect.
        If e.TableCellIdentity.TableCellType = GridTableCellType.GroupCaptionCell Then
            e.Style.Themed = False
            e.Style.BackColor = Color.White
            e.Style.Borders.Top = New GridBorder(GridBorderStyle.None, evenColor, GridBorderWeight.Thick)
            e.Style.Borders.Bottom = New GridBorder(GridBorderStyle.Solid, evenColor, GridBorderWeight.Thick)
            e.Style.TextColor = innerColor
            e.Style.Font.Bold = True
            e.Style.TextMargins.Bottom = 5
            e.Style.VerticalAlignment = GridVerticalAlignment.Bottom
        End If
        If e.TableCellIdentity.TableCellType = GridTableCellType.GroupIndentCell Then
            e.Style.CellAppearance = GridCellAppearance.Flat
            e.Style.Borders.Top = New GridBorder(GridBorderStyle.None)
            e.Style.Borders.Bottom = New GridBorder(GridBorderStyle.Solid, evenColor, GridBorderWeight.Thick)
        End If
        If e.TableCellIdentity.TableCellType = GridTableCellType.GroupCaptionPlusMinusCell Then
            e.Style.Borders.Top = New GridBorder(GridBorderStyle.None)
            e.Style.Borders.Bottom = New GridBorder(GridBorderStyle.Solid, Color.FromArgb(227, 239, 255), GridBorderWeight.Thin)
        End If
        ' Load groups by a single column, so this tint appears only when more than one column is
        ' grouped.
        If e.TableCellIdentity.TableCellType = GridTableCellType.GroupCaptionRowHeaderCell Or e.TableCellIdentity.TableCellType = GridTableCellType.GroupCaptionSummaryCell Or e.TableCellIdentity.TableCellType = GridTableCellType.GroupPreviewCell Then
            If GridGroupingControl2.TableDescriptor.GroupedColumns.Count > 1 Then
                e.Style.BackColor = Color.FromArgb((253), (238), (201))
            End If
        End If
        ' Column headers are unthemed and colour-coded by volume stage, so each stage column is
        ' easy to tell apart; Calc Vol is the only one with white text on black.
        If e.TableCellIdentity.Column IsNot Nothing Then
            If (e.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell) Then
                e.Style.Borders.All = New GridBorder(GridBorderStyle.Solid, evenColor, GridBorderWeight.Thick)
                e.Style.Themed = False
                If e.TableCellIdentity.Column.Name = "Loc Vol" Then
                    e.Style.BackColor = Color.LightGreen
                ElseIf e.TableCellIdentity.Column.Name = "Fac Vol" Then
                    e.Style.BackColor = Color.Yellow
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
        ' Column 0 of a record row shows a brand image. Its index comes from Utilities.Key_Num
        ' applied to the parent record's Brand text, so rows of the same brand get the same image.
        If (e.TableCellIdentity.ColIndex = 0 AndAlso e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record) Then
            If (e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record) Then
                ' Only rows that have a parent record get the image.
                If (e.TableCellIdentity.DisplayElement.ParentRecord IsNot Nothing) Then
                    Dim MARCA As String = e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Brand").ToString()
                    e.Style.CellType = GridCellTypeName.Image
                    e.Style.ImageList = _ImageList
                    e.Style.ImageIndex = Utilities.Key_Num(MARCA, 1)
                End If
            End If
        End If

        ' Value colouring only applies to record cells past column 0 that have a column; cells
        ' with no display element are skipped.
        If (e.TableCellIdentity.ColIndex > 0 And Not e.Style.TableCellIdentity.Column Is Nothing) Then
            If (e.TableCellIdentity.DisplayElement Is Nothing) Then
            ElseIf (e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record) Then
                ' Any negative gap is shown in red; a Brand Gap of -300, for example, turns red.
                If (e.Style.TableCellIdentity.Column.Name = "Loc Gap" Or e.Style.TableCellIdentity.Column.Name = "Fac Gap" Or e.Style.TableCellIdentity.Column.Name = "Brand Gap" Or e.Style.TableCellIdentity.Column.Name = "Price Gap" Or e.Style.TableCellIdentity.Column.Name = "MerchArea Gap" Or e.Style.TableCellIdentity.Column.Name = "Oper Gap") Then
                    If (CDbl(e.Style.CellValue) < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If
                ' Loc Vol turns red when it is below avg_loc; with an average of 5000, a value of
                ' 4000 is red. The header colour set here changes the column's shared appearance,
                ' not just this cell.
                If (e.Style.TableCellIdentity.Column.Name = "Loc Vol") Then
                    e.Style.TableCellIdentity.Column.Appearance.ColumnHeaderCell.BackColor = Color.Green
                    If (CDbl(e.Style.CellValue) < avg_loc) Then
                        e.Style.TextColor = Color.Red
                    End If
                ElseIf e.Style.TableCellIdentity.Column.Name = "DMD SCR" Then
                    e.Style.TableCellIdentity.Column.Appearance.ColumnHeaderCell.BackColor = Color.Green
                    If (CDbl(e.Style.CellValue) < avg_dmd) Then
                        e.Style.TextColor = Color.Red
                    End If
                ElseIf e.Style.TableCellIdentity.Column.Name = "Traffic SCR" Then
                    e.Style.TableCellIdentity.Column.Appearance.ColumnHeaderCell.BackColor = Color.Green
                    If (CDbl(e.Style.CellValue) < avg_dmd) Then
                        e.Style.TextColor = Color.Red
                    End If
                ElseIf e.Style.TableCellIdentity.Column.Name = "FAC SCR" Then
                    e.Style.TableCellIdentity.Column.Appearance.ColumnHeaderCell.BackColor = Color.Yellow
                    If (CDbl(e.Style.CellValue) < avg_dmd) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If

                If (e.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell) Then
                    e.Style.TextColor = Color.White
                    If (e.TableCellIdentity.Column.MappingName = "Col0") Then
                        e.Style.CellType = "Static"
                        e.Style.BackColor = Color.SteelBlue
                    End If
                End If
                ' Reads the six stage volumes from the record so that each stage can be compared
                ' with the one before it; CDbl needs each value to be numeric.
                Dim _fac_vol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Fac Vol"))
                Dim _loc_vol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Loc Vol"))
                Dim _brd_vol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Brand Vol"))
                Dim _pri_vol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Price Vol"))
                Dim _oparea_vol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Oper Vol"))
                Dim _calcvol As Double = CDbl(e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Calc Vol"))

                ' Each stage turns red when it is lower than the previous stage, which matches a
                ' negative gap in the SQL. With Fac 4500 and Brand 4200, Brand Vol is red and Fac
                ' Vol keeps its default colour.
                If (e.Style.TableCellIdentity.Column.Name = "Fac Vol") Then
                    If (_fac_vol - _loc_vol < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If
                If (e.Style.TableCellIdentity.Column.Name = "Brand Vol") Then
                    If (_brd_vol - _fac_vol < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If
                If (e.Style.TableCellIdentity.Column.Name = "Price Vol") Then
                    If (_pri_vol - _brd_vol < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If
                If (e.Style.TableCellIdentity.Column.Name = "Oper Vol") Then
                    If (_oparea_vol - _pri_vol < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If
                If (e.Style.TableCellIdentity.Column.Name = "Calc Vol") Then
                    If (_calcvol - _oparea_vol < 0) Then
                        e.Style.TextColor = Color.Red
                    End If
                End If

                If (e.Style.TableCellIdentity.Column.Name = "QUAD") Then
                    If ((_calcvol > _loc_vol) < 0) Then
                        e.Style.TextColor = Color.Blue
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Exports the grid with the Visible converter option to Grid.xls; the bare file name resolves
    ''' against the process's current directory.
    ''' </summary>
    Private Sub StatusStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles StatusStripSplitButton1.ButtonClick
        Dim grida As GroupingGridExcelConverterControl = New GroupingGridExcelConverterControl()
        grida.GroupingGridToExcel(GridGroupingControl2, "Grid.xls", Syncfusion.GridExcelConverter.ConverterOptions.Visible)
    End Sub


    ''' <summary>
    ''' Cancels the cell cursor and sets a hand cursor everywhere except in column 0 below the third
    ''' row, where the default cursor handling stays.
    ''' </summary>
    Private Sub GridGroupingControl1_TableControlCellCursor(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.Grouping.GridTableControlCellCursorEventArgs)
        If (e.Inner.ColIndex = 0 And e.Inner.RowIndex > 2) Then
            'do nothing
        Else
            e.Inner.Cancel = True
            e.Inner.Cursor = Cursors.Hand
        End If
    End Sub

End Class
