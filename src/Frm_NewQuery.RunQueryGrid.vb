' Runs a user-built SQL query into DataGridView1 and connects the resulting rows to the map, a
' chart form, the clipboard and database write-back. The run button calls Build_Query, loads the
' grid through DGVSource, applies number formats, fills the site combo from a second query,
' numbers the rows and, when the geo box is ticked, adds a "Selected_Item" checkbox column. The
' circle, route and plot menu items act on every row ticked in that column. The single-row menu
' items act on the row last hovered, which dataGridView_CellMouseEnter keeps in mouseLocation.
' Rows without LATY_NUM/LONX_NUM columns either fall back to the outlet table or show a message.
Imports Syncfusion.Windows.Forms
Imports System.Windows.Documents
Imports Googles
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Globalization

Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Imports System.ComponentModel

Imports System.Data.Sql
Imports Syncfusion.Windows.Forms.Tools

Imports MySqlBackup
Imports System.Xml.Linq
Imports Syncfusion.XlsIO
Imports Syncfusion.GridExcelConverter
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Microsoft.Web.WebView2.Core
Imports System.Drawing.Text
Imports Syncfusion.Drawing

Imports System.Media
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping
Imports Syncfusion.Styles
Imports Syncfusion.Data.Extensions
Imports Syncfusion.Data
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports GeoCoordinatePortable
Imports System.Media.SoundPlayer

