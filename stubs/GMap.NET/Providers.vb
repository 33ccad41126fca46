' Stand-in for GMap.NET (not served here): the Mercator projection (real pixel/tile maths) and the map
' providers by name. No map server is reached: tiles are not loaded, geocoding, placemarks, routes and
' directions return a not-found status.
Imports System.Collections.Generic
Imports System.Linq

Namespace GMap.NET

    ''' <summary>Projection of lat/lng onto the pixel plane of a zoom level.</summary>
    Public MustInherit Class PureProjection
        Public MustOverride ReadOnly Property TileSize As GSize
        Public MustOverride ReadOnly Property Axis As Double
        Public MustOverride Function FromLatLngToPixel(lat As Double, lng As Double, zoom As Integer) As GPoint
        Public MustOverride Function FromPixelToLatLng(x As Long, y As Long, zoom As Integer) As PointLatLng

        Public Function FromLatLngToPixel(p As PointLatLng, zoom As Integer) As GPoint
            Return FromLatLngToPixel(p.Lat, p.Lng, zoom)
        End Function

        Public Function FromPixelToLatLng(p As GPoint, zoom As Integer) As PointLatLng
            Return FromPixelToLatLng(p.X, p.Y, zoom)
        End Function

        Public Overridable Function GetTileMatrixSizePixel(zoom As Integer) As GSize
            Dim n As Long = 1L << zoom
            Return New GSize(n * TileSize.Width, n * TileSize.Height)
        End Function

        Public Function FromPixelToTileXY(p As GPoint) As GPoint
            Return New GPoint(p.X \ TileSize.Width, p.Y \ TileSize.Height)
        End Function

        ''' <summary>Metres per pixel at the latitude and zoom.</summary>
        Public Overridable Function GetGroundResolution(zoom As Integer, latitude As Double) As Double
            Return Math.Cos(latitude * Math.PI / 180) * 2 * Math.PI * Axis / GetTileMatrixSizePixel(zoom).Width
        End Function

        ''' <summary>Tiles (x, y) covering the area at the zoom, widened by padding tiles on each side.</summary>
        Public Function GetAreaTileList(rect As RectLatLng, zoom As Integer, padding As Integer) As List(Of GPoint)
            Dim result As New List(Of GPoint)
            Dim tl = FromPixelToTileXY(FromLatLngToPixel(rect.LocationTopLeft, zoom))
            Dim br = FromPixelToTileXY(FromLatLngToPixel(rect.LocationRightBottom, zoom))
            Dim maxT As Long = (1L << zoom) - 1
            For x As Long = Math.Max(0, tl.X - padding) To Math.Min(maxT, br.X + padding)
                For y As Long = Math.Max(0, tl.Y - padding) To Math.Min(maxT, br.Y + padding)
                    result.Add(New GPoint(x, y))
                Next
            Next
            Return result
        End Function

        ''' <summary>Great-circle distance in km.</summary>
        Public Function GetDistance(p1 As PointLatLng, p2 As PointLatLng) As Double
            Return Geo.GetDistance(p1, p2)
        End Function
    End Class

End Namespace

Namespace GMap.NET.Projections

    Public Class MercatorProjection
        Inherits PureProjection
        Public Shared ReadOnly Instance As New MercatorProjection()
        Private Const MinLat As Double = -85.05112878, MaxLat As Double = 85.05112878

        Public Overrides ReadOnly Property TileSize As GSize
            Get
                Return New GSize(256, 256)
            End Get
        End Property

        Public Overrides ReadOnly Property Axis As Double
            Get
                Return 6378137
            End Get
        End Property

        Public Overrides Function FromLatLngToPixel(lat As Double, lng As Double, zoom As Integer) As GPoint
            lat = Math.Min(Math.Max(lat, MinLat), MaxLat)
            lng = Math.Min(Math.Max(lng, -180), 180)
            Dim x = (lng + 180) / 360
            Dim s = Math.Sin(lat * Math.PI / 180)
            Dim y = 0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)
            Dim size = GetTileMatrixSizePixel(zoom)
            Return New GPoint(CLng(Math.Min(Math.Max(x * size.Width + 0.5, 0), size.Width - 1)),
                              CLng(Math.Min(Math.Max(y * size.Height + 0.5, 0), size.Height - 1)))
        End Function

        Public Overrides Function FromPixelToLatLng(x As Long, y As Long, zoom As Integer) As PointLatLng
            Dim size = GetTileMatrixSizePixel(zoom)
            Dim xx = Math.Min(Math.Max(x, 0), size.Width - 1) / size.Width - 0.5
            Dim yy = 0.5 - Math.Min(Math.Max(y, 0), size.Height - 1) / size.Height
            Return New PointLatLng(90 - 360 * Math.Atan(Math.Exp(-yy * 2 * Math.PI)) / Math.PI, 360 * xx)
        End Function
    End Class

End Namespace

