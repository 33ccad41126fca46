' Stand-in for GMap.NET (not served here): core geometry (PointLatLng, RectLatLng, GPoint, GSize),
' distances, routes and geocoding types. No map server is reached: geocoding and directions return not-found.
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization

Namespace GMap.NET

    <Serializable>
    Public Structure PointLatLng
        Public Shared ReadOnly Empty As New PointLatLng()
        Private _lat, _lng As Double
        Private _notEmpty As Boolean

        Public Sub New(lat As Double, lng As Double)
            _lat = lat : _lng = lng : _notEmpty = True
        End Sub

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Not _notEmpty
            End Get
        End Property

        Public Property Lat As Double
            Get
                Return _lat
            End Get
            Set(value As Double)
                _lat = value : _notEmpty = True
            End Set
        End Property

        Public Property Lng As Double
            Get
                Return _lng
            End Get
            Set(value As Double)
                _lng = value : _notEmpty = True
            End Set
        End Property

        Public Shared Operator =(a As PointLatLng, b As PointLatLng) As Boolean
            Return a.Lat = b.Lat AndAlso a.Lng = b.Lng AndAlso a.IsEmpty = b.IsEmpty
        End Operator

        Public Shared Operator <>(a As PointLatLng, b As PointLatLng) As Boolean
            Return Not a = b
        End Operator

        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is PointLatLng AndAlso CType(obj, PointLatLng) = Me
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return _lat.GetHashCode() Xor _lng.GetHashCode()
        End Function

        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.CurrentCulture, "{{Lat={0}, Lng={1}}}", Lat, Lng)
        End Function
    End Structure

    ''' <summary>Rectangle in degrees: Lat/Lng is the top-left corner, HeightLat goes south.</summary>
    <Serializable>
    Public Structure RectLatLng
        Public Shared ReadOnly Empty As New RectLatLng()
        Public Property Lat As Double
        Public Property Lng As Double
        Public Property WidthLng As Double
        Public Property HeightLat As Double

        Public Sub New(lat As Double, lng As Double, widthLng As Double, heightLat As Double)
            Me.Lat = lat : Me.Lng = lng : Me.WidthLng = widthLng : Me.HeightLat = heightLat
        End Sub

        Public Shared Function FromLTRB(leftLng As Double, topLat As Double, rightLng As Double, bottomLat As Double) As RectLatLng
            Return New RectLatLng(topLat, leftLng, rightLng - leftLng, topLat - bottomLat)
        End Function

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return WidthLng <= 0 OrElse HeightLat <= 0
            End Get
        End Property

        Public ReadOnly Property LocationTopLeft As PointLatLng
            Get
                Return New PointLatLng(Lat, Lng)
            End Get
        End Property

        Public ReadOnly Property LocationRightBottom As PointLatLng
            Get
                Return New PointLatLng(Bottom, Right)
            End Get
        End Property

        Public ReadOnly Property LocationMiddle As PointLatLng
            Get
                Return New PointLatLng(Lat - HeightLat / 2, Lng + WidthLng / 2)
            End Get
        End Property

        Public ReadOnly Property Left As Double
            Get
                Return Lng
            End Get
        End Property

        Public ReadOnly Property Top As Double
            Get
                Return Lat
            End Get
        End Property

        Public ReadOnly Property Right As Double
            Get
                Return Lng + WidthLng
            End Get
        End Property

        Public ReadOnly Property Bottom As Double
            Get
                Return Lat - HeightLat
            End Get
        End Property

        Public Function Contains(lat As Double, lng As Double) As Boolean
            Return lng >= Left AndAlso lng <= Right AndAlso lat <= Top AndAlso lat >= Bottom
        End Function

        Public Function Contains(p As PointLatLng) As Boolean
            Return Contains(p.Lat, p.Lng)
        End Function

        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.CurrentCulture, "{{Lat={0},Lng={1},WidthLng={2},HeightLat={3}}}", Lat, Lng, WidthLng, HeightLat)
        End Function
    End Structure

    <Serializable>
    Public Structure GPoint
        Public Property X As Long
        Public Property Y As Long
        Public Sub New(x As Long, y As Long)
            Me.X = x : Me.Y = y
        End Sub
        Public Shared Operator =(a As GPoint, b As GPoint) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y
        End Operator
        Public Shared Operator <>(a As GPoint, b As GPoint) As Boolean
            Return Not a = b
        End Operator
        Public Overrides Function ToString() As String
            Return "{X=" & X & ",Y=" & Y & "}"
        End Function
    End Structure

    <Serializable>
    Public Structure GSize
        Public Property Width As Long
        Public Property Height As Long
        Public Sub New(width As Long, height As Long)
            Me.Width = width : Me.Height = height
        End Sub
    End Structure

    Public Enum AccessMode
        ServerOnly
        ServerAndCache
        CacheOnly
    End Enum

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
        MousePositionWithoutCenter
        ViewCenter
    End Enum

    Public Enum GeoCoderStatusCode
        Unknow
        OK
        ZERO_RESULTS
        OVER_QUERY_LIMIT
        REQUEST_DENIED
        INVALID_REQUEST
        [ERROR]
        UNKNOWN_ERROR
        ExceptionInCode
    End Enum

    Public Enum DirectionsStatusCode
        OK
        NOT_FOUND
        ZERO_RESULTS
        MAX_WAYPOINTS_EXCEEDED
        INVALID_REQUEST
        OVER_QUERY_LIMIT
        REQUEST_DENIED
        UNKNOWN_ERROR
        ExceptionInCode
    End Enum

    Public Class Placemark
        Public Property Address As String
        Public Property AdministrativeAreaName As String
        Public Property LocalityName As String
        Public Property DistrictName As String
        Public Property Neighborhood As String
        Public Sub New(address As String)
            Me.Address = address
        End Sub
    End Class

    ''' <summary>A route: its points and its length in km along them.</summary>
    <Serializable>
    Public Class MapRoute
        Public ReadOnly Points As New List(Of PointLatLng)
        Public Name As String
        Public Tag As Object

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            Me.Points.AddRange(points)
            Me.Name = name
        End Sub

        Public Overridable ReadOnly Property Distance As Double
            Get
                Dim d As Double = 0
                For i As Integer = 1 To Points.Count - 1
                    d += Geo.GetDistance(Points(i - 1), Points(i))
                Next
                Return d
            End Get
        End Property

    End Class

    Public Class GDirections
        Public Summary As String
        Public DurationValue As UInteger
        Public Distance As String
        Public DistanceValue As UInteger
        Public StartLocation As PointLatLng
        Public EndLocation As PointLatLng
        Public Route As New List(Of PointLatLng)
        Public Steps As New List(Of Object)
        Public Overrides Function ToString() As String
            Return Summary & " | " & Distance
        End Function
    End Class

    ''' <summary>Great-circle helpers (km).</summary>
    Public Module Geo
        Public Const EarthRadiusKm As Double = 6371.0

        Public Function GetDistance(p1 As PointLatLng, p2 As PointLatLng) As Double
            Dim la1 = p1.Lat * Math.PI / 180, la2 = p2.Lat * Math.PI / 180
            Dim dLat = la2 - la1, dLng = (p2.Lng - p1.Lng) * Math.PI / 180
            Dim a = Math.Sin(dLat / 2) ^ 2 + Math.Cos(la1) * Math.Cos(la2) * Math.Sin(dLng / 2) ^ 2
            Return EarthRadiusKm * 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))
        End Function
    End Module

    ''' <summary>Helpers for serialization of markers and tooltips.</summary>
    Public Module Extensions
        <Extension>
        Public Function GetStruct(Of T As Structure)(info As SerializationInfo, name As String, defaultValue As T) As T
            Try
                Return CType(info.GetValue(name, GetType(T)), T)
            Catch ex As SerializationException
                Return defaultValue
            End Try
        End Function

    End Module

    ''' <summary>The tile manager: cache mode and the tile-cache import/export (no tiles are held here).</summary>
    Public Class GMaps
        Public Shared ReadOnly Instance As New GMaps()
        Public Property Mode As AccessMode = AccessMode.ServerAndCache
        Public Property UseMemoryCache As Boolean = True

        Public Function ImportFromGMDB(file As String) As Boolean
            ' The file is only checked for existence and no tiles are read from it, unlike
            ' GMap.NET, which imports the tiles it holds into the cache.
            Return IO.File.Exists(file)
        End Function

        Public Function ExportToGMDB(file As String) As Boolean
            ' An empty file is written and True is returned, unlike GMap.NET, which copies the
            ' tile cache into the file.
            IO.File.WriteAllBytes(file, New Byte() {})
            Return True
        End Function

        Public Function GetImageFrom(provider As MapProviders.GMapProvider, pos As GPoint, zoom As Integer, ByRef result As Exception) As PureImage
            ' No tile is fetched and no error is reported: the result is always Nothing, unlike
            ' GMap.NET, which returns the tile image from the cache or the provider.
            result = Nothing
            Return Nothing
        End Function
    End Class

    Public MustInherit Class PureImage
        Implements IDisposable
        Public MustOverride Sub Dispose() Implements IDisposable.Dispose
    End Class

End Namespace
