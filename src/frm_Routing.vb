' Opened from the main form's Routing button: INI(map, form); from two points
' ("lat, lng", the first starting at the map centre) it draws the straight leg on the routes
' overlay and gives its great-circle length (Distance1). No route service is called.
Imports GMap.NET
Imports GMap.NET.WindowsForms

Public Class frm_Routing
    Private _map As GMapControl

    Public Sub INI(ByVal map As GMapControl, ByVal owner As Form)
        _map = map
        txtFrom.Text = map.Position.Lat.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & map.Position.Lng.ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Shared Function ParsePoint(ByVal s As String, ByRef p As PointLatLng) As Boolean
        Dim v = s.Split(","c)
        Dim lat, lng As Double
        Dim inv = Globalization.CultureInfo.InvariantCulture
        If v.Length <> 2 OrElse Not Double.TryParse(v(0).Trim, Globalization.NumberStyles.Float, inv, lat) OrElse Not Double.TryParse(v(1).Trim, Globalization.NumberStyles.Float, inv, lng) Then Return False
        p = New PointLatLng(lat, lng)
        Return True
    End Function

    Private Sub btnRoute_Click(sender As Object, e As EventArgs) Handles btnRoute.Click
        Dim a, b As PointLatLng
        If Not ParsePoint(txtFrom.Text, a) OrElse Not ParsePoint(txtTo.Text, b) Then
            MsgBox("Enter both points as: lat, lng")
            Exit Sub
        End If
        Dim miles As Double = Distance1(a.Lng, a.Lat, b.Lng, b.Lat)
        lblDistance.Text = String.Format("{0:0.00} mi / {1:0.00} km (straight line)", miles, miles * 1.609344)
        routes.Routes.Clear()
        routes.Routes.Add(New GMapRoute(New List(Of PointLatLng) From {a, b}, "route"))
        If _map IsNot Nothing Then
            If Not _map.Overlays.Contains(routes) Then _map.Overlays.Add(routes)
            _map.Refresh()
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        routes.Routes.Clear()
        lblDistance.Text = ""
        If _map IsNot Nothing Then _map.Refresh()
    End Sub
End Class
