' Handles the query form's toolbar and grid row-menu actions: it highlights SQL tokens in the
' query boxes, sets fonts and turns grid rows into map output. Row actions get an outlet id from
' the right-clicked row through Get_id_if_any, which reads the shared mouseLocation. They then
' look up coordinates in OUTL via BD.queryDataTable and either open a photo, survey or street view
' form or recentre _myDORVANEXMap. Checking the geo box attaches MiMenu and adds the Selected_Item
' check column. ShowToolStripMenuItem_Click needs that column: it matches each checked row against
' dt_OUTL and adds markers and squares to the Utilities overlays.
Imports System.Globalization
Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Highlights each occurrence of SearchText from StartPosition onward and adds one to
    ''' _Occurences per hit. RichTextBox.Find selects each match, so the Selection setters below
    ''' restyle only that match. Recursion goes one level per match: for "," in "a,b,c" from 0 it
    ''' hits 1, then 3, then Find from 4 returns -1, leaving _Occurences two higher.
    ''' </summary>
    Private Sub FindAll(ByVal StartPosition As Integer, ByVal SearchText As String, ByVal Rich_txtbox As RichTextBox)
        Dim iFoundPos As Integer = 0

        ' Punctuation, the comparison operators and the listed function names are matched as plain
        ' substrings, case-insensitively, so "MAX" also hits inside "MAXIMUM". Every other token,
        ' including "=", is matched only as a whole word.
        If SearchText = "," Or
                SearchText = "'" Or
                SearchText = "." Or
                SearchText = "<" Or
                SearchText = ">" Or
                SearchText = "<>" Or
                SearchText.ToUpper = "ROUND" Or
                SearchText.ToUpper = "FORMAT" Or
                SearchText.ToUpper = "MAX" Or
                SearchText.ToUpper = "MIN" Or
                SearchText.ToUpper = "CONCAT" Or
                SearchText.ToUpper = "SUM" Or
                SearchText.ToUpper = "AVG" Or
                SearchText.ToUpper = "COUNT" Then
            iFoundPos = Rich_txtbox.Find(SearchText, StartPosition, RichTextBoxFinds.None)
        Else
            iFoundPos = Rich_txtbox.Find(SearchText, StartPosition, RichTextBoxFinds.WholeWord)
        End If

        ' Find returns -1 when nothing is left, which ends the search.
        If iFoundPos >= StartPosition Then
            _Occurences += 1
            ' Styling depends on the token text, and the ToUpper tests make keyword groups
            ' case-insensitive. A token in no group is still counted, but its selection is left
            ' unstyled.
            If SearchText = "," Then
                Rich_txtbox.SelectionColor = Color.Blue
                Rich_txtbox.SelectionBackColor = Color.LightYellow
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold Or FontStyle.Underline)
            ElseIf SearchText = "'" Then
                Rich_txtbox.SelectionColor = Color.Green
                Rich_txtbox.SelectionBackColor = Color.LightYellow
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold)
            ElseIf SearchText = "." Then
                Rich_txtbox.SelectionColor = Color.Green
                Rich_txtbox.SelectionBackColor = Color.LightYellow
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold Or FontStyle.Underline)
            ElseIf SearchText.ToUpper = "AS" Then
                Rich_txtbox.SelectionColor = Color.Red
                Rich_txtbox.SelectionFont = New Font("Comic Sans MS", 12.5, FontStyle.Underline)
            ElseIf SearchText = "=" Or SearchText = ">" Or SearchText = "<" Or SearchText = "<>" Then
                Rich_txtbox.SelectionColor = Color.Blue
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold)

            ElseIf SearchText.ToUpper = "ROUND" Or SearchText.ToUpper = "MAX" Or SearchText.ToUpper = "MIN" Or SearchText.ToUpper = "FORMAT" Or SearchText.ToUpper = "COUNT" Or SearchText.ToUpper = "SUM" Or SearchText.ToUpper = "AVG" Or SearchText.ToUpper = "CONCAT" Then
                Rich_txtbox.SelectionColor = Color.Green
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold)

            ElseIf SearchText.ToUpper = "OR" Or SearchText.ToUpper = "AND" Or SearchText.ToUpper = "NOT IN " Or SearchText.ToUpper = "IN " Or SearchText.ToUpper = "UNION" Then
                Rich_txtbox.SelectionColor = Color.DarkRed
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Underline)

            ElseIf SearchText.ToUpper = "SELECT" Or SearchText.ToUpper = "FROM" Or SearchText.ToUpper = "WHERE" Or SearchText.ToUpper = "DISTINCT" Then
                Rich_txtbox.SelectionColor = Color.MediumBlue
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Bold)
            End If
            'Recursively call this method
            FindAll(iFoundPos + SearchText.Length, SearchText, Rich_txtbox)
        End If
    End Sub

    ''' <summary>
    ''' Applies one chosen font to the grid and all five query-part text boxes; cancelling the
    ''' dialog leaves every font unchanged.
    ''' </summary>
    Private Sub TS_btn_Font_Click(sender As Object, e As EventArgs) Handles TS_btn_Font.Click
        Using font As System.Windows.Forms.FontDialog = New FontDialog
            If font.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            DataGridView1.Font = font.Font
            Select_str_RT.Font = font.Font
            FROM_STR_RT.Font = font.Font
            Where_str.Font = font.Font
            having_Str.Font = font.Font
            Orderby_str.Font = font.Font
        End Using
    End Sub

    Private Sub CreateAreaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreateAreaToolStripMenuItem1.Click


        ' Every row of the built query needs LATY_NUM and LONX_NUM. LATY_NUM is used as latitude
        ' and LONX_NUM as longitude.
        Dim X As String = Build_Query()
        Dim DT As DataTable
        DT = BD.queryDataTable(X)
        Dim points = New List(Of PointLatLng)
        For i As Integer = 0 To DT.Rows.Count - 1
            points.Add(New PointLatLng(DT.Rows(i)("LATY_NUM"), DT.Rows(i)("LONX_NUM")))
        Next
        Dim pts = New List(Of PointLatLng)
        Dim chull = New ConvexHullDORVANEX()

        ' chainHull_2D receives the points and their count and fills pts, which is the only list
        ' the polygon is built from.
        chull.chainHull_2D(points, points.Count, pts)

        Dim polygon As GMapPolygon = New GMapPolygon(pts, "SVY_T1")
        ' Alpha 50 of 255 makes the red fill translucent. Each click adds another polygon to the
        ' polygons overlay without removing earlier ones.
        polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        polygon.Name = "My boundary"
        polygon.Stroke = New Pen(Color.Red, 1)
        polygon.Tag = "SVY_T1"
        Dim obj3 As GMapPolygon
        obj3 = polygon
        polygons.Polygons.Add(obj3)

        Exit Sub

    End Sub

    Private Sub StreetViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreetViewToolStripMenuItem.Click
        ' Needs a positive id from the right-clicked row; when the id column is absent,
        ' Get_id_if_any has already shown its message.
        Dim My_id As Integer = Get_id_if_any()
        If My_id <= 0 Then Exit Sub
        Dim MySql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & My_id.ToString & ";"
        Dim DT As DataTable
        DT = BD.queryDataTable(MySql)
        ' No OUTL row for the id means there are no coordinates to open.
        If DT.Rows.Count = 0 Then
            MsgBox("Outlet is missing geo coordinates...")
            Exit Sub
        End If
        Dim myst As FrmStreetViewGoogle = New FrmStreetViewGoogle
        ' Rows(0) is the OUTL row for this id.
        myst.ini_(DT.Rows(0)("LATY_NUM"), DT.Rows(0)("LONX_NUM"), My_id.ToString)
        ' The street view window takes this form's size and is moved onto this form's top-left
        ' corner once shown.
        myst.Width = Width
        myst.Height = Height
        myst.Show()
        myst.Top = Top
        myst.Left = Left
    End Sub

    Private Sub ckbx_GeoCode_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_GEO.CheckedChanged
        ' Geo mode and product mode are exclusive: checking geo unchecks TS_CKBX_PROD and gives
        ' the grid the MiMenu row menu. Unchecking it removes the menu and the Selected_Item
        ' column.
        If TS_CKBX_GEO.Checked = True Then
            DataGridView1.ContextMenuStrip = MiMenu
            TS_CKBX_PROD.Checked = False
            If ApplicationEmpresaUser <> "DORVANEX" Then
                ' Only DORVANEX users keep the Plot and Get Coords items.
                MiMenu.Items("Plot").Visible = False
                MiMenu.Items("Get Coords").Visible = False
            End If

        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If


        If TS_CKBX_GEO.Checked = True Then
            Dim my_cols As Integer = DataGridView1.Columns.Count
            ' Add the DataGridViewCheckBoxColumn to your DataGridView
            ' To add the check boxes for `PlotAll`
            For i = 0 To my_cols
                If DataGridView1.Columns.Contains("Selected_Item") Then Continue For
                Dim checkboxColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
                With checkboxColumn
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                    .ThreeState = False
                    ' Checked cells hold 1 and unchecked cells 0. DataPropertyName ties the column
                    ' to a bound "Visible" field when the data source has one.
                    .TrueValue = 1
                    .FalseValue = 0
                    .DataPropertyName = "Visible"
                    .HeaderText = "     "
                    .Name = "Selected_Item"
                    .ReadOnly = False
                End With
                Try
                    DataGridView1.Columns.Add(checkboxColumn)
                Catch ex As Exception
                End Try
                ' Shown as the first column, 20 pixels wide. The whole grid is made editable so
                ' the boxes can be ticked.
                DataGridView1.Columns("Selected_Item").DisplayIndex = 0
                DataGridView1.Columns("Selected_Item").Width = 20
                DataGridView1.ReadOnly = False
            Next i
        Else
            If DataGridView1.Columns.Contains("Selected_Item") Then
                DataGridView1.Columns.Remove("Selected_Item")
            End If
            Exit Sub
        End If

    End Sub

    Private Sub ShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowToolStripMenuItem.Click
        ' we need to get the outlets with the SELECTED_ITEM = true
        Try
            ' Needs the Selected_Item column that geo mode adds; CBool turns an empty (Nothing)
            ' cell into False. With nothing checked, the method stops here with a message.
            Dim ctr As Integer = 0
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim checkBox As Boolean = CBool(row.Cells("Selected_Item").Value)
                If checkBox = True Then ctr += 1
            Next
            If ctr = 0 Then
                MsgBox("At least one row must be selected to display the respective(s) logos")
                Exit Sub
            End If
            ' Yes clears the outlet markers, object markers and objectsSquare; No draws the new
            ' markers alongside those already shown.
            If MessageBox.Show("Do you wish to clear the existing map logos?", "clear",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Utilities.Outlet_Overlay.Markers.Clear()
                Utilities.objects.Markers.Clear()
                Utilities.objectsSquare.Clear()
            Else
                'do nothing to the logos
            End If
            Dim ctr_rows As Integer = 0
            Dim BRAND_COLUMN As Integer = 0
            ' BRAND_COLUMN keeps the first column named MARCA, BRAND, P1_BR_NAME or BR_NAME, in
            ' any case. 0 also means none was found, so a brand column at index 0 counts as absent
            ' and the brand comes from dt_OUTL's p1_br_name instead.
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).Name.ToUpper = "MARCA" Or DataGridView1.Columns(i).Name.ToUpper = "BRAND" Or
                DataGridView1.Columns(i).Name.ToUpper = "P1_BR_NAME" Or DataGridView1.Columns(i).Name.ToUpper = "BR_NAME" Then
                    BRAND_COLUMN = i
                    Exit For
                End If
            Next
            'PLOTTING ON-TRADE
            'GET THE LOGOS.........
            Dim imageI As Image
            ' All seven colour images are loaded from Logos_Dir on every run, before any row is
            ' read. A missing file raises an exception that the Catch reports.
            Dim Ronda_blue_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "blue.png"), Bitmap)
            Dim Ronda_gray_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "gray_small.png"), Bitmap)
            Dim Ronda_green_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "green.png"), Bitmap)
            Dim Ronda_yellow_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "yellow.png"), Bitmap)
            Dim Ronda_orange_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "orange.png"), Bitmap)
            Dim Ronda_red_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "red.png"), Bitmap)
            Dim Ronda_black_small As Bitmap = TryCast(Image.FromFile(Utilities.Logos_Dir & "black_small.png"), Bitmap)

            Dim op_ID As String = ""

            ' Column priority is ID, then OUTL_ID, then DORVANEX ID. "EDS ID", which Get_id_if_any
            ' accepts, is not accepted here.
            If DataGridView1.Columns.Contains("ID") Then
                op_ID = "ID"
            ElseIf DataGridView1.Columns.Contains("OUTL_ID") Then
                op_ID = "OUTL_ID"
            ElseIf DataGridView1.Columns.Contains("DORVANEX ID") Then
                op_ID = "DORVANEX ID"
            Else
                MsgBox("This action requieres that the Query (GRID) contain a column `ID`, OR `DORVANEX ID` or `OUTL_ID`...Exiting.")
                Exit Sub
            End If

            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim checkBox As Boolean = CBool(row.Cells("Selected_Item").Value)
                If checkBox = True Then
                    ' we look for the row in dt_OUTL
                    Dim MyVisitHist As Integer = 30
                    ' Each checked row's id is looked up in dt_OUTL, which supplies the
                    ' coordinates, name, brand fallback and TYPE_OF_OPERATION. Rows with no match
                    ' draw nothing but still advance ctr_rows.
                    Dim FilteredRows() As DataRow = dt_OUTL.Select("OUTL_ID = " & row.Cells(op_ID).Value)
                    If FilteredRows.Length > 0 Then
                        Dim Do_Plot As Boolean = False
                        If BRAND_COLUMN > 0 Then
                            Do_Plot = True
                        End If
                        ' FilteredRows is non-empty at this point, so Do_Plot always ends up True.
                        If FilteredRows.Count <> 0 Then Do_Plot = True

                        If Do_Plot = True Then

                            ' colo_ is either a colour name or a brand. With a brand column, an
                            ' empty cell becomes GREEN; otherwise p1_br_name from dt_OUTL is used.
                            ' The seven colour names match in any case, and any other value picks
                            ' a photoList image through Key_Num(colo_, Active_Product).
                            Dim colo_ = ""
                            If BRAND_COLUMN > 0 Then
                                colo_ = NZ(row.Cells(BRAND_COLUMN).Value, "")
                                If colo_.Length = 0 Then colo_ = "GREEN"
                            Else
                                colo_ = NZ(FilteredRows(0)("p1_br_name"), "")
                            End If
                            If colo_.ToUpper() = "GREEN" Then
                                imageI = Ronda_green_small
                            ElseIf colo_.ToUpper = "BLUE" Then
                                imageI = Ronda_blue_small
                            ElseIf colo_.ToUpper = "YELLOW" Then
                                imageI = Ronda_yellow_small
                            ElseIf colo_.ToUpper = "ORANGE" Then
                                imageI = Ronda_orange_small
                            ElseIf colo_.ToUpper = "RED" Then
                                imageI = Ronda_red_small
                            ElseIf colo_.ToUpper = "BLACK" Then
                                imageI = Ronda_black_small
                            ElseIf colo_.ToUpper = "GRAY" Then
                                imageI = Ronda_gray_small
                            Else
                                imageI = photoList.Images(Key_Num(colo_, Active_Product))
                            End If
                            Dim outl_pintar = New MYBCG.NET.GMapMarkerImage(New PointLatLng(FilteredRows(0)("LATY_NUM"),
                                                                              FilteredRows(0)("LONX_NUM")), imageI, False)
                            With outl_pintar
                                ' Markers default to 19x19 with MyVisitHist 30. Only when
                                ' Market_Name is DORTAVEX do the exact, case-sensitive values
                                ' PUMANGOL (28, 35), blue (30, 39) and green (30, 41) change them.
                                ' For example, a cell "BLUE" still gets the blue image but stays
                                ' 19x19, and an empty cell becomes "GREEN", which also stays
                                ' 19x19.
                                .Size = New System.Drawing.Size(19, 19)
                                If Market_Name.ToUpper() = "DORTAVEX" Then
                                    If colo_ = "PUMANGOL" Then
                                        .Size = New System.Drawing.Size(28, 28)
                                        MyVisitHist = 35
                                    End If
                                    If colo_ = "blue" Then
                                        .Size = New System.Drawing.Size(30, 30)
                                        MyVisitHist = 39
                                    End If
                                    If colo_ = "green" Then
                                        .Size = New System.Drawing.Size(30, 30)
                                        MyVisitHist = 41
                                    End If
                                Else
                                End If

                                .IsVisible = True
                                ' The tag joins "OUTLET", the outlet id and the checked-row
                                ' counter with "|", for example "OUTLET|812|0" for the first
                                ' checked row.
                                .Tag = "OUTLET|" & FilteredRows(0)("OUTL_ID") & "|" & ctr_rows.ToString
                                .ToolTip = New ToolTips.GMapRoundedToolTip(outl_pintar)
                                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                                .ToolTipText = FilteredRows(0)("OUTL_Name") & vbCrLf & FilteredRows(0)("OUTL_ID")
                            End With
                            Utilities.Outlet_Overlay.Markers.Add(outl_pintar)
                            Dim My_Color_CODE As System.Drawing.Color = System.Drawing.Color.Red
                            Dim _has_a_shadow As Boolean = False
                            ' TYPE_OF_OPERATION picks the square's colour: 1 blue, 2 black, 3 red,
                            ' 4 fuchsia, 5 to 7 yellow, and any other value pink.
                            Select Case NZ(FilteredRows(0)("TYPE_OF_OPERATION"), 0)
                                Case 1
                                    My_Color_CODE = System.Drawing.Color.Blue
                                Case 2
                                    My_Color_CODE = System.Drawing.Color.Black
                                Case 3
                                    My_Color_CODE = System.Drawing.Color.Red
                                Case 4
                                    My_Color_CODE = System.Drawing.Color.Fuchsia
                                Case 5, 6, 7
                                    My_Color_CODE = System.Drawing.Color.Yellow
                                    _has_a_shadow = True
                                Case Else
                                    My_Color_CODE = System.Drawing.Color.Pink
                            End Select
                            ' The square sits at the marker's point and is passed the outlet id,
                            ' the name and the MyVisitHist set by the size rules above.
                            Outlet_Square_Theme(New PointLatLng(FilteredRows(0)("LATY_NUM"), FilteredRows(0)("LONX_NUM")), "", My_Color_CODE, NZ(FilteredRows(0)("OUTL_ID"), ""), NZ(FilteredRows(0)("OUTL_NAME"), ""), MyVisitHist, 0)
                        End If
                    End If
                    ctr_rows += 1
                End If
            Next
        Catch ex As Exception
            ' Any failure, such as a missing logo file or no Selected_Item column, stops plotting
            ' part way through. Markers already added stay on the map, and the success message is
            ' skipped.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("Outlet/Stores have been plotted...")
    End Sub

    ''' <summary>
    ''' Returns the id of the row in mouseLocation, checking ID, OUTL_ID, DORVANEX ID and then "EDS
    ''' ID". mouseLocation must hold the right-clicked cell. 0 means no id column. An empty or
    ''' non-numeric cell throws on the Integer conversion.
    ''' </summary>
    Private Function Get_id_if_any() As Integer
        ' Callers treat any result at or below 0 as no id, so a cell holding 0 or a negative
        ' number also stops them, but without this function's message.
        If DataGridView1.Columns.Contains("ID") Then
            Return DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("ID").Value
        ElseIf DataGridView1.Columns.Contains("OUTL_ID") Then
            Return DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("OUTL_ID").Value
        ElseIf DataGridView1.Columns.Contains("DORVANEX ID") Then
            Return DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("DORVANEX ID").Value
        ElseIf DataGridView1.Columns.Contains("EDS ID") Then
            Return DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("EDS ID").Value
        Else
            MsgBox("This action requieres that the Query contains a column `ID`, `DORVANEX ID` or `OUTL_ID`...Exiting.")
            Return 0
        End If
    End Function

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        ' Opens the photo form for the right-clicked outlet id and also passes it the map control.
        Dim My_id As Integer = Get_id_if_any()
        If My_id <= 0 Then Exit Sub
        Dim photoForm As MyPhotos1 = New MyPhotos1
        photoForm.iniID(My_id, _myDORVANEXMap)
        photoForm.Show()
    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        Dim My_id As Integer = Get_id_if_any()
        ' Only the LAGAS study opens a form. JPCST with an id does nothing, and any other study or
        ' a missing id shows the no-form message; when the id column is absent, Get_id_if_any's
        ' own message comes first.
        If Model = "JPCST" And My_id > 0 Then

        ElseIf Model = "LAGAS" And My_id > 0 Then
            ' version_RO_FORM 1 opens the two-tab form without passing the id; any other value
            ' opens the survey form for the id.
            If version_RO_FORM = 1 Then
                Dim _2tabs As New frmLAGAS_2Tabs
                _2tabs.Show()
            Else
                Dim surveyForm As frmLA_GAS_SURVEY = New frmLA_GAS_SURVEY
                surveyForm.iniID(My_id, _myDORVANEXMap)
                surveyForm.Show()
            End If

        Else
            MsgBox("No RO form for current study")
        End If
    End Sub

    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim DT As DataTable = New DataTable
        Dim Dr As DataRow
        Dim My_id As Integer = Get_id_if_any()
        Dim Mysql As String
        ' A missing or non-positive id stops here. The grid-coordinate fallback below is reached
        ' only when an id exists but OUTL has no row for it.
        If My_id > 0 Then
            Mysql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & My_id.ToString & ";"
        Else
            MsgBox("This action requieres that the Query contains a column ID1 or OUTL_ID...Exiting.")
            Exit Sub
        End If
        Dim dt_temp As DataTable = BD.queryDataTable(Mysql)
        If dt_temp.Rows.Count > 0 Then
            Dr = dt_temp.Rows(0)
            Try

                ' These values are parsed with the current culture, unlike the fallback below. A
                ' parse error is shown, and the map stays where it was.
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(Dr.Item("LATY_NUM")),
                                                       Double.Parse(Dr.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            If DataGridView1.Columns.Contains("LATY_NUM") Then
                ' The fallback reads the right-clicked row's own LATY_NUM and LONX_NUM with the
                ' invariant culture, so "4.5" parses with a dot decimal whatever the system
                ' locale. An empty latitude shows the missing-coordinates message instead.
                If DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("LATY_NUM").Value.ToString <> "" Then

                    _myDORVANEXMap.Position = New PointLatLng(Double.Parse(DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("LATY_NUM").Value, CultureInfo.InvariantCulture),
                                                           Double.Parse(DataGridView1.Rows.Item(mouseLocation.RowIndex).Cells("LONX_NUM").Value, CultureInfo.InvariantCulture))
                Else
                    MsgBox("Outlet is missing geo coordinates...")
                End If
            Else
                MsgBox("This kind of query requires the fileds LATY_NUM and LONX_NUM.")
            End If
        End If
    End Sub
End Class
