' Serves as a control panel for a GMap.NET map that is handed in through INI, and INI must be
' called before the form loads, because Load reads the map's access mode. On load it fills an
' access-mode picker, an outlet picker and an area checklist from database queries. Picking an
' outlet recenters the map. Checked areas are drawn as polygons, and other controls toggle marker
' tooltips, drawing flags, label visibility, map mode and tile prefetching. Most state lives in
' shared names the form reads and writes, such as Outlet_Overlay, polygons, Circle_Overlay,
' objects, Draw_Poly_Flag and Draw_Circle_Flag.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports ZALLALIA.Utilities
Public Class FrmOutletsControl_deprecated
    ''' <summary>
    ''' The map this form drives; it is set only by INI, and every handler dereferences it.
    ''' </summary>
    Dim myBCGmap As GMapControl
    Dim NewNode As New Syncfusion.Windows.Forms.Tools.TreeNodeAdv("Inserted Node")
    ''' <summary>
    ''' Must run before the form is shown, since FrmOutletsControl_Load reads myBCGmap.Manager.Mode.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        myBCGmap = mymap
    End Sub
    Private Sub FrmOutletsControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Minimized
        ' The combo lists the AccessMode values in value order, so
        ' cboGmapMode_SelectedIndexChanged can cast the selected index straight back to
        ' AccessMode.
        cboGmapMode.DataSource = [Enum].GetValues(GetType(AccessMode))
        cboGmapMode.SelectedItem = myBCGmap.Manager.Mode

        ' The column aliases become the combo's headers, and 'DORVANEX ID' is the value member
        ' that the selection handler feeds into its coordinate query.
        Dim strSQL As String = "select OUTL_ID as 'DORVANEX ID', OUTL_NAME as Name, P1_BR_NAME as brand, SUBURB as Neighborhood From OUTL;"
        Dim dt As DataTable = BD.QueryView(strSQL)

        ' bad maybe leaking building new control
        With MultiColumnComboBox1
            .DataSource = dt
            .Style = Syncfusion.Windows.Forms.VisualStyle.Metro
            .AutoComplete = True
            .ShowColumnHeader = True
            .DisplayMember = "Name"
            .ValueMember = "DORVANEX ID"
            ' Selecting the first row can raise SelectedIndexChanged, which recenters the map on
            ' that outlet.
            .SelectedIndex = 0

        End With
        With cboLogoAction
            .Items.Add("Trade Area")
            .Items.Add("RO Data")
            .Items.Add("Photo")
            ' Index 1 is "RO Data"; the change handler copies the chosen text into
            ' Utilities.Action_String.
            .SelectedIndex = 1
        End With
        cklistPolygons.Items.Clear()
        ' When app_for_JPsurvey is set, the area checklist stays empty.
        If app_for_JPsurvey Then
        Else
            ' Items take the form "ID / Name", and btn_Load_Poly_Click parses the ID from the text
            ' before the slash: for "12 / North", IndexOf("/") is 3, Substring gives "12 " and
            ' Integer.Parse accepts the trailing space, giving 12.
            Dim dtPolys As DataTable = BD.QueryView("Select concat(Area_ID,' / ' ,Area_Name) as Name from AREAS order by Area_Name")
            For Each row As DataRow In dtPolys.Rows
                cklistPolygons.Items.Add(row("Name"))
            Next
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs)

        ' The first marker's current mode decides the direction for all markers; with an empty
        ' overlay, Markers(0) throws.
        If Outlet_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.OnMouseOver
            Next
        Else
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.Always
            Next
        End If
        myBCGmap.Refresh()
    End Sub
    Private Sub MultiColumnComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MultiColumnComboBox1.SelectedIndexChanged
        ' During data binding SelectedValue can be a DataRowView or Nothing, so only a real ID
        ' value triggers a lookup.
        If TypeOf MultiColumnComboBox1.SelectedValue Is DataRowView Or MultiColumnComboBox1.SelectedValue Is Nothing Then Return

        Dim strsql As String
        ' Backslashes are doubled and single quotes doubled before the ID is embedded in the
        ' quoted SQL literal.
        strsql = "select laty_num, lonx_num from OUTL where OUTL_ID='" & MultiColumnComboBox1.SelectedValue.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        Dim dt As DataTable = BD.QueryView(strsql)
        If dt.Rows.Count = 0 Then
            MsgBox("Market is empty....")
            Exit Sub
        End If
        ' Column 0 is latitude and column 1 is longitude, matching the select order.
        myBCGmap.Position = New PointLatLng(CDbl(dt.Rows(0)(0)), CDbl(dt.Rows(0)(1)))

    End Sub

    Private Sub cboLogoAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLogoAction.SelectedIndexChanged
        Utilities.Action_String = Me.cboLogoAction.Text
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim param As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' &H200 is the Win32 CS_NOCLOSE class style, which disables Close on the window menu.
            param.ClassStyle = param.ClassStyle Or &H200
            Return param
        End Get
    End Property

    Private Sub ckbxLabelsSwitch_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxLabelsSwitch.CheckedChanged
        If Outlet_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.OnMouseOver
            Next
        Else
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.Always
            Next
        End If
        myBCGmap.Refresh()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLabel.Click
        Dim frm As New FrmSelectLabels
        frm.INI(False, myBCGmap)
        frm.Show()

    End Sub
    ''' <summary>
    ''' This handler is also attached to ckbxLabelsSwitch.CheckedChanged, so it runs on the same
    ''' event as ckbxLabelsSwitch_CheckedChanged.
    ''' </summary>
    Private Sub ckbxLabelsSwitch_CheckedChanged_1(sender As Object, e As EventArgs) Handles ckbxLabelsSwitch.CheckedChanged
        If Outlet_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.OnMouseOver
            Next
        Else
            For lcv As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(lcv).ToolTipMode = MarkerTooltipMode.Always
            Next
        End If
        myBCGmap.Refresh()
    End Sub

    Private Sub CkBxCreateTheme_CheckedChanged(sender As Object, e As EventArgs) Handles CkBxCreateTheme.CheckedChanged
    End Sub

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' With CkBxEditPoly checked, exactly one area is loaded for editing; otherwise every checked
    ''' area is drawn for display.
    ''' </summary>
    Private Sub btn_Load_Poly_Click(sender As Object, e As EventArgs) Handles btn_Load_Poly.Click
        If CkBxEditPoly.Checked Then
            If cklistPolygons.CheckedIndices.Count > 1 Then
                MsgBox("Only one area can be edited at a time.  Function ends...")
                Exit Sub
            End If
            If cklistPolygons.CheckedIndices.Count = 1 Then
                ' Turns on polygon drawing and shows the save button before the area's points are
                ' loaded.
                Draw_Poly_Flag = True
                btnSavePolygon.Visible = True
                For Each idx As Integer In cklistPolygons.CheckedIndices
                    Dim q As Integer = cklistPolygons.Items.Item(idx).ToString.IndexOf("/")
                    Dim sName As Integer = Integer.Parse(cklistPolygons.Items.Item(idx).ToString.Substring(0, q))
                    Dim area_list As New List(Of PointLatLng)
                    Dim strSQL = "Select AREAS_COORDINATES.Lat,AREAS_COORDINATES.Lon,AREAS.Area_Name, AREAS.AREA_ID " &
                             " From AREAS inner join AREAS_COORDINATES on AREAS.AREA_ID=AREAS_COORDINATES.Area_ID " &
                             "Where AREAS.AREA_ID=" & sName & ";"

                    Dim dt As DataTable = queryDataTable(strSQL)
                    For i As Integer = 0 To dt.Rows.Count - 1
                        area_list.Add(New PointLatLng(Double.Parse(dt.Rows(i)(0).ToString), Double.Parse(dt.Rows(i)(1).ToString)))
                        ' Each vertex goes both into the displayed polygon's list and through
                        ' AddPoint_for_Polygon.
                        AddPoint_for_Polygon(New PointLatLng(Double.Parse(dt.Rows(i)(0).ToString), Double.Parse(dt.Rows(i)(1).ToString)))
                    Next
                    ' The row check comes after the loop, so an area with no coordinates adds
                    ' nothing and skips the polygon; Name and Tag come from column 2 (Area_Name).
                    If dt.Rows.Count = 0 Then Continue For
                    Dim polygon As New GMap.NET.WindowsForms.GMapPolygon(area_list, "polygon")
                    polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
                    ' Name and Tag come from the last row.
                    polygon.Name = dt.Rows(dt.Rows.Count - 1)(2).ToString

                    polygon.Stroke = New Pen(Color.Red, 1)
                    polygon.Tag = dt.Rows(dt.Rows.Count - 1)(2).ToString
                    polygons.Polygons.Add(polygon)
                    ' RegeneratePolygon is called after the edited polygon is added to the shared
                    ' overlay.
                    RegeneratePolygon(myBCGmap)
                Next
            End If
        Else
            For Each idx As Integer In cklistPolygons.CheckedIndices 'Iterate through the checked indices

                Dim io As Integer = cklistPolygons.Items.Item(idx).ToString.IndexOf("/")
                Dim sName As Integer = Integer.Parse(cklistPolygons.Items.Item(idx).ToString.Substring(0, io))
                Dim area_list As New List(Of PointLatLng)

                Dim strSQL = "Select AREAS_COORDINATES.Lat,AREAS_COORDINATES.Lon,AREAS.Area_Name, AREAS.AREA_ID, AREAS.Color " &
                             " From AREAS inner join AREAS_COORDINATES on AREAS.AREA_ID=AREAS_COORDINATES.Area_ID " &
                             "Where AREAS.AREA_ID=" & sName & ";"

                Dim dt As DataTable = queryDataTable(strSQL)
                For i As Integer = 0 To dt.Rows.Count - 1
                    area_list.Add(New PointLatLng(Double.Parse(dt.Rows(i)(0).ToString), Double.Parse(dt.Rows(i)(1).ToString)))
                Next
                If dt.Rows.Count = 0 Then Continue For
                Dim polygon As New GMap.NET.WindowsForms.GMapPolygon(area_list, "polygon")
                Try

                    ' The hex is stripped of any '#' and re-prefixed, so "FF8800" and "#FF8800"
                    ' give the same color; any parse failure falls back to solid red.
                    Dim hex As String = NZ(dt.Rows(0)("Color"), "").trim
                    polygon.Fill = New SolidBrush(ColorTranslator.FromHtml("#" & hex.Replace("#", "")))


                Catch ex As Exception
                    polygon.Fill = New SolidBrush(Color.Red)
                End Try


                polygon.Name = dt.Rows(dt.Rows.Count - 1)(2).ToString
                polygon.Stroke = New Pen(Color.Black, 5)
                ' Must follow the Try block, because it reads the brush color just chosen and
                ' reapplies it at alpha 40, so red becomes ARGB(40,255,0,0).
                polygon.Fill = New SolidBrush(Color.FromArgb(40, CType(polygon.Fill, SolidBrush).Color))
                polygon.Tag = dt.Rows(dt.Rows.Count - 1)(2).ToString
                polygons.Polygons.Add(polygon)
            Next 'idx
        End If
        ' One refresh after all checked areas are added.
        myBCGmap.Refresh()
    End Sub

    Private Sub ckbxDrawPoly_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxDrawPoly.CheckedChanged
        If ckbxDrawPoly.Checked Then
            Draw_Poly_Flag = True
            btnSavePolygon.Visible = True
        Else
            ' Unchecking hides the save button but leaves Draw_Poly_Flag as it was.
            btnSavePolygon.Visible = False
        End If
    End Sub

    Private Sub CkBxEditPoly_CheckedChanged(sender As Object, e As EventArgs) Handles CkBxEditPoly.CheckedChanged
    End Sub

    Private Sub BtnSavePolygon_Click(sender As Object, e As EventArgs) Handles btnSavePolygon.Click
    End Sub

    Private Sub Clear_Btn_Click(sender As Object, e As EventArgs) Handles Clear_Btn.Click
        ' Clears polygons, circles and polygon markers, then unchecks drawing, which also hides
        ' the save button through its handler.
        polygons.Polygons.Clear()
        Circle_Overlay.Polygons.Clear()
        polygons.Markers.Clear()
        ckbxDrawPoly.Checked = False

    End Sub

    Private Sub ckbxDrawCircle_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxDrawCircle.CheckedChanged
        Draw_Circle_Flag = Me.ckbxDrawCircle.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnCleanCosmeticMarkers.Click
        objects.IsVisibile = False
    End Sub

    ''' <summary>
    ''' Runs on DropDownClosed rather than on every index change; ReloadMap reloads tiles under the
    ''' new access mode.
    ''' </summary>
    Private Sub cboGmapMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGmapMode.DropDownClosed
        myBCGmap.Manager.Mode = CType(cboGmapMode.SelectedIndex, Global.GMap.NET.AccessMode)
        myBCGmap.ReloadMap()
    End Sub

    Private Sub ckbxTOutl_Sqr_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxTOutl_Sqr.CheckedChanged
        workWithLabelZoom1()
    End Sub
    ''' <summary>
    ''' Shows the objects overlay only when ckbxTOutl_Sqr is checked and the map zoom has reached
    ''' My.Settings.Setting_Label_Zoom; with a setting of 15, zoom 14 hides it and zoom 15 shows it.
    ''' </summary>
    Public Sub workWithLabelZoom1()
        Try
            ' A missing map, a zoom of zero or any exception while checking them ends the method
            ' without touching visibility.
            If myBCGmap Is Nothing Then Exit Sub
            If NZ(myBCGmap.Zoom, 0) = 0 Then Exit Sub
        Catch ex As Exception

            Exit Sub
        End Try


        If ckbxTOutl_Sqr.Checked = False Then
            objects.IsVisibile = False
        Else
            If My.Settings.Setting_Label_Zoom <= myBCGmap.Zoom Then
                objects.IsVisibile = True
            Else
                objects.IsVisibile = False
            End If
        End If
    End Sub

    Private Sub btn_GMAP_IMPORT_Click(sender As Object, e As EventArgs) Handles btn_GMAP_IMPORT.Click
        myBCGmap.ShowImportDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        myBCGmap.ShowExportDialog()
    End Sub

    ''' <summary>
    ''' Handles Button1; it walks every zoom level from the current one to MaxZoom and asks before
    ''' each one, so zoom 12 with a maximum of 17 gives up to six prompts.
    ''' </summary>
    Private Sub btnOffline_Click(sender As Object, e As EventArgs) Handles Button1.Click ' fetch tiles 
        Dim area As RectLatLng = myBCGmap.SelectedArea

        If Not area.IsEmpty Then
            For z As Integer = CInt(myBCGmap.Zoom) To myBCGmap.MaxZoom


                Dim res As DialogResult = MessageBox.Show("Ready to ripp at Zoom = " & z & " ?", "DORVANEX.NET", MessageBoxButtons.YesNoCancel)

                If res = System.Windows.Forms.DialogResult.Yes Then

                    Using tiler As New TilePrefetcher()
                        ' Shuffling is only used when tiles may come from a server; in cache-only
                        ' mode both numeric arguments to Start are 0, otherwise they are 100 and
                        ' 1.
                        tiler.Shuffle = (myBCGmap.Manager.Mode <> AccessMode.CacheOnly)
                        tiler.Owner = Me
                        tiler.ShowCompleteMessage = True
                        tiler.Start(area, z, myBCGmap.MapProvider, If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 100), If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 1))
                    End Using
                ElseIf res = System.Windows.Forms.DialogResult.No Then
                    ' No skips this level and asks about the next; Cancel stops all remaining
                    ' levels.
                    Continue For
                ElseIf res = System.Windows.Forms.DialogResult.Cancel Then
                    Exit For
                End If
            Next
        Else
            MessageBox.Show("Select map area holding ALT key", "DORVANEX.NET", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnOpenKMLClick(sender As Object, e As EventArgs) Handles btnOpenKML.Click
    End Sub

    Public Sub DORVANEX_Prefetch_Screen_Tiles()
    End Sub
    Public Shared Function LatLongToPixel(ByVal latitude As Double, ByVal longitude As Double, ByVal zoom As Double) As Point
        Dim result As New Point()
        Return result
    End Function
    ''' <summary>
    ''' Centers the map on each outlet in dt_OUTL in turn and prefetches the visible area at the
    ''' current zoom, showing the zero-based progress in the title.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' is_Tile_position_Fetch and the tile grid lines stay on only for the duration of the
        ' loop.
        is_Tile_position_Fetch = True
        myBCGmap.ShowTileGridLines = True
        For tilefetch As Integer = 0 To dt_OUTL.Rows.Count - 1
            Me.Text = tilefetch & "  |  " & dt_OUTL.Rows.Count
            myBCGmap.Position = New PointLatLng(CDbl(dt_OUTL.Rows(tilefetch)("LATY_NUM")), CDbl(dt_OUTL.Rows(tilefetch)("LONX_NUM")))
            ' Copies the current view bounds after recentering, so each prefetch covers the area
            ' around that outlet.
            Dim rectArea As New RectLatLng(myBCGmap.ViewArea.Top, myBCGmap.ViewArea.Left, myBCGmap.ViewArea.WidthLng, myBCGmap.ViewArea.HeightLat)
            Using tiler As New TilePrefetcher()
                ' Unlike the per-zoom prefetch, this one sets the objects overlay on the
                ' prefetcher and suppresses the completion message, so only the final MsgBox
                ' reports the end.
                tiler.Overlay = Utilities.objects
                tiler.Shuffle = (myBCGmap.Manager.Mode <> AccessMode.CacheOnly)
                tiler.Owner = Me
                tiler.ShowCompleteMessage = False
                tiler.Start(rectArea, CInt(myBCGmap.Zoom), myBCGmap.MapProvider, If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 100), If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 1))
            End Using
        Next
        myBCGmap.ShowTileGridLines = False
        is_Tile_position_Fetch = False
        MsgBox("Prefetching completed...")
    End Sub
End Class
