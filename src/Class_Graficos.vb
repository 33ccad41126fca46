' Draws traffic flows as polylines on a GMap control, and supplies a ZedGraph object that marks
' one point with a bitmap-filled symbol. Traffic_Poly_Functions reads flow coordinates from the
' FLUJOS_COORDINATES and FLUJOS tables through BD.QueryView and turns them into GMapRoute lines.
' It adds these to the shared Utilities.routesOverlay and puts that overlay on the map it was last
' given. The map and a flag about the overlay are kept on the instance between calls. Routes are
' built from stored points, from Google Directions legs, or from the OpenStreetMap provider for a
' single pair of points. SymbolObj draws its symbol on a GraphPane at its Location, with a
' separate path for text X axes.
Imports ZedGraph
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Drawing
Imports Newtonsoft
Imports GoogleDirections
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms.Tools
Imports ZALLALIA.Form1

Public Class Traffic_Poly_Functions
    ''' <summary>
    ''' Only AssemblePolyline sets this to True. While it is False, the methods that check it remove
    ''' routesOverlay before adding it again, so the map holds the overlay once.
    ''' </summary>
    Dim there_is_Routing_Overlay As Boolean = False
    ''' <summary>
    ''' Map last passed to a Draw method. AssemblePolyline draws on it and is not given a map
    ''' itself, so a Draw method must run first on the same instance.
    ''' </summary>
    Dim Mymap As GMap.NET.WindowsForms.GMapControl
    Public Sub DrawPolyline(_BCGMAP As GMapControl)
        Mymap = _BCGMAP
        Try
            ' Rows come sorted by Traffic_ID and then seqNum, so each flow's points sit together
            ' and the loop below splits routes where the ID changes. With no rows, Rows(0) throws
            ' and the Catch shows its message.
            Dim qryFlowCords As DataTable = BD.QueryView("select seqNum,Lon,Lat,Traffic_ID from FLUJOS_COORDINATES order by Traffic_ID,seqNum ")
            Dim prevTraffic_ID As Integer = qryFlowCords.Rows(0).Item("Traffic_ID")
            Dim initLat As Single = qryFlowCords.Rows(0).Item("Lat")
            Dim initLon As Single = qryFlowCords.Rows(0).Item("Lon")
            Dim endLat As Single = 0.0
            Dim endLon As Single = 0.0
            Dim myroute As New GMap.NET.WindowsForms.GMapRoute(New List(Of PointLatLng), "test")
            myroute.Points.Add(New PointLatLng(initLat, initLon))
            ' Each pass looks one row ahead. When the next row has another Traffic_ID, the current
            ' row closes the route and the next row opens a new one; otherwise the current row is
            ' appended. Example with IDs 1, 1, 2: row 0 opens route A, pass 0 appends row 0, and
            ' pass 1 appends row 1 and closes A. Row 2 then opens route B, and the code after the
            ' loop appends the last row to B.
            For seq_num = 0 To qryFlowCords.Rows.Count - 2
                If qryFlowCords.Rows(seq_num + 1).Item("Traffic_ID") <> prevTraffic_ID Then
                    endLat = qryFlowCords.Rows(seq_num).Item("Lat")
                    endLon = qryFlowCords.Rows(seq_num).Item("Lon")
                    myroute.Points.Add(New PointLatLng(endLat, endLon))
                    Utilities.routesOverlay.Routes.Add(myroute)
                    With Mymap
                        If there_is_Routing_Overlay = False Then
                            .Overlays.Remove(Utilities.routesOverlay)
                        End If
                        .Overlays.Add(Utilities.routesOverlay)
                    End With

                    myroute.Stroke.Width = 5
                    myroute.Stroke.Color = Drawing.Color.Purple
                    initLat = qryFlowCords.Rows(seq_num + 1).Item("Lat")
                    initLon = qryFlowCords.Rows(seq_num + 1).Item("Lon")
                    ' Later route names add the row index, so they differ from the first route,
                    ' which is named test.
                    myroute = New GMap.NET.WindowsForms.GMapRoute(New List(Of PointLatLng), "test" & seq_num)
                    myroute.Points.Add(New PointLatLng(initLat, initLon))
                    endLat = 0.0
                    endLon = 0.0
                    prevTraffic_ID = qryFlowCords.Rows(seq_num + 1).Item("Traffic_ID")
                Else
                    myroute.Points.Add(New PointLatLng(qryFlowCords.Rows(seq_num).Item("Lat"), qryFlowCords.Rows(seq_num).Item("Lon")))
                End If
            Next
            ' The loop stops one row short, so the final flow is closed here with the last row's
            ' point and added to the overlay the same way.
            endLat = qryFlowCords.Rows(qryFlowCords.Rows.Count - 1).Item("Lat")
            endLon = qryFlowCords.Rows(qryFlowCords.Rows.Count - 1).Item("Lon")
            myroute.Points.Add(New PointLatLng(endLat, endLon))
            Utilities.routesOverlay.Routes.Add(myroute)
            With Mymap
                If there_is_Routing_Overlay = False Then
                    .Overlays.Remove(Utilities.routesOverlay)
                End If
                .Overlays.Add(Utilities.routesOverlay)
            End With

            myroute.Stroke.Width = 5
            myroute.Stroke.Color = Drawing.Color.Purple


            MsgBox("Finished")
        Catch ex As Exception
            MsgBox("please try again!" & ex.Message)
        End Try
    End Sub

    Public Sub DrawPolyline2(ByVal _BCGMAP As GMapControl)
        Try
            ' Clears every route on the shared overlay first, so a repeat call replaces the
            ' drawing instead of adding to it. This also removes routes added by the other
            ' methods.
            Utilities.routesOverlay.Routes.Clear()
            Mymap = _BCGMAP
            Dim QueryFlows_Coor As DataTable = BD.QueryView("Select Lon,Lat,Traffic_ID From FLUJOS_COORDINATES order by Traffic_ID,seqNum ;")
            Dim QueryFlows_Traff As DataTable = BD.QueryView("Select TRAFFICID,GASOLINE_TRAFFIC,DIESEL_TRAFFIC From FLUJOS ;")
            For i = 0 To QueryFlows_Traff.Rows.Count - 1
                ' Takes this flow's points from the coordinates already loaded, using a DataTable
                ' filter such as TRAFFIC_ID = 17, so only two queries run however many flows there
                ' are. Flows without coordinates are skipped.
                Dim flowCoor As DataRow() = QueryFlows_Coor.Select("TRAFFIC_ID = " & QueryFlows_Traff.Rows(i).Item("TRAFFICID"))
                If flowCoor.Count <> 0 Then
                    Dim routeFlu As New GMap.NET.WindowsForms.GMapRoute(New List(Of PointLatLng), QueryFlows_Traff.Rows(i).Item("TRAFFICID"))
                    For seq_num = 0 To flowCoor.Count - 1
                        routeFlu.Points.Add(New PointLatLng(flowCoor(seq_num).Item("Lat"), flowCoor(seq_num).Item("Lon")))
                    Next
                    Utilities.routesOverlay.Routes.Add(routeFlu)
                    ' The colour comes from the flow's GASOLINE_TRAFFIC value, graded by
                    ' Traffic_category. The pen is created here and its colour is set again below.
                    routeFlu.Stroke = New Pen(Traffic_category(Class1.NZ(QueryFlows_Traff.Rows(i).Item("GASOLINE_TRAFFIC"), 0)))
                    With routeFlu
                        If routeFlu IsNot Nothing Then
                            With .Stroke
                                .Width = 5
                                .DashStyle = (5 = 1 & 2)
                                .Color = Traffic_category(Class1.NZ(QueryFlows_Traff.Rows(i).Item("GASOLINE_TRAFFIC"), 0))
                                .StartCap = System.Drawing.Drawing2D.LineCap.RoundAnchor
                                .EndCap = System.Drawing.Drawing2D.LineCap.RoundAnchor
                            End With
                        End If
                    End With
                End If

            Next
            ' The overlay is added only when absent, so repeated calls never place it on the map
            ' twice.
            If Not Mymap.Overlays.Contains(Utilities.routesOverlay) Then Mymap.Overlays.Add(Utilities.routesOverlay)
        Catch ex As Exception
            MsgBox("Something did no go right, humn --- " & ex.Message)
        End Try
    End Sub


    Public Sub DrawTrafficPolyline(_BCGMAP As GMapControl)
        Mymap = _BCGMAP

        ' Any exception, including a failed directions request, ends the whole loop silently.
        ' Routes already added stay on the overlay.
        Try
            ' The inner join keeps only coordinate rows whose flow has a Lat1. Each such row
            ' carries the flow's start (Lat1, Lon1) and end (Lat2, Lon2), and the loop asks for
            ' directions once per row.
            Dim qryFlowCords As DataTable = BD.QueryView("Select seqNum,Lon,Lat,Traffic_ID, Lon1, Lat1, Lon2, Lat2 ,GASOLINE_TRAFFIC,DIESEL_TRAFFIC  from FLUJOS_COORDINATES INNER JOIN FLUJOS ON FLUJOS_COORDINATES.Traffic_ID=FLUJOS.TrafficID  Where Lat1 IS NOT null  Order by Traffic_ID,seqNum ")

            For i = 0 To qryFlowCords.Rows.Count - 1

                Dim originalLatLng As New LatLng(qryFlowCords.Rows(i).Item("lat1"), qryFlowCords.Rows(i).Item("lon1"))
                Dim destinationLatLng As New LatLng(qryFlowCords.Rows(i).Item("lat2"), qryFlowCords.Rows(i).Item("lon2"))
                Dim myKey As String = "YOUR_GOOGLE_API_KEY"
                Dim routeDirections As RouteDirections = New RouteDirections(myKey)
                ' Requests the route between the two points from the Google Directions service.
                ' The result is read below as legs and steps.
                Dim myroute As Route = routeDirections.GetRoute(True, New GoogleDirections.Location(originalLatLng), New GoogleDirections.Location(destinationLatLng))


                Try
                Catch ex As Exception

                End Try

                Dim pointsG As List(Of PointLatLng) = New List(Of PointLatLng)
                Dim c_routes As Integer = 0
                Dim c_legs As Integer = 0
                ' Each leg becomes its own polyline: first the leg start, then the start and end
                ' of every step in order, then the leg end.
                For Each leg As RouteLeg In myroute.Legs

                    pointsG = New List(Of PointLatLng)
                    pointsG.Add(New PointLatLng(leg.StartLocation.Latitude, leg.StartLocation.Longitude))
                    For Each step_R As RouteStep In leg.Steps
                        pointsG.Add(New PointLatLng(step_R.StartLocation.Latitude, step_R.StartLocation.Longitude))
                        pointsG.Add(New PointLatLng(step_R.EndLocation.Latitude, step_R.EndLocation.Longitude))
                    Next
                    pointsG.Add(New PointLatLng(leg.EndLocation.Latitude, leg.EndLocation.Longitude))
                    If pointsG Is Nothing Then
                    Else

                        Dim routeFlu As GMapRoute = Nothing
                        routeFlu = New GMapRoute(pointsG, "MyGM" & c_legs)
                        ' Legs are coloured by their position in the route: 0 red, 1 blue, 2
                        ' brown, 3 aqua, and 4 or later yellow. c_legs restarts at 0 for each row,
                        ' so the names MyGM0, MyGM1 and so on repeat across rows.
                        If c_legs = 0 Then
                            routeFlu.Stroke = New Pen(Drawing.Color.Red)
                        ElseIf c_legs = 1 Then
                            routeFlu.Stroke = New Pen(Drawing.Color.Blue)
                        ElseIf c_legs = 2 Then
                            routeFlu.Stroke = New Pen(Drawing.Color.Brown)
                        ElseIf c_legs = 3 Then
                            routeFlu.Stroke = New Pen(Drawing.Color.Aqua)
                        Else
                            routeFlu.Stroke = New Pen(Drawing.Color.Yellow)
                        End If
                        With routeFlu.Stroke
                            .Width = 4
                            .DashStyle = (5 = 1 & 2)
                            .StartCap = System.Drawing.Drawing2D.LineCap.RoundAnchor
                            ' The arrow cap sits on the leg's last point and shows the direction
                            ' from origin to destination.
                            .EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor

                        End With


                        Utilities.routesOverlay.Routes.Add(routeFlu)

                        If Not Mymap.Overlays.Contains(Utilities.routesOverlay) Then Mymap.Overlays.Add(Utilities.routesOverlay)
                    End If
                    c_legs += 1
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Maps a traffic count to a colour in bands of 2500 up to 10000, then bands of 5000 up to
    ''' 30000, with each upper bound inclusive. Example: 12000 is above 10000 and at most 15000, so
    ''' it gives DarkGreen. Zero or a negative count gives LightGray, and anything above 30000 gives
    ''' Red.
    ''' </summary>
    Public Function Traffic_category(Traff As Integer) As Drawing.Color
        If Traff <= 2500 Then
            Return Drawing.Color.LightGray
        ElseIf Traff > 2500 And Traff <= 5000 Then
            Return Drawing.Color.Gray
        ElseIf Traff > 5000 And Traff <= 7500 Then
            Return Drawing.Color.CornflowerBlue
        ElseIf Traff > 7500 And Traff <= 10000 Then
            Return Drawing.Color.LightGreen
        ElseIf Traff > 10000 And Traff <= 15000 Then
            Return Drawing.Color.DarkGreen
        ElseIf Traff > 15000 And Traff <= 20000 Then
            Return Drawing.Color.Yellow
        ElseIf Traff > 20000 And Traff <= 25000 Then
            Return Drawing.Color.Orange
        ElseIf Traff > 25000 And Traff <= 30000 Then
            Return Drawing.Color.OrangeRed
        ElseIf Traff > 30000 Then
            Return Drawing.Color.Red
        Else
            Return Drawing.Color.Transparent
        End If

    End Function

