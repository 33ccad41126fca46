' Lets users act on the query grid and map. Context-menu handlers act on the grid row under the
' mouse (via the shared mouseLocation field) or on the checked rows: they geocode an address to a
' marker, outline query results with a convex hull, draw tier-coloured circles, or centre the map,
' and they add shapes to overlays held in Utilities. The RichTextBox region highlights SQL
' keywords. Each TextChanged handler calls FindAll once per keyword, resetting the shared
' _Occurences counter first. FindAll selects and styles every match in turn, so the handler must
' then restore the caret and plain style.
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports System.Globalization

Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub PlotToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PlotToolStripMenuItem1.Click

        Try
            ' The four cells are joined with commas, so a row whose cells are all empty yields
            ' only commas, which the check below treats as a missing address.
            Dim address As String = DataGridView1.Rows(mouseLocation.RowIndex).Cells("ADDRESS").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("City").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("State").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("Country").Value
            If address.Replace(",", "").Trim() = "" Then
                MsgBox("Outlet's Address is missing...")
                Exit Sub
            End If
            ' GetPoint reports its result through this status argument, so its starting value is
            ' only a placeholder.
            Dim status As GeoCoderStatusCode = New GMap.NET.GeoCoderStatusCode
            Dim p = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(address, status)
            Dim markerGoogle As GMap.NET.WindowsForms.Markers.GMarkerGoogle
            ' A lookup counts as found only when a point is returned and the status is OK; the
            ' green marker marks the full-address hit.
            If p.HasValue AndAlso status = GeoCoderStatusCode.OK Then

                markerGoogle = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p.Value, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green) With {
                   .ToolTipText = address
                    }
                Utilities.objectsMark.Markers.Add(markerGoogle)
            Else
                ' Fallback: the street cell is dropped and only city, state and country are
                ' geocoded, and the tooltip then shows this shorter string.
                address = DataGridView1.Rows(mouseLocation.RowIndex).Cells("City").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("State").Value & "," & DataGridView1.Rows(mouseLocation.RowIndex).Cells("Country").Value
                ' Resets the status so that only this second call can make it OK.
                status = GeoCoderStatusCode.ERROR
                p = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(address, status)
                If p.HasValue AndAlso status = GeoCoderStatusCode.OK Then
                    markerGoogle = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p.Value, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green) With {
                           .ToolTipText = address
                            }
                    Utilities.objectsMark.Markers.Add(markerGoogle)

                Else
                    MsgBox("Address not found")
                    Exit Sub
                End If
            End If
            ' Reached only when one of the two lookups succeeded, so p has a value. The map
            ' centres there and a blue dot is laid over the green marker, giving two markers for
            ' each plotted point.
            _myDORVANEXMap.Position = New PointLatLng(p.Value.Lat, p.Value.Lng)
            markerGoogle = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p.Value, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.blue_dot) With {
                           .ToolTipText = address
                            }
            Utilities.objectsMark.Markers.Add(markerGoogle)


        Catch ex As Exception
            ' Any failure, such as a missing column or a geocoder exception, ends in a message box
            ' with nothing further drawn.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CreateAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAreaToolStripMenuItem.Click

        ' The current query is re-run, and its rows must carry LATY_NUM and LONX_NUM or the loop
        ' below throws.
        Dim sql_str = Build_Query()

        Dim DT = BD.queryDataTable(sql_str)

        Dim lista As List(Of PointLatLng)
        lista = New List(Of PointLatLng)

        For t = 0 To DT.Rows.Count - 1
            ' PointLatLng takes latitude first, then longitude.
            lista.Add(New PointLatLng(DT.Rows(t).Item("LATY_NUM"), DT.Rows(t).Item("LONX_NUM")))
        Next

        Dim lista_1 = New List(Of PointLatLng)

        Dim CV = New ConvexHullDORVANEX

        ' chainHull_2D is given the point list and its count and fills lista_1, whose points
        ' become the polygon outline.
        CV.chainHull_2D(lista, lista.Count, lista_1)

        ' An alpha of 50 out of 255 gives a see-through red fill.
        Dim myRoute As GMapPolygon = New GMapPolygon(lista_1, "SVY_T1") With {
            .Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        }
        myRoute.Name = "My boundary"
        myRoute.Stroke = New Pen(Color.Red, 1)
        myRoute.Tag = "SVY_T1"
        Dim mi_map_data = myRoute
        ' Each click adds another polygon to the shared overlay, and nothing here removes earlier
        ' ones.
        Utilities.polygons.Polygons.Add(mi_map_data)
    End Sub

    Private Sub TierToSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TierToSelectionToolStripMenuItem.Click

        Try
            ' Only rows whose Selected_Item cell is true are drawn.
            For Each fila As DataGridViewRow In Me.DataGridView1.Rows
                Dim sel_it = fila.Cells("Selected_Item").Value
                If sel_it Then
                    ' Coordinates come from the outlet table in Utilities, filtered by the row's
                    ' ID1 value. Rows with no match are skipped without notice.
                    Dim row_s = Utilities.dt_OUTL.Select("OUTL_ID = " & fila.Cells("ID1").Value)
                    If row_s.Count <> 0 Then
                        Dim TAPointLatLng As PointLatLng
                        TAPointLatLng = New PointLatLng(row_s(0).Item("LATY_NUM"), row_s(0).Item("LONX_NUM"))

                        Dim CircleTA As GMapPolygon
                        ' A distance set in km is divided by 1.609344 (km per mile), so the radius
                        ' passed on is in miles. For example, 5 km becomes about 3.107.
                        If My.Settings.TA_UNIT = "KM" Then
                            CircleTA = New GMapPolygon(Utilities.DrawCircleSCB(TAPointLatLng, My.Settings.TA_Distance / 1.609344), "Circle")
                        Else
                            CircleTA = New GMapPolygon(Utilities.DrawCircleSCB(TAPointLatLng, My.Settings.TA_Distance), "Circle")
                        End If

                        With CircleTA
                            .Stroke.Width = 2
                            .Stroke.Color = Color.Black

                            ' Tier 1 is red, tier 2 green and tier 3 blue. A row with any other
                            ' tier builds a circle that is never added to the overlay.
                            If fila.Cells("TIER").Value = 1 Then
                                .Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, Color.Red))
                                Utilities.Circle_Overlay.Polygons.Add(CircleTA)
                            ElseIf fila.Cells("TIER").Value = 2 Then
                                .Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, Color.Green))
                                Utilities.Circle_Overlay.Polygons.Add(CircleTA)
                            ElseIf fila.Cells("TIER").Value = 3 Then
                                .Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, Color.Blue))
                                Utilities.Circle_Overlay.Polygons.Add(CircleTA)
                            End If
                        End With

                    End If

                End If

            Next
        Catch ex As Exception
            ' The first exception stops the loop. Circles already added stay on the map, and the
            ' completion message is skipped.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("Tier Circles have been drawn...")
    End Sub
    Private Sub FontToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FontToolStripMenuItem.Click

        ' The dialog is disposed on leaving the block, and the grid font changes only if the user
        ' did not cancel.
        Using myNewFont As New FontDialog
            If myNewFont.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                Me.DataGridView1.Font = myNewFont.Font
            End If
        End Using


    End Sub

    ''' <summary>
    ''' Runs for each cell as it is formatted. A numeric value below zero turns red. Any other
    ''' numeric value resets to Color.Empty so it inherits the grid colour, which clears red left
    ''' from an earlier negative value; for example, -3 is red and 0 is default.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If Not e.Value Is Nothing Then

            If IsNumeric(e.Value) Then

                If e.Value < 0 Then

                    Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Red

                Else
                    Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Empty


                End If

            End If


        End If

    End Sub
    ''' <summary>
    ''' Only the LATY_NUM column is checked before LONX_NUM is read as well. Both are parsed with
    ''' the invariant culture, so "19.43" reads with a dot decimal whatever the system locale.
    ''' </summary>
    Private Sub CenterMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterMapToolStripMenuItem.Click

        If Me.DataGridView1.Columns.Contains("LATY_NUM") Then
            ' A DBNull cell gives an empty string here, so rows without coordinates get the
            ' message instead of a parse error.
            If Not Me.DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value.ToString() = "" Then
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture), Double.Parse(Convert.ToString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture))
            Else
                MsgBox("Outlet is missing geo coordinates...")
            End If
        Else
            MsgBox("This kind of query requires the fileds LATY_NUM and LONX_NUM.")
        End If

    End Sub
