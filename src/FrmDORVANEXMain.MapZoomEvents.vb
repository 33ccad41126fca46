' Handles the main map form's startup and its zoom, position and overlay-toggle events. A one-shot
' load timer loads outlet markers, builds the boundary polygon and picks the starting map
' position. It then clears is_DORVANEXApp_Loading, and the outlet combo handler ignores selections
' until that flag is cleared. Zoom changes from the tool strip buttons, double-clicks or the map
' itself all come back through OnMapZoomChanged, which refreshes the zoom label, the button
' highlight and the logo. Overlays for traffic and demographics are loaded only the first time
' their check box is ticked; after that the check box just shows or hides them.
Imports System.IO
Imports ZedGraph
Imports System.Windows.Input
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Data
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips.ToolTipMarker
Imports GMap.NET.MapProviders
Imports System.Threading
Imports ZALLALIA.MYBCG.NET
Imports System.Runtime
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports SyncfusionApp1.generate_xls

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub timerLoad_Tick(sender As Object, e As EventArgs) Handles timerLoad.Tick

        ' Disabling the timer first makes this startup work run once, even though it is driven by
        ' a timer tick.
        timerLoad.Enabled = False
        'code to load outlets for this product or target (at startup )
        If My.Settings.LOAD_OUTL_atSTART Then
            ' For user type 2, the main tactic stored in SETTINGS becomes Active_TACTIC_ID. That
            ' value then picks the loader and the case name shown in the status strip. Every other
            ' user type always loads the base outlet markers.
            If ApplicationUserTypeID = 2 Then
                Active_TACTIC_ID = Class1.NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows.Item(0).Item(0), 0)
                If Active_TACTIC_ID > 0 Then
                    ' A tactic id with no TACTIC row still gets its markers drawn, but the label
                    ' falls back to "BASE CASE".
                    Dim rstact As DataTable = BD.queryDataTable("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID)
                    If rstact.Rows.Count > 0 Then
                        TS_TXT_ACTIVE_CASE.Text = rstact.Rows(0).Item(0)
                    Else
                        TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                    End If
                    Visualize_Markers(Active_Product, tbAutoComplete, _cboOutlets, ImageList1, "", Active_TACTIC_ID)
                Else
                    TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                    Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
                End If
            Else
                Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
            End If
        Else

        End If
        'Center map in Boundary
        ' load the BOUNDARY polygon path and add the outlets layer to the map
        ' so the last saved position is taken only if it is inside the BOUNDARY and
        ' if not, the map is centered on the first outlet
        DORVANEXMap.Overlays.Add(Utilities.Outlet_Overlay)

        ' The boundary is rebuilt as a fresh list on every load. Its points are added in seqNum
        ' order, so the polygon's vertex order matches the table's sequence.
        Dim sqlBoundaryUI As String
        Dim dt_Boundary As DataTable
        Dim My_Count As Integer
        Utilities.pointsBoundary = New System.Collections.Generic.List(Of GMap.NET.PointLatLng)()
        sqlBoundaryUI = "Select Lat, Lon from  BOUNDARY order by seqNum;"
        dt_Boundary = BD.queryDataTable(sqlBoundaryUI)
        My_Count = dt_Boundary.Rows.Count - 1
        For k = 0 To My_Count
            Utilities.pointsBoundary.Add(New GMap.NET.PointLatLng(Double.Parse(dt_Boundary.Rows(k).Item(0).ToString), Double.Parse(dt_Boundary.Rows(k).Item(1).ToString)))
        Next
        ' One user company combined with a market name matching the pattern gets a fixed zoom and
        ' centre, and the boundary check is skipped entirely.
        If ApplicationEmpresaUser.ToUpper = "TALDEFEN" And Market_Name Like "*HOKKAIDO_*" Then
            DORVANEXMap.Zoom = 13
            DORVANEXMap.Position = New GMap.NET.PointLatLng(43.04886, 141.3521)
            DORVANEXMap.Refresh()
        Else
            ' The last saved position is restored only if it falls inside the boundary polygon.
            ' Otherwise the map centres on the first outlet row.
            If IsPointInPolygon(pointsBoundary, New GMap.NET.PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))) Then
                DORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))
            Else
                sqlBoundaryUI = "Select Laty_NUM, Lonx_NUM from  OUTL Limit 1;"
                dt_Boundary = BD.queryDataTable(sqlBoundaryUI)
                If dt_Boundary.Rows.Count > 0 Then
                    DORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dt_Boundary.Rows(0).Item(0)), Double.Parse(dt_Boundary.Rows(0).Item(1)))
                Else
                    ' With no outlets at all, only the zoom changes, to 3, and the current
                    ' position is kept.
                    DORVANEXMap.Zoom = 3
                End If
            End If
            DORVANEXMap.Refresh()
        End If

        'End Center

        is_DORVANEXApp_Loading = False

    End Sub


    ''' <summary>
    ''' Resets all 21 zoom buttons to RoyalBlue, then paints only the button whose number equals
    ''' zoom. For example, zoom 13 colours tsZoom13. A zoom outside 1 to 21 matches no case, so
    ''' every button stays RoyalBlue.
    ''' </summary>
    Public Sub changeColorTsZoom(zoom As Integer, color As Color)
        tsZoom1.BackColor = Color.RoyalBlue
        tsZoom2.BackColor = Color.RoyalBlue
        tsZoom3.BackColor = Color.RoyalBlue
        tsZoom4.BackColor = Color.RoyalBlue
        tsZoom5.BackColor = Color.RoyalBlue
        tsZoom6.BackColor = Color.RoyalBlue
        tsZoom7.BackColor = Color.RoyalBlue
        tsZoom8.BackColor = Color.RoyalBlue
        tsZoom9.BackColor = Color.RoyalBlue
        tsZoom10.BackColor = Color.RoyalBlue
        tsZoom11.BackColor = Color.RoyalBlue
        tsZoom12.BackColor = Color.RoyalBlue
        tsZoom13.BackColor = Color.RoyalBlue
        tsZoom14.BackColor = Color.RoyalBlue
        tsZoom15.BackColor = Color.RoyalBlue
        tsZoom16.BackColor = Color.RoyalBlue
        tsZoom17.BackColor = Color.RoyalBlue
        tsZoom18.BackColor = Color.RoyalBlue
        tsZoom19.BackColor = Color.RoyalBlue
        tsZoom20.BackColor = Color.RoyalBlue
        tsZoom21.BackColor = Color.RoyalBlue
        Select Case zoom
            Case 1

                tsZoom1.BackColor = color
            Case 2

                tsZoom2.BackColor = color
            Case 3

                tsZoom3.BackColor = color
            Case 4

                tsZoom4.BackColor = color
            Case 5

                tsZoom5.BackColor = color
            Case 6

                tsZoom6.BackColor = color
            Case 7

                tsZoom7.BackColor = color
            Case 8

                tsZoom8.BackColor = color
            Case 9

                tsZoom9.BackColor = color
            Case 10

                tsZoom10.BackColor = color
            Case 11

                tsZoom11.BackColor = color
            Case 12

                tsZoom12.BackColor = color
            Case 13

                tsZoom13.BackColor = color
            Case 14

                tsZoom14.BackColor = color
            Case 15

                tsZoom15.BackColor = color
            Case 16

                tsZoom16.BackColor = color
            Case 17

                tsZoom17.BackColor = color
            Case 18

                tsZoom18.BackColor = color
            Case 19

                tsZoom19.BackColor = color
            Case 20

                tsZoom20.BackColor = color
            Case 21

                tsZoom21.BackColor = color
        End Select
    End Sub

    Private Sub RoutingToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' One handler serves all 21 numbered buttons plus the plus and minus buttons. It tells them
    ''' apart by sender.ToString(), which for a tool strip item returns its Text. The map's
    ''' OnMapZoomChanged event then updates the label and the highlight.
    ''' </summary>
    Private Sub tsZoom1_Click(sender As Object, e As EventArgs) Handles tsZoom1.Click,
        tsZoom2.Click, tsZoom3.Click,
        tsZoom4.Click, tsZoom5.Click, tsZoom6.Click, tsZoom7.Click, tsZoom8.Click, tsZoom9.Click, tsZoom10.Click, tsZoom11.Click, tsZoom12.Click, tsZoom13.Click, tsZoom14.Click, tsZoom15.Click, tsZoom16.Click, tsZoom17.Click, tsZoom18.Click, tsZoom19.Click, tsZoom20.Click, tsZoom21.Click, tsZoomMenos.Click, tsZoomMas.Click
        '"+"
        If sender.ToString() = "+" Then

            DORVANEXMap.Zoom += 1
            '"-"
        ElseIf sender.ToString() = "-" Then

            DORVANEXMap.Zoom -= 1
        Else
            ' Val reads the button text as a number, so the button labelled "7" sets zoom 7. Text
            ' that does not start with a digit gives 0.
            DORVANEXMap.Zoom = Val(sender.ToString())
        End If

    End Sub

    Private Sub DORVANEXMap_LocationChanged() Handles DORVANEXMap.LocationChanged
    End Sub

    ''' <summary>
    ''' Every zoom change ends here, whatever caused it. It rewrites the translated zoom label,
    ''' highlights the matching button in LightSteelBlue, adjusts label display, and redraws the
    ''' logo from the view area's Lat and Lng before refreshing.
    ''' </summary>
    Private Sub DORVANEXMap_OnMapZoomChanged() Handles DORVANEXMap.OnMapZoomChanged
        TS_LBL_ZOOM.Text = "  " & Translated_Str("Zoom") & ": " & DORVANEXMap.Zoom.ToString
        changeColorTsZoom(DORVANEXMap.Zoom, Color.LightSteelBlue)

        Adjust_Label_Display_to_Zoom1()

        If CkBx_Add_Scale.Checked Then
        End If
        Draw_DORVANEX_LOGO(New GMap.NET.PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)
        DORVANEXMap.Refresh()
    End Sub


    ''' <summary>
    ''' Builds a drop-down holding one Syncfusion panel item with three buttons. The For Each casts
    ''' each panel item to ToolStripButton, so only buttons can be placed in the panel. The loop
    ''' also gives every button a fixed 170 by 35 size and replaces its text with "Y".
    ''' </summary>
    Private Sub Ribbon_ToolStripDropDown_button()
        Dim x As New System.Windows.Forms.ToolStripDropDown()

        Dim yy As New Windows.Forms.ToolStripButton("&FindAAdress")
        Dim yy1 As New Windows.Forms.ToolStripButton("&StreetView")
        Dim yy2 As New Windows.Forms.ToolStripButton("&CleraDistance")
        Dim z As New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
        z.Items.Add(yy)
        z.Items.Add(yy1)
        z.Items.Add(yy2)
        z.RowCount = 9
        For Each item As System.Windows.Forms.ToolStripButton In z.Items
            With item
                .AutoSize = False
                .Size = New System.Drawing.Size(170, 35)
                .ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                .ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
                .Text = "Y"
            End With
        Next
        x.Items.Add(z)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The chosen list entry is copied into the outlet combo text, which is then parsed as an
        ' outlet key.
        cboOutlets.Text = ListBox1.SelectedItem.ToString
        ListBox1.Visible = False
    End Sub

    Private Sub cboOutlets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOutlets.SelectedIndexChanged
        ' Skips empty text and the literal "System.Data.DataRowView" text. It also does nothing
        ' while startup loading is still in progress.
        If cboOutlets.Text = "" Or cboOutlets.Text = "System.Data.DataRowView" Then Exit Sub
        If is_DORVANEXApp_Loading Then Exit Sub

        ListBox1.Visible = False

        Try
            Dim vals As String()
            ' The combo text holds the outlet id before the first "/". For example, "1045/Main St"
            ' gives the filter "outl_id = 1045". Only the first matching row moves the map. Any
            ' exception, such as a non-numeric id, is swallowed, and the map is left where it was.
            vals = cboOutlets.Text.Split("/") ' I just need key value
            If dt_OUTL Is Nothing Then Exit Sub

            Dim dr As DataRow
            Dim drcountryrowS As DataRow()

            drcountryrowS = dt_OUTL.Select("outl_id = " & vals(0) & " ", "outl_id asc")

            For Each dr In drcountryrowS
                DORVANEXMap.Position = New GMap.NET.PointLatLng(Class1.NZ(dr("laty_num"), 0), Class1.NZ(dr("lonx_num"), 0))

                Exit For
            Next dr

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxDisplayOUTL.CheckedChanged
        ' Shows or hides the whole outlet overlay that was added to the map at startup.
        Outlet_Overlay.IsVisibile = ckbxDisplayOUTL.Checked
        DORVANEXMap.Refresh()
    End Sub


    Private Sub traf_show_CheckedChanged_1(sender As Object, e As EventArgs) Handles CkBx_Traffic_Show.CheckedChanged
        If CkBx_Traffic_Show.Checked Then
            ' Traffic markers are loaded the first time the box is ticked. Later ticks only toggle
            ' the overlay's visibility, so the data is not loaded twice.
            If Traffic_Overlay.Markers.Count = 0 Then
                Load_or_Display_Traffic()
            Else
                Traffic_Overlay.IsVisibile = True
            End If
        ElseIf Not CkBx_Traffic_Show.Checked Then
            Traffic_Overlay.IsVisibile = False
        End If
        ' In the Analyzer app, the traffic editing controls are visible only while the traffic
        ' layer is shown.
        If _AppID = Utilities.AppID.Analyzer Then
            tsbCrearSequence.Visible = CkBx_Traffic_Show.Checked
            ckbxMoveTraffic.Visible = CkBx_Traffic_Show.Checked
            CkBxNewTraffic.Visible = CkBx_Traffic_Show.Checked
            CkBox_Traffic_Label.Visible = CkBx_Traffic_Show.Checked
        End If
    End Sub


    Private Sub DORVANEXMap_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.DoubleClick

        ' The coordinates under the cursor are read before the zoom changes, while the
        ' pixel-to-coordinate mapping still matches the click. They are stored in the form-level
        ' lat and lng fields.
        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

        ' A left double-click zooms in by one level, and any other button zooms out by one. The
        ' map is then re-centred on the clicked point.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then


            DORVANEXMap.Zoom += 1
        Else


            DORVANEXMap.Zoom -= 1
        End If

        TS_LBL_ZOOM.Text = "  Zoom =" & DORVANEXMap.Zoom
        DORVANEXMap.Position = New GMap.NET.PointLatLng(lat, lng)
    End Sub

    ''' <summary>
    ''' Adds a polygon approximating a circle to Circle_Overlay. The point's X is the longitude and
    ''' its Y is the latitude of the centre. The radius is in the same unit as EARTH_RADIUS (3963,
    ''' miles).
    ''' </summary>
    Private Sub CreateCircle(point As PointF, radius As Double, segments As Integer)
        ' Once we have the center and radius, we need to find
        Dim lng As Double
        Dim lat As Double
        'lng and lat
        Dim DEG_TO_RAD As Double = 0.017453292519943295
        Dim RAD_TO_DEG As Double = 57.29577951308232
        Dim EARTH_RADIUS As Integer = 3963

        Dim i As Integer
        Dim lng0 As Double
        Dim lat0 As Double

        Dim points As New List(Of GMap.NET.PointLatLng)

        lng0 = point.X
        lat0 = point.Y

        Dim segs As Integer
        segs = segments
        Dim dy As Double
        ' The radius becomes degrees of latitude, and longitude is widened by 1/cos(latitude),
        ' because meridians converge toward the poles. For example, radius 1 gives dy ≈ 0.01446°,
        ' and at latitude 60 that gives dx ≈ 0.02892°.
        dy = radius / EARTH_RADIUS * RAD_TO_DEG
        Dim dx As Double
        dx = dy / Math.Cos(lat0 * DEG_TO_RAD)

        'reuse these counters to increase performance
        Dim loop2 As Integer
        loop2 = segs
        ' Theta equals 2π·i/segs, and i runs from 0 to segs inclusive. That gives segs+1 points,
        ' and the last point repeats the first, which closes the ring. With 4 segments, theta
        ' takes the values 0, π/2, π, 3π/2 and 2π.
        For i = 0 To loop2
            Dim theta As Double
            theta = Math.PI * (i / (segs / 2))

            lng = lng0 + (dx * Math.Cos(theta))
            lat = lat0 + (dy * Math.Sin(theta))

            Dim p1 As GMap.NET.PointLatLng
            p1 = New GMap.NET.PointLatLng(lat, lng)
            points.Add(p1)
        Next

        Dim el As New GMapPolygon(points, "pol")
        Circle_Overlay.Polygons.Add(el)
    End Sub

    Private Sub AddPoint_for_Distance(MyDistancePoint As GMap.NET.PointLatLng)

        ' Each distance point is an invisible marker. Its tag holds its 1-based position, so the
        ' third point added is tagged "DISTANCE|3". Recalc_Dist1 then recomputes the measurement,
        ' with the status label and map passed in.
        Dim m2 As GMapMarker = New GMapMarkerImage(MyDistancePoint, TryCast(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
        m2.Tag = "DISTANCE|" & (Dist_Overlay.Markers.Count + 1).ToString
        Dist_Overlay.Markers.Add(m2)
        Recalc_Dist1(TS_LBL_STATUS, DORVANEXMap)

    End Sub

    ''' <summary>
    ''' Copies an object by binary-serialising it into memory and reading it back. The stream is
    ''' rewound to 0 before deserialising. T must be serialisable, or Serialize throws.
    ''' </summary>
    Public Function DeepClone(Of T)(ByVal obj As T) As T
        Using ms = New System.IO.MemoryStream()
            Dim formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            formatter.Serialize(ms, obj)
            ms.Position = 0
            Return DirectCast(formatter.Deserialize(ms), T)
        End Using
    End Function
    Private Sub DORVANEXMap_OnPositionChanged(point As GMap.NET.PointLatLng) Handles DORVANEXMap.OnPositionChanged
        ' Position updates made while is_Tile_position_Fetch is set are ignored entirely, so they
        ' do not touch the label, the centres or the logo.
        If is_Tile_position_Fetch Then Exit Sub
        TS_LATLON_TXT.Visible = True

        TS_LATLON_TXT.Text = "( " & LA_DEMAND.DORVANEXRound(point.Lat, 6).ToString & "," & LA_DEMAND.DORVANEXRound(point.Lng, 6).ToString & " )"
        ' NewCenter is shifted into Prev_Center before being overwritten. That keeps both the
        ' previous centre and the current one, along with the zoom in effect at the move.
        Prev_Center = NewCenter
        NewCenter = point
        lastZoom = DORVANEXMap.Zoom

        Draw_DORVANEX_LOGO(New GMap.NET.PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)
    End Sub
    Private Sub ckbxDemographics_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxDemographics.CheckedChanged
        ' if the overlay has no markers and the check box is clicked , load markers else hide or show the overlay 
        If ckbxDemographics.Checked Then
            If Demographics_Overlay.Markers.Count = 0 Then
                ' The first tick loads the demographics for the active tactic plus those shared
                ' with tactic 0. For example, tactic 5 gives " Where Tactic_ID=5 or
                ' (TACTIC_ID=0)". Later ticks toggle both the marker overlay and the area overlay
                ' together.
                Load_or_Display_Demographic(" Where Tactic_ID=" & Active_TACTIC_ID & " or (TACTIC_ID=0)")

            Else
                Demographics_Overlay.IsVisibile = True
                Demographics_Overlay_areas.IsVisibile = True
            End If
        ElseIf Not ckbxDemographics.Checked Then
            Demographics_Overlay.IsVisibile = False
            Demographics_Overlay_areas.IsVisibile = False
        End If
        If _AppID = Utilities.AppID.Analyzer Then
            ckbxMoveDemographic.Visible = ckbxDemographics.Checked
            tchNewDemographics.Visible = ckbxDemographics.Checked
        ElseIf _AppID = Utilities.AppID.Planner Then
            ckbxMoveDemographic.Visible = False
            If Active_TACTIC_ID > 0 Then
                tchNewDemographics.Visible = True
            Else
                tchNewDemographics.Visible = False
            End If
        End If
    End Sub
End Class