Imports StreetView


Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Centres the map on the hovered row. The latitude cell must not be empty, and each value is
    ''' turned into an invariant-culture string and parsed back, so a '.' decimal separator is
    ''' always used.
    ''' </summary>
    Private Sub CenterMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterMapToolStripMenuItem.Click
        Dim dLat, dLng As String
        If DataGridView1.Columns.Contains("LATY_NUM") Then
            If DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value.ToString <> "" Then
                dLat = Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value, CultureInfo.InvariantCulture)
                dLng = Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value, CultureInfo.InvariantCulture)
                ' Sets the map position directly rather than going through CenterMap as the other
                ' menu items do.
                _myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dLat, CultureInfo.InvariantCulture), Double.Parse(dLng, CultureInfo.InvariantCulture))
            Else
                MsgBox("Outlet is missing geo coordinates...")
            End If
        Else
            MsgBox("This kind of query requires the fileds LATY_NUM and LONX_NUM.")
        End If

    End Sub

    ''' <summary>
    ''' Clicking the "Selected_Item" header flips every row's tick: a cell holding 1 becomes 0, and
    ''' any other value, including an empty one, becomes 1.
    ''' </summary>
    Private Sub dataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' Clearing the current cell ends any pending edit first, so the cell being edited is not
        ' left out of the bulk toggle.
        DataGridView1.CurrentCell = Nothing
        Dim col As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        If col.Name = "Selected_Item" Then
            For Each row As DataGridViewRow In DataGridView1.Rows

                If row.Cells(e.ColumnIndex).Value = 1 Then
                    row.Cells(e.ColumnIndex).Value = (0)
                Else
                    row.Cells(e.ColumnIndex).Value = (1)

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes 1-based row numbers into the row headers, shows the row count in the status bar and
    ''' sizes the header column to fit the longest number.
    ''' </summary>
    Private Sub ApplyNumber2AllRows()
        For idx As Integer = 0 To DataGridView1.Rows.Count - 1
            ' Row index 0 shows as "1", so a 250-row result ends with the header "250".
            DataGridView1.Rows(idx).HeaderCell.Value = String.Format("{0}", (idx + 1))
        Next
        TS_StatusLabel1.Text = CStr(DataGridView1.Rows.Count) & " rows"
        TS_StatusLabel1.Visible = True
        With DataGridView1
            ' 65 is the starting width; the auto-resize call that follows can widen or narrow it
            ' to fit all header texts.
            .RowHeadersWidth = 65
            .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
        End With

    End Sub

    ''' <summary>
    ''' A checkbox cell only counts as changed once its edit is committed, so committing here makes
    ''' a tick take effect at once instead of waiting for the cell to lose focus.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            ' CurrentCellAddress.X is -1 when there is no current cell; the exception this raises
            ' is swallowed by the empty Catch.
            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Selected_Item" Then
                Dim checkCell As DataGridViewCheckBoxCell =
                DirectCast(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)
                If DataGridView1.IsCurrentCellDirty Then
                    ' This fires the cell value changed handler
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If checkCell.Value Then
                    Else
                    End If
                End If
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Stores the cell under the mouse; the centre, map and get-coordinates menu items read its
    ''' RowIndex to find their target row.
    ''' </summary>
    Private Sub dataGridView_CellMouseEnter(sender As Object, location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub

    ''' <summary>
    ''' Toggles the lower split panel. The button's Tag records the state: 1 means the panel is
    ''' shown, and 0 means it is collapsed.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles TS_btn_CollapseGrid.Click
        Dim oldImage As Image = TS_btn_CollapseGrid.Image
        If TS_btn_CollapseGrid.Tag = 1 Then
            SplitContainerAdv1.Panel2Collapsed = True
            ' Icons are loaded from Resources_Dir on each click, and the file must exist there or
            ' FromFile throws.
            TS_btn_CollapseGrid.Image = Image.FromFile(Resources_Dir & "collapse.png")
            TS_btn_CollapseGrid.Tag = 0
        Else
            SplitContainerAdv1.Panel2Collapsed = False
            TS_btn_CollapseGrid.Image = Image.FromFile(Resources_Dir & "restore.png")
            TS_btn_CollapseGrid.Tag = 1

        End If
        ' The previous image is disposed only after the new one is assigned, which releases the
        ' handle and file lock that FromFile holds.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Releases the connection and data adapter when the form closes; any failure is shown to the
    ''' user and does not cancel the close.
    ''' </summary>
    Private Sub frmquery_FormClosing(sender As System.Object, e As FormClosingEventArgs) _
        Handles Me.FormClosing
        Try
            If conn IsNot Nothing Then conn.Dispose()
            If da IsNot Nothing Then da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the SQL through BD.QueryView only to check that it gives a result. A table with no
    ''' columns returns False so the caller stops, and otherwise the SQL is stored in the sql field
    ''' before the grid is rebuilt.
    ''' </summary>
    Private Function DGVSource(mysql As String)
        Dim dt As DataTable = BD.QueryView(mysql)
        If dt.Columns.Count = 0 Then
            Return False
        End If

        ' The stored sql field is set only after the column check passes, so a failed query leaves
        ' the previous statement in place.
        sql = mysql
        DataGridView1.AllowUserToAddRows = False
        With DataGridView1
            ' The old binding is dropped before Load_DGWV1 so that columns from the previous
            ' result are not kept.
            DataGridView1.DataSource = Nothing
            Load_DGWV1()
        End With

        Return True
    End Function

    ''' <summary>
    ''' Main run path: build the query, load the grid, format it, fill the site combo, number the
    ''' rows, then add or remove the selection column to match the geo checkbox.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TS_btn_Run_Query.Click
        Try
            ' Unless the application user matches the single value checked here, a select list
            ' containing "*" stops the run without a message.
            If Utilities.ApplicationEmpresaUser <> "DORVANEX" Then
                If Select_str_RT.Text.ToString.Contains("*") Then
                    Return
                End If
            End If

            ' Old columns are cleared first, so columns from a query with a different shape do not
            ' pile up.
            If DataGridView1.Columns.Count > 0 Then
                DataGridView1.Columns.Clear()
            End If

            Dim mysql As String = Build_Query()
            If DGVSource(mysql) = False Then Return
            'Format numbers grid....
            With DataGridView1
                For i As Integer = 0 To .ColumnCount - 1
                    If .Columns(i).ValueType IsNot Nothing Then
                        ' Any type name containing "Int" gets digit grouping: 1234567 shows as
                        ' "1,234,567". With an all-'#' format, a value of 0 shows as an empty
                        ' cell.
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf (.Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal") And .Columns(i).Name <> "LATY_NUM" And .Columns(i).Name <> "LONX_NUM" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.####"
                        End If
                    End If

                Next
            End With

            ' The same SQL is run a second time into cbo_DT. This table feeds the site combo and
            ' the chart button, not the grid.
            cbo_DT = BD.queryDataTable(mysql)
            TS_CBO_SITES.Items.Clear()
            ' The combo is filled only when the result has an OUTL_ID column; otherwise it stays
            ' empty after the Clear above.
            If cbo_DT.Columns.Contains("OUTL_ID") Then
                For i As Integer = 0 To cbo_DT.Rows.Count - 1
                    TS_CBO_SITES.Items.Add(cbo_DT.Rows(i).Item("OUTL_ID"))

                Next
            End If

            ApplyNumber2AllRows()
            If TS_CKBX_GEO.Checked Then
                ' The Contains check means only the first pass adds the column; later passes do
                ' nothing.
                For i As Integer = 0 To DataGridView1.Columns.Count
                    If Not DataGridView1.Columns.Contains("Selected_Item") Then
                        Dim ButtonColumn As New DataGridViewCheckBoxColumn()

                        With ButtonColumn
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                            .ThreeState = False
                            ' TrueValue 1 and FalseValue 0 match the 1/0 values that the
                            ' header-click toggle writes and compares.
                            .TrueValue = 1
                            .FalseValue = 0
                            ' With DataPropertyName "Visible", the column binds to a "Visible"
                            ' field if the result has one; otherwise it stays unbound.
                            .DataPropertyName = "Visible"
                            .HeaderText = "     "
                            .Name = ("Selected_Item")
                            .ReadOnly = False


                        End With
                        Try
                            DataGridView1.Columns.Add(ButtonColumn)
                        Catch ex As Exception

                        End Try

                        ' The column is placed first on screen with a narrow fixed width. The grid
                        ' is made editable so the ticks can be changed.
                        DataGridView1.Columns("Selected_Item").DisplayIndex = 0
                        DataGridView1.Columns("Selected_Item").Width = 20
                        DataGridView1.ReadOnly = False
                    End If
                Next

            Else
                ' When the geo box is not ticked, any selection column left from an earlier run is
                ' removed.
                If DataGridView1.Columns.Contains("Selected_Item") Then
                    DataGridView1.Columns.Remove("Selected_Item")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Saves grid edits back through the shared data adapter. The DataSet table is picked by the
    ''' text in the FROM box, so that text must match a table name in ds.
    ''' </summary>
    Private Sub TS_MENUItem_SAVE_TABLE_Click(sender As Object, e As EventArgs) Handles TS_MENUItem_SAVE_TABLE.Click
        Dim table As DataTable
        TS_StatusLabel1.Text = ""
        Try
            table = ds.Tables(FROM_STR_RT.Text)
            ' Ending the current edit first pushes a value still being typed into the DataTable;
            ' without this, da.Update would miss it.
            Me.DataGridView1.BindingContext(table).EndCurrentEdit()
            da.Update(table)
            TS_StatusLabel1.Text = "Table Has been saved..."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a circle on the circle overlay for each ticked row. Coordinates come from the row
    ''' itself when the grid has both coordinate columns, and otherwise from Utilities.dt_OUTL by
    ''' the row's ID.
    ''' </summary>
    Private Sub CirclesToSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CirclesToSelectionToolStripMenuItem.Click
        Dim LAT_LNG As PointLatLng
        Dim dLat, dLng As Double
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                ' CType turns 1/0 into True/False. An empty cell throws, which ends the whole loop
                ' in the Catch below.
                Dim tempBool As Boolean = CType(row.Cells("Selected_Item").Value, Boolean)
                If tempBool = True Then
                    If DataGridView1.Columns.Contains("LATY_NUM") And DataGridView1.Columns.Contains("LONX_NUM") Then
                        dLat = row.Cells("LATY_NUM").Value
                        dLng = row.Cells("LONX_NUM").Value
                        LAT_LNG = New PointLatLng(dLat, dLng)
                        ' Kilometres are divided by 1.609344 to give miles, so a 5 KM setting
                        ' passes about 3.107 to DrawCircleSCB. Any other unit passes TA_Distance
                        ' unchanged.
                        Dim curr_dist As Double = If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)
                        Dim circlesFigure As New GMapPolygon(Utilities.DrawCircleSCB(LAT_LNG, curr_dist), "Circle")
                        With circlesFigure
                            .Stroke = New Pen(Color.Black, 1)
                            ' A transparency setting of 0 is treated as alpha 50. Any other value
                            ' is used as the alpha over TA_COLOR.
                            .Fill = New System.Drawing.SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency = 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                        End With

                        Utilities.Circle_Overlay.Polygons.Add(circlesFigure)

                    Else
                        ' Without coordinate columns, the ID column found by Get_ID_If_Any_DGV
                        ' supplies the key for a DataTable.Select filter on OUTL_ID.
                        Dim FieldID As String = Get_ID_If_Any_DGV()
                        Dim myid() As DataRow = Utilities.dt_OUTL.Select("OUTL_ID = " & row.Cells(FieldID).Value)
                        ' An ID with no match in dt_OUTL shows the message once for each such row
                        ' and skips that row.
                        If myid.Count <> 0 Then
                            dLat = myid(0).Item("LATY_NUM")
                            dLng = myid(0).Item("LONX_NUM")
                            LAT_LNG = New PointLatLng(dLat, dLng)
                            Dim curr_dist As Double = If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)
                            Dim circlesFigure As New GMapPolygon(Utilities.DrawCircleSCB(LAT_LNG, curr_dist), "Circle")
                            With circlesFigure
                                .Stroke = New Pen(Color.Black, 1)
                                .Fill = New System.Drawing.SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency = 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                            End With
                            Utilities.Circle_Overlay.Polygons.Add(circlesFigure)
                        Else
                            MsgBox("Your query May be missing one of the followings: ID, outl_id, `DORVANEX ID`, etc. ...")
                        End If

                    End If
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
        ' This confirmation appears only when the loop finishes; an exception returns early
        ' without it.
        MessageBox.Show("Circles have been drawn...")

    End Sub

    ''' <summary>
    ''' Returns the first ID-like column found, in this order: "ID", "OUTL", "DORVANEX ID", "EDS
    ''' ID", "E/S ID". It returns an empty string when none exists.
    ''' </summary>
    Private Function Get_ID_If_Any_DGV() As String
        If DataGridView1.Columns.Contains("ID") Then
            Return "ID"
        ElseIf DataGridView1.Columns.Contains("OUTL") Then
            Return "OUTL"
        ElseIf DataGridView1.Columns.Contains("DORVANEX ID") Then
            Return "DORVANEX ID"
        ElseIf DataGridView1.Columns.Contains("EDS ID") Then
            Return "EDS ID"
        ElseIf DataGridView1.Columns.Contains("E/S ID") Then
            Return "E/S ID"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Copies the whole grid with header text, keeping only the plain and Unicode text formats from
    ''' the content the grid produces, such as HTML and CSV.
    ''' </summary>
    Private Sub TS_btn_copytoClipboard_Click(sender As Object, e As EventArgs) Handles TS_btn_copytoClipboard.Click
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText ' EnableWithAutoHeaderText
        DataGridView1.SelectAll()
        Dim dataObj As DataObject = DataGridView1.GetClipboardContent()
        Dim dataObjClean As DataObject = New DataObject()
        ' GetClipboardContent returns Nothing when there is nothing to copy, so the clipboard is
        ' then left untouched.
        If (dataObj IsNot Nothing) Then
            dataObjClean.SetData("Text", dataObj.GetData("Text"))
            dataObjClean.SetData("UnicodeText", dataObj.GetData("UnicodeText"))
            Clipboard.SetDataObject(dataObjClean)
        End If
    End Sub


    ''' <summary>
    ''' Opens a chart form built from cbo_DT, the table filled by the last successful query run.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If cbo_DT IsNot Nothing Then

                Dim MYFRM As New Frm_Generic_Chart_SF
                With MYFRM
                    .INIGraph(cbo_DT)
                    .Show()

                End With

            Else
                MsgBox("Query must be run")
            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Geocodes the address of the first ticked row, centres the map on it and adds a green marker
    ''' there.
    ''' </summary>
    Private Sub RouteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RouteToolStripMenuItem.Click
        Dim status As GeoCoderStatusCode = Nothing
        Dim pointList As List(Of PointLatLng) = Nothing

        Dim myCoords As String
        Dim myCoordsArray As String()
        Try

            TS_StatusLabel1.Text = "Search starts..."
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim tempBool As Boolean = CType(row.Cells("Selected_Item").Value, Boolean)
                If tempBool = True Then
                    If (Convert.ToString(row.Cells("Address").Value).Length <> 0) Then
                        ' GetLatLon gives a "lat,lng" string. Split on the comma, part 0 is the
                        ' latitude and part 1 is the longitude, and both are parsed with invariant
                        ' culture.
                        myCoords = Geocode.GetLatLon(row.Cells("Address").Value)
                        myCoordsArray = myCoords.Split(",")
                        CenterMap(Double.Parse(myCoordsArray(0), CultureInfo.InvariantCulture), Double.Parse(myCoordsArray(1), CultureInfo.InvariantCulture))
                        Dim marker As GMarkerGoogle = New GMarkerGoogle(New GMap.NET.PointLatLng(Double.Parse(myCoordsArray(0), CultureInfo.InvariantCulture), Double.Parse(myCoordsArray(1), CultureInfo.InvariantCulture)), GMarkerGoogleType.green)
                        marker.ToolTipText = row.Cells("Address").Value
                        Utilities.objectsMark.Markers.Add(marker)
                        ' The Return ends the handler after one row, so the "concluded" status
                        ' below is not shown in that case.
                        Return
                    End If
                End If
            Next
            TS_StatusLabel1.Text = "Search concluded..."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Turning the option on attaches ContextMenuStrip2, unticks the geo checkbox and adds the
    ''' selection column. Turning it off removes both the column and the menu.
    ''' </summary>
    Private Sub TS_CKBX_PROD_Click(sender As Object, e As EventArgs) Handles TS_CKBX_PROD.CheckedChanged
        If TS_CKBX_PROD.Checked Then
            DataGridView1.ContextMenuStrip = Me.ContextMenuStrip2
            ' Unticking the geo box here only affects the next query run, which reads that box.
            TS_CKBX_GEO.Checked = False
            For i As Integer = 0 To DataGridView1.Columns.Count
                If Not DataGridView1.Columns.Contains("Selected_Item") Then
                    Dim ButtonColumn As New DataGridViewCheckBoxColumn()

                    With ButtonColumn
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                        .ThreeState = False
                        .TrueValue = 1
                        .FalseValue = 0
                        .DataPropertyName = "Visible"
                        .HeaderText = "     "
                        .Name = ("Selected_Item")
                        .ReadOnly = False


                    End With
                    Try
                        DataGridView1.Columns.Add(ButtonColumn)
                    Catch ex As Exception

                    End Try

                    DataGridView1.Columns("Selected_Item").DisplayIndex = 0
                    DataGridView1.Columns("Selected_Item").Width = 20
                    DataGridView1.ReadOnly = False
                End If
            Next

        Else
            If DataGridView1.Columns.Contains("Selected_Item") Then
                DataGridView1.Columns.Remove("Selected_Item")
            End If
            DataGridView1.ContextMenuStrip = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Centres the map on the hovered row through CenterMap. The cell values are converted
    ''' implicitly to Double, which uses the current culture.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles TS_MNU_MAP.Click
        Dim dLat, dLng As Double
        If DataGridView1.Columns.Contains("LATY_NUM") Then
            dLat = DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value
            dLng = DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value
            CenterMap(dLat, dLng)

        Else
            MsgBox("This function requires LATY_NUM and LONX_NUM to be part of the DGV...")
        End If
    End Sub

    ''' <summary>
    ''' Writes the current map centre into the hovered row and into table D, matching the row by its
    ''' DMD_ID cell.
    ''' </summary>
    Private Sub TS_MNU_GetCoords_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Try
            If DataGridView1.Columns.Contains("LATY_NUM") Then
                DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value = _myDORVANEXMap.Position.Lat
                DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value = _myDORVANEXMap.Position.Lng
                ' Coordinates are written with invariant culture so the SQL always uses '.' as the
                ' decimal point. The DMD_ID is escaped before going inside the quoted literal.
                Dim sqlUpdate As String = "Update D set LATY_NUM=" & _myDORVANEXMap.Position.Lat.ToString(CultureInfo.InvariantCulture) & ", LONX_NUM=" & _myDORVANEXMap.Position.Lng.ToString(CultureInfo.InvariantCulture) & " Where DMD_ID='" & MySqlHelper.EscapeString(Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("DMD_ID").Value)) & "';"
                BD.QueryUpdate(sqlUpdate)
            Else
                MsgBox("This function requires LATY_NUM and LONX_NUM to be part of the DGV...")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Like the route item, but it goes through every ticked row. For each one it stores the
    ''' geocoded latitude and longitude strings in the row, centres the map and adds a marker.
    ''' </summary>
    Private Sub PlotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlotToolStripMenuItem.Click
        Dim status As GeoCoderStatusCode = Nothing
        Dim pointList As List(Of PointLatLng) = Nothing

        Dim myCoords As String
        Dim myCoordsArray As String()
        Try

            TS_StatusLabel1.Text = "Search starts..."
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim tempBool As Boolean = CType(row.Cells("Selected_Item").Value, Boolean)
                If tempBool = True Then
                    If (Convert.ToString(row.Cells("Address").Value).Length <> 0) Then
                        myCoords = Geocode.GetLatLon(row.Cells("Address").Value)
                        ' A Nothing result from the geocoder skips that row and leaves its
                        ' coordinates unchanged.
                        If myCoords IsNot Nothing Then
                            myCoordsArray = myCoords.Split(",")
                            'Add LAt Long and Plot to Map
                            row.Cells("LATY_NUM").Value = myCoordsArray(0)
                            row.Cells("LONX_NUM").Value = myCoordsArray(1)
                            CenterMap(Double.Parse(myCoordsArray(0), CultureInfo.InvariantCulture), Double.Parse(myCoordsArray(1), CultureInfo.InvariantCulture))
                            Dim marker As GMarkerGoogle = New GMarkerGoogle(New GMap.NET.PointLatLng(Double.Parse(myCoordsArray(0), CultureInfo.InvariantCulture), Double.Parse(myCoordsArray(1), CultureInfo.InvariantCulture)), GMarkerGoogleType.green)
                            marker.ToolTipText = row.Cells("Address").Value
                            Utilities.objectsMark.Markers.Add(marker)
                        End If
                    End If
                End If
            Next
            TS_StatusLabel1.Text = "Search concluded..."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