Namespace GMap.NET.MapProviders

    ''' <summary>A named map source. Tiles are never fetched here.</summary>
    Public MustInherit Class GMapProvider
        Public Shared UserAgent As String = "GMap.NET"
        Public ReadOnly Property Name As String
        Public Property ApiKey As String = ""
        Public Property Copyright As String = ""

        Protected Sub New(name As String)
            Me.Name = name
        End Sub

        Public Overridable ReadOnly Property Projection As PureProjection
            Get
                Return Projections.MercatorProjection.Instance
            End Get
        End Property

        Public Overridable ReadOnly Property Overlays As GMapProvider()
            Get
                Return New GMapProvider() {Me}
            End Get
        End Property

        Public Overridable Sub OnInitialized()
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        ' Geocoding, placemarks and routes: no server is reached.
        Public Function GetPoint(keywords As String, ByRef status As GeoCoderStatusCode) As PointLatLng?
            ' In this stub, no geocoding request is sent, so the status is always ZERO_RESULTS and
            ' the result is null, whereas GMap.NET's geocoding providers query their web service.
            status = GeoCoderStatusCode.ZERO_RESULTS
            Return Nothing
        End Function

        Public Function GetPoints(keywords As String, ByRef pointList As List(Of PointLatLng)) As GeoCoderStatusCode
            pointList = Nothing
            Return GeoCoderStatusCode.ZERO_RESULTS
        End Function

        Public Function GetPlacemarks(location As PointLatLng, ByRef placemarkList As List(Of Placemark)) As GeoCoderStatusCode
            placemarkList = Nothing
            Return GeoCoderStatusCode.ZERO_RESULTS
        End Function

        ''' <summary>
        ''' This stub returns Nothing without any routing request, while GMap.NET's routing
        ''' providers build the route from their service's reply.
        ''' </summary>
        Public Function GetRoute(start As PointLatLng, [end] As PointLatLng, avoidHighways As Boolean, walkingMode As Boolean, zoom As Integer) As MapRoute
            Return Nothing
        End Function

        Public Function GetDirections(ByRef direction As GDirections, start As PointLatLng, [end] As PointLatLng,
                                      avoidHighways As Boolean, avoidTolls As Boolean, walkingMode As Boolean,
                                      sensor As Boolean, metric As Boolean) As DirectionsStatusCode
            ' No directions request is made: the result is null and the status is ZERO_RESULTS,
            ' unlike GMap.NET, which asks the provider's service.
            direction = Nothing
            Return DirectionsStatusCode.ZERO_RESULTS
        End Function
    End Class

    Public Class NamedProvider
        Inherits GMapProvider
        Public Sub New(name As String)
            MyBase.New(name)
        End Sub
    End Class

    Public Class GoogleMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New GoogleMapProvider()
        Private Sub New()
            MyBase.New("GoogleMap")
        End Sub
    End Class

    Public Class OpenStreetMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New OpenStreetMapProvider()
        Private Sub New()
            MyBase.New("OpenStreetMap")
        End Sub
    End Class

    Public Class BingMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New BingMapProvider()
        Private Sub New()
            MyBase.New("BingMap")
        End Sub
    End Class

    Public Class CustomMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New CustomMapProvider()
        Public Property CustomServerUrl As String = ""
        Public Property CustomServerLetters As String = ""
        Private Sub New()
            MyBase.New("CustomMap")
        End Sub
    End Class

    ''' <summary>The providers by name; List holds them all in a fixed order.</summary>
    Public NotInheritable Class GMapProviders
        Public Shared ReadOnly GoogleMap As GoogleMapProvider = GoogleMapProvider.Instance
        Public Shared ReadOnly GoogleHybridMap As GMapProvider = New NamedProvider("GoogleHybridMap")
        Public Shared ReadOnly GoogleKoreaHybridMap As GMapProvider = New NamedProvider("GoogleKoreaHybridMap")
        Public Shared ReadOnly GoogleChinaHybridMap As GMapProvider = New NamedProvider("GoogleChinaHybridMap")
        Public Shared ReadOnly OpenStreetMap As OpenStreetMapProvider = OpenStreetMapProvider.Instance
        Public Shared ReadOnly BingMap As BingMapProvider = BingMapProvider.Instance
        Public Shared ReadOnly BingHybridMap As GMapProvider = New NamedProvider("BingHybridMap")
        Public Shared ReadOnly CustomMap As CustomMapProvider = CustomMapProvider.Instance
        Friend Shared ReadOnly EmptyProvider As GMapProvider = New NamedProvider("None")

        ''' <summary>
        ''' This stub lists only these twelve providers, far fewer than GMap.NET's list, and the
        ''' entries named only by NamedProvider load no tiles.
        ''' </summary>
        Public Shared ReadOnly List As New List(Of GMapProvider) From {
            GoogleMap, New NamedProvider("GoogleSatelliteMap"), GoogleHybridMap, New NamedProvider("GoogleTerrainMap"), GoogleKoreaHybridMap, GoogleChinaHybridMap,
            OpenStreetMap, BingMap, New NamedProvider("BingSatelliteMap"), BingHybridMap, New NamedProvider("ArcGIS_World_Topo_Map"), CustomMap}

        Private Sub New()
        End Sub

    End Class

End Namespace
