' Opened from the main form's Find Address button: ini_(map) then the user types
' "lat, lng" or an address (geocoded by Geocode_with_Here); the map centres there with a marker.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Public Class frmFindAddress
    Private _map As GMapControl

    ''' <summary>
    ''' This must be called before a search, because btnFind does nothing while _map is Nothing.
    ''' </summary>
    Public Sub ini_(ByVal map As GMapControl)
        _map = map
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        If _map Is Nothing OrElse txtAddress.Text.Trim = "" Then Exit Sub
        Dim pt As PointLatLng
        Dim parts = txtAddress.Text.Split(","c)
        Dim lat, lng As Double
        Dim inv = Globalization.CultureInfo.InvariantCulture
        ' Text with exactly one comma and two invariant-culture numbers is taken as coordinates,
        ' so "-8.8, 13.2" gives lat -8.8 and lng 13.2. Decimals must use a point, and any other
        ' text goes to the geocoder.
        If parts.Length = 2 AndAlso Double.TryParse(parts(0).Trim, Globalization.NumberStyles.Float, inv, lat) AndAlso Double.TryParse(parts(1).Trim, Globalization.NumberStyles.Float, inv, lng) Then
            pt = New PointLatLng(lat, lng)
        Else
            Try
                Cursor = Cursors.WaitCursor
                pt = Geocode_with_Here(txtAddress.Text.Trim)
            Catch ex As Exception
                MsgBox("The address could not be found: " & ex.Message)
                Exit Sub
            Finally
                Cursor = Cursors.Default
            End Try
            ' A geocoded point of exactly 0,0 is treated as not found.
            If pt.Lat = 0 AndAlso pt.Lng = 0 Then
                MsgBox("The address could not be found.")
                Exit Sub
            End If
        End If
        _map.Position = pt
        ' The overlay keeps only the latest marker, and it is added to the map only once.
        objectsMark.Markers.Clear()
        objectsMark.Markers.Add(New GMarkerGoogle(pt, GMarkerGoogleType.green))
        If Not _map.Overlays.Contains(objectsMark) Then _map.Overlays.Add(objectsMark)
        _map.Refresh()
    End Sub
End Class