#Region "Draw Single Polyline"

    Public Sub AssemblePolyline(latIni As Single, lonIni As Single, latEnd As Single,
                                lonEnd As Single)

        Dim pntStartL As New GMap.NET.PointLatLng(latIni, lonIni)
        Dim pntEndP As New GMap.NET.PointLatLng(latEnd, lonEnd)
        ' Asks the OpenStreetMap provider for a route between the two points, not avoiding
        ' highways, not walking, at zoom 0. A Nothing result leaves the map unchanged.
        Dim route As GMap.NET.MapRoute = GMap.NET.MapProviders.OpenStreetMapProvider.Instance.GetRoute(pntStartL, pntEndP, False, False, 0)

        If Not route Is Nothing Then

            Dim r As New GMap.NET.WindowsForms.GMapRoute(route.Points, "My route")
            Utilities.routesOverlay.Routes.Add(r)
            With Mymap
                If there_is_Routing_Overlay = False Then
                    .Overlays.Remove(Utilities.routesOverlay)
                End If
                .Overlays.Add(Utilities.routesOverlay)
                ' Zooms and centres the map on the new route.
                .ZoomAndCenterRoute(r)

            End With


            r.Stroke.Width = 8
            r.Stroke.Color = Color.Purple
            ' From now on, the methods that check the flag add the overlay without removing it
            ' first.
            there_is_Routing_Overlay = True
        End If
    End Sub
