' Stand-in for GMap.NET (not served here): tile prefetching and tile images. No tiles are fetched:
' the prefetcher counts the tiles of the area and reports that it is done.
Imports System.Drawing
Imports System.Windows.Forms

Namespace GMap.NET.WindowsForms

    Public Class GMapImage
        Inherits PureImage
        Public Img As Image
        Public Overrides Sub Dispose()
            If Img IsNot Nothing Then Img.Dispose()
            Img = Nothing
        End Sub
    End Class

    Public Class TilePrefetcher
        Inherits Form
        Public Property Shuffle As Boolean = True
        Public Property ShowCompleteMessage As Boolean
        Public Property Overlay As GMapOverlay

        Public Sub Start(area As RectLatLng, zoom As Integer, provider As MapProviders.GMapProvider, sleep As Integer, maxAttempts As Integer)
            Dim tileCount = provider.Projection.GetAreaTileList(area, zoom, 0).Count
            If ShowCompleteMessage Then
                MessageBox.Show(Owner, "Prefetch Complete! => " & tileCount & " tiles", "GMap.NET", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub
    End Class

End Namespace
