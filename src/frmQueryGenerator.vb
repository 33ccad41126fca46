Imports System.Data.SqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers.GMarkerGoogle
Imports GMap.NET.MapProviders
Imports System.Globalization
Imports Sql = System.Data.SqlClient
Imports System.Drawing
Imports MySql.Data.MySqlClient

Public Class frmQueryGenerator


    ''' <summary>
    ''' Records which clause box the user last left. SelectItems_SelectedValueChanged reads it to
    ''' choose the box that receives a picked field. Clicking the SelectItems combo fires Leave on
    ''' the box that had focus, so the box just left becomes the target. It starts as "select" so
    ''' that early picks go to the select list.
    ''' </summary>
    Dim focusIn As String = "select"
    ''' <summary>
    ''' ID of the saved query now loaded, where zero means none. LoadQueries sets it, Clear resets
    ''' it, and Save uses it in its where clause.
    ''' </summary>
    Public LoadQueryID As Integer = 0
    ''' <summary>
    ''' Tells which store the loaded query came from. Only the value 1, the local QUERIES table, may
    ''' be updated by Save. Other values mean the per-client generic table.
    ''' </summary>
    Public sourceQueryID As Integer = 0
    ''' <summary>
    ''' Map control handed in through INI. The Mapa, Foto, Datos and Plot handlers use it, so INI
    ''' must run before those menu items are used.
    ''' </summary>
    Private _myDORVANEXMap As GMapControl

    Public Sub INI(mymap As GMapControl)
        _myDORVANEXMap = mymap
    End Sub

    ''' <summary>
    ''' Menu and context-menu setup depend on ApplicationEmpresaUser. For other users the grid's
    ''' context menu only appears once CheckBox1 is checked. The table list offers a single entry,
    ''' OUTL, so the OUTL branch of Selectable_SelectedIndexChanged is the normal path.
    ''' </summary>
    Private Sub QueryGenerator_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If ApplicationEmpresaUser <> "DORVANEX" Then PrintToolStripMenuItem2.Visible = False
        If ApplicationEmpresaUser = "DORVANEX" Then DataGridView1.ContextMenuStrip = MiMenu
        Try
            With Selectable
                .Items.Clear()
                .Items.Add("OUTL")
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Blocks SelectItems_SelectedValueChanged while the field combo is being refilled. Refilling
    ''' fires SelectedValueChanged, which would otherwise append fields to a clause box.
    ''' </summary>
    Dim flag As Boolean = True

    Private Sub Selectable_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Selectable.SelectedIndexChanged
        flag = False
        ' Contains stops a table from being listed twice, so picking OUTL again leaves "OUTL"
        ' rather than "OUTL, OUTL". It is a substring test, so a table whose name is part of an
        ' already listed name is also skipped.
        If From_str.Text = String.Empty Then
            From_str.Text = From_str.Text & Selectable.Text
        Else
            If From_str.Text.Contains(Selectable.Text) = False Then
                From_str.Text = From_str.Text & ", " & Selectable.Text
            End If
        End If

        ' For OUTL, each field item pairs NAMEID, used as the value, with a label taken from the
        ' current Language column, falling back to english when that column is blank. Fields whose
        ' NAMEID contains VVSR_TAC are left out. Both branches run the same query.
        If Selectable.Text = "OUTL" Then
            If Select_str.Text.Length = 0 Then
                FillComboBox(SelectItems, BD.queryDataTable("Select NAMEID, if(" & Language & " = '',english," & Language & ") as disp" & " from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
                Select_str.Text = ""
            Else
                FillComboBox(SelectItems, BD.queryDataTable("Select NAMEID, if(" & Language & " = '',english," & Language & ") as disp" & " from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
            End If
        Else
            ' For any other table, one row is read only to get its column names. The items become
            ' plain names with no value/label pair.
            With SelectItems
                .Items.Clear()
                Dim ds As DataSet
                ds = BD.queryDataSet("Select * from " & Selectable.Text & " limit 1;")
                For Each c As DataColumn In ds.Tables(0).Columns
                    .Items.Add(c.ColumnName)
                Next

            End With
        End If
        flag = True

    End Sub
    ''' <summary>
    ''' Builds the SQL text from the five boxes. Select and From are always included; Where, Group
    ''' by and Order by are added only when non-blank after trimming. For example, Select
    ''' "OUTL.OUTL_NAME as 'Name'", From "OUTL" and Where "x=1" give "Select OUTL.OUTL_NAME as
    ''' 'Name' From OUTL Where x=1".
    ''' </summary>
    Private Function Build_Query() As String
        Dim mysql As String

        ' In selection mode the outlet ID is prefixed as ID1. Every context-menu handler reads
        ' cells named "ID1", so the query must be rerun with CheckBox1 checked before those items
        ' work.
        If CheckBox1.Checked = True Then
            mysql = "Select OUTL.OUTL_ID as ID1," & Select_str.Text & " From " & From_str.Text
        Else
            mysql = "Select " & Select_str.Text & " From " & From_str.Text
        End If

        If Not Where_str.Text.Trim = String.Empty Then
            mysql = mysql & " Where " & Where_str.Text
        End If
        If Not Groupby_str.Text.Trim = String.Empty Then
            mysql = mysql & " Group by " & Groupby_str.Text
        End If
        If Not Orderby_str.Text.Trim = String.Empty Then
            mysql = mysql & " Order by " & Orderby_str.Text
        End If

        Return mysql
    End Function
    ''' <summary>
    ''' Runs the query and binds the result. The DataSource is reset to Nothing first so the grid
    ''' rebuilds its columns for the new result shape.
    ''' </summary>
    Private Sub DGVSource(mysql As String)
        Dim miDS As DataTable
        miDS = BD.QueryView(mysql)

        DataGridView1.AllowUserToAddRows = False
        With DataGridView1
            .DataSource = Nothing
            .DataSource = miDS
        End With
        ' In selection mode, column 0 (the prefixed ID1) is hidden and a tick column is appended.
        ' Any exception from Add is discarded, and execution continues to the lines that look the
        ' column up by name.
        If CheckBox1.Checked = True Then


            DataGridView1.Columns(0).Visible = False

            Dim checkboxColumn1 As New DataGridViewCheckBoxColumn()
            checkboxColumn1.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            checkboxColumn1.ThreeState = False
            ' Ticks are stored as 1 and 0. The header-click toggle writes these same numbers, and
            ' the Circle and Show handlers convert them to Boolean.
            checkboxColumn1.TrueValue = 1
            checkboxColumn1.FalseValue = 0
            ' Binds the tick column to a result column named Visible when the query returns one;
            ' otherwise the column is unbound.
            checkboxColumn1.DataPropertyName = "Visible"
            checkboxColumn1.HeaderText = "     "
            checkboxColumn1.Name = "Selected_Item"
            checkboxColumn1.ReadOnly = False
            Try
                DataGridView1.Columns.Add(checkboxColumn1)
            Catch ex As Exception

            End Try

            ' DisplayIndex 0 shows the tick column first, even though it was added last to the
            ' Columns collection.
            DataGridView1.Columns.Item("Selected_Item").DisplayIndex = 0
            DataGridView1.Columns.Item("Selected_Item").Width = 20

            DataGridView1.ReadOnly = False
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        End If
    End Sub
    ''' <summary>
    ''' Each Leave handler records its own clause name in focusIn, so a field picked next goes to
    ''' the box the user was just in.
    ''' </summary>
    Private Sub Select_str_Leave(sender As Object, e As System.EventArgs) Handles Select_str.Leave
        focusIn = "select"
    End Sub
    Private Sub From_str_Leave(sender As Object, e As System.EventArgs) Handles From_str.Leave
        focusIn = "from"
    End Sub
    Private Sub Where_str_Leave(sender As Object, e As System.EventArgs) Handles Where_str.Leave
        focusIn = "where"
    End Sub
    Private Sub Groupby_str_Leave(sender As Object, e As System.EventArgs) Handles Groupby_str.Leave
        focusIn = "groupby"
    End Sub
    Private Sub Orderby_str_Leave(sender As Object, e As System.EventArgs) Handles Orderby_str.Leave
        focusIn = "orderby"
    End Sub

    ''' <summary>
    ''' Appends the picked field to the box named by focusIn, with ", " in front when the box
    ''' already has text. For select, the value and label form an alias: NAMEID "OUTL.OUTL_NAME"
    ''' with label "Name" adds "OUTL.OUTL_NAME as 'Name'".
    ''' </summary>
    Private Sub SelectItems_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles SelectItems.SelectedValueChanged
        ' Skips changes made while Selectable_SelectedIndexChanged refills the list.
        If flag = False Then Exit Sub
        Try
            ' Returns when the value is a DataRow or cannot be read, so only an actual field value
            ' is appended.
            If TypeOf SelectItems.SelectedValue Is DataRow Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
        If focusIn = "select" Then
            With Select_str
                If .Text = String.Empty Then
                    .Text = .Text & SelectItems.SelectedValue.ToString() & " as '" & SelectItems.Text.ToString & "'"
                Else
                    .Text = .Text & ", " & SelectItems.SelectedValue.ToString() & " as '" & SelectItems.Text.ToString & "'"
                End If

                ' Returns focus to the box with the caret at the end, so the user can keep typing
                ' after the inserted text. The next click on SelectItems fires this box's Leave
                ' again, which keeps focusIn the same.
                .Focus()
                .SelectionStart = .TextLength

            End With
        ElseIf focusIn = "from" Then

        ElseIf focusIn = "where" Then
            ' Where, order by and group by receive only the field value, with no alias, separated
            ' by commas.
            With Where_str
                If .Text = String.Empty Then
                    .Text = .Text & SelectItems.SelectedValue.ToString()
                Else
                    .Text = .Text & ", " & SelectItems.SelectedValue.ToString()
                End If

                .Focus()
                .SelectionStart = .TextLength
            End With
        ElseIf focusIn = "orderby" Then
            With Orderby_str
                If .Text = String.Empty Then
                    .Text = .Text & SelectItems.SelectedValue.ToString()
                Else
                    .Text = .Text & ", " & SelectItems.SelectedValue.ToString()
                End If

                .Focus()
                .SelectionStart = .TextLength
            End With
        ElseIf focusIn = "groupby" Then
            With Groupby_str
                If .Text = String.Empty Then
                    .Text = .Text & SelectItems.SelectedValue.ToString()
                Else
                    .Text = .Text & ", " & SelectItems.SelectedValue.ToString()
                End If

                .Focus()
                .SelectionStart = .TextLength
            End With
        End If
    End Sub
    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs)

    End Sub

    ''' <summary>
    ''' Checking prepends the ID and name columns, keeping any existing select text after a comma.
    ''' Unchecking removes that exact prefix; the variant with a trailing ", " is tried first, so
    ''' "OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, X" becomes "X". If the prefix was edited by
    ''' hand, nothing is removed.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Select_str.Text = "OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name" & If(Select_str.Text.Length > 0, ", ", "") & Select_str.Text
        Else
            Select_str.Text = Select_str.Text.Replace("OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, ", "").Replace("OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name", "")
        End If
        ' Defaults From to OUTL so the added columns have a source.
        If From_str.Text.Length = 0 Then
            From_str.Text = "OUTL"
        End If
    End Sub
    ''' <summary>
    ''' Centres the map on the outlet in the row under the mouse. It uses mouseLocation, the last
    ''' hovered cell, not the selected row, because a right-click does not move the current row.
    ''' Coordinates are parsed with Double.Parse under the current culture.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim queryM As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString() & ";"

        dt = BD.queryDataTable(queryM)
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            Try
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM.
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub
    Private Sub FotoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FotoToolStripMenuItem.Click
        Dim mCode As Integer
        ' The ID1 cell value is converted implicitly to Integer.
        mCode = DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value

        Dim myPhotos As New MyPhotos1
        myPhotos.iniID(mCode, _myDORVANEXMap)

        myPhotos.Show()
    End Sub
    Private Sub DatosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DatosToolStripMenuItem.Click

        Dim mCode As Integer

        mCode = DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value
        ' The data form is chosen by Model. For LAGAS, version_RO_FORM 1 opens the two-tab form
        ' without passing the ID. Any other version opens the survey form for this ID and map.
        If Model = "JPCST" Then


        ElseIf Model = "LAGAS" Then
            If version_RO_FORM = 1 Then
                Dim LAGAS_TABS As New frmLAGAS_2Tabs
                LAGAS_TABS.Show()
            Else


                Dim myForm As New frmLA_GAS_SURVEY()


                myForm.iniID(mCode, _myDORVANEXMap)
                myForm.Show()
            End If
        Else
            MsgBox("No RO form for current study")
        End If


    End Sub

    ''' <summary>
    ''' Last cell the mouse entered, updated on each CellMouseEnter. Every context-menu handler
    ''' takes its row from this value.
    ''' </summary>
    Private mouseLocation As DataGridViewCellEventArgs
    Private Sub dataGridView_CellMouseEnter(ByVal sender As Object, ByVal location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub
    ''' <summary>
    ''' Commits a tick as soon as the cell becomes dirty. A check-box cell otherwise keeps its new
    ''' value pending until the cell loses focus, and the Circle and Show handlers would read the
    ''' old value. Any exception here is discarded.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As System.Object, e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try

            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Selected_Item" Then

                Dim checkCell As DataGridViewCheckBoxCell = CType(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)

                If DataGridView1.IsCurrentCellDirty Then

                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If CBool(checkCell.Value) Then
                    Else
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Attaches the context menu only in selection mode, whose items need the ID1 column that
    ''' Build_Query adds when CheckBox1 is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            DataGridView1.ContextMenuStrip = MiMenu
        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Writes each row's 0-based index into its header cell, so the first row shows "0".
    ''' RowPostPaint, by contrast, paints 1-based numbers.
    ''' </summary>
    Private Sub ApplyNumber2AllRows()
        Dim i As Integer = 0

        For i = 0 To DataGridView1.Rows.Count - 1 ' for each row 

            DataGridView1.Rows(i).HeaderCell.Value = String.Format("{0}", i.ToString)

        Next i
    End Sub

    ''' <summary>
    ''' FrmQueryLoad is shown modally, so its chosen ID and source are read after it closes. A
    ''' positive ID means a query was picked.
    ''' </summary>
    Private Sub LoadQueriesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoadQueriesToolStripMenuItem.Click
        Dim loadQuery As New FrmQueryLoad
        loadQuery.ShowDialog()

        If loadQuery.LoadQueryID > 0 Then
            LoadQueryID = loadQuery.LoadQueryID
            sourceQueryID = loadQuery.sourceQueryID
            ' Save stays enabled until Clear disables it.
            SaveToolStripMenuItem.Enabled = True
            Dim dt As DataTable
            If sourceQueryID = 1 Then
                dt = BD.QueryView("select * from QUERIES where ID=" & loadQuery.LoadQueryID.ToString)
            Else
                ' The generic table name ends with the CLIENT_NAME of the PRODS row whose REF_PROD
                ' is 1, or with nothing when that value is null. At least one row is expected.
                dt = BD.QueryView("select * from DORVANEX_GENERIC_TBLS.QUERIES_" & NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0)(0), "") & " where ID=" & loadQuery.LoadQueryID.ToString)
            End If

            Me.Text = " QUERY : " & dt.Rows(0)("Name")
            Me.Select_str.Text = dt.Rows(0)("select")
            Me.From_str.Text = dt.Rows(0)("from")
            Me.Where_str.Text = dt.Rows(0)("where")
            ' Group_by and order_by go through NZ so that a null shows as empty text. Select, from
            ' and where are assigned directly.
            Me.Groupby_str.Text = NZ(dt.Rows(0)("Group_by"), "")
            Me.Orderby_str.Text = NZ(dt.Rows(0)("order_by"), "")

        End If
    End Sub

    ''' <summary>
    ''' Only queries from the local table (sourceQueryID 1) can be overwritten. Each text is escaped
    ''' with MySqlHelper.EscapeString and wrapped in double quotes. The column names are backticked
    ''' because select, from, where and order are SQL keywords.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click

        If sourceQueryID = 1 Then
            BD.QueryUpdate("update  QUERIES set `select`=" & Chr(34) & MySqlHelper.EscapeString(Select_str.Text) & Chr(34) & ",`from`=" & Chr(34) & MySqlHelper.EscapeString(From_str.Text) & Chr(34) _
                           & ",`where`=" & Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) & ",`order_by`=" & Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) & ",`group_by`=" & Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) & " where ID=" & LoadQueryID)
        Else
            MsgBox("You cannot make changes in this query")
        End If
    End Sub

    ''' <summary>
    ''' The new ID is max(ID)+1; NZ turns an empty table's null into 0, so the first saved query
    ''' gets ID 1. The values are positional (ID, name, select, from, where, order_by, group_by), so
    ''' they rely on the column order of QUERIES. LoadQueryID and sourceQueryID are left unchanged.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim name As String
        Dim maxId As Integer

        name = InputBox("Please enter the name of the query", "Name:")
        If name <> "" Then
            maxId = (NZ(BD.QueryView("select max(ID) from QUERIES").Rows(0)(0), 0) + 1)
            BD.queryInsert("insert into QUERIES values(" & maxId & "," & Chr(34) & MySqlHelper.EscapeString(name) & Chr(34) & "," &
                     Chr(34) & MySqlHelper.EscapeString(Select_str.Text) & Chr(34) & "," & Chr(34) & MySqlHelper.EscapeString(From_str.Text) & Chr(34) & "," &
                     Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) & "," & Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) & "," & Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) & ")")
        Else
            MsgBox("Do not leave this field empty")
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its unloaded state. Columns.Clear also removes the tick column, so
    ''' DGVSource can add it again on the next run.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearToolStripMenuItem.Click
        Me.Where_str.Text = String.Empty
        Me.Orderby_str.Text = String.Empty
        Me.Groupby_str.Text = String.Empty
        Me.Select_str.Text = String.Empty
        Me.From_str.Text = String.Empty
        Me.Where_str.Text = String.Empty
        Me.Groupby_str.Text = String.Empty
        Me.SaveToolStripMenuItem.Enabled = False
        Me.Text = "DORVANEX QUERY GENERATOR"
        Me.LoadQueryID = 0
        With DataGridView1
            .ClearSelection()
            .DataSource = Nothing
            .Columns.Clear()
        End With
    End Sub


    ''' <summary>
    ''' Builds the FROM/WHERE/ORDER tail of the query and rejects any group by clause before ORDER
    ''' is added. The Spanish message says a group by is not allowed. The branch taken then depends
    ''' on Model in upper case.
    ''' </summary>
    Private Sub PrintToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem2.Click
        Try

            Dim mysql = Build_Query()

            mysql = " From " & From_str.Text
            If Not Where_str.Text.Trim = String.Empty Then
                mysql = mysql & " Where " & Where_str.Text
            End If
            If Groupby_str.Text.Length > 0 Then
                MsgBox("no puede tener group by")
                Exit Sub
            End If
            If Not Orderby_str.Text.Trim = String.Empty Then
                mysql = mysql & " Order by " & Orderby_str.Text
            End If
            If Model.ToUpper = "HOCST" Then


            ElseIf Model.ToUpper = "JPCST" Then


            ElseIf Model.ToUpper = "LAGAS" Then
                Dim myForm As New frmLAGAS_2Tabs

            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' SelectAll is needed because only selected cells are copied. This leaves the whole grid
    ''' visibly selected. GetClipboardContent returns Nothing when there are no cells, hence the
    ''' check.
    ''' </summary>
    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToClipboardToolStripMenuItem.Click

        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridView1.SelectAll()
        Dim content As DataObject = DataGridView1.GetClipboardContent()
        If content IsNot Nothing Then Clipboard.SetDataObject(content)
    End Sub

    ''' <summary>
    ''' The query is actually run, so "okay" means it executed and returned its rows. Any exception
    ''' is shown as a syntax error with its message.
    ''' </summary>
    Private Sub SyntaxToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SyntaxToolStripMenuItem.Click
        Dim mysql As String = Build_Query()

        Try
            Dim ds As DataSet
            ds = BD.queryViewDataSet(mysql)
            MsgBox("Syntax is okay")
            ds.Dispose()
        Catch ex As Exception
            MsgBox("Syntax errorr: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the query and fills both grids. For users other than the configured company value, any
    ''' "*" in the select text stops the run, including count(*) or a multiplication.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

        Try
            If ApplicationEmpresaUser <> "DORVANEX" Then If Select_str.Text.ToString.Contains("*") Then Exit Sub

            ' Old columns are removed first so that the tick column and earlier result columns do
            ' not carry over.
            If DataGridView1.Columns.Count > 0 Then
                DataGridView1.Columns.Clear()
            End If

            Dim mysql As String
            mysql = Build_Query()
            DGVSource(mysql)

            With DataGridView1

                For i As Integer = 0 To .ColumnCount - 1
                    If Not DataGridView1.Columns(i).ValueType Is Nothing Then
                        ' Integer types get thousands separators and no decimals. Double, and
                        ' Decimal other than the coordinate columns, show at most two decimals, so
                        ' 1234567.891 appears as "1,234,567.89". LATY_NUM and LONX_NUM keep their
                        ' full precision.
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or (.Columns(i).ValueType.Name = "Decimal" And .Columns(i).Name <> "LATY_NUM" And .Columns(i).Name <> "LONX_NUM") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next


            End With
            DORVANEX_Calc_Column_Stats()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the one-row DataGridView2 under DataGridView1, with each column's width matched. A
    ''' non-numeric cell, DBNull included, writes the SUM/SUMA label. Numeric cells are summed and
    ''' counted, and when the count is above zero the label is replaced by the rounded average, with
    ''' the sum as tooltip. For cells 10, 20 and null: label, then sum 30, count 2, value 15,
    ''' tooltip "30".
    ''' </summary>
    Private Sub DORVANEX_Calc_Column_Stats()

        With DataGridView2
            .AllowUserToAddRows = False ' Mono: a value set in the new-row placeholder is not kept, so the footer is a real row
            .ColumnCount = DataGridView1.ColumnCount
            .RowCount = 1
        End With
        ' A VB array bound is its upper index, so these arrays hold ColumnCount+1 slots. Only
        ' indices 0 to ColumnCount-1 are used.
        Dim mysum() As Object = New Object(DataGridView1.ColumnCount) {}

        Dim mycount() As Object = New Object(DataGridView1.ColumnCount) {}

        For x As Integer = 0 To DataGridView1.ColumnCount - 1

            mysum(x) = 0
            mycount(x) = 0

            For r As Integer = 0 To DataGridView1.RowCount - 1
                If IsNumeric(DataGridView1.Rows(r).Cells(x).Value) Then
                    If Not IsDBNull(DataGridView1.Rows(r).Cells(x).Value) Then
                        mysum(x) += DataGridView1.Rows(r).Cells(x).Value
                        mycount(x) += 1
                    End If
                Else
                    DataGridView2.Rows(0).Cells(x).Value = If(Language = "Spanish", "SUMA", "SUM")
                End If
            Next r

            With DataGridView2.Rows(0).Cells(x)
                If mycount(x) > 0 Then .Value = LA_DEMAND.DORVANEXRound((mysum(x) / mycount(x)), 0)
                .ToolTipText = mysum(x)
                DataGridView2.Columns(x).Width = DataGridView1.Columns(x).Width
            End With
            DataGridView2.Columns(x).Width = DataGridView1.Columns(x).Width
        Next
    End Sub
    ''' <summary>
    ''' Shared by all five clause boxes. It discards typed character 34, the double quote, which
    ''' Save and SaveAs use to wrap each stored text.
    ''' </summary>
    Private Sub Select_str_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Select_str.KeyPress, From_str.KeyPress, Groupby_str.KeyPress, Where_str.KeyPress, Orderby_str.KeyPress
        Dim mI As Short
        mI = Asc(e.KeyChar)
        If mI = 34 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' For each ticked row, the ID1 value is looked up in dt_OUTL and a circle is drawn around that
    ''' outlet on Circle_Overlay. The first exception shows its message and stops; circles already
    ''' added stay. The success message appears only after the whole loop.
    ''' </summary>
    Private Sub CircleToSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CircleToSelectionToolStripMenuItem.Click
        Dim myYes As Boolean
        Try
            For Each drw As DataGridViewRow In DataGridView1.Rows
                myYes = drw.Cells("Selected_Item").Value
                If myYes Then
                    Dim rows = dt_OUTL.Select(("OUTL_ID = " & drw.Cells("ID1").Value))

                    If rows.Count <> 0 Then

                        Dim myCircle As GMap.NET.WindowsForms.GMapPolygon

                        Dim mybcg2 As New GMap.NET.PointLatLng(rows(0)("LATY_NUM"), rows(0)("LONX_NUM"))

                        If My.Settings.TA_UNIT = "KM" Then
                            ' With the KM setting the distance is divided by 1.609344 before
                            ' DrawCircleSCB, so that routine receives miles: 5 km becomes about
                            ' 3.107. The fill alpha comes from TA_Transparency.
                            Dim myCircleKM As New GMap.NET.WindowsForms.GMapPolygon(DrawCircleSCB(mybcg2, My.Settings.TA_Distance / 1.609344), "Circle")
                            myCircle = myCircleKM

                            With myCircle
                                .Stroke.Width = 1
                                .Stroke.Color = Color.Black
                                .Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, My.Settings.TA_COLOR))
                            End With
                            Utilities.Circle_Overlay.Polygons.Add(myCircle)
                        Else
                            Dim myCircleMI As New GMap.NET.WindowsForms.GMapPolygon(DrawCircleSCB(mybcg2, My.Settings.TA_Distance), "Circle")
                            myCircle = myCircleMI

                            With myCircle
                                .Stroke.Width = 1
                                .Stroke.Color = Color.Black
                                .Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, My.Settings.TA_COLOR))
                            End With
                            Utilities.Circle_Overlay.Polygons.Add(myCircle)
                        End If

                    End If

                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)

            Exit Sub
        End Try
        MessageBox.Show("Circles have been drawn...")
    End Sub

    ''' <summary>
    ''' Paints the 1-based row number right-aligned in the row header area, so the first row shows
    ''' "1". The font and format are created and disposed on every paint.
    ''' </summary>
    Private Sub MyDGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Dim CurrentDataGridView As DataGridView = CType(sender, DataGridView)
        Dim RowNumber As String = (e.RowIndex() + 1).ToString()
        Dim RowFont As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point, 0)
        Dim StrFormat As New StringFormat()
        StrFormat.Alignment = StringAlignment.Far
        StrFormat.LineAlignment = StringAlignment.Near
        Dim RectNumber As Rectangle = New Rectangle(e.RowBounds.Left, e.RowBounds.Top, CurrentDataGridView.RowHeadersWidth, e.RowBounds.Height)

        e.Graphics.DrawString(RowNumber, RowFont, SystemBrushes.ControlText, RectNumber, StrFormat)
        RowFont.Dispose()
        StrFormat.Dispose()

    End Sub

    ''' <summary>
    ''' Clicking the tick column's header flips each row on its own: 1 becomes 0, and any other
    ''' value, including 0 or null, becomes 1. Mixed ticks are inverted rather than all set.
    ''' </summary>
    Private Sub dataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

        Dim clickedColumn As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        If clickedColumn.Name = "Selected_Item" Then
            For Each rw As DataGridViewRow In DataGridView1.Rows
                If rw.Cells(e.ColumnIndex).Value = 1 Then
                    rw.Cells(e.ColumnIndex).Value = 0
                Else
                    rw.Cells(e.ColumnIndex).Value = 1
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Replaces every outlet marker with image markers for the ticked rows found in dt_OUTL. The
    ''' icon is chosen from photoList by Key_Num on the p1_br_name field.
    ''' </summary>
    Private Sub ShowSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowSelectionToolStripMenuItem.Click
        Dim myYes As Boolean
        Dim markerIndex As Integer
        Try
            Outlet_Overlay.Markers.Clear()
            ' Markers is cleared first, so markerIndex equals the position of the marker just
            ' added. It only increases when a row is found, which keeps Item(markerIndex) and the
            ' "OUTLET|id|index" tag aligned.
            markerIndex = 0
            For Each drw As DataGridViewRow In DataGridView1.Rows
                myYes = drw.Cells("Selected_Item").Value
                If myYes Then


                    Dim rows = dt_OUTL.Select(("OUTL_ID = " & drw.Cells("ID1").Value))

                    If rows.Count <> 0 Then
                        Dim photoName As String = NZ(rows(0)("p1_br_name"), "")
                        Dim markerBW As GMapMarker

                        markerBW = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(rows(0)("LATY_NUM"), rows(0)("LONX_NUM")), photoList.Images(Key_Num(photoName, 1)), False)
                        Outlet_Overlay.Markers.Add(markerBW)
                        With Outlet_Overlay.Markers.Item(markerIndex)
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "OUTLET|" & rows(0)("OUTL_ID") & "|" & markerIndex.ToString
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(markerBW)
                            .ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
                            .ToolTipText = rows(0)("OUTL_Name") & vbCrLf & rows(0)("OUTL_ID")
                        End With
                        Dim myColor As Color = Color.Red
                        Dim myBorder As Boolean = False
                        ' A null TYPE_OF_OPERATION counts as 0 and gets pink. For example, 3 gives
                        ' green and 6 gives red with myBorder set. The colour is passed to
                        ' Outlet_Square_Theme.
                        Select Case NZ(rows(0)("TYPE_OF_OPERATION"), 0)
                            Case 1
                                myColor = Color.Blue
                            Case 2
                                myColor = Color.DarkBlue
                            Case 3
                                myColor = Color.Green
                            Case 4
                                myColor = Color.Brown
                            Case 5, 6, 7
                                myColor = Color.Red
                                myBorder = True
                            Case Else
                                myColor = Color.Pink
                        End Select
                        Outlet_Square_Theme(New GMap.NET.PointLatLng(rows(0)("LATY_NUM"), rows(0)("LONX_NUM")), "", myColor, NZ(rows(0)("OUTL_ID"), ""), NZ(rows(0)("OUTL_NAME"), ""), 23, 0)
                        markerIndex += 1
                    Else
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("Outlet/Stores have been plotted...")
    End Sub

    ''' <summary>
    ''' Opens the street-view form at the hovered row's outlet. Its coordinates are read from OUTL
    ''' by ID1, and one row is expected.
    ''' </summary>
    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click
        Dim mysql As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString() & ";"
        Dim dt As DataTable
        dt = BD.queryDataTable(mysql)

        Dim myStreetview As New Streetview_Image
        With myStreetview
            .iniID(
                                    dt.Rows(0)("LATY_NUM"),
                                    dt.Rows(0)("LONX_NUM"),
                                    DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString,
                                    "")
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Joins Address, Municipio and Departamento, when those columns exist, into one
    ''' comma-separated text such as "Calle 1,Centro,Norte", then geocodes it with the GoogleMap
    ''' provider. Status OK adds a green marker and centres the map. A point with any other status
    ''' adds a blue dot without moving the map. No point adds nothing.
    ''' </summary>
    Private Sub PlotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlotToolStripMenuItem.Click
        Try
            Dim qAddress As String = ""
            If DataGridView1.Columns.Contains("Address") Then
                qAddress = DataGridView1.Rows(mouseLocation.RowIndex).Cells("Address").Value.ToString()
                qAddress &= ","
            End If

            If DataGridView1.Columns.Contains("Municipio") Then
                qAddress &= DataGridView1.Rows(mouseLocation.RowIndex).Cells("Municipio").Value.ToString()
                qAddress &= ","
            End If

            If DataGridView1.Columns.Contains("Departamento") Then
                qAddress &= DataGridView1.Rows(mouseLocation.RowIndex).Cells("Departamento").Value.ToString()
            End If

            Dim status As GMap.NET.GeoCoderStatusCode = GeoCoderStatusCode.UNKNOWN_ERROR
            Dim pos = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(qAddress, status)
            Dim _myDORVANEXMapMark As GMarkerGoogle
            If pos.HasValue AndAlso status = GeoCoderStatusCode.OK Then
                _myDORVANEXMapMark = New GMarkerGoogle(pos.Value, GMarkerGoogleType.green)
                _myDORVANEXMapMark.ToolTipText = qAddress
                objectsMark.Markers.Add(_myDORVANEXMapMark)
                _myDORVANEXMap.Position = New GMap.NET.PointLatLng(pos.Value.Lat, pos.Value.Lng)
            ElseIf pos.HasValue Then
                _myDORVANEXMapMark = New GMarkerGoogle(pos.Value, GMarkerGoogleType.blue_dot)
                _myDORVANEXMapMark.ToolTipText = qAddress
                objectsMark.Markers.Add(_myDORVANEXMapMark)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
