' Drives a form where the user builds a SQL statement from separate boxes for SET variables,
' SELECT, FROM, WHERE, GROUP BY, HAVING and ORDER BY, then loads, saves, clears or test-runs it.
' The load handler themes the form from the shared application colour and hides tools by company
' and user type. It also fills a table list or field combo and the tbAutoComplete table from
' OUTL_LABEL. Build_Query joins the boxes for the syntax test, while the load and save handlers
' move the same boxes to and from a QUERIES row, tracked in LoadQueryID and sourceQueryID. Other
' handlers write DataGridView1 edits back through da, fill highway distances from Google
' directions, and place a geocoded marker on the map.
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Tools.Enums
Imports MySqlBackup


Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports Newtonsoft.Json.Linq

Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Runs on each opening of the form and rebuilds tbAutoComplete from scratch every time. Flag
    ''' is held false while the combo boxes are filled and set true only afterwards, so the fill
    ''' must stay between those two assignments.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Me.Text = "Select a saved query from the menu below or create a new one from scratch..."
        DataGridView1.BackgroundColor = DORVANEX_APP_COLOR
        ToolStripEx_Bottom.Office12Mode = True
        ToolStripEx_Top.Office12Mode = True
        Label_Select.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_Where.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_GroupBy.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_setvars.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_Having.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_From.BackColor = Utilities.DORVANEX_APP_COLOR
        Label_OrderBy.BackColor = Utilities.DORVANEX_APP_COLOR


        ' The theme is picked by exact comparison with three fixed RGB values. Any other
        ' application colour leaves the split containers and tool strips with their designer
        ' styles.
        If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
            SplitContainerAdv1.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
            SplitContainerAdv2.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
            SplitContainerAdv3.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
            SplitContainerAdv4.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
            ToolStripEx_Top.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
            ToolStripEx_Bottom.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Managed
            ToolStripEx_Bottom.BackColor = Color.FromArgb(187, 212, 246)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then

            SplitContainerAdv1.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Metro
            SplitContainerAdv2.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Metro
            SplitContainerAdv3.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Metro
            SplitContainerAdv4.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Metro
            ToolStripEx_Top.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
            ToolStripEx_Bottom.BackColor = Color.LightGray
            ToolStripEx_Bottom.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue

            ' This later assignment is the one that remains, replacing the LightGray set two lines
            ' above.
            ToolStripEx_Bottom.BackColor = Color.FromArgb(202, 207, 217)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            SplitContainerAdv1.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2007
            SplitContainerAdv2.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2007
            SplitContainerAdv3.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2007
            SplitContainerAdv4.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2007
            ToolStripEx_Top.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            ToolStripEx_Bottom.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            ToolStripEx_Bottom.BackColor = Color.FromArgb(113, 113, 113)
        End If

        ' For any other company value, the table saving, leaflet, table picker, outlet insert,
        ' site search and production tools are hidden. TS_MENU_HIGHWAY is hidden in both branches
        ' of the type check, so it ends up hidden whatever ApplicationUserTypeID holds.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            TS_MENUItem_SAVE_TABLE.Visible = False
            TS_btn_leaflet.Visible = False
            TS_cbo_Tables.Visible = False
            InsertNewOutletstoreToolStripMenuItem.Visible = False

            If ApplicationUserTypeID = 3 Then
                TS_MENU_HIGHWAY.Visible = False
            Else

                TS_MENU_HIGHWAY.Visible = False
            End If
            TS_btn_leaflet.Visible = False
            NewSiteSearchToolStripMenuItem.Visible = False
            TS_CKBX_PROD.Visible = False
        End If
        With Me.DataGridView1

            ' The custom header colours below only take effect because header visual styles are
            ' switched off first.
            .EnableHeadersVisualStyles = False

            .ColumnHeadersDefaultCellStyle.BackColor = Utilities.DORVANEX_APP_COLOR
            .RowHeadersDefaultCellStyle.BackColor = Utilities.DORVANEX_APP_COLOR
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = True


        End With


        Flag = False


        If ApplicationEmpresaUser = "DORVANEX" Then


            ' Lists every table of the current schema (BD._BDname) except the fixed exclusion
            ' list, sorted by name, and adds each name as a plain item to TS_cbo_Tables.
            Dim tables_dt As DataTable = BD.queryDataTable("SELECT Table_name as TablesName from information_schema.tables where table_schema ='" + BD._BDname + "' AND TABLE_NAME NOT IN ('Brand_Calc1','Brand_Calc2','Brand_Calc3','Brand_Calc4', 'Logs','X_Comp','VVSR_TAC','VVSR_PROCESSING','COM_IMP', 'Brand_TAC') Order by Table_name;")
            If tables_dt.Rows.Count > 0 Then
                For k As Integer = 0 To tables_dt.Rows.Count - 1
                    TS_cbo_Tables.ComboBox.Items.Add(tables_dt.Rows.Item(k).Item(0))
                Next
            End If
        Else
            ' Both branches fill SelectedItems from the same OUTL_LABEL rows, showing the text of
            ' the user's Language column or the english column when that text is empty. Only the
            ' branch for an empty Select box also resets Select_str_RT.
            If Select_str_RT.Text.Length = 0 Then

                FillComboBox(SelectedItems.ComboBox, BD.queryDataTable("Select NAMEID, if(" + Language + " = '',english," + Language + ") as disp from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
                Select_str_RT.Text = ""
            Else

                FillComboBox(SelectedItems.ComboBox, BD.queryDataTable("Select NAMEID, if(" + Language + " = '',english," + Language + ") as disp from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
            End If

        End If

        Flag = True


        'Load Array For Auto complete capability

        If tbAutoComplete IsNot Nothing Then
            tbAutoComplete.Clear()
            tbAutoComplete.Columns.Clear()
        End If

        ' Column 0 ("word") receives the display text and column 1 ("brand") the NAMEID, matching
        ' the indices used when rows are added below.
        Dim col As DataColumn
        col = New DataColumn()
        col.DataType = Type.[GetType]("System.String")
        col.ColumnName = "word" ' == Field Name
        tbAutoComplete.Columns.Add(col)
        col = Nothing

        col = New DataColumn()
        col.DataType = Type.[GetType]("System.String")
        col.ColumnName = "brand" ' == Field Name
        tbAutoComplete.Columns.Add(col)


        Dim tb As DataTable = BD.queryDataTable("Select NAMEID, if(" + Language + " = '',english," + Language + ") as disp from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;")

        ' Each label yields one row; NZ turns a null NAMEID into an empty string so the text
        ' column never receives a null.
        For Each dr As DataRow In tb.Rows
            Dim drNew As DataRow = tbAutoComplete.NewRow()
            drNew(0) = dr.Item("disp").ToString()
            drNew(1) = NZ(dr.Item("NAMEID"), "").ToString()
            tbAutoComplete.Rows.Add(drNew)
        Next

    End Sub

    ''' <summary>
    ''' Concatenates the clauses in SQL order, each keyword preceded by a space. Select and From are
    ''' always emitted, even when empty; the other four appear only when their box holds non-blank
    ''' text. Example: Select "a", From "t", Where "x=1", others blank and SET_VAR_TXT empty gives "
    ''' Select a From t Where x=1".
    ''' </summary>
    Private Function Build_Query() As String
        Dim QueryString As String = ""
        ' SET_VAR_TXT is prefixed verbatim unless it is exactly "0", so it must end in a way that
        ' lets " Select" follow it.
        If SET_VAR_TXT.Text <> "0" Then
            QueryString = NZ(SET_VAR_TXT.Text, "")
        End If
        QueryString = QueryString & " Select " & Select_str_RT.Text

        QueryString = QueryString & " From " & FROM_STR_RT.Text

        If Where_str.Text.Trim <> String.Empty Then
            QueryString = QueryString & " Where " & Where_str.Text
        End If

        If Groupby_str.Text.Trim <> String.Empty Then
            QueryString = QueryString & " Group by " & Groupby_str.Text
        End If

        If having_Str.Text.Trim <> String.Empty Then
            QueryString = QueryString & " Having " & having_Str.Text
        End If

        If Orderby_str.Text.Trim <> String.Empty Then
            QueryString = QueryString & " Order by " & Orderby_str.Text
        End If
        Return QueryString
    End Function

    ''' <summary>
    ''' Opens FrmQueryLoad modally and acts only when it returns a positive LoadQueryID. The chosen
    ''' ID and its source are copied into the form's fields so that TS_Mnu_Save later knows which
    ''' row to update.
    ''' </summary>
    Private Sub TS_mnu_load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_mnu_load.Click
        Dim Frm As New FrmQueryLoad
        Frm.StartPosition = FormStartPosition.CenterParent
        Frm.ShowDialog(Me)
        If Frm.LoadQueryID > 0 Then
            LoadQueryID = Frm.LoadQueryID
            sourceQueryID = Frm.sourceQueryID
            TS_Mnu_Save.Enabled = True
            Dim dt As DataTable
            'sourceQueryID is 1 it is a global query. If it is 2 it is a local query
            If sourceQueryID = 1 Then
                dt = BD.QueryView("select * from QUERIES where ID=" & Frm.LoadQueryID.ToString)
            Else
                ' A local query is read from a per-client table in DORVANEX_GENERIC_TBLS named
                ' QUERIES_ plus the CLIENT_NAME of the PRODS row with REF_PROD=1, hyphens removed;
                ' a client "AB-C" gives QUERIES_ABC.
                dt = BD.QueryView("select * from DORVANEX_GENERIC_TBLS.QUERIES_" & NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0).ToString.Replace("-", ""), "") & " where ID=" & Frm.LoadQueryID.ToString)

            End If
            ' Select and from are assigned directly, while the optional clauses pass through NZ so
            ' a null column shows as an empty box.
            Me.Text = " QUERY : " & dt.Rows(0).Item("Name")
            Select_str_RT.Text = dt.Rows(0).Item("select")
            FROM_STR_RT.Text = dt.Rows(0).Item("from")
            Where_str.Text = NZ(dt.Rows(0).Item("where"), "")
            Groupby_str.Text = NZ(dt.Rows(0).Item("Group_by"), "")
            having_Str.Text = NZ(dt.Rows(0).Item("HAving"), "")
            Orderby_str.Text = NZ(dt.Rows(0).Item("order_by"), "")
            ' Set_VARS is read only when the source table has that column; otherwise SET_VAR_TXT
            ' keeps whatever text it already held.
            If dt.Columns.Contains("Set_VARS") Then
                SET_VAR_TXT.Text = NZ(dt.Rows(0).Item("Set_VARS"), "")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only a query whose sourceQueryID is 1, meaning the shared QUERIES table, is overwritten in
    ''' place, and the row is found by LoadQueryID. Each box's text is escaped with
    ''' MySqlHelper.EscapeString before being placed between quotes.
    ''' </summary>
    Private Sub TS_Mnu_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Mnu_Save.Click
        'Update query
        If sourceQueryID = 1 Then
            BD.QueryUpdate("update  QUERIES set `select`=" & Chr(34) & MySqlHelper.EscapeString(Select_str_RT.Text) & Chr(34) & ",`from`=" & Chr(34) & MySqlHelper.EscapeString(FROM_STR_RT.Text) & Chr(34) & ",`where`=" & Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) & ",`order_by`=" & Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) & ",`group_by`=" & Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) & ",`having`=" & Chr(34) & MySqlHelper.EscapeString(having_Str.Text) & Chr(34) & ",`SET_VARS`='" & MySqlHelper.EscapeString(SET_VAR_TXT.Text) & "' " & " where ID=" & LoadQueryID & "")
        Else
            MsgBox("This query may be a regional query or it has not been previously saved. You cannot make changes in this query.  Use `save as` instead with a different name")
        End If

    End Sub

    ''' <summary>
    ''' An empty name, including the empty string InputBox returns on Cancel, shows a message and
    ''' saves nothing.
    ''' </summary>
    Private Sub TS_Mnu_SAVE_AS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Mnu_SAVE_AS.Click
        Dim name As String
        name = InputBox("Please enter the name of the query", "Name:    ")
        If name <> "" Then
            Dim newCodeQuery As Integer
            ' The new ID is the current maximum plus one; NZ turns the null max of an empty table
            ' into 0, so the first saved query gets ID 1.
            newCodeQuery = NZ(BD.QueryView("select max(ID) from QUERIES").Rows(0).Item(0), 0) + 1
            Dim Query_str As String
            'Insert Query
            Query_str = "insert into QUERIES values(" _
                & newCodeQuery _
                & "," & Chr(34) & MySqlHelper.EscapeString(name) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(Select_str_RT.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(FROM_STR_RT.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(Where_str.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(Orderby_str.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(Groupby_str.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(SET_VAR_TXT.Text) & Chr(34) _
                & "," & Chr(34) & MySqlHelper.EscapeString(having_Str.Text) & Chr(34) & ")"


            ' The insert has no column list, so the values must match the QUERIES column order:
            ' ID, name, select, from, where, order_by, group_by, SET_VARS, having.
            BD.QueryInsert(Query_str)
            ' From here the form treats the new row as a loaded global query, so a later Save
            ' updates it instead of inserting again.
            LoadQueryID = newCodeQuery
            sourceQueryID = 1
            TS_Mnu_Save.Enabled = True
            Me.Text = "QUERY : " & name
        Else
            MsgBox("Please do not leave this field empty.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Empties the clause boxes, disables Save, resets LoadQueryID and removes the grid's data
    ''' source and columns. SET_VAR_TXT and sourceQueryID keep their values.
    ''' </summary>
    Private Sub TS_Mnu_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Mnu_Clear.Click
        Where_str.Text = String.Empty
        Orderby_str.Text = String.Empty
        Groupby_str.Text = String.Empty
        having_Str.Text = String.Empty
        Select_str_RT.Text = String.Empty
        FROM_STR_RT.Text = String.Empty
        Where_str.Text = String.Empty
        Groupby_str.Text = String.Empty
        TS_Mnu_Save.Enabled = False
        Me.Text = "DORVANEX QUERY GENERATOR"
        LoadQueryID = 0

        With DataGridView1
            .ClearSelection()
            .DataSource = Nothing
            .Columns.Clear()
        End With

    End Sub

    ''' <summary>
    ''' Sends the built statement to BD.QueryViewDataSet and reports any exception's message as a
    ''' syntax error. The success message appears only when at least one result table comes back; a
    ''' statement that returns no table shows nothing at all.
    ''' </summary>
    Private Sub TS_Mnu_SyntaxT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Mnu_SyntaxT.Click
        Dim strSQL As String
        strSQL = Build_Query()
        Try
            Dim ds As DataSet = BD.QueryViewDataSet(strSQL)
            If ds.Tables.Count = 0 Then
            Else
                MsgBox("Syntax is okay")
            End If
            ds.Dispose()
        Catch ex As Exception
            MsgBox("Syntax error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves _myDORVANEXMap's view to the given point; the geocoding handler calls it before adding
    ''' a marker.
    ''' </summary>
    Private Sub CenterMap(lat As Double, lng As Double)
        _myDORVANEXMap.Position = New GMap.NET.PointLatLng(lat, lng)
    End Sub
    ''' <summary>
    ''' Writes grid edits back to the database through da, using the table in ds whose name equals
    ''' the FROM box text. EndCurrentEdit commits a cell edit still in progress so the update
    ''' includes it. Any exception is shown in a message box and the status label stays empty.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_MENUItem_SAVE_TABLE.Click
        TS_StatusLabel1.Text = ""
        Try

            Dim dt As DataTable
            dt = ds.Tables(FROM_STR_RT.Text)
            DataGridView1.BindingContext(dt).EndCurrentEdit()
            da.Update(dt)
            TS_StatusLabel1.Text = "Table Has been saved..."

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the outlets of highway 3, side 1, in RELATIVE_POSITION order and pairs each outlet
    ''' with the one before it. The first outlet therefore never receives a distance, and n rows
    ''' produce n-1 directions requests.
    ''' </summary>
    Private Sub TS_MENU_HIGHWAY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_MENU_HIGHWAY.Click
        Try
            Dim dt As DataTable = BD.QueryView("Select OUTL.OUTL_ID ,OUTL.OUTL_NAME, OUTL.P1_BR_NAME, OUTL.OUTL_NAME, MUNICIPIO, Departamento, HIGHWAY_OUTL.RELATIVE_POSITION, OUTL.LADO, OUTL.LATY_NUM " _
                                   & " From HIGHWAY_OUTL" _
                                   & " Inner Join OUTL on OUTL.OUTL_ID=HIGHWAY_OUTL.OUTL_ID " _
                                   & " Where(HIGHWAY_OUTL.HIGHWAY_ID = 3 And Side = 1) " _
                                   & " Order by RELATIVE_POSITION ")

            For i As Integer = 1 To dt.Rows.Count() - 1
                ' Coordinates are read again for both outlets of the pair on every pass, costing
                ' two extra queries per pair.
                Dim dt_temp As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & dt.Rows(i)("OUTL_ID"))
                Dim dt_tempP As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & dt.Rows(i - 1)("OUTL_ID"))

                Dim start As New GMap.NET.PointLatLng(dt_tempP.Rows(0).Item(0), dt_tempP.Rows(0).Item(1))
                Dim finish As New GMap.NET.PointLatLng(dt_temp.Rows(0).Item(0), dt_temp.Rows(0).Item(1))


                Dim dTRAVEL_INFO As GMap.NET.GDirections = Nothing

                Dim resultRoute As GMap.NET.WindowsForms.GMapRoute = Nothing

                Dim status As GMap.NET.DirectionsStatusCode = GMap.NET.DirectionsStatusCode.ZERO_RESULTS
                GMap.NET.MapProviders.GMapProviders.GoogleMap.ApiKey = "YOUR_GOOGLE_MAPS_API_KEY"
                ' GetDirections returns a status code and fills dTRAVEL_INFO through its ByRef
                ' first argument.
                status = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetDirections(dTRAVEL_INFO, start, finish, False, False, False, True, True)

                ' Any status other than OK skips the update and leaves that outlet's stored
                ' DISTANCE_PREV as it was. InvariantCulture keeps a dot as the decimal separator
                ' in the SQL text.
                If status = GMap.NET.DirectionsStatusCode.OK Then
                    ' For KM the DistanceValue is divided by 1000, otherwise by 1609.344, and
                    ' rounded to 3 decimals, e.g. 16093.44 gives 16.093 or 10.
                    BD.QueryUpdate("Update HIGHWAY_OUTL SET HIGHWAY_OUTL.DISTANCE_PREV =" & Convert.ToString(If(My.Settings.TA_UNIT = "KM", LA_DEMAND.DORVANEXRound(dTRAVEL_INFO.DistanceValue / 1000, 3), LA_DEMAND.DORVANEXRound(dTRAVEL_INFO.DistanceValue / 1609.344, 3)), CultureInfo.InvariantCulture) & " Where OUTL_ID=" & dt.Rows(i)("OUTL_ID") & "; ")
                End If

            Next

            MsgBox("Finished")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Geocodes only the first row that is ticked in Selected_Item and has a non-empty Address,
    ''' centres the map and adds a green marker, then leaves. "Search concluded" therefore appears
    ''' only when no row qualified.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles TS_MNU_Item_FindAddress.Click
        Try
            TS_StatusLabel1.Text = "Search starts..."

            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim isSelected As Boolean = row.Cells("Selected_Item").Value

                If isSelected Then
                    If Convert.ToString(row.Cells("Address").Value).Length <> 0 Then
                        Dim status As GMap.NET.GeoCoderStatusCode = GMap.NET.GeoCoderStatusCode.UNKNOWN_ERROR
                        Dim pointList As List(Of GMap.NET.PointLatLng) = Nothing
                        Dim esd As String
                        esd = Geocode.GetLatLon(row.Cells("Address").Value)
                        ' GetLatLon's result is split on commas, with the first part parsed as
                        ' latitude and the second as longitude in invariant culture.
                        Dim words() As String = esd.Split(New Char() {","c})

                        CenterMap(Double.Parse(words(0), CultureInfo.InvariantCulture), Double.Parse(words(1), CultureInfo.InvariantCulture))
                        Dim _myDORVANEXMarker1 = New GMap.NET.WindowsForms.Markers.GMarkerGoogle((New GMap.NET.PointLatLng(Double.Parse(words(0), CultureInfo.InvariantCulture), Double.Parse(words(1), CultureInfo.InvariantCulture))), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green) With {
                            .ToolTipText = row.Cells("Address").Value
                        }
                        objectsMark.Markers.Add(_myDORVANEXMarker1)
                        Exit Sub
                    End If
                End If
            Next

            TS_StatusLabel1.Text = "Search concluded..."
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' F1 opens the help page through the system's default handler; if the start fails, a message
    ''' is shown instead.
    ''' </summary>
    Private Sub frmQueryGeneratorProd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Try

                Process.Start("https://planner-help.example/Planner/HELP/")
            Catch ex As Exception
                MsgBox("Help could not be initialized.")
            End Try
        End If
    End Sub

End Class
