' Lists the stores assigned to the current user's territory in a grid, colours each one by whether
' a surveyor is recorded, and plots them on a map control passed in through INI. INI must be
' called before the form loads, because the load handler and the Mapa menu item use the stored map
' control. Load checks the territory, binds the query rows, numbers the row headers, then clears
' and redraws the store markers and the territory outline. The context-menu items act on the row
' last under the mouse, which the CellMouseEnter handler tracks, to recentre the map or to open
' photo, survey-data or street-view forms for that store.
Imports GMap.NET.WindowsForms
Imports GMap.NET

Public Class frm_SurveyReport
    Dim _myDORVANEXMap As GMapControl
    ''' <summary>
    ''' Stores the map control used to draw the territory and to recentre on a store; no other
    ''' member sets it.
    ''' </summary>
    Sub INI(ByVal mymap As GMapControl)
        _myDORVANEXMap = mymap
    End Sub

    Private Sub frm_SurveyReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String
        Dim dtsqlData As DataTable

        ' Stops before any grid or map work when the territory has no rows in TERRITORY_OUTL, so
        ' markers and polygons from an earlier run stay as they were.
        If BD.QueryView("Select AREA_ID  From (TERRITORY_OUTL) Where TERRITORY_OUTL.Area_ID=" & ApplicationUserTerritory).Rows.Count = 0 Then
            MsgBox("The territory of " & ApplicationUserName & " does not have Stores assigned in list")
            Exit Sub
        End If

        ' Finished is the eleventh selected column (index 10). It holds はい when SURVEYOR is not
        ' empty and いいえ otherwise, and the colouring loop reads it by position, so reordering this
        ' select list changes which column is tested.
        SQL = "Select OUTL.OUTL_ID, OUTL_NAME, EX_KANJI_BRAND, OUTL.ADDRESS_1, OUTL.ADDRESS_2, OUTL.EX_TYPE_BUSINESS_NAME, " &
            " LATY_NUM, LONX_NUM, Surveyor, SRVY_DATE, if(OUTL.SURVEYOR<>'','はい','いいえ') As Finished " &
            " From OUTL Inner Join TERRITORY_OUTL on OUTL.OUTL_id=TERRITORY_OUTL.OUTL_ID Where(TERRITORY_OUTL.Area_ID = " & ApplicationUserTerritory & ")"

        dtsqlData = BD.queryDataTable(SQL)

        If dtsqlData.Rows.Count > 0 Then

            With DataGridView1

                .DataSource = dtsqlData

                For c = 0 To .ColumnCount - 1
                    ' Only the header text changes; the code below still refers to columns by
                    ' their database names, such as OUTL_ID.
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next

                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ''Configura el portapapeles
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

                .EndEdit()
                .Refresh()
                .Parent.Refresh()
                .ClearSelection()
                ' Clearing the selection and the current cell leaves no row highlighted after
                ' binding.
                .CurrentCell = Nothing

            End With

            ApplyNumber2AllRows()

            ''Colorear las filas de encuestados
            Dim SrowsCount As Integer = dtsqlData.Rows.Count - 1

            ' Rows are walked by index up to the table's count minus one, which assumes the grid
            ' shows the table rows in the same order. A store whose Finished value is はい or Yes
            ' gets blue text in its first column; any other value gives red.
            For Current_Row = 0 To SrowsCount

                With Me.DataGridView1

                    If (.Item(10, Current_Row).Value = "はい" Or .Item(10, Current_Row).Value = "Yes") Then

                        .Item(0, Current_Row).Style.ForeColor = Color.Blue
                    Else
                        .Item(0, Current_Row).Style.ForeColor = Color.Red

                    End If

                End With
            Next

        Else
            MsgBox(Translated_Str("This user's territory has no stores."))
            Exit Sub
        End If
        Dim current_color As Color = Color.Red

        ' Clears markers left in objects by an earlier run before this territory's stores are
        ' plotted.
        If objects.Markers.Count > 0 Then objects.Markers.Clear()


        For Each myRow As DataRow In dtsqlData.Rows

            Dim currentTerritory = NZ(myRow.Item("SURVEYOR"), "")

            ' Marker colour follows the same rule as the grid: an empty SURVEYOR gives red, and
            ' anything else gives blue.
            If currentTerritory = "" Then
                current_color = Color.Red
            Else
                current_color = Color.Blue
            End If

            ' LATY_NUM is passed as the latitude and LONX_NUM as the longitude, because
            ' PointLatLng takes latitude first.
            Outlet_Square_Theme(New PointLatLng(myRow("LATY_NUM"), myRow("LONX_NUM")), "", current_color, NZ(myRow.Item("OUTL_ID"), ""), NZ(myRow.Item("OUTL_NAME"), ""), 23, 0)
        Next


        'dibuja el territorio
        Dim dtable As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM  From OUTL " &
            " Inner Join TERRITORY_OUTL on OUTL.OUTL_id=TERRITORY_OUTL.OUTL_ID Where(TERRITORY_OUTL.Area_ID = " & ApplicationUserTerritory & ")")

        ' The polygons and markers in polygons are emptied before the outline is drawn from the
        ' territory's store coordinates and labelled "SVT " plus the territory id.
        polygons.Polygons.Clear()
        polygons.Markers.Clear()
        Draw_Center_Polygon_Hull(_myDORVANEXMap, True, dtable, polygons, ApplicationUserTerritory, "SVT " & ApplicationUserTerritory)
    End Sub
    'Darle formato tipo Excel
    Sub ApplyNumber2AllRows()
        ''Aplicar número a la fila cabecera

        For c = 0 To Me.DataGridView1.Rows.Count - 1
            ' Row headers get 1-based numbers: for example, the row at index 2 shows 3.
            Me.DataGridView1.Rows(c).HeaderCell.Value = String.Format("{0}", (c + 1).ToString)
        Next


    End Sub
    ''' <summary>
    ''' Last cell the mouse entered. The context-menu handlers use its RowIndex as the target row,
    ''' and it stays Nothing until the pointer enters a cell.
    ''' </summary>
    Private mouseLocation As DataGridViewCellEventArgs

    Private Sub dataGridView_CellMouseEnter(sender As Object, location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub

    Private Function HoveredRowHasID() As Boolean
        ' The header row reports a RowIndex of -1, so a pointer last over the column headers gives
        ' False.
        If mouseLocation Is Nothing OrElse mouseLocation.RowIndex < 0 Then Return False
        Dim v As Object = Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value
        Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso v.ToString <> ""
    End Function
    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim mTable As New DataTable
        Dim SQL As String = ""
        Dim myrow As DataRow

        ' When both columns exist, an ID1 column takes precedence over OUTL_ID.
        If Me.DataGridView1.Columns.Contains("ID1") Then
            SQL = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString & ";"
        ElseIf Me.DataGridView1.Columns.Contains("OUTL_ID") Then
            If Not HoveredRowHasID() Then Exit Sub

            SQL = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & CInt(Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value).ToString & ";"

        Else
            MsgBox("This action requieres that the Query contains a column ID1 or OUTL_ID...Exiting.")
            Exit Sub
        End If
        mTable = BD.queryDataTable(SQL)

        If mTable.Rows.Count > 0 Then
            myrow = mTable.Rows(0)
            Try

                ' Only the first returned row is used. If parsing fails, the error is shown in a
                ' message box and the map does not move.
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(myrow.Item("LATY_NUM")), Double.Parse(myrow.Item("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        If Not HoveredRowHasID() Then Exit Sub
        ' Assigning the cell value to an Integer converts it implicitly.
        Dim ID As Integer = Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value
        Dim fotos_vta As New MyPhotos1
        fotos_vta.iniID(ID, _myDORVANEXMap)
        fotos_vta.Show()
    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click

        If Not HoveredRowHasID() Then Exit Sub
        Dim ID As Integer = Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value

        ' Model chooses which survey form opens. For LAGAS with version_RO_FORM equal to 1, the
        ' two-tab form opens without receiving the store id.
        If Model = "JPCST" Then
            Dim current_form As New frmJP_Survey
            current_form.iniID(ID, _myDORVANEXMap)
            current_form.Show()
        ElseIf Model = "LAGAS" Then
            If version_RO_FORM = 1 Then
                Dim frmLagas_2Tabs As New frmLAGAS_2Tabs()
                frmLagas_2Tabs.Show()
            Else
                Dim current_form As New frmLA_GAS_SURVEY
                current_form.iniID(ID, _myDORVANEXMap)
                current_form.Show()
            End If
        Else
            MsgBox("No RO form for current study")
        End If

    End Sub

    Private Sub StreetViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreetViewToolStripMenuItem.Click
        If Not HoveredRowHasID() Then Exit Sub
        Dim ID As Integer = Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value
        Dim SQL As String = "SELECT LONX_NUM, LATY_NUM, OUTL_NAME, EX_KANJI_BRAND from OUTL where OUTL_ID= " & ID.ToString & ";"
        Dim mTable As DataTable

        mTable = BD.queryDataTable(SQL)

        Dim StreetView As New FrmStreetViewGoogle()
        ' The coordinates are narrowed to Single before they are passed to the street-view form.
        StreetView.ini_(CSng(mTable.Rows(0).Item("LATY_NUM")), CSng(mTable.Rows(0).Item("LONX_NUM")), CInt(Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("OUTL_ID").Value.ToString))

        ' The caption that changes is this report's own, not the street-view form's.
        Me.Text = "DORVANEX ID: " & ID.ToString & "  Name: " & NZ(mTable.Rows(0).Item("OUTL_NAME"), "")
        StreetView.Width = Me.Width

        StreetView.Height = Me.Height
        StreetView.Show()
        ' Position and size are set to match the report, so the street-view form covers it
        ' exactly.
        StreetView.Top = Me.Top
        StreetView.Left = Me.Left
    End Sub


End Class
