' Handles the main form's map interaction: editing polygon vertices with the mouse, panning,
' zooming and switching the map source from the keyboard, and moving a block of demand-area
' markers together with their database rows. It also covers the distance-measuring overlay, the
' outlet search drop-down, the colour schemes and several mode switches. Mouse handling is a
' three-step chain: MouseDown sets isMouseDown, MouseMove drags currentMarker and sets
' isDraggingCurrMarker, and MouseUp clears both flags and rebuilds the polygon. Marker Tags are
' "KIND|value" strings that are split on "|" to choose the marker's kind or to read its id.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Newtonsoft.Json
Imports System.Threading.Thread
Imports ZedGraph
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET.MapProviders
Imports ZALLALIA.MYBCG.NET


Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Walks Dist_Overlay in order, numbers each DISTANCE marker by its place among them and
    ''' collects their positions into polyLine. On the call that creates polyLine, only the route
    ''' object is made and no points are loaded; a later call fills it.
    ''' </summary>
    Public Sub RegenerateDistPolyLine()
        Dim list As New List(Of PointLatLng)
        For Each Mymarker As GMapMarker In Dist_Overlay.Markers
            Dim Set_Tag() As String = Mymarker.Tag.ToString.Trim.Split("|")
            Select Case Set_Tag(0)
                Case "DISTANCE"
                    ' The number is list.Count read before the Add below, so DISTANCE markers
                    ' become "DISTANCE|0", "DISTANCE|1" and so on, in overlay order.
                    Mymarker.Tag = "DISTANCE" & "|" & list.Count.ToString
                    If Dist_Overlay.Markers.IndexOf(Mymarker) = Dist_Overlay.Markers.Count Then
                        Dim mmark As GMapMarker = New GMapMarkerImage(Mymarker.Position, TryCast(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
                        mmark.Tag = "DISTANCE" & "|" & (objects.Markers.Count + 1).ToString
                        Dist_Overlay.Markers.Remove(Mymarker)
                        Dist_Overlay.Markers.Add(mmark)
                    End If
                    list.Add(Mymarker.Position)
            End Select
        Next
        If polyLine Is Nothing Then
            polyLine = New GMapRoute("Distance")
            polyLine.IsHitTestVisible = True
        Else
            polyLine.Points.Clear()
            polyLine.Points.AddRange(list)
            ' If the polygons layer is empty, the shared polygon is attached to it; otherwise the
            ' map only recomputes that polygon's screen position.
            If polygons.Polygons.Count = 0 Then
                polygons.Polygons.Add(polygon)
            Else
                DORVANEXMap.UpdatePolygonLocalPosition(polygon)
            End If
            DORVANEXMap.Refresh()
        End If
    End Sub
    Private Sub MoveBlockDemandAreasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveBlockDemandAreasToolStripMenuItem.Click
        ' The answer must be four comma-separated numbers: from latitude, from longitude, to
        ' latitude, to longitude. For example, "10,20,10.5,19.8" gives Delta_lat 0.5 and
        ' Delta_Long -0.2.
        Dim sMessage As String = "Enter Lat_From, Lon_rom, Lat_to, Lat_to -- Separated by commas" & vbCr & "Click On map And paste from status"
        Dim defaultAnswer As String = "Calculate Delta Move"
        Dim defaultValue As String = "0"
        Dim strinpuptput As String
        strinpuptput = InputBox(sMessage, defaultAnswer, defaultValue)

        ' An empty answer moves nothing.
        If strinpuptput Is "" Then
            strinpuptput = defaultValue
        Else
            Dim lat_from() As String = strinpuptput.ToString.Trim.Split(",")
            If lat_from.Length <> 4 Then
                MsgBox("Coordinates were Not Set correctly")
                Return
            End If

            ' All four fields must parse as Double under the current culture, or the handler stops
            ' before anything is moved.
            Dim coords(3) As Double
            For k As Integer = 0 To 3
                If Not Double.TryParse(lat_from(k), coords(k)) Then
                    MsgBox("Coordinates were Not Set correctly")
                    Return
                End If
            Next
            Dim Delta_lat = coords(2) - coords(0)
            Dim Delta_Long = coords(3) - coords(1)
            ' The selected area comes from a Shift-drag on the map; with no selection there is no
            ' region to move, so the handler stops.
            Dim area As RectLatLng? = New RectLatLng?
            area = DORVANEXMap.SelectedArea
            If area.Value.IsEmpty Then
                MessageBox.Show("Select desired map area by holding Shift And dragging desired area", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' Builds the selection's corners, starting at the top-left (Lat is the top edge). For
            ' example, Lat 10, Lng 20, HeightLat 1 and WidthLng 2 give (10,20), (9,20), (9,22),
            ' (10,22).
            Dim square As New List(Of PointLatLng)
            square.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            square.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            square.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            square.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))


            ' Each demographics marker inside the rectangle is moved by the same delta, in table D
            ' and on the map; markers outside are left alone.
            For Each MyOverlay As GMapMarker In Demographics_Overlay.Markers

                Dim zz1 = MyOverlay.Tag
                If IsPointInPolygon(square, New PointLatLng(Double.Parse(MyOverlay.Position.Lat), Double.Parse(MyOverlay.Position.Lng))) = True Then
                    ' The second Tag field is used as the DMD_ID; single quotes are doubled so the
                    ' id stays inside the SQL string literal.
                    Dim gidi = zz1.ToString.Trim.Split("|")

                    ' The deltas are added to the stored columns in place, so the row keeps the
                    ' same offset as the marker moved on the next line.
                    BD.QueryUpdate("Update D Set LONX_NUM=LONX_NUM +" & Delta_Long & ", LATY_NUM=LATY_NUM + " & Delta_lat & " Where DMD_ID='" & gidi(1).Replace("'", "''") & "';")
                    MyOverlay.Position = New GMap.NET.PointLatLng(MyOverlay.Position.Lat + Delta_lat, MyOverlay.Position.Lng + Delta_Long)

                End If
            Next
            DORVANEXMap.Refresh()
            MsgBox("All demand areas have been moved!")
        End If
    End Sub
    ''' <summary>
    ''' Each scheme handler sets the ribbon, the form and the status strip to the same scheme. It
    ''' also stores the status strip colour in DORVANEX_APP_COLOR, so other code reading that value
    ''' matches the strip.
    ''' </summary>
    Private Sub BlueColorSchemeButton_Click()
        TS_btn_Silver.Checked = False
        TS_btn_Black.Checked = False
        TS_btn_Blue.Checked = True
        DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)
        DORVANEXRibbon.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
        Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Blue
        TS_btn_Silver.Checked = False
        TS_btn_Black.Checked = False
        ' Copies the scheme just set on the ribbon, so the ribbon must be set first.
        STATUS_STRIP.OfficeColorScheme = DORVANEXRibbon.OfficeColorScheme
        STATUS_STRIP.VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Default
        STATUS_STRIP.BackColor = Color.FromArgb(187, 212, 246)
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Same sequence as the blue handler, with the black scheme and its colour.
    ''' </summary>
    Private Sub BlackColorSchemeButton_Click()
        TS_btn_Silver.Checked = False
        TS_btn_Black.Checked = True
        TS_btn_Blue.Checked = False
        DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)
        DORVANEXRibbon.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
        Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Black
        TS_btn_Silver.Checked = False
        TS_btn_Blue.Checked = False
        STATUS_STRIP.OfficeColorScheme = DORVANEXRibbon.OfficeColorScheme
        STATUS_STRIP.VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Default
        STATUS_STRIP.BackColor = Color.FromArgb(113, 113, 113)
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Same sequence, except that the status strip is given the Silver scheme directly instead of
    ''' copying it from the ribbon.
    ''' </summary>
    Private Sub SilverColorSchemeButton_Click()
        TS_btn_Silver.Checked = True
        TS_btn_Black.Checked = False
        TS_btn_Blue.Checked = False
        DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217)
        DORVANEXRibbon.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
        Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Silver
        TS_btn_Blue.Checked = False
        TS_btn_Black.Checked = False
        With STATUS_STRIP
            .OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
            .VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Default
            .BackColor = Color.FromArgb(202, 207, 217)
        End With
        Me.Refresh()
    End Sub
    Private Sub DORVANEXMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseMove
        ' Acts only while the left button is held after a MouseDown on the map.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso isMouseDown Then
            If currentMarker IsNot Nothing Then
                Dim Set_Tag() As String = currentMarker.Tag.ToString.Trim.Split("|")
                ' The vertex follows the cursor only in polygon-drawing mode and while the pointer
                ' is over it. isDraggingCurrMarker tells MouseUp that a real drag took place.
                If Draw_Poly_Flag = True Then
                    If currentMarker.IsMouseOver Then
                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        isDraggingCurrMarker = True
                    End If
                End If
                DORVANEXMap.Refresh()

            End If

        End If
    End Sub
    Private Sub BCGmap_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseUp
        ' Clearing isMouseDown first ends the MouseMove dragging for this press.
        If e.Button = Windows.Forms.MouseButtons.Left And isMouseDown Then
            isMouseDown = False
            If Draw_Poly_Flag = True Then
                If Not currentMarker Is Nothing Then
                    If isDraggingCurrMarker = True Then
                        ' The final drop position is set before the midpoints are computed, so
                        ' both new midpoints use the moved vertex.
                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        isDraggingCurrMarker = False
                        Dim list As New List(Of PointLatLng)
                        ' Rebuilds the vertex list with a midpoint inserted on each side of the
                        ' dragged vertex, wrapping at both ends. For vertices A,B,C,D with B
                        ' dragged (index 1), newList becomes A, mid(B,A), B, mid(B,C), C, D.
                        ' Dragging A (index 0) pairs it with D for the first midpoint.
                        Dim myIndex As Integer = polygons.Markers.IndexOf(currentMarker)
                        Dim newList As New List(Of PointLatLng)
                        Dim i As Integer = 0
                        Dim pp As GMapMarker = Nothing
                        Dim LastMarker As Integer = 0
                        For Each MyMark As GMapMarker In polygons.Markers
                            ' i matches the loop position only until the dragged vertex is
                            ' reached; the extra increments afterwards only push i past myIndex,
                            ' so no later vertex matches.
                            If myIndex = i Then
                                If myIndex = 0 Then
                                    LastMarker = polygons.Markers.Count - 1
                                Else
                                    LastMarker = myIndex - 1
                                End If
                                list.Add(polygons.Markers(myIndex).Position)
                                list.Add(polygons.Markers(LastMarker).Position)
                                Dim MyMiddle = CalculateMiddlePoint(list)
                                newList.Add(MyMiddle)
                                i += 1
                                newList.Add(MyMark.Position)
                                list.Clear()
                                If myIndex = polygons.Markers.Count - 1 Then
                                    LastMarker = 0
                                Else
                                    LastMarker = myIndex + 1
                                End If
                                list.Add(polygons.Markers(myIndex).Position)
                                list.Add(polygons.Markers(LastMarker).Position)

                                MyMiddle = CalculateMiddlePoint(list)
                                i += 1
                                newList.Add(MyMiddle)
                            Else
                                newList.Add(MyMark.Position)
                            End If
                            i += 1
                        Next
                        ' Replaces every vertex marker with one built from newList. The last
                        ' vertex gets the red image and the rest get the transparent one, and tags
                        ' are renumbered "POLYGON_VERTICE|0", "|1" and so on, in list order.
                        polygons.Markers.Clear()
                        For s As Integer = 0 To newList.Count - 1
                            If s = newList.Count - 1 Then
                                pp = New GMapMarkerImage(newList(s), TryCast(Image.FromFile(Logos_Dir & "redSquare.png"), Bitmap), False)
                            Else
                                pp = New GMapMarkerImage(newList(s), TryCast(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
                            End If
                            pp.Tag = "POLYGON_VERTICE" & "|" & s
                            pp.Size = New Size(6, 6)
                            polygons.Markers.Add(pp)
                        Next

                        ' The polygon is rebuilt from the same newList, so its outline and its
                        ' vertex markers stay in the same order.
                        polygons.Polygons.Clear()
                        polygon = New GMapPolygon(newList, "polygon")
                        polygons.Polygons.Add(polygon)
                    End If
                    ' Runs whenever a marker was current at release, even without a drag.
                    ' currentMarker is then cleared so the next press starts with no marker held.
                    Utilities.RegeneratePolygon(DORVANEXMap)
                    currentMarker = Nothing
                End If

            End If

        End If
    End Sub
    Private Sub BCGmap_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseDown
        ' Only the left button arms the drag chain; other buttons leave isMouseDown unchanged.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = True
        End If
    End Sub
    ''' <summary>
    ''' Bound to KeyUp, so the map source changes when the key is released: Alt+H gives hybrid
    ''' Google, Alt+G gives plain Google, Alt+O gives OpenStreetMap, and only while the map has
    ''' focus.
    ''' </summary>
    Private Sub DORVANEXMap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DORVANEXMap.KeyUp
        If DORVANEXMap.Focused Then
            If e.Alt And e.KeyCode = Keys.H Then
                DORVANEXMap.MapProvider = GMapProviders.GoogleHybridMap
            ElseIf e.Alt And e.KeyCode = Keys.G Then
                DORVANEXMap.MapProvider = GMapProviders.GoogleMap
            ElseIf e.Alt And e.KeyCode = Keys.O Then
                DORVANEXMap.MapProvider = GMapProviders.OpenStreetMap
            End If
        End If

    End Sub
    Private Sub MainForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DORVANEXMap.KeyPress
        If DORVANEXMap.Focused Then
            If e.KeyChar = "+" Then
                ' CInt rounds a fractional zoom before the step, so zoom 12.6 becomes 13 and then
                ' 14.
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) + 1
            ElseIf e.KeyChar = "-" Then
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs before the focused control gets the key, so arrow keys pan the map instead of reaching
    ''' it. With magicKey at -22, Left calls Offset(22,0), Right calls Offset(-22,0), Up calls
    ''' Offset(0,22) and Down calls Offset(0,-22).
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim magicKey As Integer = -22

        ' Escape in the outlet box hides the suggestions and clears the text, but returns nothing,
        ' so the key still goes to the base handler below.
        If cboOutlets.Focused Then
            If keyData = Keys.Escape Then
                ListBox1.Visible = False
                cboOutlets.Text = ""
            End If

        End If

        If DORVANEXMap.Focused Then
            If keyData = Keys.Left Then
                DORVANEXMap.Offset(-magicKey, 0)
                ' Returning True marks the key as handled, so no other control acts on it.
                Return True
            End If
            If keyData = Keys.Right Then
                DORVANEXMap.Offset(magicKey, 0)
                Return True
            End If
            If keyData = Keys.Up Then
                DORVANEXMap.Offset(0, -magicKey)
                Return True
            End If
            If keyData = Keys.Down Then
                DORVANEXMap.Offset(0, magicKey)
                Return True
            End If
            If keyData = Keys.Escape Then
                ListBox1.Visible = False
                Return True
            End If
        End If
        ' Keys not handled above take the normal route.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Toggles the tooltip mode of all traffic markers, judged by the first marker's current mode,
    ''' so mixed modes all switch to the same mode. Any error is swallowed and the map keeps its
    ''' previous state.
    ''' </summary>
    Private Sub CkBox_Traffic_Label_Click(sender As Object, e As EventArgs)
        Try
            If Traffic_Overlay.Markers.Count > 0 Then
                If Traffic_Overlay.Markers.Item(0).ToolTipMode = MarkerTooltipMode.Always Then
                    For i As Integer = 0 To Traffic_Overlay.Markers.Count - 1
                        Traffic_Overlay.Markers.Item(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                    Next
                Else
                    For i1 As Integer = 0 To Traffic_Overlay.Markers.Count - 1
                        Traffic_Overlay.Markers.Item(i1).ToolTipMode = MarkerTooltipMode.Always
                    Next
                End If

                DORVANEXMap.Refresh()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveWindowToClicpboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using dlg As New SaveFileDialog
                dlg.Filter = "PNG (*.png)|*.png"
                dlg.FileName = "DORVANEX Image"

                ' ToImage can return Nothing; in that case no dialog is shown. The image is
                ' disposed whether or not the user saves it.
                Dim img = DORVANEXMap.ToImage()

                If img IsNot Nothing Then
                    Using img
                        If dlg.ShowDialog = DialogResult.OK Then
                            img.Save(dlg.FileName)
                            MessageBox.Show("Image saved: " & dlg.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Image failed to save: " & ex.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the outlet suggestion list on each key release. Escape, Up and Down hide the list,
    ''' and other navigation keys leave it as it is.
    ''' </summary>
    Private Sub CboOutlets_KeyUp(sender As Object, e As KeyEventArgs)


        If e.KeyCode = Keys.Escape Then
            ListBox1.Visible = False
            Return
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            ListBox1.Visible = False
            Return
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Return
        End If


        ListBox1.ImageList = ImageList1
        ListBox1.Items.Clear()
        Dim rowCount As Integer
        Dim sz As Double
        Try
            ' Matches any word containing the typed text, sorted by word, with quotes doubled for
            ' the filter expression. If the filter fails, the list stays cleared and its size and
            ' visibility are left unchanged.
            rowCount = tbAutoComplete.Select("word like '%" & Replace(cboOutlets.Text, "'", "''") & "%'", "word asc").Count
            Dim dtr As DataRow() = tbAutoComplete.Select("word like '%" & Replace(cboOutlets.Text, "'", "''") & "%'", "word asc")
            For Each dr As DataRow In dtr

                ' The icon index comes from Key_Num applied to the row's brand (empty when null)
                ' and Active_Product.
                ListBox1.Items.Add(New ListBoxIconItem(CStr(dr("word")), Key_Num(CStr(Class1.NZ(dr("brand"), "")), Active_Product)))


            Next

        Catch ex As Exception
            Return
        End Try
        ' The list is made 20 pixels wider than the combo's drop-down.
        sz = cboOutlets.ComboBox.DropDownWidth + 20
        ' With exactly one match, the list is shown at its current location and height. With no
        ' match, it is left cleared with its visibility unchanged.
        If rowCount = 1 Then
            With ListBox1
                .ItemHeight = 26
                .Visible = True
                .Width = CInt(sz)
            End With

        ElseIf rowCount > 1 Then
            ListBox1.Visible = True
            ' The height is capped at 26 rows, or 686 pixels. Five matches give 26*5+10 = 140
            ' pixels, placed just under the ribbon.
            If rowCount > 26 Then rowCount = 26

            With ListBox1
                .Location = New Point(cboOutlets.ComboBox.Location.X + 14, DORVANEXRibbon.Location.Y + DORVANEXRibbon.Height - 15)

                .Height = (26 * rowCount) + 10
                .ItemHeight = 26
                .BringToFront()
                .Width = CInt(sz)
            End With

        End If

    End Sub
    Private Sub AddPoint_for_Distance(MyDistancePoint As PointLatLng)
        ' The tag number is the marker count before the add, plus one, so the first point is
        ' "DISTANCE|1". Recalc_Dist1 then updates the status label and the map from the new set of
        ' points.
        Dim mmark = New GMapMarkerImage(MyDistancePoint, TryCast(Image.FromFile(Logos_Dir & "square.png"), Bitmap), False)
        mmark.Tag = "DISTANCE" & "|" & (Dist_Overlay.Markers.Count + 1).ToString
        Dim marker As GMapMarker = mmark
        Dist_Overlay.Markers.Add(marker)
        Recalc_Dist1(TS_LBL_STATUS, DORVANEXMap)
    End Sub
    ''' <summary>
    ''' New-outlet mode turns off location info and distance. POI is turned off only when
    ''' ApplicationEmpresaUser is "DORVANEX".
    ''' </summary>
    Private Sub CkbxNewOutlet_CheckedChanged(sender As Object, e As EventArgs)

        isCreateNewOutlet = TSB_NewOutlet.Checked
        If TSB_NewOutlet.Checked Then
            If ApplicationEmpresaUser = "DORVANEX" Then TSB_GETPOI.Checked = False
            TSB_LOCATION_INFO.Checked = False
            TSB_DISTANCE.Checked = False
        End If

    End Sub
    Private Sub CkbxMoveTraffic_CheckedChanged(sender As Object, e As EventArgs)

        isMoveTraff = False
        ' The traffic and demographic move boxes are exclusive: checking this one unchecks the
        ' other.
        If ckbxMoveTraffic.Checked Then
            ckbxMoveDemographic.Checked = False
        End If
    End Sub
    Private Sub CkbxMoveDemographic_CheckedChanged(sender As Object, e As EventArgs)


        ' isMoveDemo follows the box, and checking it unchecks the traffic move box.
        isMoveDemo = ckbxMoveDemographic.Checked
        If ckbxMoveDemographic.Checked Then
            ckbxMoveTraffic.Checked = False
        End If


    End Sub
    Private Sub tchNewDemographics_CheckedChanged(sender As Object, e As EventArgs)

        ' The flag holds the switch state for code that reads isCreateNewDemographic.
        isCreateNewDemographic = tchNewDemographics.Checked

    End Sub
    Private Sub TS_CKBX_NewTraffic_CheckedChanged(sender As Object, e As EventArgs)
        ' The flag holds the checkbox state for code that reads isCreateNewTraffic.
        isCreateNewTraffic = CkBxNewTraffic.Checked
    End Sub
    Private Sub TS_ckbx_Demographics_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub TSRB_GETPOI_CheckStateChanged(sender As Object, e As EventArgs)
        ' Showing points of interest turns off new-outlet, location-info and distance mode, so
        ' only one map-click mode stays checked.
        isDisplay_POI = TSB_GETPOI.Checked
        If TSB_GETPOI.Checked Then
            TSB_NewOutlet.Checked = False
            TSB_LOCATION_INFO.Checked = False
            TSB_DISTANCE.Checked = False
        End If
    End Sub
End Class
