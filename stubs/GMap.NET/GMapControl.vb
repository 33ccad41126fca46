' Stand-in for GMap.NET (not served here): the map control. It loads no tiles (no map server is
' reached) and draws its overlays' polygons, routes, markers and tooltips on a plain background at the
' current position and zoom (Mercator pixels). Mouse hits on markers/polygons raise their events.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports GMap.NET.MapProviders
Imports GMap.NET.ObjectModel

Namespace GMap.NET.WindowsForms

    Public Class GMapControl
        Inherits UserControl

        Public Event OnMapZoomChanged()
        Public Event OnPositionChanged(point As PointLatLng)
        Public Event OnMarkerClick(item As GMapMarker, e As MouseEventArgs)
        Public Event OnMarkerEnter(item As GMapMarker)
        Public Event OnPolygonClick(item As GMapPolygon, e As MouseEventArgs)
        Public Event OnPolygonEnter(item As GMapPolygon)
        Public Event OnPolygonLeave(item As GMapPolygon)

        Public ReadOnly Overlays As New ObservableCollectionThreadSafe(Of GMapOverlay)
        Private _position As New PointLatLng(0, 0)
        Private _zoom As Double = 2
        Private _provider As GMapProvider = GMapProviders.EmptyProvider
        Private _selected As RectLatLng
        Private _dragFrom As Point?
        Private _dragged As Boolean
        Private _started As Boolean ' map events are raised once the control is loaded (handle created)

        Public Property MinZoom As Integer = 2
        Public Property MaxZoom As Integer = 24
        Public Property ShowTileGridLines As Boolean
        Public Property ShowCenter As Boolean = True
        ''' <summary>
        ''' This flag and DisableFocusOnMouseEnter are stored but never read: the stub never selects
        ''' an area with the mouse and never takes focus on mouse enter, as GMap.NET's control does.
        ''' </summary>
        Public Property DisableAltForSelection As Boolean
        Public Property ScaleMode As ScaleModes
        Public Property RoutesEnabled As Boolean = True
        Public Property PolygonsEnabled As Boolean = True
        Public Property MarkersEnabled As Boolean = True
        Public Property RetryLoadTile As Integer
        ''' <summary>
        ''' NegativeMode, GrayScaleMode, RetryLoadTile, LevelsKeepInMemory, HelperLineOption and
        ''' CacheLocation are only stored here, because no tiles are loaded or cached.
        ''' </summary>
        Public Property NegativeMode As Boolean
        Public Property GrayScaleMode As Boolean
        Public Property MouseWheelZoomType As MouseWheelZoomType = MouseWheelZoomType.MousePositionAndCenter
        Public Property MouseWheelZoomEnabled As Boolean = True
        Public Property LevelsKeepInMemory As Integer = 5
        Public Property HelperLineOption As HelperLineOptions
        Public Property EmptyTileColor As Color = Color.Navy
        Public Property SelectedAreaFillColor As Color = Color.FromArgb(33, Color.RoyalBlue)
        Public Property CanDragMap As Boolean = True
        Public Property DragButton As MouseButtons = MouseButtons.Right
        ''' <summary>
        ''' The bearing is stored but not applied: drawing and the pixel conversions ignore it,
        ''' unlike GMap.NET, which rotates the map by it.
        ''' </summary>
        Public Property Bearing As Single
        Public Property CacheLocation As String = ""
        Public Property DisableFocusOnMouseEnter As Boolean

        Public Sub New()
            DoubleBuffered = True
            AddHandler Overlays.CollectionChanged, AddressOf OverlaysChanged
        End Sub

        Public ReadOnly Property Manager As GMaps
            Get
                Return GMaps.Instance
            End Get
        End Property

        Public Property MapProvider As GMapProvider
            Get
                Return _provider
            End Get
            Set(value As GMapProvider)
                If value Is Nothing OrElse value Is _provider Then Return
                _provider = value
                UpdateAll()
            End Set
        End Property

        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                UpdateAll()
                If _started Then RaiseEvent OnPositionChanged(value)
            End Set
        End Property

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                value = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                If ScaleMode = ScaleModes.Integer Then value = Math.Round(value)
                If value = _zoom Then Return
                _zoom = value
                UpdateAll()
                If _started Then RaiseEvent OnMapZoomChanged()
            End Set
        End Property

        Public Property SelectedArea As RectLatLng
            Get
                Return _selected
            End Get
            Set(value As RectLatLng)
                _selected = value
                Redraw()
            End Set
        End Property

        ''' <summary>The area the control shows.</summary>
        Public ReadOnly Property ViewArea As RectLatLng
            Get
                Dim tl = FromLocalToLatLng(0, 0), br = FromLocalToLatLng(Width, Height)
                Return RectLatLng.FromLTRB(tl.Lng, tl.Lat, br.Lng, br.Lat)
            End Get
        End Property

        Private ReadOnly Property ZoomLevel As Integer
            Get
                ' Every pixel conversion uses this whole level, so a fractional zoom such as 5.7
                ' is drawn exactly as zoom 5 with no scaling, unlike GMap.NET's fractional scale
                ' mode.
                Return CInt(Math.Floor(_zoom))
            End Get
        End Property

        Private ReadOnly Property Projection As PureProjection
            Get
                Return _provider.Projection
            End Get
        End Property

        Private Function CenterPixel() As GPoint
            Return Projection.FromLatLngToPixel(_position, ZoomLevel)
        End Function

        Public Function FromLatLngToLocal(p As PointLatLng) As GPoint
            Dim px = Projection.FromLatLngToPixel(p, ZoomLevel), c = CenterPixel()
            Return New GPoint(px.X - c.X + Width \ 2, px.Y - c.Y + Height \ 2)
        End Function

        Public Function FromLocalToLatLng(x As Integer, y As Integer) As PointLatLng
            Dim c = CenterPixel()
            Return Projection.FromPixelToLatLng(c.X + x - Width \ 2, c.Y + y - Height \ 2, ZoomLevel)
        End Function

        ''' <summary>Moves the view by pixels.</summary>
        Public Sub Offset(x As Integer, y As Integer)
            Dim c = CenterPixel()
            Position = Projection.FromPixelToLatLng(c.X - x, c.Y - y, ZoomLevel)
        End Sub

        Private Function AllOverlays() As GMapOverlay()
            Return Overlays.ToArray()
        End Function

        Private Sub OverlaysChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
            If e.NewItems IsNot Nothing Then
                For Each o As GMapOverlay In e.NewItems
                    o.Control = Me
                Next
            End If
            Redraw()
        End Sub

        Friend Sub UpdateLocal(item As Object)
            If TypeOf item Is GMapMarker Then
                Dim m = CType(item, GMapMarker), p = FromLatLngToLocal(m.Position)
                m.LocalPosition = New Point(CInt(p.X) + m.Offset.X, CInt(p.Y) + m.Offset.Y)
            ElseIf TypeOf item Is GMapPolygon Then
                Dim poly = CType(item, GMapPolygon)
                poly.LocalPoints.Clear()
                poly.LocalPoints.AddRange(poly.Points.Select(Function(q) FromLatLngToLocal(q)))
            ElseIf TypeOf item Is GMapRoute Then
                Dim r = CType(item, GMapRoute)
                r.LocalPoints.Clear()
                r.LocalPoints.AddRange(r.Points.Select(Function(q) FromLatLngToLocal(q)))
            End If
        End Sub

        Public Sub UpdatePolygonLocalPosition(polygon As GMapPolygon)
            UpdateLocal(polygon)
        End Sub

        Private Sub UpdateAll()
            For Each o In AllOverlays()
                o.UpdateLocals()
            Next
            Redraw()
        End Sub

        Friend Sub Redraw()
            If IsHandleCreated AndAlso InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            ElseIf Not InvokeRequired Then
                Invalidate()
            End If
        End Sub

        Public Sub ReloadMap()
            UpdateAll()
        End Sub

        ''' <summary>Largest zoom at which the area fits the control, centred on it.</summary>
        Private Function SetZoomToFitRect(rect As RectLatLng) As Boolean
            If rect.WidthLng <= 0 AndAlso rect.HeightLat <= 0 Then
                Position = rect.LocationTopLeft
                Return True
            End If
            Dim z = MaxZoom
            While z > MinZoom
                Dim a = Projection.FromLatLngToPixel(rect.LocationTopLeft, z), b = Projection.FromLatLngToPixel(rect.LocationRightBottom, z)
                If b.X - a.X <= Width AndAlso b.Y - a.Y <= Height Then Exit While
                z -= 1
            End While
            _position = rect.LocationMiddle
            Zoom = z
            Position = rect.LocationMiddle
            Return True
        End Function

        Private Function BoundsOf(points As IEnumerable(Of PointLatLng)) As RectLatLng?
            Dim ps = points.ToList()
            If ps.Count = 0 Then Return Nothing
            Return RectLatLng.FromLTRB(ps.Min(Function(p) p.Lng), ps.Max(Function(p) p.Lat), ps.Max(Function(p) p.Lng), ps.Min(Function(p) p.Lat))
        End Function

        Private Function GetRectOfAllMarkers(overlayId As String) As RectLatLng?
            Return BoundsOf(AllOverlays().Where(Function(o) overlayId Is Nothing OrElse o.Id = overlayId).
                            SelectMany(Function(o) o.Markers.Where(Function(m) m.IsVisible).Select(Function(m) m.Position)))
        End Function

        Public Function ZoomAndCenterMarkers(overlayId As String) As Boolean
            Dim r = GetRectOfAllMarkers(overlayId)
            If Not r.HasValue Then Return False
            Return SetZoomToFitRect(r.Value)
        End Function

        Public Function ZoomAndCenterRoute(route As MapRoute) As Boolean
            Dim r = BoundsOf(route.Points)
            If Not r.HasValue Then Return False
            Return SetZoomToFitRect(r.Value)
        End Function

        ''' <summary>The map as a picture (what the control draws).</summary>
        Public Function ToImage() As Image
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g = Graphics.FromImage(bmp)
                DrawMap(g)
            End Using
            Return bmp
        End Function

        Public Function ShowImportDialog() As Boolean
            Using dlg As New OpenFileDialog() With {.Filter = "GMap DB files (*.gmdb)|*.gmdb"}
                If dlg.ShowDialog() = DialogResult.OK Then Return Manager.ImportFromGMDB(dlg.FileName)
            End Using
            Return False
        End Function

        Public Function ShowExportDialog() As Boolean
            Using dlg As New SaveFileDialog() With {.Filter = "GMap DB files (*.gmdb)|*.gmdb"}
                If dlg.ShowDialog() = DialogResult.OK Then Return Manager.ExportToGMDB(dlg.FileName)
            End Using
            Return False
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            _started = True
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateAll()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            DrawMap(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>
        ''' Only a plain fill is drawn where the tiles would be, unlike GMap.NET, which draws the
        ''' provider's tiles. The overlays, the selection rectangle and the centre cross are then
        ''' drawn over it in that order.
        ''' </summary>
        Private Sub DrawMap(g As Graphics)
            g.Clear(If(BackColor.IsEmpty, EmptyTileColor, BackColor))
            If ShowTileGridLines Then
                Dim c = CenterPixel(), ts = Projection.TileSize
                Dim x0 = CInt(-((c.X - Width \ 2) Mod ts.Width)), y0 = CInt(-((c.Y - Height \ 2) Mod ts.Height))
                For x = x0 To Width Step CInt(ts.Width) : g.DrawLine(Pens.LightGray, x, 0, x, Height) : Next
                For y = y0 To Height Step CInt(ts.Height) : g.DrawLine(Pens.LightGray, 0, y, Width, y) : Next
            End If
            For Each o In AllOverlays()
                If o.IsVisibile Then o.OnRender(g)
            Next
            If Not _selected.IsEmpty Then
                Dim a = FromLatLngToLocal(_selected.LocationTopLeft), b = FromLatLngToLocal(_selected.LocationRightBottom)
                Dim r As New Rectangle(CInt(a.X), CInt(a.Y), CInt(b.X - a.X), CInt(b.Y - a.Y))
                Using br As New SolidBrush(SelectedAreaFillColor)
                    g.FillRectangle(br, r)
                End Using
                g.DrawRectangle(Pens.RoyalBlue, r)
            End If
            If ShowCenter Then
                g.DrawLine(Pens.Red, Width \ 2 - 5, Height \ 2, Width \ 2 + 5, Height \ 2)
                g.DrawLine(Pens.Red, Width \ 2, Height \ 2 - 5, Width \ 2, Height \ 2 + 5)
            End If
        End Sub

        Private Function MarkerAt(pt As Point) As GMapMarker
            For Each o In AllOverlays().Reverse()
                If Not o.IsVisibile OrElse Not MarkersEnabled Then Continue For
                For Each m In o.Markers.ToArray().Reverse()
                    If m.IsVisible AndAlso m.IsHitTestVisible AndAlso m.LocalArea.Contains(pt) Then Return m
                Next
            Next
            Return Nothing
        End Function

        Private Function PolygonAt(pt As Point) As GMapPolygon
            If Not PolygonsEnabled Then Return Nothing
            Dim ll = FromLocalToLatLng(pt.X, pt.Y)
            For Each o In AllOverlays().Reverse()
                If Not o.IsVisibile Then Continue For
                For Each p In o.Polygons.ToArray().Reverse()
                    If p.IsVisible AndAlso p.IsHitTestVisible AndAlso p.IsInside(ll) Then Return p
                Next
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If CanDragMap AndAlso e.Button = DragButton Then _dragFrom = e.Location
            _dragged = False
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _dragFrom = Nothing
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            If _dragFrom.HasValue Then
                Dim dx = e.X - _dragFrom.Value.X, dy = e.Y - _dragFrom.Value.Y
                If Math.Abs(dx) + Math.Abs(dy) > 2 Then
                    _dragged = True
                    _dragFrom = e.Location
                    Offset(dx, dy)
                End If
            Else
                Dim hitM = MarkerAt(e.Location), hitP = PolygonAt(e.Location)
                For Each o In AllOverlays()
                    For Each m In o.Markers.ToArray()
                        Dim over = m Is hitM
                        If over <> m.IsMouseOver Then
                            m.IsMouseOver = over
                            If over Then RaiseEvent OnMarkerEnter(m)
                            Redraw()
                        End If
                    Next
                    For Each p In o.Polygons.ToArray()
                        Dim over = p Is hitP
                        If over <> p.IsMouseOver Then
                            p.IsMouseOver = over
                            If over Then RaiseEvent OnPolygonEnter(p) Else RaiseEvent OnPolygonLeave(p)
                        End If
                    Next
                Next
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            If Not _dragged Then
                Dim m = MarkerAt(e.Location)
                If m IsNot Nothing Then
                    If Not m.IsMouseOver Then
                        m.IsMouseOver = True
                        RaiseEvent OnMarkerEnter(m)
                    End If
                    RaiseEvent OnMarkerClick(m, e)
                Else
                    Dim p = PolygonAt(e.Location)
                    If p IsNot Nothing Then RaiseEvent OnPolygonClick(p, e)
                End If
            End If
            MyBase.OnMouseClick(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If MouseWheelZoomEnabled AndAlso e.Delta <> 0 Then
                ' MousePositionAndCenter and MousePositionWithoutCenter behave alike here, because
                ' both recentre the view on the cursor. In GMap.NET, MousePositionWithoutCenter
                ' keeps the point under the cursor fixed on screen.
                If MouseWheelZoomType <> MouseWheelZoomType.ViewCenter Then _position = FromLocalToLatLng(e.X, e.Y)
                Zoom = _zoom + Math.Sign(e.Delta)
                UpdateAll()
            End If
            MyBase.OnMouseWheel(e)
        End Sub
    End Class

End Namespace
