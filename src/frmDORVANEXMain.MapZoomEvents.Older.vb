' Runs the main map form's one-shot start-up and handles its zoom, position, overlay and
' outlet-selection events on the GMap.NET control. A start-up timer loads outlet markers, reads
' the market boundary and chooses the first map centre, then clears is_DORVANEXApp_Loading, which
' the outlet combo handler checks before it moves the map. Zoom changes arrive from the numbered
' toolbar buttons, from double-clicks or from the control itself, and OnMapZoomChanged keeps the
' zoom label, the highlighted button and the logo in step. The traffic and demographic checkboxes
' load their overlays the first time they are needed and only toggle visibility after that.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports Catfood.Shapefile
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing

' -C'est la Classe principal pour cette application, 
' se compose des œclaratios des variables quel sont globales à toutes les autres parties de cette aplication.
' Variable declaration.
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub timerLoad_Tick(sender As System.Object, e As System.EventArgs) Handles timerLoad.Tick

        ' The timer is switched off before any work so the start-up runs once, even if a later
        ' query throws.
        timerLoad.Enabled = False
        If [My].Settings.LOAD_OUTL_atSTART Then
            ' Type 2 users get the markers of the tactic named in the first row of SETTINGS; a
            ' value of 0 there falls back to the base case.
            If ApplicationUserTypeID = 2 Then   'Sales rep only
                Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0)(0), 0)
                If Active_TACTIC_ID > 0 Then
                    TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID).Rows(0)(0)
                    Utilities.Visualize_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "", Active_TACTIC_ID)
                Else
                    TS_TXT_ACTIVE_CASE.Text = ("BASE CASE")
                    Utilities.Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
                End If
            Else
                Utilities.Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
            End If

        Else
        End If
        ' The outlet overlay is added after the markers are loaded into it, whichever branch ran.
        Me.DORVANEXMap.Overlays.Add(Utilities.Outlet_Overlay)
        Utilities.pointsBoundary = New List(Of PointLatLng)()
        ' Boundary vertices are read in seqNum order because the point-in-polygon test below needs
        ' them in polygon order.
        Dim query As String = "Select Lat, Lon from  BOUNDARY order by seqNum;"
        Dim tb As DataTable = BD.queryDataTable(query)
        Dim cnt As Integer = tb.Rows.Count - 1
        For i As Integer = 0 To cnt
            Utilities.pointsBoundary.Add(New PointLatLng(Double.Parse(tb.Rows(i)(0).ToString()), Double.Parse(tb.Rows(i)(1).ToString())))
        Next
        ' For this one company user and a market name matching the pattern, the map opens at a
        ' fixed centre and zoom 13, and the saved position is ignored.
        If ApplicationEmpresaUser.ToUpper = "TALDEFEN" And Market_Name Like "*HOKKAIDO_*" Then
            Me.DORVANEXMap.Zoom = 13
            Me.DORVANEXMap.Position = New PointLatLng(43.04886, 141.3521)
            DORVANEXMap.Refresh()
        Else
            ' The last saved position is reused only if it lies inside the boundary. Otherwise the
            ' map centres on the first outlet row, and with no outlets it zooms out to 3.
            If IsPointInPolygon(pointsBoundary, New PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))) Then
                Me.DORVANEXMap.Position = New PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))

            Else
                query = "Select Laty_NUM, Lonx_NUM from  OUTL Limit 1;"
                tb = BD.queryDataTable(query)
                If tb.Rows.Count > 0 Then
                    Me.DORVANEXMap.Position = New PointLatLng(Double.Parse(tb.Rows(0)(0)), Double.Parse(tb.Rows(0)(1)))

                Else
                    DORVANEXMap.Zoom = 3
                End If

            End If
            DORVANEXMap.Refresh()
        End If
        ' Clearing this flag lets cboOutlets_SelectedIndexChanged move the map; while it is set,
        ' filling the combo during loading leaves the view alone.
        is_DORVANEXApp_Loading = False

    End Sub

    ''' <summary>
    ''' Every one of the 21 zoom buttons is reset to RoyalBlue, and then only the button for the
    ''' given level gets the highlight colour. A zoom outside 1 to 21 leaves all buttons reset.
    ''' </summary>
    Public Sub changeColorTsZoom(zoom As Integer, color As System.Drawing.Color)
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
    Private Sub RoutingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' One handler serves all 21 level buttons and the plus and minus buttons.
    ''' ToolStripItem.ToString returns the item text, so "+" and "-" step the zoom, and Val reads
    ''' the number from any other label, so a button labelled "13" sets zoom 13.
    ''' </summary>
    Private Sub tsZoom1_Click(sender As System.Object, e As System.EventArgs) Handles tsZoom1.Click, tsZoom2.Click, tsZoom3.Click, tsZoom4.Click, tsZoom5.Click, tsZoom6.Click, tsZoom7.Click, tsZoom8.Click, tsZoom9.Click, tsZoom10.Click, tsZoom11.Click, tsZoom12.Click, tsZoom13.Click, tsZoom14.Click, tsZoom15.Click, tsZoom16.Click, tsZoom17.Click, tsZoom18.Click, tsZoom19.Click, tsZoom20.Click, tsZoom21.Click, tsZoomMas.Click, tsZoomMenos.Click
        If sender.ToString() = "+" Then
            DORVANEXMap.Zoom += 1
        ElseIf sender.ToString() = "-" Then
            DORVANEXMap.Zoom -= 1
        Else
            DORVANEXMap.Zoom = Val(sender.ToString())
        End If
    End Sub

    ' Loads redioon data from 
    Public Sub LoadShapfile(ShapeMunicipality As String)
        ' DoEvents is called here and after each polygon so the form stays responsive during a
        ' long shapefile read.
        System.Windows.Forms.Application.DoEvents()
        Dim myShape As Shapefile = New Shapefile()
        Dim myPolygon As ShapePolygon
        Dim oneLong As Double
        Dim oneLat As Double
        Dim myCount As Integer
        Dim cCODIG_PROV As String
        Dim cCODIG_CANT As String
        Dim cNAME_2 As String
        Dim polygonColor As Color
        Dim polygonFillBrush As Brush
        Dim layerCantones As GMapOverlay = New GMapOverlay("Shapes")
        ' The overlay is attached to the map before it is filled, and a new overlay is added on
        ' every call.
        Me.DORVANEXMap.Overlays.Add(layerCantones)
        layerCantones.Polygons.Clear()
        Dim myPoints As List(Of PointLatLng) = New List(Of PointLatLng)


        myShape.Open("U:\DORVANEX_WORK_AREA\Markets2014\Panama\Administrative Areas\PAN_adm\PAN_adm2.shp")
        For Each myshapes As Shape In myShape
            myPolygon = CType(myShape.Current, ShapePolygon)
            cCODIG_PROV = myPolygon.GetMetadata(0)
            cCODIG_CANT = myPolygon.GetMetadata(1)
            cNAME_2 = myPolygon.GetMetadata("NAME_2")
            ' Each part of a multi-part shape becomes its own GMapPolygon, tagged with the shape's
            ' first metadata field. Shapefile X is longitude and Y is latitude, so the two are
            ' swapped into PointLatLng.
            For Each thisPart As PointD() In myPolygon.Parts
                myCount = thisPart.Count
                Try
                    For intPt = 0 To myCount - 1
                        oneLong = thisPart(intPt).X
                        oneLat = thisPart(intPt).Y
                        myPoints.Add(New PointLatLng(oneLat, oneLong))
                    Next
                Catch ex As IndexOutOfRangeException
                    MessageBox.Show(ex.Message)
                End Try


                Dim polygon As GMapPolygon = New GMapPolygon(myPoints, "Shapes")
                polygon.Tag = cCODIG_PROV
                polygonColor = Color.FromArgb(100, Color.Black)
                polygonFillBrush = New SolidBrush(Color.FromArgb(25, Color.White))
                polygon.Stroke.Color = polygonColor
                polygon.Stroke.Width = 2
                polygon.Stroke.EndCap = LineCap.Round
                polygon.Stroke.LineJoin = LineJoin.Round
                polygon.Fill = polygonFillBrush
                layerCantones.IsVisibile = True
                layerCantones.Polygons.Add(polygon)
                System.Windows.Forms.Application.DoEvents()
                ' A new list is started after each part so the next part's points do not collect
                ' onto the polygon just added.
                myPoints = New List(Of PointLatLng)

            Next thisPart
            myPoints.Clear()
        Next myshapes
        myShape.Dispose()

        Me.DORVANEXMap.Refresh()
    End Sub

    Private Sub DORVANEXMap_LocationChanged() Handles DORVANEXMap.LocationChanged


    End Sub
    Private Sub DORVANEXMap_OnMapZoomChanged() Handles DORVANEXMap.OnMapZoomChanged
        TS_LBL_ZOOM.Text = "  " & Translated_Str("Zoom") & ": " & DORVANEXMap.Zoom.ToString()
        ' Runs on every zoom change, whatever its source, so the label, the button highlight, the
        ' label sizing and the logo always follow the current level.
        changeColorTsZoom(DORVANEXMap.Zoom, Color.LightSteelBlue)
        Me.Adjust_Label_Display_to_Zoom1()
        If Me.CkBx_Add_Scale.Checked Then
        End If
        ' The logo is placed from the Lat/Lng corner of the current ViewArea, so it is redrawn
        ' whenever the zoom or the position changes.
        Draw_DORVANEX_LOGO(New PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)

        DORVANEXMap.Refresh()

    End Sub

    ''' <summary>
    ''' Builds a drop-down holding a Syncfusion panel item with three fixed-size 170x35 buttons,
    ''' with image and text aligned left.
    ''' </summary>
    Private Sub Ribbon_ToolStripDropDown_button()
        Dim ToolStripDropDown1 As New ToolStripDropDown()
        Dim ToolStripButton_1 As New ToolStripButton("&FindAAdress")
        Dim ToolStripButton_2 As New ToolStripButton("&StreetView")
        Dim ToolStripButton_3 As New ToolStripButton("&CleraDistance")
        Dim DORVANEXUtil As New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()


        DORVANEXUtil.Items.Add(ToolStripButton_1)
        DORVANEXUtil.Items.Add(ToolStripButton_2)
        DORVANEXUtil.Items.Add(ToolStripButton_3)
        DORVANEXUtil.RowCount = 9
        For Each MyToolStripPanelItem As ToolStripButton In DORVANEXUtil.Items
            With MyToolStripPanelItem
                .AutoSize = False
                .Size = New Size(170, 35)
                .ImageAlign = ContentAlignment.MiddleLeft
                .TextAlign = ContentAlignment.MiddleLeft
                .ImageScaling = ToolStripItemImageScaling.None
                .Text = "Y"
            End With
        Next

        ToolStripDropDown1.Items.Add(DORVANEXUtil)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Me.cboOutlets.Text = Me.ListBox1.SelectedItem.ToString()
        Me.ListBox1.Visible = False
    End Sub

    Private Sub cboOutlets_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboOutlets.SelectedIndexChanged
        ' Returns early on empty text and on the DataRowView type name, which the combo shows when
        ' it displays a bound row instead of an outlet string.
        If cboOutlets.Text = "" Or cboOutlets.Text = "System.Data.DataRowView" Then
            Exit Sub
        End If
        If is_DORVANEXApp_Loading Then
            Exit Sub
        End If

        ListBox1.Visible = False
        Try
            ' Entries take the form "id/...", so the part before the first slash is the outlet_id
            ' used in the DataTable filter. Only the first matching row recentres the map, and any
            ' parsing or lookup failure leaves the view unchanged.
            Dim idxArray() As String = cboOutlets.Text.Split(New Char() {"/"c})
            If dt_OUTL Is Nothing Then Exit Sub
            Dim dr As DataRow() = dt_OUTL.Select("outl_id = " & idxArray(0) & " ", "outl_id asc")
            For Each row As DataRow In dr
                Me.DORVANEXMap.Position = New PointLatLng(NZ(row("laty_num"), 0), NZ(row("lonx_num"), 0))
                Exit For
            Next
        Catch ex As Exception

        End Try


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbxDisplayOUTL.CheckedChanged

        Outlet_Overlay.IsVisibile = ckbxDisplayOUTL.Checked
        Me.DORVANEXMap.Refresh()
    End Sub

    Private Sub traf_show_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles CkBx_Traffic_Show.CheckedChanged
        If CkBx_Traffic_Show.Checked Then
            ' Traffic markers are loaded the first time the box is checked with an empty overlay;
            ' after that, checking only makes the overlay visible.
            If Traffic_Overlay.Markers.Count = 0 Then
                Load_or_Display_Traffic()
            Else
                Utilities.Traffic_Overlay.IsVisibile = True
            End If

        ElseIf Not CkBx_Traffic_Show.Checked Then
            Traffic_Overlay.IsVisibile = False
        End If
        ' In Analyzer mode, the traffic editing controls appear and disappear with the traffic
        ' layer.
        If _AppID = Utilities.AppID.Analyzer Then
            Me.tsbCrearSequence.Visible = CkBx_Traffic_Show.Checked
            Me.ckbxMoveTraffic.Visible = CkBx_Traffic_Show.Checked
            Me.CkBxNewTraffic.Visible = CkBx_Traffic_Show.Checked
            Me.CkBox_Traffic_Label.Visible = CkBx_Traffic_Show.Checked
        End If

    End Sub
    ''''Permanent Changes to the map should be done in the Events Click and DoubleClick


    Private Sub DORVANEXMap_DoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.DoubleClick
        ' The clicked pixel is converted to coordinates before the zoom changes, because
        ' afterwards the same pixel would map to a different place. The view is then recentred on
        ' that point.
        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
        ' The left button zooms in one level and any other button zooms out one level.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            DORVANEXMap.Zoom += 1
        Else
            DORVANEXMap.Zoom -= 1
        End If
        TS_LBL_ZOOM.Text = "  Zoom =" & DORVANEXMap.Zoom
        DORVANEXMap.Position = New PointLatLng(lat, lng)
    End Sub

    ' It creates a polygon with given number of segments
    Private Sub CreateCircle(point As PointF, radius As Double, segments As Integer)
        ' Builds a ring of segments+1 points, with the first and last at the same place. point.X
        ' is used as the latitude and point.Y as the longitude, and the radius is in miles. For
        ' example, 1 mile gives 1/3963*57.2958 ≈ 0.01446 degrees of latitude, and at latitude 60
        ' that is divided by cos 60 = 0.5 to give about 0.0289 degrees of longitude.
        Dim cur_lat As Double, cur_long As Double
        Dim m_per_deg_lat As Double
        Dim m_per_deg_long As Double
        Dim Points As New List(Of PointLatLng)
        Dim curRadian As Double
        Dim PI As Double = 3.141592653589793
        Dim RADDEG As Double = (180.0 / PI)
        Dim DEGRAD As Double = (PI / 180.0)
        Dim EARTHMEANRADIUSMILES As Integer = 3963
        Dim numSegments As Integer = segments
        m_per_deg_lat = (radius / EARTHMEANRADIUSMILES) * RADDEG
        m_per_deg_long = m_per_deg_lat / Cos(point.X * DEGRAD)
        For i = 0 To numSegments
            ' The angle steps by 2π/segments. With 4 segments the angles are 0, π/2, π, 3π/2 and
            ' 2π, so the loop closes the ring.
            curRadian = (PI * (i / (numSegments / 2)))
            cur_lat = point.X + (m_per_deg_lat * Cos(curRadian))
            cur_long = point.Y + (m_per_deg_long * Sin(curRadian))
            Dim myPoint As New PointLatLng(cur_lat, cur_long)
            Points.Add(myPoint)
        Next
        Dim polyCircle As GMapPolygon

        polyCircle = New GMapPolygon(Points, "pol")

        Circle_Overlay.Polygons.Add(polyCircle)
    End Sub
    ''' <summary>
    ''' Marker tags number the distance points from 1, so the third point added gets "DISTANCE|3".
    ''' The distance shown in the status label is then recalculated over all the markers.
    ''' </summary>
    Private Sub AddPoint_for_Distance(MyDistancePoint As PointLatLng)
        ' Create a new marker
        Dim Dist_Centroid_TEST As GMapMarker = New MYBCG.NET.GMapMarkerImage(MyDistancePoint, TryCast(System.Drawing.Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False) With {.Tag = "DISTANCE|" & (Dist_Overlay.Markers.Count + 1).ToString()}
        ' Add it to the Overlay marker object
        Utilities.Dist_Overlay.Markers.Add(Dist_Centroid_TEST)
        Utilities.Recalc_Dist1(TS_LBL_STATUS, DORVANEXMap)
    End Sub

    ''' <summary>
    ''' Copies an object by binary-serialising it into memory, rewinding the stream and
    ''' deserialising it. The object's type and everything it references must be serialisable, or
    ''' the formatter throws.
    ''' </summary>
    Public Function DeepClone(Of T)(ByVal obj As T) As T
        Using ms As New MemoryStream()
            Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            formatter.[Serialize](ms, obj)
            ms.Position = 0

            Return DirectCast(formatter.Deserialize(ms), T)
        End Using
    End Function

    ' UI methods  

    Private Sub DORVANEXMap_OnPositionChanged(point As GMap.NET.PointLatLng) Handles DORVANEXMap.OnPositionChanged

        ' Position updates are ignored while tile fetching is flagged, so the coordinate label and
        ' the stored centres are not changed by that process.
        If is_Tile_position_Fetch Then Exit Sub
        TS_LATLON_TXT.Visible = True
        TS_LATLON_TXT.Text = "( " & LA_DEMAND.DORVANEXRound(point.Lat, 6).ToString() & "," & LA_DEMAND.DORVANEXRound(point.Lng, 6).ToString() & " )"

        ' The previous NewCenter moves into Prev_Center before it is overwritten, so the last two
        ' centres and the zoom at the latest move are kept.
        Prev_Center = NewCenter
        NewCenter = point
        lastZoom = DORVANEXMap.Zoom

        Draw_DORVANEX_LOGO(New PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)

    End Sub

    Private Sub ckbxDemographics_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxDemographics.CheckedChanged
        If ckbxDemographics.Checked Then
            ' Demographic data is loaded on the first check while the marker overlay is empty.
            ' Later checks only show the marker and area overlays together.
            If Demographics_Overlay.Markers.Count = 0 Then
                Load_or_Display_Demographic("")
            Else

                Utilities.Demographics_Overlay.IsVisibile = True
                Utilities.Demographics_Overlay_areas.IsVisibile = True

            End If

        ElseIf Not ckbxDemographics.Checked Then
            Demographics_Overlay.IsVisibile = False
            Demographics_Overlay_areas.IsVisibile = False

        End If
        ' In Analyzer mode, the demographic editing controls follow the checkbox; in Planner mode
        ' they stay hidden whatever its state.
        If _AppID = Utilities.AppID.Analyzer Then
            Me.ckbxMoveDemographic.Visible = ckbxDemographics.Checked
            Me.tchNewDemographics.Visible = ckbxDemographics.Checked
        ElseIf _AppID = Utilities.AppID.Planner Then
            Me.ckbxMoveDemographic.Visible = False
            Me.tchNewDemographics.Visible = False
        End If
    End Sub

End Class
