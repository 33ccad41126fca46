Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports System.Drawing.Imaging

''' <summary>
''' Holds only the export routine. It renders the map control's selected area to a PNG file in the
''' working directory and opens that file.
''' </summary>
Class Program

    Public Sub New()

    End Sub

    '' exportando imagen del mapa mas grande
    Public Sub DORVANEX_BIGMap(ByVal mymap As GMapControl)

        ' These settings change the shared GMaps singleton, so they affect every map in the
        ' process: the memory cache is off, and tiles come from the server or the persistent
        ' cache.
        GMaps.Instance.UseMemoryCache = False
        GMaps.Instance.Mode = AccessMode.ServerAndCache

        ' The export always uses the Google hybrid provider at zoom 14; only the selected area is
        ' taken from mymap.
        Dim provider As GMap.NET.MapProviders.GMapProvider = GMapProviders.GoogleHybridMap
        provider.OnInitialized()

        Dim zoomlevel As Integer = 14

        Dim area As RectLatLng = mymap.SelectedArea

        ' An empty selection skips the export and asks the user to select an area with ALT held.
        If Not area.IsEmpty Then
            ' try get tiles
            Try

                Dim tileArea As List(Of GPoint) = provider.Projection.GetAreaTileList(area, zoomlevel, 0)

                ' At zoom 14 the name is 14-<provider>-ElSalvador, so each export with the same
                ' provider overwrites the previous file.
                Dim fname As String = zoomlevel & "-" + provider.ToString() + "-ElSalvador"

                Console.WriteLine("Preparing: " & fname & ".png")

                Console.WriteLine("Zoom: " & zoomlevel)
                Console.WriteLine("Type: " & provider.ToString())
                Console.WriteLine("Area: " & area.ToString())

                Dim topLeftPx As GPoint = provider.Projection.FromLatLngToPixel(area.LocationTopLeft, zoomlevel)
                Dim rightButtomPx As GPoint = provider.Projection.FromLatLngToPixel(area.Bottom, area.Right, zoomlevel)
                ' pxDelta is the selection's size in pixels at zoom 14. The bitmap adds the
                ' padding on every side, so a 1000x800 selection gives a 1044x844 image.
                Dim pxDelta As New GPoint(rightButtomPx.X - topLeftPx.X, rightButtomPx.Y - topLeftPx.Y)

                Dim padding As Integer = 22

                Dim demoImage As Boolean = True

                ' tips : http://stackoverflow.com/a/16876692/1319353


                Using bmpDestination As New Bitmap(CInt(pxDelta.X + padding * 2), CInt(pxDelta.Y + padding * 2))

                    Using gfx As Graphics = Graphics.FromImage(bmpDestination)
                        ' SourceOver blends each overlay's tile over what is already drawn, so the
                        ' hybrid overlays stack in the provider's order.
                        gfx.CompositingMode = Drawing2D.CompositingMode.SourceOver

                        For Each t As GPoint In tileArea

                            For Each type As GMapProvider In provider.Overlays
                                Dim ex As Exception = Nothing
                                ' A tile that cannot be obtained comes back as Nothing, and its
                                ' area stays transparent in the new bitmap.
                                Dim tile As GMapImage = TryCast(GMaps.Instance.GetImageFrom(type, t, zoomlevel, ex), GMapImage)

                                If tile IsNot Nothing Then

                                    Using tile

                                        ' Converts the tile index to bitmap pixels. Tile X 100
                                        ' with 256-pixel tiles starts at 25600; with topLeftPx.X
                                        ' at 25650, px is 25600 - 25650 + 22 = -28, so the tile is
                                        ' partly clipped on the left.
                                        Dim px As Long = (t.X * provider.Projection.TileSize.Width) - topLeftPx.X + padding
                                        Dim py As Long = (t.Y * provider.Projection.TileSize.Width) - topLeftPx.Y + padding

                                        '' binding tile images

                                        Dim drawRectangle = True

                                        gfx.DrawImage(tile.Img, px, py, provider.Projection.TileSize.Width, provider.Projection.TileSize.Height)

                                    End Using
                                End If

                            Next
                        Next

                    End Using

                    ''set RectangleSelectedArea
                    Dim arrowSlectedArea As Boolean = True

                    Dim r As New Rectangle()
                    Dim ShowTextCoordinate = True

                    r.Location = New Point(padding, padding)
                    ' r is the selected area inside the padding margin. It is outlined in dashed
                    ' red, and its two corner coordinates are written inside it.
                    r.Size = New Size(CInt(pxDelta.X), CInt(pxDelta.Y))

                    Dim FntDrawnText As Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)

                    Using FntDrawnText
                        Using gfxDrawRect As Graphics = Graphics.FromImage(bmpDestination)


                            Using p As New Pen(Brushes.Red, 3)
                                p.DashStyle = Drawing2D.DashStyle.DashDot
                                gfxDrawRect.DrawRectangle(p, r)

                                ' Draw Point top left selectedArea
                                Dim areaTopLeftCoor As String = area.LocationTopLeft.ToString()

                                'Measure the size of given text drawn in given font
                                Dim SizeOfTopLeft As SizeF = gfxDrawRect.MeasureString(areaTopLeftCoor, FntDrawnText)

                                'Draw area Top Left coordinate
                                gfxDrawRect.DrawString(areaTopLeftCoor, FntDrawnText, p.Brush, r.X + SizeOfTopLeft.Height / 2, r.Y + SizeOfTopLeft.Height / 2)

                                'Draw Point bottom right selectedArea
                                Dim areaButtonRightCoor As String = (New PointLatLng(area.Bottom, area.Right)).ToString()


                                ' Measure the size of given text drawn in given font
                                Dim SizeOfButtonRight As SizeF = gfxDrawRect.MeasureString(areaButtonRightCoor, FntDrawnText)


                                'Draw area ButtonRightCoordinate
                                gfxDrawRect.DrawString(areaButtonRightCoor, FntDrawnText, p.Brush, r.Right - SizeOfButtonRight.Width - SizeOfButtonRight.Height / 2, r.Bottom - SizeOfButtonRight.Height - SizeOfButtonRight.Height / 2)
                            End Using


                            '' Draw Scale Line

                            Using pScale As New Pen(Brushes.Blue, 1)

                                Dim px2ground As Double = provider.Projection.GetGroundResolution(zoomlevel, area.Bottom)
                                ' Ground resolution is metres per pixel at the area's bottom
                                ' latitude, so these give the pixel widths of 100 m and 1 km. At 8
                                ' m per pixel that is 12 and 125 pixels after truncation.
                                Dim width20km As Integer = CInt(Fix(100 / px2ground))
                                Dim width20km2 As Integer = CInt(Fix(1000 / px2ground))

                                ' Both boxes start 10 pixels in from the left edge of r and 20
                                ' above its bottom. The 1 km box is drawn first, and the 100 m box
                                ' lies over its start.
                                gfxDrawRect.DrawRectangle(pScale, r.X + 10, r.Bottom - 20, width20km2, 10)
                                gfxDrawRect.DrawRectangle(pScale, r.X + 10, r.Bottom - 20, width20km, 10)

                                Dim scaleText As String = "scale: 100m | 1Km"

                                ''Scale text

                                'Measure the size of given text drawn in given font
                                Dim SizeOfScale As SizeF = gfxDrawRect.MeasureString(scaleText, FntDrawnText)

                                gfxDrawRect.DrawString(scaleText, FntDrawnText, pScale.Brush, r.X + 10, r.Bottom - SizeOfScale.Height - 20)

                            End Using
                        End Using
                    End Using

                    ' The file name is relative, so the PNG is written to the current working
                    ' directory.
                    bmpDestination.Save(fname & ".png", Imaging.ImageFormat.Png)

                End Using

                Dim recordRouteWarper As Boolean = True

                Console.WriteLine("Done! Starting Image: " & fname & ".png")
                ' Process.Start hands the file to the shell, which opens it with the program
                ' associated with PNG files.
                Process.Start(fname & ".png")

            Catch ex As Exception
                ' Any failure during tile fetching, drawing or saving ends in this message box.
                MessageBox.Show("Error: " & ex.Message, "DORVANEX.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Select map area holding ALT key", "DORVANEX.NET", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

End Class
