' Handles the query builder's editing, menu and grid events. Picks from SelectItems are appended
' to whichever clause box focusIn names. Load, Save and Save As move the six clause texts plus
' set-vars between those boxes and a QUERIES table, and LoadQueryID and sourceQueryID decide
' whether Save may overwrite. Running a query rebuilds DataGridView1 through Build_Query and
' DGVSource, formats numeric columns, fills the sites combo, numbers the rows and writes
' per-column statistics to DataGridView2. The context-menu handlers read mouseLocation, set on
' CellMouseEnter, to find the row whose ID drives the map, photo, survey and circle actions.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient

Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Acts only while flag is True. For the select box the value gets the displayed text as a
    ''' quoted alias: value OUTL.OUTL_NAME with text Name appends "OUTL.OUTL_NAME as 'Name'". The
    ''' from branch appends nothing.
    ''' </summary>
    Private Sub SelectItems_SelectedValueChanged(sender As Object, e As EventArgs) Handles SelectItems.SelectedValueChanged
        If flag = True Then
            Try
                ' A DataRow as SelectedValue is ignored, and any exception raised by the check
                ' also ends the handler.
                If TypeOf (SelectItems.SelectedValue) Is DataRow = True Then
                    Exit Sub
                End If
            Catch ex As Exception
                Exit Sub
            End Try

            If focusIn = "select" Then
                With Select_str_RT
                    If .Text = String.Empty Then
                        ' The first item needs no separator; each later one is prefixed with a
                        ' comma.
                        .Text = .Text & SelectItems.SelectedValue.ToString & " as '" & SelectItems.Text.ToString & "'"
                    Else
                        .Text = .Text & ", " & SelectItems.SelectedValue.ToString & " as '" & SelectItems.Text.ToString & "'"
                    End If
                    ' Focus and caret move to the end so typing continues after the appended item.
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "from" Then
            ElseIf focusIn = "where" Then
                ' Where, order by and group by items are comma-joined like a list, with no
                ' operator or condition added.
                With Where_str
                    If .Text = String.Empty Then
                        .Text = .Text & SelectItems.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectItems.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "orderby" Then
                With Orderby_str
                    If .Text = String.Empty Then
                        .Text = .Text & SelectItems.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectItems.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "groupby" Then
                With Groupby_str
                    If .Text = String.Empty Then
                        .Text = .Text & SelectItems.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectItems.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Errors from closing the shared connection or disposing the adapter are swallowed, so they do
    ''' not stop the form from closing.
    ''' </summary>
    Private Sub frmquery_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            conn.Close()
            da.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Checking prepends the fixed ID/Name pair, with a comma only when select text already exists:
    ''' "A" becomes "OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, A". Unchecking removes the
    ''' comma-followed form first, then the bare form, so the pair is removed whether or not other
    ''' items follow it.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_Add_ID.CheckedChanged
        If TS_CKBX_Add_ID.Checked Then
            Select_str_RT.Text = "OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name" & If(Select_str_RT.Text.Length > 0, ", ", "") & Select_str_RT.Text
        Else
            Select_str_RT.Text = Select_str_RT.Text.Replace("OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, ", "").Replace("OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name", "")
        End If
        ' The pair refers to OUTL, so an empty from clause defaults to that table.
        If FROM_STR_RT.Text.Length = 0 Then FROM_STR_RT.Text = "OUTL"
    End Sub

    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim dt_Mapa As New DataTable
        Dim dr_mapa As DataRow
        Dim Mysql_str As String = ""

        ' The ID comes from the row under the mouse, read from ID1 if that column exists,
        ' otherwise from OUTL_ID. It is concatenated straight into the SQL text.
        If DataGridView1.Columns.Contains("ID1") Then
            Mysql_str = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString & ";"
        ElseIf DataGridView1.Columns.Contains("OUTL_ID") Then
            Mysql_str = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value.ToString & ";"
        Else
            MsgBox("This action requieres that the Query contains a column ID1 or OUTL_ID...Exiting.")
            Exit Sub
        End If


        dt_Mapa = BD.queryDataTable(Mysql_str)
        ' When no OUTL row matches, the map position is left unchanged.
        If dt_Mapa.Rows.Count > 0 Then
            dr_mapa = dt_Mapa.Rows(0)
            Try
                ' PointLatLng takes latitude first, so LATY_NUM is passed before LONX_NUM even
                ' though the query selects longitude first. A parse failure is shown in a message
                ' box.
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(dr_mapa("LATY_NUM")), Double.Parse(dr_mapa("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        ' Unlike the map action, this reads only the ID1 column, and a window opens only for a
        ' positive ID.
        Dim NewOUTL_ID As Integer = CInt(DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value)

        If NewOUTL_ID > 0 Then
            Dim newPhoto As New MyPhotos1
            newPhoto.iniID(NewOUTL_ID, _myDORVANEXMap)
            newPhoto.Show()
        End If

    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        Dim NewOUTL_ID As Integer = CInt(DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value)

        ' A JPCST model with a valid ID does nothing. For LAGAS, version_RO_FORM 1 opens the
        ' two-tab form without passing the ID, while any other version passes the ID and map to
        ' the survey form. Every other case, including an ID of zero or less, shows the message.
        If Model = "JPCST" And NewOUTL_ID > 0 Then

        Else
            If Model = "LAGAS" And NewOUTL_ID > 0 Then
                If version_RO_FORM = 1 Then
                    Dim ENC As New frmLAGAS_2Tabs
                    ENC.Show()
                Else
                    Dim ENC As New frmLA_GAS_SURVEY
                    ENC.iniID(NewOUTL_ID, _myDORVANEXMap)
                    ENC.Show()
                End If
            Else
                MsgBox("Valid ID required...")
            End If

        End If
    End Sub

    Private Sub DataGridView_CellMouseEnter(sender As Object, location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        ' The context-menu handlers read RowIndex from this, so they act on the row last entered
        ' by the pointer, not on the selected row.
        mouseLocation = location
    End Sub
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            ' Commits a Selected_Item checkbox click at once, so the cell Value reflects the click
            ' before the other handlers read it. With no current cell, X is -1, the column lookup
            ' throws, and the catch absorbs it.
            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Selected_Item" Then
                Dim chkcell As DataGridViewCheckBoxCell = CType(Me.DataGridView1.CurrentRow.Cells(Me.DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)
                If DataGridView1.IsCurrentCellDirty Then
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If (CBool(chkcell.Value) = True) Then
                    Else
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ckbx_GeoCode_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBO_GEOCODE.CheckedChanged
        ' This toggle and the Columns toggle both assign DataGridView1's single context menu, so
        ' the last one changed wins, and unchecking either one removes the menu.
        If TS_CKBO_GEOCODE.Checked = True Then
            DataGridView1.ContextMenuStrip = mnuStrip_GeoCode
        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_Columns.CheckedChanged
        If TS_CKBX_Columns.Checked = True Then
            DataGridView1.ContextMenuStrip = MiMenu
        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If
    End Sub
    Private Sub ApplyNumber2AllRows()
        Dim i As Int32
        For i = 0 To (DataGridView1.Rows.Count - 1)
            ' Headers are 1-based: row 0 shows "1".
            DataGridView1.Rows(i).HeaderCell.Value = String.Format("{0}", i + 1)
        Next
    End Sub
    Private Sub LoadQueriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadQueriesToolStripMenuItem.Click
        Dim newSelectQuery As New FrmQueryLoad
        Dim newQueryDt As DataTable
        ' ShowDialog blocks until the picker closes, and a LoadQueryID above zero means a query
        ' was chosen.
        newSelectQuery.ShowDialog()
        If newSelectQuery.LoadQueryID > 0 Then
            LoadQueryID = newSelectQuery.LoadQueryID
            sourceQueryID = newSelectQuery.sourceQueryID
            SaveToolStripMenuItem.Enabled = True


            If sourceQueryID = 1 Then
                ' Source 1 is the local QUERIES table, the only source that Save later writes back
                ' to, even though Save is enabled for every source.
                newQueryDt = BD.QueryView("select * from QUERIES where ID=" & newSelectQuery.LoadQueryID.ToString)

            Else
                ' Any other source reads DORVANEX_GENERIC_TBLS.QUERIES_ followed by the
                ' CLIENT_NAME of the PRODS row with REF_PROD=1, with its hyphens removed.
                newQueryDt = BD.QueryView("select * from DORVANEX_GENERIC_TBLS.QUERIES_" & NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0).ToString.Replace("-", ""), "") & " where ID=" & newSelectQuery.LoadQueryID.ToString)

            End If

            ' Only the first returned row is used. Nullable clauses go through NZ so a database
            ' null becomes an empty box, and Set_VARS is read only when the source table has that
            ' column.
            Me.Text = " QUERY : " & newQueryDt.Rows(0).Item("Name")
            Select_str_RT.Text = (newQueryDt.Rows(0).Item("select"))
            FROM_STR_RT.Text = (newQueryDt.Rows(0).Item("from"))
            Where_str.Text = (NZ(newQueryDt.Rows(0).Item("where"), ""))
            Groupby_str.Text = (NZ(newQueryDt.Rows(0).Item("Group_by"), ""))
            having_Str.Text = (NZ(newQueryDt.Rows(0).Item("HAving"), ""))
            Orderby_str.Text = (NZ(newQueryDt.Rows(0).Item("order_by"), ""))
            If newQueryDt.Columns().Contains("Set_VARS") Then SET_VAR_TXT.Text = (NZ(newQueryDt.Rows(0).Item("Set_VARS"), ""))

        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        ' Only queries loaded from or saved to the local QUERIES table can be overwritten. Each
        ' text is escaped with MySqlHelper.EscapeString and wrapped in double quotes (SET_VARS in
        ' single quotes), and the row with ID LoadQueryID is replaced.
        If sourceQueryID = 1 Then
            BD.QueryUpdate("update  QUERIES set `select`=" & Chr(34) & MySqlHelper.EscapeString(Select_str_RT.Text) & Chr(34) &
                        ",`from`=" & Chr(34) & MySqlHelper.EscapeString(FROM_STR_RT.Text) & Chr(34) &
                        ",`where`=" & Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) &
                        ",`order_by`=" & Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) &
                        ",`group_by`=" & Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) &
                        ",`having`=" & Chr(34) & MySqlHelper.EscapeString(having_Str.Text) & Chr(34) & ",`SET_VARS`='" & MySqlHelper.EscapeString(SET_VAR_TXT.Text) & "' " &
                       " where ID=" & LoadQueryID & "")

        Else
            MsgBox("You cannot make changes in this query")
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim NewName As String
        NewName = InputBox("Please enter the name of the query", "Name:    ")
        ' Cancelling the InputBox also returns an empty string, so it lands here too.
        If (NewName = "") Then
            MsgBox("Please do not leave this field empty.")
        Else
            Dim newID As Integer
            ' NZ turns the null max of an empty table into 0, so the first query gets ID 1. IDs
            ' are otherwise one above the current maximum.
            newID = NZ(BD.QueryView("select max(ID) from QUERIES").Rows(0).Item(0), 0) + 1
            ' The insert is positional, so QUERIES columns must be in this order: ID, name,
            ' select, from, where, order_by, group_by, SET_VARS, having.
            Dim newQueryStr As String = "insert into QUERIES values(" & newID & ",""" & MySqlHelper.EscapeString(NewName) & """," &
                    Chr(34) & MySqlHelper.EscapeString(Select_str_RT.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(FROM_STR_RT.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(SET_VAR_TXT.Text) & Chr(34) & "," &
                    Chr(34) & MySqlHelper.EscapeString(having_Str.Text) & Chr(34) &
                     ")"

            BD.QueryInsert(newQueryStr)
            ' The new row becomes the loaded query with source 1, so a later Save overwrites it.
            LoadQueryID = newID
            sourceQueryID = 1
            SaveToolStripMenuItem.Enabled = True

            Me.Text = "QUERY : " & NewName

        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        Where_str.Text = String.Empty
        Orderby_str.Text = String.Empty
        Groupby_str.Text = String.Empty
        having_Str.Text = String.Empty
        Select_str_RT.Text = String.Empty
        FROM_STR_RT.Text = String.Empty
        Where_str.Text = String.Empty
        Groupby_str.Text = String.Empty
        ' Save is disabled and LoadQueryID is zeroed, but sourceQueryID keeps its last value.
        SaveToolStripMenuItem.Enabled = False
        Me.Text = "DORVANEX QUERY GENERATOR"
        LoadQueryID = 0

        With DataGridView1
            .ClearSelection()
            .DataSource = Nothing
            .Columns.Clear()
        End With
    End Sub

    Private Sub PrintToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem2.Click
        Try
            Dim strQuery As String = Build_Query()
            strQuery = " From " & FROM_STR_RT.Text
            If Where_str.Text.Trim <> String.Empty Then
                strQuery = strQuery & " Where " & Where_str.Text
            End If

            ' Any group by text, even whitespace, stops the action with a message.
            If Groupby_str.Text.Length > 0 Then
                MsgBox("Cannot have 'group by'")
                Exit Sub
            End If

            If Orderby_str.Text.Trim <> String.Empty Then
                strQuery = strQuery & " Order by " & Orderby_str.Text
            End If

            If Model.ToUpper = "HOCST" Then

            ElseIf Model.ToUpper = "JPCST" Then

            ElseIf Model.ToUpper = "LAGAS" Then
                Dim ReadOutlet As New frmLAGAS_2Tabs

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CopyToClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        'Add this line if you want to copy all the cells (to include the header cells) into clipboard
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        'Select all cells
        DataGridView1.SelectAll()
        'Add datagridview into clipboard data
        Dim content As DataObject = Me.DataGridView1.GetClipboardContent()
        ' GetClipboardContent returns Nothing when no cells are selected, for example on an empty
        ' grid, so the clipboard is left untouched.
        If content IsNot Nothing Then Clipboard.SetDataObject(content)
    End Sub


    Private Sub SyntaxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SyntaxToolStripMenuItem.Click
        ' The built query is actually executed, not only parsed. Any exception is reported as a
        ' syntax error, and the success message appears only when at least one table came back.
        Dim strQuery As String = Build_Query()
        Try
            Dim dsGrid As DataSet = BD.QueryViewDataSet(strQuery)
            If dsGrid.Tables.Count = 0 Then
            Else
                MsgBox("Syntax is okay")
            End If
            dsGrid.Dispose()

        Catch ex As Exception
            MsgBox("Syntax errorr: " & ex.Message)
        End Try

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try
            If ApplicationEmpresaUser <> "DORVANEX" Then
                ' For users other than DORVANEX, any asterisk in the select stops the run,
                ' including count(*) or a multiplication.
                If Select_str_RT.Text.ToString.Contains("*") Then Exit Sub
            End If

            ' Old columns are removed before rebinding so they do not carry over into the new
            ' result.
            If DataGridView1.Columns.Count > 0 Then DataGridView1.Columns.Clear()
            Dim strQuery As String = Build_Query()
            If DGVSource(strQuery) = False Then
                Exit Sub
            End If

            With DataGridView1
                Dim cntr As Integer
                For cntr = 0 To .ColumnCount - 1
                    If .Columns(cntr).ValueType IsNot Nothing Then
                        ' Every integer type name contains "Int" (Int16, Int32, UInt64 and so on),
                        ' so these get thousands separators with no decimals: 1234567 shows as
                        ' "1,234,567". Because every placeholder is #, zero shows as blank. Double
                        ' and Decimal columns get up to four decimals, except the coordinate
                        ' columns, which keep their raw format.
                        If .Columns(cntr).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(cntr).DefaultCellStyle.Format = "###,###,###"
                        ElseIf (.Columns(cntr).ValueType.Name = "Double" Or .Columns(cntr).ValueType.Name = "Decimal") And .Columns(cntr).Name <> "LATY_NUM" And .Columns(cntr).Name <> "LONX_NUM" Then
                            .Columns(cntr).DefaultCellStyle.Format = "###,###,###.####"
                        End If
                    End If
                Next
            End With

            ' The query runs a second time to fill cbo_DT, and the sites combo lists its OUTL_ID
            ' values only when that column exists.
            cbo_DT = BD.queryDataTable(strQuery)
            TS_CBO_SITES.Items.Clear()
            If cbo_DT.Columns.Contains("OUTL_ID") Then
                Dim cntr As Integer
                For cntr = 0 To cbo_DT.Rows.Count - 1
                    TS_CBO_SITES.Items.Add(cbo_DT.Rows(cntr).Item("OUTL_ID"))
                Next
            End If
            ' Numbering and statistics run after binding, because both read the rows now in
            ' DataGridView1.
            ApplyNumber2AllRows()

            DORVANEX_Calc_Column_Stats()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub DORVANEX_Calc_Column_Stats()
        'Counts the number of filled columns
        With DataGridView2
            ' DataGridView2 mirrors DataGridView1's column count in one summary row.
            .ColumnCount = DataGridView1.ColumnCount
            .RowCount = 1
        End With
        Dim TotalCount(DataGridView1.ColumnCount) As Object
        Dim RowCount(DataGridView1.ColumnCount) As Object
        For a As Integer = 0 To (DataGridView1.ColumnCount - 1)
            TotalCount(a) = 0
            RowCount(a) = 0
            For b As Integer = 0 To (DataGridView1.RowCount - 1)
                ' Numeric, non-null cells are summed and counted per column. Any non-numeric cell
                ' writes the SUM/SUMA label into the summary cell instead.
                If IsNumeric(DataGridView1.Rows(b).Cells(a).Value) Then
                    If Not IsDBNull(DataGridView1.Rows(b).Cells(a).Value) Then
                        TotalCount(a) = TotalCount(a) + DataGridView1.Rows(b).Cells(a).Value
                        RowCount(a) = RowCount(a) + 1
                    End If
                Else
                    DataGridView2.Rows(0).Cells(a).Value = If(Language = "Spanish", "SUMA", "SUM")
                End If

            Next

            With DataGridView2.Rows(0).Cells(a)
                ' The OUTL_ID column shows how many numeric IDs it holds. Other columns with
                ' numeric values show the average rounded to a whole number, with the raw sum as
                ' tooltip: 10, 20 and 25 give 55/3, shown as 18 with tooltip 55. Math.Round rounds
                ' halves to even, so an average of 12.5 shows 12. A column with no numeric values
                ' keeps the label or stays empty.
                If DataGridView1.Columns(a).Name = "OUTL_ID" Then
                    .Value = RowCount(a)
                    .ToolTipText = RowCount(a)
                ElseIf RowCount(a) > 0 Then
                    .Value = Math.Round(TotalCount(a) / RowCount(a), 0)
                    .ToolTipText = TotalCount(a)
                End If
                ' Widths are copied so the summary cells line up under the result columns.
                DataGridView2.Columns(a).Width = DataGridView1.Columns(a).Width
            End With
        Next
    End Sub
    Private Sub Select_str_RT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Groupby_str.KeyPress, Where_str.KeyPress, Orderby_str.KeyPress, Select_str_RT.KeyPress, FROM_STR_RT.KeyPress
        Dim keyAsc As Short = Asc(e.KeyChar)
        ' Typed double quotes (code 34) are discarded in the five clause boxes this handles. The
        ' having and set-vars boxes are not covered, and pasted text is not filtered.
        If keyAsc = 34 Then
            e.Handled = True
        End If
    End Sub

    Private Sub CircleToSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CircleToSelectionToolStripMenuItem.Click
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim IS_SELECTED As Boolean
                ' Only rows whose Selected_Item is checked get a circle, placed at that ID's
                ' coordinates from dt_OUTL.
                IS_SELECTED = row.Cells("Selected_Item").Value
                If IS_SELECTED Then
                    Dim foundRows As DataRow()
                    foundRows = dt_OUTL.Select("OUTL_ID = " & row.Cells("ID1").Value)
                    ' The first selected ID missing from dt_OUTL ends the whole handler without
                    ' the closing message, so later rows get no circle.
                    If foundRows.Count = 0 Then Exit Sub
                    Dim PunctoCurent As New PointLatLng(foundRows(0)("LATY_NUM"), foundRows(0)("LONX_NUM"))
                    If My.Settings.TA_UNIT = "KM" Then
                        ' KM distances are divided by 1.609344, the kilometres in a mile, before
                        ' drawing: 5 km is passed as about 3.107. Other units are passed
                        ' unchanged.
                        Dim polygon1 As New GMapPolygon(DrawCircleSCB(PunctoCurent, My.Settings.TA_Distance / 1.609344), "Circle")
                        With polygon1
                            .Stroke.Width = 1
                            .Stroke.Color = Color.Black
                            ' A transparency setting of 0 is replaced by alpha 50, so the fill is
                            ' never fully invisible.
                            .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency = 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                        End With
                        Circle_Overlay.Polygons.Add(polygon1)
                    Else
                        Dim polygon1 As New GMapPolygon(DrawCircleSCB(PunctoCurent, My.Settings.TA_Distance), "Circle")
                        With polygon1
                            .Stroke.Width = 1
                            .Stroke.Color = Color.Black
                            .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency = 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                        End With
                        Circle_Overlay.Polygons.Add(polygon1)
                    End If
                End If
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        ' Reached only when every selected row was drawn without error.
        MessageBox.Show("Circles have been drawn...")

    End Sub

    Private Sub dataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        'Set current cell to null to avoid cel getting Selected.
        DataGridView1.CurrentCell = Nothing
        Dim column As System.Windows.Forms.DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        ' A click on the Selected_Item header flips each row separately, 1 to 0 and anything else
        ' to 1, so mixed selections are inverted rather than set uniformly.
        If column.Name = "Selected_Item" Then
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells(e.ColumnIndex).Value = 1 Then
                    row.Cells(e.ColumnIndex).Value = 0
                Else
                    row.Cells(e.ColumnIndex).Value = 1
                End If
            Next
        End If

    End Sub

End Class
