' Builds a PowerPoint deck with one title-only slide per outlet returned by a user-editable query.
' For each outlet it draws a hull and a circle on the map, waits for the map to redraw, and copies
' the map image through the clipboard onto the slide. The other routines are shared map helpers.
' They build convex hulls from DataTable points with ConvexHullDORVANEX.chainHull_2D, add and
' rebuild drawn-polygon vertices, parse a street buffer polygon, check a point against a lazily
' cached study boundary, compute great-circle destination points and capture or resize bitmaps.
' All of them work on shared module state such as the polygons and Circle_Overlay overlays and the
' polygon, polygonHighway and pointsBoundary fields.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports ZALLALIA.Finanace
Imports ZALLALIA.Honduras_Var
Imports ZALLALIA.BaseDades
Imports ZALLALIA.NetworkDesign
Imports Microsoft.Office.Core

Partial Public Module Utilities

    ''' <summary>
    ''' PowerPoint is driven by late binding through Object variables, so every member call is
    ''' resolved at run time. Cancelling the template dialog returns early, but PowerPoint is
    ''' already open with an empty presentation by then.
    ''' </summary>
    Public Sub Generate_TRADE_AREA_POWERPOINT(mymap As GMapControl)

        Try

            Dim _slide_index = 0
            Dim objApp As Object
            Dim myCurrentSlideImg As String
            Dim objPres As Object
            objApp = CreateObject("PowerPoint.Application")
            objPres = objApp.Presentations.Add(1)
            objApp.Visible = True

            Dim mySlide_ As Object
            Dim myImageToCopy(50) As Object


            Dim openFileDialog1 = New OpenFileDialog()

            With openFileDialog1
                .InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
                .Filter = "kml files (*.kml)|*.kml|All files (*.*)|*.*"
                ' Filter indexes are 1-based, so 2 preselects the "All files" entry.
                .FilterIndex = 2
                .RestoreDirectory = True
            End With


            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    ' A template that fails to apply only shows a message, and the deck keeps its
                    ' default design.
                    objPres.ApplyTemplate(openFileDialog1.FileName)

                Catch ex As Exception
                    MsgBox("Cant apply template")
                End Try

            Else
                Return
            End If

            objApp.WindowState = 0

            Dim myTable As DataTable = Nothing
            Dim myQuery As String = "Select OUTL_ID, OUTL_NAME,  LATY_NUM, LONX_NUM,  SUburb, Client_ID " &
                          " From OUTL " &
                          " Where P1_BR_NAME = 'PUMA' and TYpe_OF_OPERATION<5 and Tier=1 Order by  OUTL.OUTL_ID Desc Limit 10"
            ' Whatever text comes back is run as the query. The loop below needs the columns
            ' OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM, SUBURB and Client_ID from it.
            Dim myQuery_sig As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", myQuery)

            myTable = queryDataTable(myQuery_sig)
            Dim myText As String
            Dim myPieChartSlide As Object
            Try
                ' Slides are added at index i + 1, so the deck follows the query's row order.
                For i = 0 To myTable.Rows.Count - 1
                    ' Selects the joined outlets whose point(LATY_NUM, LONX_NUM) lies inside this
                    ' outlet's stored AREAS.BOUNDS, restricted to TACTIC_ID 0 or the active
                    ' tactic. The first column repeats the current outlet's id.
                    Dim sqlTA As String =
                    "SELECT " & myTable.Rows(i)("OUTL_ID") &
                    ", OUTL_ID,OUTL_NAME,  OUTL.LATY_NUM, OUTL.LONX_NUM, SUburb, Client_ID" &
                    " from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                    " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & myTable.Rows(i)("OUTL_ID") & "), point( OUTL.LATY_NUM, " &
                    "OUTL.LONX_NUM)) " &
                    " And CR.FR_OUTL_ID=" & myTable.Rows(i)("OUTL_ID") & "     And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ");"
                    Dim myCR_TA = queryDataTable(sqlTA)
                    ' This draws the hull on Circle_Overlay and centres the map on the matched
                    ' outlets. With no matches nothing is drawn and the map keeps its previous
                    ' position.
                    Draw_Center_Polygon_Hull(mymap, True, myCR_TA, Circle_Overlay, "T.A.", "")
                    ' When TA_UNIT is "KM", the distance is converted from kilometres to miles, so
                    ' 5 km becomes about 3.107. Any other unit passes the value unchanged.
                    Dim polygon As New GMapPolygon(DrawCircleSCB(New PointLatLng(myTable.Rows(i)("laty_num"), myTable.Rows(i)("lonx_num")), If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)), "polygon")
                    polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
                    polygon.Stroke = New Pen(Color.Black, 3)
                    polygon.Tag = "T.A." & "|" & myTable.Rows(i)("OUTL_ID")
                    Circle_Overlay.Polygons.Add(polygon)
                    myPieChartSlide = objPres.Slides.Add(i + 1, 11) 'index, ppLayout.ppLayoutBlank = 12, 11 = titleonly
                    ' The title reads "id / name - suburb", with the suburb standing in for a
                    ' blank name. For example, id 123 with a blank name in suburb Ridge gives "123
                    ' / RIDGE - RIDGE" after uppercasing.
                    If myTable.Rows(i)("Client_ID").ToString.Length = 0 Then
                        myText = myTable.Rows(i)("OUTL_ID") & " / " & IIf(NZ(myTable.Rows(i)("outl_name"), "") = "", myTable.Rows(i)("SUBURB"), myTable.Rows(i)("outl_name")) & " - " & myTable.Rows(i)("SUBURB")
                    Else
                        myText = myTable.Rows(i)("OUTL_ID") & " / " & IIf(NZ(myTable.Rows(i)("outl_name"), "") = "", myTable.Rows(i)("SUBURB"), myTable.Rows(i)("outl_name")) & " - " & myTable.Rows(i)("SUBURB")
                    End If
                    myPieChartSlide.Shapes.Title.TextFrame.TextRange.Text = myText.ToUpper
                    Dim myPastedShape As Object


                    ' Format the text.

                    With myPieChartSlide.Shapes(1).TextFrame.TextRange.Font
                        ' On a title-only layout the title placeholder is Shapes(1), so this font
                        ' applies to the title just set.
                        .Name = "ARIAL"
                        .Size = 24

                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = True

                        .Shadow = False

                    End With


                    ' Pumps window messages for about three seconds so the map can redraw the new
                    ' position and overlays before ToImage captures it.
                    Delay(3)
                    Try
                        Clipboard.Clear() 'Clear Clipboard
                        ' The image travels through the clipboard because PasteSpecial reads from
                        ' it. If the capture fails, the clipboard stays cleared, and any exception
                        ' from the paste ends the whole loop through the catch below.
                        Clipboard.SetImage(mymap.ToImage)
                    Catch ex As Exception
                        MessageBox.Show("Image failed: " & ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try


                    ' msoFalse embeds a copy of the image rather than a link to its source.
                    myPastedShape = myPieChartSlide.Shapes.PasteSpecial(DataType:=1, Link:=MsoTriState.msoFalse)

                    ' The pasted picture is expected to be the second shape, after the title. Its
                    ' aspect ratio is locked, so setting Height to 300 points also scales Width.
                    ' It is then centred on the slide and shifted 17 points down. For example, on
                    ' a slide 960 wide, a picture 400 wide gets Left = 480 - 200 = 280.
                    With myPieChartSlide.Shapes(2)
                        .LockAspectRatio = MsoTriState.msoCTrue

                        .Height = 300
                        .Left = objPres.PageSetup.SlideWidth \ 2 - .Width \ 2
                        .Top = objPres.PageSetup.SlideHeight \ 2 - .Height \ 2 + 17
                    End With

                    ' Removes both the hull and the circle, since both were added to
                    ' Circle_Overlay. Each slide therefore shows only its own outlet's shapes.
                    Circle_Overlay.Polygons.Clear()
                Next

            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try

            ' Only the reference is dropped; PowerPoint stays open and visible with the new deck.
            objApp = Nothing
            MsgBox("Finished ok...")
        Catch ex As Exception
            MsgBox("something went wrong..." & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Busy-waits while calling DoEvents, so other UI events can run re-entrantly during the wait,
    ''' and any exception is swallowed. The target is the current time plus dblSecs plus OneSec.
    ''' OneSec is 1/86400 of a day, but AddSeconds treats it as seconds, so it adds only about
    ''' 0.0000116 s.
    ''' </summary>
    Public Sub Delay(dblSecs As Double)
        Try

            Const OneSec As Double = 1.0# / (60.0# * 60.0# * 24.0#)
            Dim dblWaitTil As Date
            Now.AddSeconds(OneSec)
            dblWaitTil = Now.AddSeconds(OneSec).AddSeconds(dblSecs)
            Do Until Now > dblWaitTil
                Application.DoEvents() 'Allow windows messages to be processed
            Loop

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the control's on-screen pixels with a GDI BitBlt into a bitmap 40 pixels narrower
    ''' than the control, so the rightmost 40 columns fall outside it. Whatever covers the control
    ''' on screen is captured too.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap
        Dim controlImage As Bitmap = New Bitmap(c.Width - 40, c.Height)
        ' To avoid clipping the text we have, manually
        ' copy the bits to the bitmap.
        Using bm As Graphics = c.CreateGraphics()
            Using gr As Graphics = Graphics.FromImage(controlImage)
                ' Both device contexts are released in Finally blocks, in reverse order of
                ' acquisition, even if BitBlt throws. The Graphics objects cannot be drawn on
                ' while their HDC is held.
                Dim hdcCntrl As IntPtr = bm.GetHdc()
                Try
                    Dim hdc As IntPtr = gr.GetHdc()
                    Try
                        BitBlt(hdc, 0, 0, c.Width, c.Height, hdcCntrl, 0, 0, SRCCOPY)
                    Finally
                        gr.ReleaseHdc(hdc)
                    End Try
                Finally
                    bm.ReleaseHdc(hdcCntrl)
                End Try
            End Using
        End Using
        ' percent shrinks both sides proportionally; 0.25 on an 800 × 400 capture gives 600 × 300.
        ' With 0 the result is a same-size bicubic copy, and the intermediate bitmap is disposed.
        Dim percent As Single = 0
        Dim width = CInt(controlImage.Width - controlImage.Width * percent)
        Dim height = CInt(controlImage.Height - controlImage.Height * percent)
        Dim sourceImage = New Bitmap(width, height)
        Dim grPhoto = Graphics.FromImage(sourceImage)
        grPhoto.InterpolationMode = InterpolationMode.HighQualityBicubic
        grPhoto.DrawImage(controlImage, New Rectangle(0, 0, width, height), New Rectangle(0, 0, controlImage.Width, controlImage.Height), GraphicsUnit.Pixel)
        grPhoto.Dispose()
        controlImage.Dispose()
        Return sourceImage
    End Function

    ''' <summary>
    ''' Returns the given path when the file exists. Otherwise it falls back to CVS.bmp for the
    ''' models JPCST, HOCST and CLSUPER, or to Pumpicon.bmp for any other model. Logos_Dir is
    ''' concatenated directly, so it must end with a separator. If the fallback is missing too, it
    ''' shows a message and returns an empty string.
    ''' </summary>
    Public Function DoesImageexist(ByRef Imagen As String) As String

        If IO.File.Exists(Imagen) Then
            Return Imagen
        ElseIf Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            If IO.File.Exists(Logos_Dir & "CVS.bmp") = True Then
                Return Logos_Dir & "CVS.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                DoesImageexist = String.Empty
                Return DoesImageexist
            End If
        Else
            If IO.File.Exists(Logos_Dir & "Pumpicon.bmp") = True Then
                Return Logos_Dir & "Pumpicon.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                DoesImageexist = String.Empty
                Return DoesImageexist
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads columns 0 and 1 by position as latitude and longitude, and chainHull_2D fills
    ''' convexHull. When isMultiple is True the polygon is built but not added to the overlay, and
    ''' the caller only gets the hull points.
    ''' </summary>
    Function Create__ConvexHull(dt As DataTable, isMultiple As Boolean) As List(Of PointLatLng)
        Dim aList As New List(Of GMap.NET.PointLatLng)
        For i = 0 To dt.Rows.Count - 1
            aList.Add(New PointLatLng(dt.Rows(i)(0), dt.Rows(i)(1))) 'laty-lonx
        Next

        Dim convexHull As New List(Of PointLatLng) ' newPoints
        Dim qh = New ConvexHullDORVANEX()
        qh.chainHull_2D(aList, aList.Count, convexHull)

        Dim myCHULL As New GMapPolygon(convexHull, "SVY_T1")

        myCHULL.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        myCHULL.Name = "My boundary"
        myCHULL.Stroke = New Pen(Color.Red, 1)
        myCHULL.Tag = "SVY_T1"
        If Not isMultiple Then polygons.Polygons.Add(myCHULL)
        Return convexHull
    End Function
    ''' <summary>
    ''' Same hull construction as Create__ConvexHull, but the polygon is always added to the
    ''' polygons overlay and nothing is returned or stored elsewhere.
    ''' </summary>
    Sub Save_CONVEX_HULL(dt As DataTable)
        Dim aList As New List(Of GMap.NET.PointLatLng)
        For i = 0 To dt.Rows.Count - 1
            aList.Add(New PointLatLng(dt.Rows(i)(0), dt.Rows(i)(1))) 'laty-lonx
        Next

        Dim convexHull As New List(Of PointLatLng) ' newPoints
        Dim qh = New ConvexHullDORVANEX()
        qh.chainHull_2D(aList, aList.Count, convexHull)

        Dim myCHULL As New GMapPolygon(convexHull, "SVY_T1")

        myCHULL.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        myCHULL.Name = "My boundary"
        myCHULL.Stroke = New Pen(Color.Red, 1)
        myCHULL.Tag = "SVY_T1"
        polygons.Polygons.Add(myCHULL)

    End Sub

    ''' <summary>
    ''' Loads the boundary vertices once, in the table's returned order, and caches them in
    ''' pointsBoundary. If BOUNDARY is empty, the list stays empty and the query runs again on every
    ''' call. An outside point shows a message and returns False.
    ''' </summary>
    Function IS_NB_With_in_Bounds(myLat As Double, myLng As Double) As Boolean

        If pointsBoundary.Count = 0 Then
            Dim stDevBoundary As String = "Select Lat, Lon from  BOUNDARY;"
            Dim b_boundary As DataTable = queryDataTable(stDevBoundary)
            For i = 0 To b_boundary.Rows.Count - 1
                pointsBoundary.Add(New PointLatLng(Double.Parse(b_boundary.Rows(i)(0).ToString), Double.Parse(b_boundary.Rows(i)(1).ToString)))
            Next
        End If

        If Not IsPointInPolygon(pointsBoundary, New PointLatLng(myLat, myLng)) Then
            MsgBox("The Outlet you are trying to create is outside of the study boundary." & vbCr & "Cannot be created...")
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Spherical destination formula: distance / EarthRadius is the angular distance in radians,
    ''' and the bearing is in degrees. A unit of "m" uses the radius in miles; anything else uses
    ''' kilometres. Example: from (0, 0) with bearing 90 and distance 111.32 km (6378.1 × π / 180),
    ''' Lat2 = 0 and Long2 = 1 degree.
    ''' </summary>
    Function Point_X_km_away(ByVal _latitude As Object, ByVal _longitude As Object, ByVal _bearing As Object, ByVal _distance As Object, Optional ByVal _distance_unit As Object = "km") As PointLatLng
        Dim EarthRadius As Single

        If _distance_unit = "m" Then
            EarthRadius = 3963.1675F 'Radius of the Earth in miles
        Else
            EarthRadius = 6378.1F 'Radius of the Earth in kilometers
        End If
        Dim Lat2 As Double = rad2deg(Math.Asin(Math.Sin(deg2rad(_latitude)) * Math.Cos(_distance / EarthRadius) + Math.Cos(deg2rad(_latitude)) * Math.Sin(_distance / EarthRadius) * Math.Cos(deg2rad(_bearing))))
        Dim Long2 As Double = rad2deg(deg2rad(_longitude) + Math.Atan2(Math.Sin(deg2rad(_bearing)) * Math.Sin(_distance / EarthRadius) * Math.Cos(deg2rad(_latitude)), Math.Cos(_distance / EarthRadius) - Math.Sin(deg2rad(_latitude)) * Math.Sin(deg2rad(Lat2))))
        Dim bearing_point As New PointLatLng(Lat2, Long2)

        Return (bearing_point)
    End Function

    Private Function deg2rad(ByVal deg As Double) As Double
        Return (deg * Math.PI) / 180.0
    End Function
    Private Function rad2deg(ByVal rad As Double) As Double
        Return (rad / Math.PI) * 180.0
    End Function

    ''' <summary>
    ''' DrawToBitmap renders the whole form, including its borders, at Width × Height. The caller
    ''' owns the returned bitmap.
    ''' </summary>
    Public Function GetFormScreenshot(_form As Form) As Bitmap
        Dim formGraphics As Graphics = _form.CreateGraphics()
        formGraphics.Dispose()
        Dim formImage As New Bitmap(_form.Width, _form.Height)
        _form.DrawToBitmap(formImage, New Rectangle(0, 0, _form.Width, _form.Height))
        Return formImage
    End Function

    ''' <summary>
    ''' The scale transform makes an image drawn at its own size fill the target, without keeping
    ''' the aspect ratio. For example, 200 × 100 into 100 × 100 gives scaleX 0.5 and scaleY 1. The
    ''' return type is Object, so callers must cast.
    ''' </summary>
    Public Function ResizeBitmap(bitmapToResize As Bitmap, width As Integer, height As Integer) As Object
        Dim resizedImage As New Bitmap(width, height)
        Dim gr As Graphics = Graphics.FromImage(resizedImage)
        Dim scaleX As Single = CSng(width / bitmapToResize.Width)
        Dim scaleY As Single = CSng(height / bitmapToResize.Height)
        gr.ScaleTransform(scaleX, scaleY)
        gr.DrawImage(bitmapToResize, 0, 0)
        gr.Dispose()
        Return resizedImage
    End Function

    ''' <summary>
    ''' Adds one vertex of the polygon being drawn, a small marker tagged
    ''' "POLYGON_VERTICE|n" on the polygons overlay.
    ''' </summary>
    Public Sub AddPoint_for_Polygon(MyPolyPoint As PointLatLng)
        ' The tag number is the marker count before the add. It matches the vertex index only
        ' while the overlay holds vertex markers alone, and RegeneratePolygon renumbers the tags.
        Dim mmark As New MYBCG.NET.GMapMarkerImage(MyPolyPoint, TryCast(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
        mmark.Tag = "POLYGON_VERTICE" & "|" & polygons.Markers.Count
        mmark.Size = New Size(6, 6)
        polygons.Markers.Add(mmark)
    End Sub

    ''' <summary>
    ''' Rebuilds the drawn polygon from the vertex markers, in overlay
    ''' order, renumbering their tags from 0. Other polygons on the overlay stay.
    ''' </summary>
    Public Sub RegeneratePolygon(myMap As GMapControl)
        Dim list As New List(Of PointLatLng)
        For Each MyMark As GMapMarker In polygons.Markers
            ' The prefix match ignores case, and other markers are skipped without using up a
            ' number.
            If MyMark.Tag IsNot Nothing AndAlso MyMark.Tag.ToString.ToUpper.StartsWith("POLYGON_VERTICE") Then
                MyMark.Tag = "POLYGON_VERTICE" & "|" & list.Count
                list.Add(MyMark.Position)
            End If
        Next
        ' Only the previously drawn polygon held in the polygon field is replaced.
        If polygon IsNot Nothing Then polygons.Polygons.Remove(polygon)
        polygon = New GMapPolygon(list, "polygon") With {.Fill = New SolidBrush(Color.FromArgb(50, Color.Red)), .Stroke = New Pen(Color.Red, 1)}
        polygons.Polygons.Add(polygon)
        myMap.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the convex hull of the rows' LATY_NUM/LONX_NUM on _Overlay,
    ''' tagged myTag and named myName; with Center the map is centred on the points.
    ''' </summary>
    Public Sub Draw_Center_Polygon_Hull(myMap As GMapControl, Center As Boolean, dt As DataTable, _Overlay As GMapOverlay, myTag As String, myName As String)
        Dim points As New List(Of PointLatLng)
        For Each r As DataRow In dt.Rows
            points.Add(New PointLatLng(r("LATY_NUM"), r("LONX_NUM")))
        Next
        ' With zero rows nothing is drawn, the map is not moved and no refresh happens.
        If points.Count = 0 Then Exit Sub
        Dim hull As New List(Of PointLatLng)
        Dim CHull As New ConvexHullDORVANEX()
        CHull.chainHull_2D(points, points.Count, hull)
        Dim myHull As New GMapPolygon(hull, myName) With {.Fill = New SolidBrush(Color.FromArgb(50, Color.Aquamarine)), .Name = myName,
            .Stroke = New Pen(Color.Brown, 2), .Tag = myTag, .IsHitTestVisible = True}
        _Overlay.Polygons.Add(myHull)
        ' The centre is the plain mean of all points, not the hull's centroid; for example, (10,
        ' 20) and (12, 24) give (11, 22).
        If Center Then myMap.Position = New PointLatLng(points.Average(Function(p) p.Lat), points.Average(Function(p) p.Lng))
        myMap.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the ST_BUFFER ring around a street ("lat lon,lat lon,...",
    ''' the text inside POLYGON(( )) as the callers cut it) on the polygons overlay and keeps it in
    ''' polygonHighway, the area the highway outlets are picked from.
    ''' </summary>
    Public Sub Draw_Street_Polygon_Buffer(Geometry As String, myMap As GMapControl)
        Dim points As New List(Of PointLatLng)
        ' Parentheses are stripped and the text is split on commas into "lat lon" pairs. Val turns
        ' unparsable text into 0 instead of throwing, and pieces with fewer than two parts are
        ' skipped.
        For Each pt As String In Geometry.Replace("(", "").Replace(")", "").Split(","c)
            Dim ll() As String = pt.Trim.Split(" "c)
            If ll.Length >= 2 Then points.Add(New PointLatLng(Val(ll(0)), Val(ll(1))))
        Next
        polygonHighway = New GMapPolygon(points, "highway") With {.Fill = New SolidBrush(Color.FromArgb(50, Color.Blue)), .Stroke = New Pen(Color.Blue, 1)}
        polygons.Polygons.Add(polygonHighway)
        myMap.Refresh()
    End Sub

End Module
