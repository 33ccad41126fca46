''' <summary>
''' Groups a latitude/longitude rectangle, a zoom level, a GMap.NET map provider and a world-file
''' flag into one value, all set together by the constructor.
''' </summary>
Structure MapInfo

    Public Area As GMap.NET.RectLatLng
    Public Zoom As Integer
    Public Type As GMap.NET.MapProviders.GMapProvider
    Public MakeWorldFile As Boolean

    Public Sub New(ByVal Area As GMap.NET.RectLatLng, ByVal Zoom As Integer, ByVal Type As GMap.NET.MapProviders.GMapProvider, ByVal makeWorldFile As Boolean)
        Me.Area = Area
        Me.Zoom = Zoom
        Me.Type = Type
        Me.MakeWorldFile = makeWorldFile
    End Sub

End Structure