#Region "RichTextBox"

    ''' <summary>
    ''' Highlighting runs only when the character just before the caret is a space, that is, after a
    ''' word is finished. For example, typing "SUM " triggers it but "S" does not. A caret at 0
    ''' exits first, so Substring never gets index -1.
    ''' </summary>
    Private Sub Select_str_RT_TextChanged(sender As Object, e As EventArgs) Handles Select_str_RT.TextChanged
        Dim iStart As Integer = Select_str_RT.SelectionStart
        If iStart = 0 Then Exit Sub
        If iStart = Select_str_RT.Text.Length Then
            If Select_str_RT.Text.Substring(iStart - 1, 1) <> " " Then Exit Sub
        Else
            If Select_str_RT.Text.Substring(iStart - 1, 1) <> " " Then Exit Sub
        End If
        Text_Hightlight()
        ' FindAll leaves the last match selected and styled, so the caret is put back and the
        ' insertion style reset so that new typing is plain black Arial 8.25.
        Select_str_RT.Select(iStart, 0)
        Select_str_RT.SelectionColor = Color.Black
        Select_str_RT.SelectionFont = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub


    ''' <summary>
    ''' Each token is searched again from position 0 over the whole select box. "&lt;&gt;" runs
    ''' after "&lt;" and "&gt;", but all three get the same style, so the order does not change the
    ''' look.
    ''' </summary>
    Private Sub Text_Hightlight()
        Dim sSearch As String
        sSearch = "as"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = ","
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "."
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "ROUND"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "AVG"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "COUNT"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "SUM"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "CONCAT"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "<"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = ">"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "<>"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)

        sSearch = "'"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)

    End Sub
    ''' <summary>
    ''' For that company user, the save-table item shows only for listed FROM texts. Most names
    ''' compare case-insensitively on the whole text, CLIENT_DATA and sicom match as case-sensitive
    ''' prefixes, and D_Update_FACTORS must match exactly.
    ''' </summary>
    Private Sub From_str_RT_TextChanged(sender As Object, e As EventArgs) Handles FROM_STR_RT.TextChanged
        If Utilities.ApplicationEmpresaUser = "DORVANEX" Then
            If FROM_STR_RT.Text.ToString().ToUpper = "D" Or FROM_STR_RT.Text.ToString.ToUpper = "OUTL" Or FROM_STR_RT.Text.ToString.ToUpper = "CR" Or FROM_STR_RT.Text.ToString.StartsWith("CLIENT_DATA") Or FROM_STR_RT.Text.ToString.StartsWith("sicom") Or FROM_STR_RT.Text.ToString.ToUpper = "HIGHWAY_OUTL" Or FROM_STR_RT.Text.ToString.ToUpper = "FLUJOS_SOURCE" Or FROM_STR_RT.Text.ToString.ToUpper = "FLUJOS_COORDINATES" Or FROM_STR_RT.Text.ToString = "D_Update_FACTORS" Then
                TS_MANU_SAVE_TABLE.Visible = True
            Else
                TS_MANU_SAVE_TABLE.Visible = False
            End If
        End If
        ' The caret is saved before the searches move the selection.
        Dim iStart As Integer = FROM_STR_RT.SelectionStart
        Dim sSearch As String
        sSearch = "WHERE"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "AND"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "NOT IN"
        _Occurences = 0
        ' "NOT IN" and "IN" are styled alike, so running "IN" afterwards only restyles the "IN"
        ' inside "NOT IN" the same way.
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "IN"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "WHERE"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "DISTINCT"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "UNION"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)
        sSearch = "FROM"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)

        sSearch = "OR"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)

        sSearch = "SELECT"
        _Occurences = 0
        FindAll(0, sSearch, FROM_STR_RT)

        '=================================
        sSearch = "as"
        ' These passes restyle the other box, Select_str_RT, and add "=" to its set, so editing
        ' the FROM box also refreshes the select box.
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = ","
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "."
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "="
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)
        sSearch = "'"
        _Occurences = 0
        FindAll(0, sSearch, Select_str_RT)

        ' The caret in the FROM box is restored and the insertion style reset to black Arial 9.
        FROM_STR_RT.Select(iStart, 0)
        FROM_STR_RT.SelectionColor = Color.Black
        FROM_STR_RT.SelectionFont = New Font("Arial", 9, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Recursive: each call finds one match from StartPosition, styles it while it is still
    ''' selected, then calls itself past the match until Find fails. Without MatchCase the search
    ''' ignores case, so "as" also matches "AS". Punctuation and the function names are matched
    ''' anywhere, so "SUM" is also styled inside "CONSUMER"; other keywords must be whole words.
    ''' </summary>
    Private Sub FindAll(ByVal StartPosition As Integer, ByVal SearchText As String, ByVal Rich_txtbox As RichTextBox)
        ' -----------------------------------------------------------
        'SUMMARY:   Highlights every instance of a word in a RichTextBox
        ' -----------------------------------------------------------

        Dim Start As Integer = 0
        If SearchText = "," Or SearchText = "'" Or SearchText = "." Or SearchText = "<" Or SearchText = ">" Or SearchText = "<>" Or SearchText.ToUpper = "ROUND" Or SearchText.ToUpper = "FORMAT" Or SearchText.ToUpper = "MAX" Or SearchText.ToUpper = "MIN" Or SearchText.ToUpper = "CONCAT" Or SearchText.ToUpper = "SUM" Or SearchText.ToUpper = "AVG" Or SearchText.ToUpper = "COUNT" Then
            Start = Rich_txtbox.Find(SearchText, StartPosition, RichTextBoxFinds.None)
        Else
            Start = Rich_txtbox.Find(SearchText, StartPosition, RichTextBoxFinds.WholeWord)
        End If
        ' Find returns -1 when nothing is left, which fails this test and ends the recursion.
        If Start >= StartPosition Then
            ' Callers reset this counter before each token; it counts the matches of the current
            ' token only.
            _Occurences += 1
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
            ElseIf SearchText.ToUpper = "OR" Or SearchText.ToUpper = "AND" Or SearchText.ToUpper = "NOT IN" Or SearchText.ToUpper = "IN" Or SearchText.ToUpper = "UNION" Then
                Rich_txtbox.SelectionColor = Color.DarkRed
                Rich_txtbox.SelectionFont = New Font("Arial", 12.5, FontStyle.Underline)
            ElseIf SearchText.ToUpper = "SELECT" Or SearchText.ToUpper = "FROM" Or SearchText.ToUpper = "WHERE" Or SearchText.ToUpper = "DISTINCT" Then
                Rich_txtbox.SelectionColor = Color.MediumBlue
                ' A search text with no style branch still counts its matches and recurses, but
                ' leaves the text unstyled.
                Rich_txtbox.SelectionFont = New Font("Arial", 11, FontStyle.Bold)
            Else

            End If

            ' The next search starts just after the match. For example, a "," at 10 moves on to
            ' 11, so the same match is never found twice.
            FindAll(Start + SearchText.Length, SearchText, Rich_txtbox)
        End If

    End Sub
    Private Sub Select_str_RT_KeyUp(sender As Object, e As KeyEventArgs) Handles Select_str_RT.KeyUp

        ' A key value of 32 is the space key, so kie_down is true only after a space is released.
        If e.KeyValue = 32 Then
            Me.kie_down = True
        Else
            Me.kie_down = False
        End If

    End Sub


#End Region

End Class