#End Region

End Class

''' <summary>
''' ZedGraph graph object that draws one square symbol, filled with a tiled bitmap, at its Location
''' in the pane's axis units.
''' </summary>
Friend Class SymbolObj
    Inherits GraphObj
    Private symbol As Symbol

    Public Sub New(ByVal logo As Bitmap, ByVal color As Color,
                   ByVal position As PointF, ByVal size As Single)
        ' The fill colour set after the image is also the colour given to the temporary LineItem
        ' in Draw.
        symbol = New Symbol(ZedGraph.SymbolType.Square, color)
        symbol.Size = size
        symbol.Fill = New ZedGraph.Fill(logo, System.Drawing.Drawing2D.WrapMode.TileFlipXY)
        symbol.Fill.IsVisible = True
        symbol.Fill.Color = color
        MyBase.Location.X = position.X
        MyBase.Location.Y = position.Y
    End Sub

    ' Copy constructor.
    Public Sub New(ByVal rhs As SymbolObj)
        MyBase.New(rhs)
        ' Builds a new Symbol from the source's symbol, so the copy does not hold the same Symbol
        ' object.
        symbol = New Symbol(rhs.symbol)
    End Sub

    Public Overrides Sub Draw(ByVal g As Graphics,
                ByVal pane As PaneBase, ByVal scaleFactor As Single)

        ' On a text X axis, points are placed by their ordinal position, so a curve of Location.X
        ' points is built and only its last point gets a real Y value. Example: Location (3, 7.5)
        ' gives X values 0, 1, 2 and Y values negative infinity, negative infinity, 7.5, so the
        ' symbol appears at the third category. A Location.X of 0 or less draws nothing.
        If CType(pane, GraphPane).XAxis.Type = AxisType.Text Then

            If MyBase.Location.X > 0 Then
                Dim start_After As Double()
                ReDim start_After(CInt(MyBase.Location.X) - 1)


                Dim OrdinaryVals As Double() ' Same number of elements as start_After, filled with negative infinity
                ReDim OrdinaryVals(CInt(MyBase.Location.X) - 1)

                Dim SymbolDraw As LineItem
                For i As Integer = 0 To MyBase.Location.X - 1
                    start_After(i) = i
                    OrdinaryVals(i) = Double.NegativeInfinity
                Next
                OrdinaryVals(OrdinaryVals.Count - 1) = MyBase.Location.Y ' The last element takes the value of the Y coordinate
                SymbolDraw = New LineItem("Symbol", start_After, OrdinaryVals, symbol.Fill.Color, ZedGraph.SymbolType.Default)


                symbol.Draw(g, CType(pane, GraphPane), SymbolDraw, scaleFactor, False)
            End If
        Else

            ' Any other axis type draws a one-point curve at Location.
            Dim myPoint As LineItem = New LineItem("Symbol", New Double() {Me.Location.X},
                                        New Double() {Me.Location.Y},
                                        symbol.Fill.Color, SymbolType.Default)


            symbol.Draw(g, CType(pane, GraphPane), myPoint, scaleFactor, False)
        End If
    End Sub

    Public Overrides Sub GetCoords(ByVal pane As PaneBase,
                ByVal g As Graphics, ByVal scaleFactor As Single,
                ByRef shape As String, ByRef coords As String)

        ' Reports a point shape whose coordinates are the Location values as text, not pixel
        ' positions.
        shape = "point"
        coords = "" & Location.X.ToString() & ", " & Location.Y.ToString()
    End Sub
End Class
