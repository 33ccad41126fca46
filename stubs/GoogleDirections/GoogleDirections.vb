' Stand-in for GoogleDirections (Google Directions web-service client, not served here): no server
' is reached. GetRoute gives the straight route through the given points: one leg of one step per
' pair, great-circle distance in metres, duration in seconds at a plain 50 km/h. Fewer than two
' points give Nothing (no route found).
Namespace GoogleDirections

    Public Class LatLng
        Public Sub New(latitude As Double, longitude As Double)
            Me.Latitude = latitude
            Me.Longitude = longitude
        End Sub
        Public Property Latitude As Double
        Public Property Longitude As Double
    End Class

    Public Class Location
        Public Sub New(latLng As LatLng)
            Me.LatLng = latLng
        End Sub
        Public ReadOnly Property LatLng As LatLng
    End Class

    Public Class RouteStep
        Public Property StartLocation As LatLng
        Public Property EndLocation As LatLng
        ''' <summary>Metres.</summary>
        Public Property Distance As Integer
        ''' <summary>Seconds.</summary>
        Public Property Duration As Integer
    End Class

    Public Class RouteLeg
        Inherits RouteStep
        Public Property Steps As RouteStep()
    End Class

    Public Class Route
        Public Property Legs As RouteLeg()
    End Class

    Public Class RouteDirections
        Private Const EarthRadius As Double = 6371008.8  ' mean radius, metres
        Private Const Speed As Double = 50000.0 / 3600.0 ' 50 km/h in m/s

        Public Sub New(apiKey As String)
        End Sub

        Public Function GetRoute(optimize As Boolean, ParamArray locations As Location()) As Route
            If locations Is Nothing OrElse locations.Length < 2 Then Return Nothing
            Dim legs As New List(Of RouteLeg)
            For i = 0 To locations.Length - 2
                Dim a = locations(i).LatLng, b = locations(i + 1).LatLng
                Dim d = CInt(Math.Round(Distance(a, b)))
                Dim t = CInt(Math.Round(d / Speed))
                Dim s As New RouteStep With {.StartLocation = a, .EndLocation = b, .Distance = d, .Duration = t}
                legs.Add(New RouteLeg With {.StartLocation = a, .EndLocation = b, .Distance = d, .Duration = t, .Steps = {s}})
            Next
            Return New Route With {.Legs = legs.ToArray()}
        End Function

        ''' <summary>Great-circle (haversine) distance in metres.</summary>
        Public Shared Function Distance(a As LatLng, b As LatLng) As Double
            Dim rad = Math.PI / 180.0
            Dim dLat = (b.Latitude - a.Latitude) * rad, dLng = (b.Longitude - a.Longitude) * rad
            Dim h = Math.Sin(dLat / 2) ^ 2 + Math.Cos(a.Latitude * rad) * Math.Cos(b.Latitude * rad) * Math.Sin(dLng / 2) ^ 2
            Return 2 * EarthRadius * Math.Asin(Math.Min(1.0, Math.Sqrt(h)))
        End Function
    End Class

End Namespace
