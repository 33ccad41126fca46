' Handles the grid's context-menu actions, the toolbar actions and the query-builder events of the
' query form. Grid actions work on the row under mouseLocation. Geocoding and map-centre capture
' write into that row's LATY_NUM and LONX_NUM cells, and the script export and next-row stepping
' read those cells back. The column picker is fed from tbAutoComplete as the user types, and
' choosing a table reloads the picker from INFORMATION_SCHEMA. The shared focusIn value decides
' which query text box (select, from, where, orderby, groupby) receives each picked name.
Imports System.Runtime.InteropServices
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Globalization
Imports System.Threading
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Text
Imports System.Reflection
Imports System.Linq
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Geocodes the full address of the row under the mouse with the GMap.NET Google provider. If
    ''' that fails, it retries with only city, state and country, so a bad street still places the
    ''' outlet at its city. Whichever lookup succeeds adds a green marker and a blue dot, recentres
    ''' the map and stores the point in the row.
    ''' </summary>
    Private Sub PlotToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PlotToolStripMenuItem2.Click
        Try


            Dim Address As String = DataGridView1.Rows(mouseLocation.RowIndex).Cells("ADDRESS").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("City").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("State").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("Country").Value
            ' When all four cells are empty, the joined text is just ",,,", which becomes empty
            ' once the commas are stripped, so no lookup is attempted.
            If Address.Replace(",", "").Trim() = "" Then
                MsgBox("Outlet's Address is missing...")
                Return
            End If

            Dim status As GeoCoderStatusCode = Nothing
            ' GetPoint fills status by reference, and the point is used only when it has a value
            ' and status is OK.
            Dim pointLatLng = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(Address, status)

            If pointLatLng.HasValue AndAlso status = GeoCoderStatusCode.OK Then

                Dim marker2 As GMapMarker = New GMarkerGoogle(pointLatLng.Value, GMarkerGoogleType.green) With {
                    .ToolTipText = Address
                }


                objectsMark.Markers.Add(marker2)
            Else
                Address = DataGridView1.Rows(mouseLocation.RowIndex).Cells("City").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("State").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("Country").Value

                ' Resets status so the test below reflects only the fallback lookup.
                status = GeoCoderStatusCode.UNKNOWN_ERROR
                pointLatLng = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(Address, status)

                If pointLatLng.HasValue AndAlso status = GeoCoderStatusCode.OK Then

                    Dim marker2 As GMapMarker = New GMarkerGoogle(pointLatLng.Value, GMarkerGoogleType.green) With {
                        .ToolTipText = Address
                    }


                    objectsMark.Markers.Add(marker2)
                Else
                    MsgBox("Address not found")
                    ' Returning here keeps the code below from reading pointLatLng.Value when no
                    ' point was found.
                    Return

                End If
            End If

            ' At this point Address holds the text of whichever lookup succeeded, so the tooltips
            ' show the address that was actually matched.
            _myDORVANEXMap.Position = New PointLatLng(pointLatLng.Value.Lat, pointLatLng.Value.Lng)


            Dim marker As GMapMarker = New GMarkerGoogle(pointLatLng.Value, GMarkerGoogleType.blue_dot) With {
                .ToolTipText = Address
            }


            objectsMark.Markers.Add(marker)

            ' The map position was just set to the found point, so the row receives the geocoded
            ' coordinates, which Create_New_EDS later exports.
            DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value = _myDORVANEXMap.Position.Lat
            DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value = _myDORVANEXMap.Position.Lng
            _myDORVANEXMap.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles TS_btn_leaflet.Click
        Dim myLeaflet As New frm_Leaflet
        myLeaflet.Show()
    End Sub
    Private Sub NewSiteSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewSiteSearchToolStripMenuItem.Click
        Create_New_EDS()
    End Sub
    ''' <summary>
    ''' Writes two SQL scripts for grid rows whose Selected_Item box is ticked: a multi-row REPLACE
    ''' INTO TACTIC in the NSS_TACTIC file and a multi-row INSERT INTO OUTL_TAC in the NSS_OUTL_TAC
    ''' file. Both files are named after Market_Name in the folder from the settings. The scripts
    ''' are only written here, not executed. Per-row values come from the grid, and the remaining
    ''' columns come from the first row of the NEW SITE SEARCH template.
    ''' </summary>
    Private Sub Create_New_EDS()
        Dim sw As System.IO.StreamWriter = Nothing
        Dim swOutlets As System.IO.StreamWriter = Nothing
            Try
            ' FileMode.Create truncates an existing file, so each run replaces the market's
            ' previous script.
            Dim fs As New System.IO.FileStream(My.Settings.SettingPermissFolder & "NSS_TACTIC " & Market_Name & ".csv", System.IO.FileMode.Create, System.IO.FileAccess.Write)
            sw = New System.IO.StreamWriter(fs, System.Text.Encoding.UTF8)

            Dim fsOutlets As New System.IO.FileStream(My.Settings.SettingPermissFolder & "NSS_OUTL_TAC " & Market_Name & ".csv", System.IO.FileMode.Create, System.IO.FileAccess.Write)
            swOutlets = New System.IO.StreamWriter(fsOutlets, System.Text.Encoding.UTF8)
            Dim tbTemplate = New DataTable
            tbTemplate = queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NEW SITE SEARCH"";")
            ' With no template row, both writers are closed and the files, already created, are
            ' left empty.
            If tbTemplate.Rows.Count = 0 Then
                MsgBox("The New Site Search Template is empty. Please populate it before running this option.")
                sw.Close()
                swOutlets.Close()
                Exit Sub
            End If

            Dim dr = tbTemplate.Rows(0)
            ' New outlet IDs continue from the highest OUTL_ID across OUTL and OUTL_TAC together,
            ' so they clash with neither table. NZ turns a null MAX into 0. For example, a max of
            ' 500 gives 501 to the first ticked row and 502 to the second.
            Dim New_EDS_ID As Integer = NZ(QueryView("Select Max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0), 0)
            ' Tactic IDs continue in the same way from TACTIC's highest ID, one per ticked row.
            Dim New_TACTIC_ID As Integer = NZ(QueryView("Select Max(TACTIC_ID) from TACTIC;").Rows(0).Item(0), 0)
            Dim num = 0

            ' The header is written once, and each ticked row appends one tuple below it.
            sw.WriteLine("Replace Into TACTIC (UserID, TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values ")

            For Each dgr As DataGridViewRow In DataGridView1.Rows
                Dim isChecked As Boolean = dgr.Cells("Selected_Item").Value
                If isChecked Then
                    New_EDS_ID += 1
                    New_TACTIC_ID += 1
                    num = num + 1

                    ' num counts the rows written, and every tuple except the first gets a leading
                    ' comma so the lines form one VALUES list. For example, the first row writes
                    ' "(uid, 11, 'NSS_501', ...)" and the second writes ",(uid, 12, 'NSS_502',
                    ' ...)". TACTIC_DESC carries the outlet ID, which links each tactic to its
                    ' outlet.
                    sw.WriteLine(If(num = 1, "", ",") & "(" & ApplicationUserID & ", " & New_TACTIC_ID & ", 'NSS_" & New_EDS_ID & "', 'NewSiteSearch','NSS')")

                    Dim tmpSTR = " Insert Into OUTL_TAC ("
                    Dim BaseSTR As String = "("
                    ' Copying starts at column index 2, so the template's first two columns are
                    ' never written. Each branch appends one name to tmpSTR and one value to
                    ' BaseSTR, which keeps the column list and the value list in the same order.
                    For icol = 2 To tbTemplate.Columns.Count - 1
                        ' se require usar nz para tomar el 0 en caso de que sea vacio el campo del dgv,de lo contrario da error para hacer update
                        If tbTemplate.Columns(icol).ColumnName = "ID" Then
                            Continue For
                        Else
                            If tbTemplate.Columns(icol).ColumnName = "Tac_Type" Then
                                tmpSTR += " Tac_Type,"
                                ' Tac_Type is fixed at 2 for these rows, whatever the template
                                ' holds.
                                BaseSTR += "2,"
                            ElseIf tbTemplate.Columns(icol).ColumnName = "ADDRESS_PRIMARY" Then
                                tmpSTR += "Address_Primary,"
                                ' Text values are escaped with MySqlHelper.EscapeString and
                                ' wrapped in single quotes.
                                BaseSTR &= "'" & MySqlHelper.EscapeString(Convert.ToString(dgr.Cells("ADDRESS").Value)) & "',"
                            ElseIf tbTemplate.Columns(icol).ColumnName = "ADDRESS1_BARRIER" Then
                                tmpSTR += " ADDRESS1_BARRIER,"
                                ' Barrier and traffic values are written unquoted through
                                ' SqlNumberLiteral, so an empty or non-numeric cell becomes NULL.
                                BaseSTR &= SqlNumberLiteral(dgr.Cells("BARRIER").Value) & ", "
                            ElseIf tbTemplate.Columns(icol).ColumnName = "DEPARTAMENTO" Then
                                tmpSTR += " DEPARTAMENTO,"
                                BaseSTR &= "'" & MySqlHelper.EscapeString(Convert.ToString(dgr.Cells("Departamento").Value)) & "', "
                            ElseIf tbTemplate.Columns(icol).ColumnName = "MUNICIPIO" Then
                                tmpSTR += " MUNICIPIO,"
                                BaseSTR &= "'" & MySqlHelper.EscapeString(Convert.ToString(dgr.Cells("Municipio").Value)) & "', "
                            ElseIf tbTemplate.Columns(icol).ColumnName = "ADDRESS1_TRAFFIC" Then
                                tmpSTR += " ADDRESS1_TRAFFIC,"
                                BaseSTR &= SqlNumberLiteral(dgr.Cells("GASOLINE_TRAFFIC").Value) & ", "
                            ElseIf tbTemplate.Columns(icol).ColumnName = "DSL_ADR1_AADT_TRAFF" Then
                                tmpSTR += " DSL_ADR1_AADT_TRAFF,"
                                BaseSTR &= SqlNumberLiteral(dgr.Cells("DIESEL_TRAFFIC").Value) & ", "
                            Else 'para los datos normales
                                tmpSTR = tmpSTR & tbTemplate.Columns(icol).ColumnName & ","
                                ' Every other column takes the template's value, and NZ makes a
                                ' null template field into '0'.
                                BaseSTR &= "'" & MySqlHelper.EscapeString(Convert.ToString(NZ(dr.Item(icol), 0))) & "',"
                            End If
                        End If
                    Next
                    ' se agrega aparte pues son dato s sin quotes
                    BaseSTR += New_EDS_ID & ","
                    ' OUTL_ID, TACTIC_ID, LONX_NUM and LATY_NUM come after all template columns,
                    ' in the same order in both lists.
                    tmpSTR += "OUTL_ID,"

                    ' se genera una tactica por pdv
                    tmpSTR += "TACTIC_ID,"
                    BaseSTR += New_TACTIC_ID & ","

                    ' se agrega al base los datos del dgv por si hay cambios
                    tmpSTR += " LONX_NUM,"
                    ' The invariant culture makes the decimal separator a dot in any locale, for
                    ' example -74.08 rather than -74,08. CDbl throws on an empty cell, and the
                    ' Catch below handles it.
                    BaseSTR &= CDbl(dgr.Cells("LONX_NUM").Value).ToString(CultureInfo.InvariantCulture) & ","
                    tmpSTR += " LATY_NUM"
                    BaseSTR &= CDbl(dgr.Cells("LATY_NUM").Value).ToString(CultureInfo.InvariantCulture)

                    ' The column list is written only with the first row, since every row builds
                    ' the same list from the same template.
                    If num = 1 Then swOutlets.WriteLine(tmpSTR & ") Values ")
                    swOutlets.WriteLine(If(num = 1, "", ",") & BaseSTR & ")")
                End If
            Next
            sw.Close()
            swOutlets.Close()

            MsgBox("get new msgbox")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Closes the writers on failure so the files are released. The null checks cover a
            ' failure that happens before a writer was created.
            If sw IsNot Nothing Then sw.Close()
            If swOutlets IsNot Nothing Then swOutlets.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the text for an unquoted SQL number. Nothing, DBNull and non-numeric input all give
    ''' the literal NULL.
    ''' </summary>
    Private Function SqlNumberLiteral(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then
            Return "NULL"
        End If
        Return Convert.ToString(value)
    End Function


    ''' <summary>
    ''' While Flag is set, appends the picked column to the query text box named by focusIn. It
    ''' returns early when SelectedValue is a DataRow or when reading it throws. The suggestion list
    ''' is hidden at the end even when Flag is off.
    ''' </summary>
    Private Sub SelectItems_SelectedValueChanged(sender As Object, e As EventArgs) Handles SelectedItems.SelectedIndexChanged
        If Flag Then
            Try
                If TypeOf SelectedItems.ComboBox.SelectedValue Is DataRow Then
                    Exit Sub
                End If

            Catch ex As Exception

                Exit Sub
            End Try


            ' For users other than DORVANEX, each column is aliased with its position in the list.
            ' The third item, for example, is appended as "col as '2'".
            If focusIn = "select" And ApplicationEmpresaUser <> "DORVANEX" Then
                With Select_str_RT
                    If .Text = String.Empty Then
                        .Text = .Text & SelectedItems.Text & " as '" & SelectedItems.SelectedIndex.ToString & "'"
                    Else
                        .Text = .Text & ", " & SelectedItems.Text & " as '" & SelectedItems.SelectedIndex.ToString & "'"
                    End If
                    .Focus()
                    ' Moving the caret to the end lets further typing continue after the appended
                    ' name.
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "select" And ApplicationEmpresaUser = "DORVANEX" Then
                With Select_str_RT
                    If .Text = String.Empty Then
                        .Text = .Text & SelectedItems.Text
                    Else
                        .Text = .Text & ", " & SelectedItems.Text
                    End If
                    .Focus()
                    .SelectionStart = .TextLength

                End With
            ElseIf focusIn = "where" Then
                With Where_str
                    If .Text = String.Empty Then
                        ' WHERE, ORDER BY and GROUP BY take SelectedValue, whereas SELECT takes
                        ' the display text.
                        .Text = .Text & SelectedItems.ComboBox.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectedItems.ComboBox.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "orderby" Then
                With Orderby_str
                    If .Text = String.Empty Then
                        .Text = .Text & SelectedItems.ComboBox.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectedItems.ComboBox.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            ElseIf focusIn = "groupby" Then
                With Groupby_str
                    If .Text = String.Empty Then
                        .Text = .Text & SelectedItems.ComboBox.SelectedValue.ToString
                    Else
                        .Text = .Text & ", " & SelectedItems.ComboBox.SelectedValue.ToString
                    End If
                    .Focus()
                    .SelectionStart = .TextLength
                End With
            End If
        End If
        ListBox1.Visible = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Copies the clicked suggestion into the picker and hides the list.
        SelectedItems.Text = ListBox1.SelectedItem.ToString
        ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Escape in the picker hides the suggestions and clears the typed text. The base call still
    ''' runs, so the key is processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Dim PartNo_col As Integer
        PartNo_col = -22 ' hidden part_no que se llena, pues viene de EDS

        If SelectedItems.Focused = True Then
            If keyData = Keys.Escape Then
                ListBox1.Visible = False
                SelectedItems.Text = ""
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Rebuilds the suggestion list on each key release. Escape and the navigation keys return
    ''' before the list is cleared, so moving the caret keeps the current suggestions. Matching is a
    ''' contains-style LIKE on word, sorted ascending. Single quotes are doubled so the DataTable
    ''' filter stays valid, for example O'Hara becomes 'O''Hara'.
    ''' </summary>
    Private Sub cboOutlets_KeyUp(sender As Object, e As KeyEventArgs) Handles SelectedItems.KeyUp
        If e.KeyCode = Keys.Escape Then
            ListBox1.Visible = False
            Exit Sub
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            ListBox1.Visible = False
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Exit Sub
        End If

        ListBox1.Items.Clear()

        Dim Found As Integer = tbAutoComplete.Select("word like '%" & SelectedItems.Text.Replace("'", "''") & "%'", "word asc").Count

        For Each row As DataRow In tbAutoComplete.Select("word like '%" & SelectedItems.Text.Replace("'", "''") & "%'", "word asc")
            ' Each item gets an icon key from Key_Num, using the row's brand (null becomes empty)
            ' and Active_Product.
            ListBox1.Items.Add(New ListBoxIconItem(row("word"), Key_Num(NZ(row("brand"), ""), Active_Product)))
        Next
        Dim dropdown_width As Double = SelectedItems.ComboBox.DropDownWidth + 20
        ' With exactly one match, only visibility, item height and width are set, and the height
        ' is left unchanged.
        If Found = 1 Then
            With ListBox1
                .ItemHeight = 26
                .Visible = True
                .Width = dropdown_width
            End With
        ElseIf Found > 1 Then
            ListBox1.Visible = True

            ' The height is capped at 26 rows, which gives 26*26+10 = 686 pixels. Three matches
            ' give 88.
            If Found > 26 Then Found = 26
            With ListBox1
                .Height = (26 * Found) + 10
                .ItemHeight = 26
                .BringToFront()
                .Width = dropdown_width
            End With
        End If
    End Sub

    Private Sub ToolStripCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CkBX_Layer.CheckedChanged
        ' The layer name box and the create button show only while the box is checked.
        TS_TXT_LAYER_NAME.Visible = TS_CkBX_Layer.Checked
        TS_BTN_CREATE_LAYER.Visible = TS_CkBX_Layer.Checked
    End Sub

    ''' <summary>
    ''' When focusIn is "from", appends the chosen table to the FROM text. It then loads that
    ''' table's column names into the picker. The picker is replaced only when columns are found, so
    ''' an unknown name keeps the previous list.
    ''' </summary>
    Private Sub TS_cbo_Tables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TS_cbo_Tables.SelectedIndexChanged
        Dim tb As DataTable
        Try
            If TypeOf SelectedItems.ComboBox.SelectedValue Is DataRow Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        If focusIn = "from" Then
            With FROM_STR_RT
                If .Text = String.Empty Then
                    .Text = .Text & TS_cbo_Tables.Text.ToString
                Else
                    .Text = .Text & ", " & TS_cbo_Tables.Text.ToString
                End If
                .Focus()
                .SelectionStart = .TextLength
            End With

        End If

        If TS_cbo_Tables.Text.Length > 0 Then
            ' The table name is escaped before it is embedded. A table with this name in any
            ' schema matches.
            tb = queryDataTable("SELECT * FROM `INFORMATION_SCHEMA`.`COLUMNS` WHERE TABLE_NAME='" & MySqlHelper.EscapeString(TS_cbo_Tables.Text) & "';")
            If tb.Rows.Count > 0 Then
                SelectedItems.ComboBox.Items.Clear()
                For i = 0 To tb.Rows.Count - 1
                    SelectedItems.ComboBox.Items.Add(tb.Rows(i).Item("COLUMN_NAME"))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the map centre in the row under the mouse. Only the LATY_NUM column's presence is
    ''' checked.
    ''' </summary>
    Private Sub GetCoordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetCoordsToolStripMenuItem.Click
        Try
            If DataGridView1.Columns.Contains("LATY_NUM") Then
                DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value = _myDORVANEXMap.Position.Lat
                DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value = _myDORVANEXMap.Position.Lng
            Else
                MsgBox("This function requires LATY_NUM and LONX_NUM to be part of the DGV...")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the row below the current one and centres the map on its stored coordinates. On the
    ''' last row nothing happens.
    ''' </summary>
    Private Sub ToolStripButton2_Click_2(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Dim nIndex As Integer
        nIndex = DataGridView1.CurrentRow.Index + 1
        If nIndex <= DataGridView1.Rows.Count - 1 Then

            Dim row As DataGridViewRow = DataGridView1.Rows(CInt(nIndex))

            DataGridView1.CurrentCell = row.Cells(0)
            DataGridView1.Rows(CInt(nIndex)).Selected = True

            _myDORVANEXMap.Position = New PointLatLng(Convert.ToDouble(DataGridView1.Rows(CInt(nIndex)).Cells("LATY_NUM").Value, System.Globalization.CultureInfo.InvariantCulture), Convert.ToDouble(DataGridView1.Rows(CInt(nIndex)).Cells("LONX_NUM").Value, System.Globalization.CultureInfo.InvariantCulture))
        End If

    End Sub

    ''' <summary>
    ''' Inserts a new OUTL record at the map centre, using the address and brand of the row under
    ''' the mouse. It then places a marker for the new record. The new ID is MAX(ID)+1, so an empty
    ''' table gives 1.
    ''' </summary>
    Private Sub InsertNewOutletstoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertNewOutletstoreToolStripMenuItem.Click
        If DataGridView1.Columns.Contains("LATY_NUM") And DataGridView1.Columns.Contains("LONX_NUM") Then
            Dim New_OUTL_ID As String = NZ(QueryView("select max(ID) from OUTL ").Rows(0).Item(0), 0) + 1
            Dim brand As String = ""
            If DataGridView1.Columns.Contains("Brand") Then
                brand = Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("Brand").Value)
            End If
            Dim safeAddress As String = MySqlHelper.EscapeString(Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("Address").Value))
            ' If(brand, "") turns a null brand into empty text before escaping.
            Dim safeBrand As String = MySqlHelper.EscapeString(If(brand, ""))
            Dim sQuery = "Insert into OUTL (OUTL_ID, Address, P1_BR_NAME, P2_BR_NAME, LATY_NUM, LONX_NUM) VALUES (" & New_OUTL_ID & " , " & "'" & safeAddress & "'" & " , " & "'" & safeBrand & "'" & " , " & "'" & safeBrand & "'" & " , " & _myDORVANEXMap.Position.Lat.ToString(CultureInfo.InvariantCulture) & " , " & _myDORVANEXMap.Position.Lng.ToString(CultureInfo.InvariantCulture) & ");"
            QueryInsert(sQuery)

            Dim im As Bitmap

            ' Uses a logo PNG named after the brand when one exists, and otherwise the generic
            ' marker.png.
            If System.IO.File.Exists(Logos_Dir & brand & ".png") Then
                im = TryCast(Bitmap.FromFile(Logos_Dir & brand & ".png"), Bitmap)
            Else
                im = TryCast(Bitmap.FromFile(Logos_Dir & "marker.png"), Bitmap)
            End If

            Dim m As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(_myDORVANEXMap.Position.Lat, _myDORVANEXMap.Position.Lng), im, False)

            Outlet_Overlay.Markers.Add(m)
            'tag a outl marker
            With Outlet_Overlay.Markers(Outlet_Overlay.Markers.Count - 1)
                ' The tag packs the type, the new ID and the marker's index in the overlay. For
                ' example, "OUTLET|501|12" marks the thirteenth marker.
                .Tag = "OUTLET" & "|" & New_OUTL_ID & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(m)
                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                .ToolTipText = "New Outl" + vbCrLf + New_OUTL_ID
                .Size = New Size(20, 20)
                .IsVisible = True
            End With

            TS_StatusLabel1.Text = "Outlet/Store " & New_OUTL_ID & " was added successfully"

        Else
            MsgBox("This function requires LATY_NUM and LONX_NUM to be part of the DGV...")

        End If

    End Sub

End Class
