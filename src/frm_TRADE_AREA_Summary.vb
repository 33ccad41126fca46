' Shows one outlet's trade-area summary table in two grids and can save that outlet's trade-area
' polygon from the map into the area tables. Callers must call ini_ before the form loads, because
' Load reads the outlet id, caption text and DataTable that ini_ stores. Load binds the same
' DataTable to a plain DataGridView, which gets numbered rows, translated headers and number
' formats, and to a grouping grid, which gets a single summary row of sums over numeric columns.
' One toolbar button finds the polygon in Circle_Overlay whose tag carries this outlet id and
' writes its points, covered outlets and a spatial bounds value to the database. Another button
' exports the grouping grid to an .XLS file.
Imports System.IO
Imports Syncfusion.Grouping
Imports Syncfusion.GroupingGridExcelConverter
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms.Grid

Public Class frm_TRADE_AREA_Summary
    ''' <summary>
    ''' Caption text that Load appends to both the window title and the DataTable name.
    ''' </summary>
    Private _Outl_DATA As String
    Private _myDT As DataTable = Nothing
    ''' <summary>
    ''' Matched against the second '|'-separated part of a polygon tag to find this outlet's trade
    ''' area, and written as OUTL_ID in the area SQL.
    ''' </summary>
    Private _myOUTL_id As Integer = 0

    '*****************
    Public Sub ini_(myOUTL_id As Integer, OUTLDATA As String, DT_ As DataTable)
        ' Only stores the values, so a call made after the form has loaded changes nothing on
        ' screen.
        _Outl_DATA = OUTLDATA
        _myDT = DT_
        _myOUTL_id = myOUTL_id
    End Sub

    Private Sub frmSubmarketSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Maps the application color to a grid theme; any other color leaves the designer's styles
        ' in place.
        If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
            Me.GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2007Silver
            ' CType between the two enums converts by underlying numeric value, so the toolbar
            ' takes the scheme with the same number as the grid style.
            Me.ToolStripEx1.OfficeColorScheme = CType(Syncfusion.Windows.Forms.GridVisualStyles.Office2007Silver, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            Me.GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2007Blue
            Me.ToolStripEx1.OfficeColorScheme = CType(Syncfusion.Windows.Forms.GridVisualStyles.Office2007Blue, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            Me.GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2007Black
            Me.ToolStripEx1.OfficeColorScheme = CType(Syncfusion.Windows.Forms.GridVisualStyles.Office2007Black, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        End If


        ' A missing or unreadable icon file is ignored. The save-area button is hidden for the
        ' Planner application id and shown otherwise.
        Try
            If _AppID = Utilities.AppID.Planner Then
                Dim formIcon As New Icon(Logos_Dir & "Planner" & ".ico")
                Me.Icon = formIcon
                Me.ToolStripButton3.Visible = False
            Else
                Me.ToolStripButton3.Visible = True
                Dim formIcon As New Icon(Logos_Dir & "Analyzer" & ".ico")
                Me.Icon = formIcon
            End If
        Catch ex As Exception
        End Try

        With DataGridView1
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill  ' auto size the Columns to the best size to display all the contents 
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 40
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.Fixed3D
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        End With

        ' Set before the empty-table check, so the title is shown even when no data is bound.
        Me.Text = "TRADE AREA SUMMARY: " & _Outl_DATA

        Try
            ' With no rows, neither grid is bound and no summary row is built. A Nothing table
            ' throws here and its message is shown by the Catch below.
            If _myDT.Rows.Count = 0 Then
                MsgBox("market Summary doesn't have any fields selected.")
                Return
            End If
            ' Gives the table the same caption as the window title.
            _myDT.TableName = "TRADE AREA SUMMARY: " & _Outl_DATA 'Table for Excel Output
            With DataGridView1
                .DataSource = _myDT
                .EndEdit()
                .Refresh()
                .Parent.Refresh()
                .ClearSelection()
                .CurrentCell = Nothing
            End With
            GridGroupingControl2.DataSource = _myDT
            Dim i As Integer
            ' Writes a 1-based row number into the first column, so 3 rows become 1, 2, 3 whatever
            ' that column held before.
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells(0).Value = i + 1
            Next

            ' VB array bounds are inclusive, so this holds Columns.Count + 1 slots, which is
            ' enough for at most one sum descriptor per column.
            Dim rhdescriptor(_myDT.Columns.Count) As GridSummaryColumnDescriptor
            Dim counter As Integer = 0
            Dim desired_height As Integer
            ' Fits the form to its rows: with 10 rows of 22 px, 220 + 40 header + 25 gives a
            ' height of 285.
            desired_height = DataGridView1.Rows.Count * DataGridView1.RowTemplate.Height + DataGridView1.ColumnHeadersHeight + 25
            Me.Height = desired_height

            With DataGridView1
                For j As Integer = 0 To .ColumnCount - 1
                    .Columns(j).HeaderText = Translated_Str(.Columns(j).Name)
                Next

                ' Type names containing "Int" (Int16, Int32, UInt64 and so on) get thousands
                ' grouping, while Double, Single and Decimal also show up to two decimals.
                For j As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(j).ValueType Is Nothing Then
                        If .Columns(j).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(j).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(j).ValueType.Name = "Double" Or .Columns(j).ValueType.Name = "Single" Or .Columns(j).ValueType.Name = "Decimal" Then
                            .Columns(j).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Columns named DIST, ROW, OUTL_ID or TYPE_OF_OPERATION, and any whose name contains
            ' OFFR_ANS or _NUM (case-insensitive), are left out of the sums.
            For i = 0 To _myDT.Columns.Count - 1
                If _myDT.Columns(i).ColumnName.ToString.ToUpper <> "DIST" And _
                _myDT.Columns(i).ColumnName.ToString.ToUpper <> "ROW" And _
                _myDT.Columns(i).ColumnName.ToString.ToUpper <> "OUTL_ID" And _
                _myDT.Columns(i).ColumnName.ToString.ToUpper <> "TYPE_OF_OPERATION" And _
                Not _myDT.Columns(i).ColumnName.ToString.ToUpper.Contains("OFFR_ANS") And _
                Not _myDT.Columns(i).ColumnName.ToString.ToUpper.Contains("_NUM") Then


                    If Not _myDT.Columns(i).DataType Is Nothing Then
                        ' Integer columns are summed without decimals and Double or Decimal
                        ' columns with two decimals; unlike the display formatting above, Single
                        ' columns get no sum.
                        If _myDT.Columns(i).DataType.Name.ToString.Contains("Int") Then
                            Dim cName As String = _myDT.Columns(i).ColumnName
                            ' Descriptor names Sum0, Sum1 and so on stay unique because counter
                            ' rises only when a descriptor is created.
                            rhdescriptor(counter) = New GridSummaryColumnDescriptor("Sum" & counter, SummaryType.DoubleAggregate, cName, "{Sum:#,###,###}")
                            rhdescriptor(counter).Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
                            counter = counter + 1
                        ElseIf _myDT.Columns(i).DataType.Name = "Double" Or _myDT.Columns(i).DataType.Name = "Decimal" Then
                            rhdescriptor(counter) = New GridSummaryColumnDescriptor("Sum" & counter, SummaryType.DoubleAggregate, _myDT.Columns(i).ColumnName, "{Sum:#,###,###.##}")
                            rhdescriptor(counter).Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Right
                            counter = counter + 1
                        End If
                    End If


                End If 'If NOT DIST
            Next


            Dim rhsummary As New GridSummaryRowDescriptor()
            ' Summary cells get a light yellow background.
            rhsummary.Appearance.AnySummaryCell.Interior = New Syncfusion.Drawing.BrushInfo(Color.FromArgb(255, 231, 162))

            ' Every branch adds descriptors 0 to counter - 1 in order. When counter is 0 it falls
            ' to Case Else, the loop does not run, and an empty summary row is still added.
            Select Case (counter)
                Case 1
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0)})
                Case 2
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0), rhdescriptor(1)})
                Case 3
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0), rhdescriptor(1), rhdescriptor(2)})
                Case 4
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0), rhdescriptor(1), rhdescriptor(2), rhdescriptor(3)})
                Case 5
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0), rhdescriptor(1), rhdescriptor(2), rhdescriptor(3), rhdescriptor(4)})
                Case 6
                    rhsummary.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {rhdescriptor(0), rhdescriptor(1), rhdescriptor(2), rhdescriptor(3), rhdescriptor(4), rhdescriptor(5)})
                Case Else
                    For k As Integer = 0 To counter - 1
                        rhsummary.SummaryColumns.Add(rhdescriptor(k))
                    Next
            End Select

            GridGroupingControl2.TableDescriptor.SummaryRows.Add(rhsummary)
            ' Each group caption shows its record count, for example "12 Items", together with the
            ' caption summary cells.
            GridGroupingControl2.ChildGroupOptions.ShowCaptionSummaryCells = True
            GridGroupingControl2.ChildGroupOptions.ShowCaption = True
            GridGroupingControl2.ChildGroupOptions.ShowSummaries = True
            GridGroupingControl2.ChildGroupOptions.CaptionSummaryRow = "Sum"
            GridGroupingControl2.ChildGroupOptions.CaptionText = "{RecordCount} Items"

            ' Enables filtering on every grouping-grid column.
            For Each column As Syncfusion.Windows.Forms.Grid.Grouping.GridColumnDescriptor In GridGroupingControl2.TableDescriptor.Columns
                column.AllowFilter = True
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        '' First, check if the Traarea for this outlet existe Int the areas table.
        Dim contPol As Integer = 0
        ' Returns without a message when no polygon is drawn.
        If Circle_Overlay.Polygons.Count = 0 Then
            Return
        End If

        Dim trdAreaFound As Boolean = False
        ' contPol counts the polygons before the match, so afterwards it indexes the matched
        ' polygon in Circle_Overlay.Polygons. A tag such as "T.A.|42" matches outlet 42; VB
        ' converts the tag text to a number for the comparison.
        For Each polireg0 As GMap.NET.WindowsForms.GMapPolygon In Circle_Overlay.Polygons
            If (polireg0.Tag).ToString.Contains("T.A.") Then
                Dim th() As String = (polireg0.Tag).ToString.Split("|")
                If th.Length > 1 Then
                    If th(1) = _myOUTL_id Then
                        trdAreaFound = True
                        Exit For
                    End If
                End If
            End If
            contPol = contPol + 1
        Next

        If Not trdAreaFound Then
            MsgBox("Area not found")
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A new area id is the current maximum plus one. NZ turns the NULL max of an empty
            ' table into 0, so the first area gets 1.
            Dim tdTAble = BD.QueryView("select max(AREA_ID) from AREAS ")
            Dim maxIdentificador As Integer = NZ(tdTAble.Rows(0).Item(0), 0)
            maxIdentificador = maxIdentificador + 1 'Default Number for new Areas

            ' An outlet that already has an area keeps its AREAS row and id, and only its
            ' coordinates and outlet links are deleted so they can be rewritten below.
            If BD.QueryView("select count(*) from AREAS where OUTL_ID=" & _myOUTL_id).Rows(0).Item(0) > 0 Then
                maxIdentificador = BD.QueryView("select AREA_ID from AREAS where OUTL_ID=" & _myOUTL_id).Rows(0).Item(0)
                'Delete if Traade Area
                BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" & maxIdentificador)
                BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" & maxIdentificador)

            Else
                ' A new area is named "T.A <outlet id>", with LEVEL1 'T.A.' and the active tactic
                ' id.
                BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable, Area_Name,SUBMARKET, LEVEL1, LEVEL2, TACTIC_ID) values (" & maxIdentificador & "," & _myOUTL_id & ",1,'T.A " & _myOUTL_id & "',0,'T.A.',''," & Active_TACTIC_ID & ")")
            End If

            ' Stores the id in the shared AREA_ID, which every statement below uses.
            AREA_ID = maxIdentificador
            Dim MarkersContador As Integer = polygons.Markers.Count
            'Add Points in the Area Polygon
            Dim SqlCadena2 As String = ""
            Dim pointList As List(Of PointLatLng)
            pointList = New List(Of PointLatLng)()

            Dim counter As Integer = 1
            ' Builds a single multi-row VALUES list with seqNum starting at 1 in polygon point
            ' order. Str always writes a period as the decimal separator, and pointList keeps a
            ' copy of the points for the containment test.
            For Each P As PointLatLng In Circle_Overlay.Polygons(contPol).Points
                If counter = 1 Then
                    SqlCadena2 = SqlCadena2 & "(" & Str(P.Lat) & "," & Str(P.Lng) & "," & AREA_ID & "," & counter & ")"
                Else
                    SqlCadena2 = SqlCadena2 & "," & "(" & Str(P.Lat) & "," & Str(P.Lng) & "," & AREA_ID & "," & counter & ")"
                End If
                counter = counter + 1
                pointList.Add(New PointLatLng(P.Lat, P.Lng))
            Next
            BD.QueryInsert("Insert INTO AREAS_COORDINATES(lat, lon, area_ID, seqNum) VALUES  " & SqlCadena2)

            'Add all outlets affected by this Area
            Dim outlAreaId As Integer = AREA_ID
            ' REPLACE INTO is MySQL syntax that replaces any existing row clashing on a unique key
            ' instead of failing.
            Dim SqlCadena As String = "replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "
            Dim counter2 As Integer = 0
            For IND As Integer = 0 To dt_OUTL.Rows.Count - 1
                ' Each outlet in dt_OUTL is tested against the polygon using LATY_NUM and
                ' LONX_NUM; NULL coordinates become 0, 0.
                If IsPointInPolygon(pointList, New PointLatLng(NZ(dt_OUTL.Rows(IND).Item("LATY_NUM"), 0), NZ(dt_OUTL.Rows(IND).Item("LONX_NUM"), 0))) Then
                    If counter2 > 0 Then
                        SqlCadena = SqlCadena & ", (" & dt_OUTL.Rows(IND).Item("OUTL_ID") & "," & outlAreaId & ")"
                    Else
                        SqlCadena = SqlCadena & " (" & dt_OUTL.Rows(IND).Item("OUTL_ID") & "," & outlAreaId & ")"
                    End If
                    counter2 = counter2 + 1
                End If
            Next
            ' The statement is sent only when at least one outlet lies inside, because otherwise
            ' its VALUES list would be empty.
            If counter2 = 0 Then
            Else
                BD.QueryInsert(SqlCadena)
            End If

            'Close Area.
            Dim dtPoint As DataTable = BD.queryDataTable("Select * From AREAS_COORDINATES Where(AREA_ID = " & AREA_ID & ")")
            ' WKT polygon rings must be closed. If the first and last stored points differ, the
            ' first point is appended with the next seqnum, so points 1 to 5 gain a 6 equal to
            ' point 1.
            If dtPoint.Rows.Count > 0 Then
                If dtPoint.Rows(0).Item("LAT") <> dtPoint.Rows(dtPoint.Rows.Count - 1).Item("LAT") Or dtPoint.Rows(0).Item("LON") <> dtPoint.Rows(dtPoint.Rows.Count - 1).Item("LON") Then
                    BD.QueryInsert("Insert into AREAS_COORDINATES (Seqnum, LAT, LON, Area_ID) Values (" & dtPoint.Rows(dtPoint.Rows.Count - 1).Item("Seqnum") + 1 & ", " & Convert.ToString(dtPoint.Rows(0).Item("LAT"), System.Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(dtPoint.Rows(0).Item("LON"), System.Globalization.CultureInfo.InvariantCulture) & ", " & AREA_ID & " )")
                End If
            End If

            '--- make the BOUNDS column
            Dim SqlCadena5 As String = "SET group_concat_max_len=4294967295; " & " SET @ID=" & AREA_ID & "; " & _
                        "Update AREAS " & _
                 " Set Bounds=( Select   ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY SeqNum) ,'))' ) )" & _
                    "  From(AREAS_COORDINATES)" & _
                        "  Where(AREA_ID = @ID)" & _
                        "  Group by  AREAS_COORDINATES.AREA_ID)  where AREA_ID=@ID;"
            ' Raises group_concat_max_len so long coordinate lists are not cut off, then builds
            ' 'POLYGON((lat lon, ...))' ordered by SeqNum and stores the geometry in AREAS.Bounds
            ' for this id.
            BD.ExecuteQuerytAlter(SqlCadena5)
            MsgBox("Done")
            ' The cursor is reset on both the success and the error path.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Using sfd As New SaveFileDialog
            sfd.Filter = "Files(*.XLS)|*.XLS"
            sfd.AddExtension = True
            sfd.DefaultExt = ".XLS"
            ' Nothing is exported if the dialog is cancelled.
            If sfd.ShowDialog() = DialogResult.OK AndAlso sfd.CheckPathExists Then
                'Create an instance of GridGroupingExcelConverterControl.
                Dim converter As New GroupingGridExcelConverterControl()
                Try
                ' Cell styles are not copied but borders are, with a blue header and plus/minus
                ' markers for groups and records.
                converter.ExportStyle = False
                converter.ExportBorders = True
                converter.HeaderBackColor = Color.DodgerBlue

                converter.ExportPreviewRows = False
                converter.ExportGroupPlusMinus = True
                converter.ExportRecordPlusMinus = True
                ' The handler is attached only for this export; the Finally block detaches it and
                ' disposes the converter even when the export throws.
                AddHandler converter.QueryExportPreviewRowInfo, New GroupingGridExcelConverterControl.GroupingGridExportPreviewRowQueryInfoEventHandler(AddressOf Me.converter_QueryExportPreviewRowInfo)
                'Export the GridGroupingControl to Excel and save the file(.xls) in the given path.
                Dim exportOptions As Syncfusion.GridExcelConverter.ConverterOptions = Syncfusion.GridExcelConverter.ConverterOptions.Default
                converter.GroupingGridToExcel(GridGroupingControl2, sfd.FileName, _
                                                Syncfusion.GridExcelConverter.ConverterOptions.Default)

                Finally
                    RemoveHandler converter.QueryExportPreviewRowInfo, AddressOf Me.converter_QueryExportPreviewRowInfo
                    converter.Dispose()
                End Try

                'Ask the user whether to view the file.
                If MessageBox.Show("Want to open the file?", "Excel Export", MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Starting a process with the file path opens the exported file in its
                    ' associated application.
                    Dim myProcess As New Process
                    'Open the Excel file in the default application.
                    myProcess.StartInfo.FileName = sfd.FileName
                    'Display the Excel file.
                    myProcess.Start()
                End If
            End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Export callback that replaces preview-row content. Group previews show the group name and
    ''' category, while record previews show the first field's name and that record's value. Both
    ''' get a MistyRose background and are marked handled.
    ''' </summary>
    Private Sub converter_QueryExportPreviewRowInfo(ByVal sender As Object, ByVal e As Syncfusion.GroupingGridExcelConverter.GroupingGridExportPreviewRowQueryInfoEventArgs)
        If e.Element.Kind = DisplayElementKind.Preview Then
            Dim prev As Element = e.Element

            e.Style.CellValue = "Preview notes for Group (" & prev.ParentGroup.Name & ": " & prev.ParentGroup.Category.ToString() & ")"
            e.Style.BackColor = Color.MistyRose
            e.Handled = True
        End If
        If e.Element.Kind = DisplayElementKind.Record Then
            Dim prev As Element = e.Element
            e.Style.CellValue = "Preview notes for Record (" & prev.ParentTableDescriptor.Fields(0).Name & ": " & CStr(prev.ParentRecord.GetValue(prev.ParentTableDescriptor.Fields(0).Name)) & ")"
            e.Style.BackColor = Color.MistyRose
            e.Handled = True
        End If
    End Sub
End Class
