' Draws outlet markers on a shared map overlay and builds map geometry. The markers are either
' coloured into five bands by a numeric column or shown with brand logos, and the banded view also
' opens a legend form. The geometry comes in three kinds: a convex hull around the outlets linked
' to one outlet inside its area, a ring of points around a centre, and a red polyline through the
' distance markers with its length in the configured unit. Calculate_Distance supplies the
' great-circle metres summed for that polyline. Get_IMAGE_GPS_TAG turns an image's EXIF GPS tags
' into a map point. The methods share Outlet_Overlay, Dist_Overlay, frmThematic1 and the active
' tactic and product values.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports MySql.Data.MySqlClient

Partial Public Module Utilities

    ''' <summary>
    ''' Builds one FROM clause that the marker, distinct-value and max/min queries all reuse, so
    ''' they draw on the same outlet set. An empty lblVar draws logo markers. A non-empty one must
    ''' be a column expression valid in the SQL, such as "VVSR_TAC.AREA_SCR", because it is spliced
    ''' into the query text as it stands.
    ''' </summary>
    Public Sub Create_Marker_Theme(lblVar As String, _myimagelist As ImageList)
        Dim str As String = ""

        ' With no active tactic, outlets join their tactic-0 VVSR_TAC row for the active product
        ' with positive P1_vol. Otherwise the NOT IN plus UNION gives each outlet its OUTL_TAC row
        ' for New_Tactic_id when one exists and its OUTL row when not.
        If Active_TACTIC_ID = 0 Then
            str = " From OUTL left Join VVSR_TAC On VVSR_TAC.TACTIC_ID=0 And OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and REf_prod=" & Active_Product & " And P1_vol>0"
        Else
            str = " From (Select OUTL_ID, " & lblVar & "  From OUTL  Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID= " & New_Tactic_id & " )  Union " &
                " Select OUTL_ID, " & lblVar & " From OUTL_TAC Where OUTL_TAC.TACTIC_ID=" & New_Tactic_id & ") AS TBL " &
                " Left Join VVSR_TAC on TBL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                " And VVSR_TAC.TACTIC_ID=" & New_Tactic_id & " and VVSR_TAC.Ref_Prod=" & Active_Product

        End If

        ' Marker rows. When a metric is given, only rows where it is positive are kept, so outlets
        ' with a null or zero value get no marker at all.
        Dim MDF As DataTable = queryDataTable("Select * " & str & " where VVSR_TAC.TACTIC_ID=" & If(Active_TACTIC_ID = 0, 0, New_Tactic_id) & If(lblVar.Length > 0, " And " & lblVar & " is not null and " & lblVar & ">0", ""))
        If lblVar.Length > 0 Then
            Dim Max As Single
            Dim Min As Single
            Outlet_Overlay.Markers.Clear()

            Dim VarField = lblVar
            Dim MDF1 As DataTable = QueryView("Select MAX(" & VarField & "), MIN(" & VarField & ")" & str & " where VVSR_TAC.TACTIC_ID=" & If(Active_TACTIC_ID = 0, 0, New_Tactic_id) & " And " & VarField & " is not null and " & VarField & ">0")
            Max = NZ(MDF1.Rows(0).Item(0), 0)
            Min = NZ(MDF1.Rows(0).Item(1), 0)

            Max = Max - Min
            ' Distinct positive values, largest first, so the thresholds picked below never
            ' increase: Range1 >= Range2 >= Range3 >= Range4.
            Dim sql2 = "Select distinct " & VarField & str & " where " & VarField & " is not null and " & VarField & ">0 order by " & VarField & " desc;"
            Dim MDF2 As DataTable = QueryView(sql2)

            If MDF2.Rows.Count = 0 Then Exit Sub
            ' Range is the size of one fifth of the distinct values. With 20 values Range is 4 and
            ' the thresholds come from rows 3, 7, 11 and 15. Range is a Single, so with 23 values
            ' (4.6) the positions 3.6, 8.2, 12.8 and 17.4 are rounded to rows 4, 8, 13 and 17 when
            ' used as indexes.
            Dim Range As Single = MDF2.Rows.Count / 5
            ' Thresholds are Integer, so a fractional value such as 12.7 taken from the data is
            ' stored as 13, and the bands compare against that rounded number.
            Dim Range1 As Integer
            Dim Range2 As Integer
            Dim Range3 As Integer
            Dim Range4 As Integer

            ' With fewer than five distinct values, the values themselves become the thresholds
            ' and the smallest fills any missing slots. For example, values 90 and 40 give Range1
            ' = 90 and Range2 through Range4 = 40, so 90 is orange and 40 is blue.
            If Range < 1 Then
                Range = 1
                Select Case MDF2.Rows.Count
                    Case 1
                        Range1 = MDF2.Rows(0).Item(0)
                        Range2 = MDF2.Rows(0).Item(0)
                        Range3 = MDF2.Rows(0).Item(0)
                        Range4 = MDF2.Rows(0).Item(0)
                    Case 2
                        Range1 = MDF2.Rows(0).Item(0)
                        Range2 = MDF2.Rows(1).Item(0)
                        Range3 = MDF2.Rows(1).Item(0)
                        Range4 = MDF2.Rows(1).Item(0)
                    Case 3
                        Range1 = MDF2.Rows(0).Item(0)
                        Range2 = MDF2.Rows(1).Item(0)
                        Range3 = MDF2.Rows(2).Item(0)
                        Range4 = MDF2.Rows(2).Item(0)
                    Case 4
                        Range1 = MDF2.Rows(0).Item(0)
                        Range2 = MDF2.Rows(1).Item(0)
                        Range3 = MDF2.Rows(2).Item(0)
                        Range4 = MDF2.Rows(3).Item(0)
                    Case 5
                        Range1 = MDF2.Rows(0).Item(0)
                        Range2 = MDF2.Rows(1).Item(0)
                        Range3 = MDF2.Rows(2).Item(0)
                        Range4 = MDF2.Rows(3).Item(0)
                End Select
            Else
                Range1 = MDF2.Rows(Range - 1).Item(0)
                Range2 = MDF2.Rows(Range * 2 - 1).Item(0)
                Range3 = MDF2.Rows(Range * 3 - 1).Item(0)
                Range4 = MDF2.Rows(Range * 4 - 1).Item(0)
            End If


            ' This column ignores the computed fifths and always uses these fixed cut-offs, which
            ' the legend then shows as well.
            If VarField = "VVSR_TAC.AREA_SCR" Then
                Range4 = 86
                Range3 = 122
                Range2 = 157
                Range1 = 200

            End If

            Outlet_Overlay.Markers.Clear()

            Dim mnColor As String = ""

            Dim myimage1 As Bitmap
            ' Keeps only the part after the first dot and removes any ")", so the name matches the
            ' column in MDF. For example, "VVSR_TAC.AREA_SCR" becomes "AREA_SCR", which is also
            ' the name in the legend title.
            Dim FieldSplitted = VarField.Split(".")
            If FieldSplitted.Length > 1 Then
                VarField = FieldSplitted(1).Replace(")", "")
            Else
            End If
            Dim FieldVol As String = ""
            ' Picks the volume column that sends a row to black_small. Planner uses CALC_VOL for
            ' tactic 0 and CALC_AFT_CIERRE otherwise, and any other app uses P1_VOL.
            If _AppID = Utilities.AppID.Planner Then
                If New_Tactic_id = 0 Then
                    FieldVol = "CALC_VOL"
                Else
                    FieldVol = "CALC_AFT_CIERRE"
                End If
            Else
                FieldVol = "P1_VOL"
            End If

            ' Zero or missing volume gives black_small whatever the metric. Otherwise bands are
            ' half-open, upper limit inclusive as in the legend: Range4 or below is blue, above Range1 red.
            For j = 0 To MDF.Rows.Count - 1
                If NZ(MDF.Rows(j).Item(FieldVol), 0) = 0 Then
                    mnColor = "black_small"
                ElseIf NZ(MDF.Rows(j).Item(VarField), 0) <= Range4 Then
                    mnColor = "blue"
                ElseIf NZ(MDF.Rows(j).Item(VarField), 0) > Range4 And NZ(MDF.Rows(j).Item(VarField), 0) <= Range3 Then
                    mnColor = "green"

                ElseIf NZ(MDF.Rows(j).Item(VarField), 0) > Range3 And NZ(MDF.Rows(j).Item(VarField), 0) <= Range2 Then
                    mnColor = "yellow"

                ElseIf NZ(MDF.Rows(j).Item(VarField), 0) > Range2 And NZ(MDF.Rows(j).Item(VarField), 0) <= Range1 Then
                    mnColor = "orange"
                Else

                    mnColor = "red"

                End If
                ' The loaded image is copied into a new Bitmap and disposed at once, so the PNG
                ' file is not kept open for the marker's lifetime.
                Using srcImage As Image = Image.FromFile(Logos_Dir & mnColor & ".png")
                    myimage1 = New Bitmap(srcImage)
                End Using

                Dim Outl_ID As Integer = MDF.Rows(j).Item("OUTL_ID")
                Dim mr = New MYBCG.NET.GMapMarkerImage(New PointLatLng(MDF.Rows(j).Item("LATY_NUM"), MDF.Rows(j).Item("LONX_NUM")), myimage1, False)
                Outlet_Overlay.Markers.Add(mr)
                ' Markers(j) is the marker just added only because the overlay was cleared before
                ' the loop and each row adds exactly one marker.
                With Outlet_Overlay.Markers(j)
                    .Size = New Size(30, 30)
                    .IsVisible = True
                    ' Tag format is "OUTLET|outlet id|j", where j is both the row in MDF and the
                    ' marker's position in the overlay.
                    .Tag = "OUTLET|" & MDF.Rows(j).Item("OUTL_ID") & "|" & j.ToString
                    .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(mr)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = MDF.Rows(j).Item("OUTL_Name") & " -/- " & MDF.Rows(j).Item("OUTL_ID")

                End With
            Next

            ' Keeps a single legend: a visible earlier legend is closed before a new one is
            ' created and shown.
            If frmThematic1 Is Nothing Then
            Else
                If frmThematic1.Visible = True Then
                    frmThematic1.Close()
                End If
            End If
            frmThematic1 = New frmThematic1
            frmThematic1.Text = "Theme: " & VarField


            ' The labels mirror the band tests in the loop: lbl1 is red, lbl2 orange, lbl3 yellow,
            ' lbl4 green and lbl5 blue.
            frmThematic1.lbl1.Text = "> " & Range1
            frmThematic1.lbl2.Text = "> " & Range2 & " And <= " & Range1
            frmThematic1.lbl3.Text = "> " & Range3 & " And <= " & Range2
            frmThematic1.lbl4.Text = "> " & Range4 & " And <= " & Range3
            frmThematic1.lbl5.Text = "<= " & Range4
            frmThematic1.Show()

        Else
            Dim Logo_File As String = ""
            Outlet_Overlay.Markers.Clear()
            For j = 0 To MDF.Rows.Count - 1
                ' Uses a PNG named after P1_Br_Name when one exists in Logos_Dir, and falls back
                ' to gazstation.png otherwise.
                If System.IO.File.Exists(Logos_Dir & MDF.Rows(j).Item("P1_Br_Name") & ".png") = True Then
                    Logo_File = Logos_Dir & MDF.Rows(j).Item("P1_Br_Name") & ".png"
                Else
                    Logo_File = Logos_Dir & "gazstation.png"
                End If

                Dim myimage As Bitmap
                Using srcImage As Image = Image.FromFile(Logo_File)
                    myimage = New Bitmap(srcImage)
                End Using

                Dim mr = New MYBCG.NET.GMapMarkerImage(New PointLatLng(MDF.Rows(j).Item("LATY_NUM"), MDF.Rows(j).Item("LONX_NUM")), myimage, True)
                Outlet_Overlay.Markers.Add(mr)

                With Outlet_Overlay.Markers(j)
                    .Size = New Size(20, 20)
                    .IsVisible = True
                    .Tag = "OUTLET|" & MDF.Rows(j).Item("OUTL_ID") & "|" & j.ToString
                    .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(mr)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = MDF.Rows(j).Item("OUTL_Name") & " -/- " & MDF.Rows(j).Item("OUTL_ID")

                End With

            Next
        End If

    End Sub


    ''' <summary>
    ''' Returns the hull around outlets that CR links from EDS_ID, for tactic 0 or the active
    ''' tactic, and whose location lies inside the AREAS bounds stored for EDS_ID. point() is built
    ''' latitude first, so the stored bounds must use the same order.
    ''' </summary>
    Public Function DrawTradeArea(ByVal EDS_ID As Integer) As List(Of PointLatLng)
        Dim mmmdt As New DataTable()
        mmmdt = queryDataTable("SELECT   OUTL.LATY_NUM, OUTL.LONX_NUM, " & EDS_ID & ", OUTL_ID from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
        " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & EDS_ID & "), point( OUTL.LATY_NUM, OUTL.LONX_NUM)) " &
        " And CR.FR_OUTL_ID=" & EDS_ID & " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ");")

        ' The For limit is read once, so the corner rows added inside the loop are not expanded
        ' again.
        For j = 0 To mmmdt.Rows.Count - 1
            Dim ndr As DataRow = mmmdt.NewRow()

            ' Each outlet adds four corners 0.0007 degrees out, so the hull has area even with one
            ' or two outlets. For example, an outlet at (40.0, -3.0) adds (39.9993, -3.0007),
            ' (40.0007, -2.9993), (39.9993, -2.9993) and (40.0007, -3.0007). Only columns 0 and 1
            ' are filled in these rows.
            Dim latLng_Delta As Single = 0.0007
            ndr(0) = mmmdt.Rows(j).Item("lATY_NUM") - latLng_Delta
            ndr(1) = mmmdt.Rows(j).Item("LONX_NUM") - latLng_Delta
            mmmdt.Rows.Add(ndr)

            ndr = mmmdt.NewRow()
            ndr(0) = mmmdt.Rows(j).Item("lATY_NUM") + latLng_Delta
            ndr(1) = mmmdt.Rows(j).Item("LONX_NUM") + latLng_Delta
            mmmdt.Rows.Add(ndr)

            ndr = mmmdt.NewRow()
            ndr(0) = mmmdt.Rows(j).Item("lATY_NUM") - latLng_Delta
            ndr(1) = mmmdt.Rows(j).Item("LONX_NUM") + latLng_Delta
            mmmdt.Rows.Add(ndr)

            ndr = mmmdt.NewRow()
            ndr(0) = mmmdt.Rows(j).Item("lATY_NUM") + latLng_Delta
            ndr(1) = mmmdt.Rows(j).Item("LONX_NUM") - latLng_Delta
            mmmdt.Rows.Add(ndr)
        Next

        Dim MyPoints As List(Of PointLatLng) = Create__ConvexHull(mmmdt, True)
        Return MyPoints

    End Function
    ''' <summary>
    ''' Radius is in miles because RadiusEarth below is 3963 miles. Since bearing is fixed at 360, a
    ''' radius above 1 gives 360 steps and a smaller one gives 32.
    ''' </summary>
    Public Function DrawCircleSCB(ByVal point As GMap.NET.PointLatLng, ByVal radius As Double) As List(Of PointLatLng)

        Dim bearing As Integer = 360
        Dim deg2rad As Double = Math.PI / 180.0
        Dim rad2deg As Double = 180.0 / Math.PI
        Dim number_of_points As Integer = 32

        If radius <= 1 Then
            number_of_points = 32
        Else
            number_of_points = 360
            If bearing = 0 Then
                number_of_points = 360
            Else
                number_of_points = bearing
            End If
        End If

        Dim RadiusEarth As Integer = 3963   '6378 km or 3963 miles (At sea level)
        ' Converts the radius to an angle in degrees of latitude, then widens the longitude offset
        ' by 1/cos(latitude) because meridians converge. For example, 0.5 miles at latitude 60
        ' gives about 0.00723 degrees of latitude and 0.01446 of longitude.
        Dim Latitude As Double = (radius / RadiusEarth) * rad2deg
        Dim Longitude As Double = Latitude / Math.Cos(point.Lat() * deg2rad)

        Dim points_list As New List(Of PointLatLng)
        Dim end_point As Integer = (number_of_points + 1)
        ' Runs to number_of_points+1, giving number_of_points+2 points. Theta reaches 2π at i =
        ' number_of_points, which closes the ring, and the final point repeats the first step.
        For i As Integer = 0 To end_point
            Dim theta As Double = Math.PI * (i / (number_of_points / 2.0))
            Dim ex As Object = point.Lng() + (Longitude * Math.Cos(theta))
            Dim ey As Object = point.Lat() + (Latitude * Math.Sin(theta))
            points_list.Add(New PointLatLng(ey, ex))
        Next

        Return points_list
    End Function

    ''' <summary>
    ''' Sums the leg lengths between consecutive markers in Dist_Overlay order, then replaces the
    ''' routes with one red route through all of them. With fewer than two markers it only sets the
    ''' label to "Dist: 0".
    ''' </summary>
    Public Sub Recalc_Dist1(ByRef TS_LBL As ToolStripLabel, ByVal myDORVANEXMap As GMap.NET.WindowsForms.GMapControl)

        Dim myDist As Single = 0
        If Dist_Overlay.Markers.Count > 1 Then
            TS_LBL.Visible = True

            Dim points As New List(Of PointLatLng)
            Dim i As Integer
            For i = 0 To Dist_Overlay.Markers.Count - 2
                myDist += Calculate_Distance(Dist_Overlay.Markers(i).Position.Lat, Dist_Overlay.Markers(i).Position.Lng, Dist_Overlay.Markers(i + 1).Position.Lat, Dist_Overlay.Markers(i + 1).Position.Lng)
            Next


            For i = 0 To Dist_Overlay.Markers.Count - 1
                points.Add(New PointLatLng(Dist_Overlay.Markers(i).Position.Lat, Dist_Overlay.Markers(i).Position.Lng))
            Next

            Dim myRoute As New GMapRoute(points, "Dist")
            With myDORVANEXMap
                Dist_Overlay.Routes.Clear()
                Dist_Overlay.Routes.Add(myRoute)
                .Overlays.Add(Dist_Overlay)
            End With

            myRoute.Stroke.Width = 5
            myRoute.Stroke.Color = Color.Red

            'add route distance as text to the label
            TS_LBL.Text = "Dist: "

            ' Below 1000 metres the short unit is used in both systems. For example, 800 m is
            ' shown as 800 m or about 874.89 yards, and 1500 m as 1.5 Km or about 0.93 miles.
            If My.Settings.TA_UNIT = "KM" Then


                If (myDist / 1000) < 1 Then
                    TS_LBL.Text += DORVANEXRound(myDist, 2) & "m"
                Else
                    TS_LBL.Text += DORVANEXRound(myDist / 1000, 2) & "Km"
                End If
            Else


                If (myDist / 1000) < 1 Then
                    TS_LBL.Text += DORVANEXRound(myDist * 1.09361, 2) & "yards"
                Else
                    TS_LBL.Text += DORVANEXRound(myDist / 1609.344, 2) & "Miles"
                End If


            End If
        Else
            TS_LBL.Text = "Dist: 0"
        End If

    End Sub
    ''' <summary>
    ''' Haversine great-circle distance in metres on a sphere of radius 6378100 m, with inputs in
    ''' degrees. For example, points one degree of latitude apart on the same meridian give about
    ''' 111,319 m.
    ''' </summary>
    Public Function Calculate_Distance(ByVal lat1 As Object, ByVal lng1 As Object, ByVal lat2 As Object, ByVal lng2 As Object)
        Dim EarthRadius As Integer = 6378100 'meters

        Dim dLat As Object = (lat2 - lat1) * Math.PI / 180


        Dim dLon As Object = (lng2 - lng1) * Math.PI / 180


        Dim haversine As Double = Math.Sin(dLat / 2) * Math.Sin(dLat / 2) +
            Math.Cos(lat1 * Math.PI / 180) * Math.Cos(lat2 * Math.PI / 180) *
            Math.Sin(dLon / 2) * Math.Sin(dLon / 2)

        Dim angularDistance As Double = 2 * Math.Atan2(Math.Sqrt(haversine), Math.Sqrt(1 - haversine))

        ' Returns Distance on meters
        Return EarthRadius * angularDistance
    End Function
    ''' <summary>
    ''' Reads the EXIF GPS tags: 1 is the latitude reference, 2 the latitude, 3 the longitude
    ''' reference and 4 the longitude. Each coordinate is three rationals (degrees, minutes,
    ''' seconds), and each rational is two 32-bit integers, numerator then denominator.
    ''' </summary>
    Public Function Get_IMAGE_GPS_TAG(ByVal myimage As Image)
        Dim GPSLatitude As Double
        Dim GPSLatDegree As Double
        Dim GPSLatMinute As Double
        Dim GPSLatSecond As Double
        Dim GPSLongitude As Double
        Dim GPSLongDegree As Double
        Dim GPSLongMinute As Double
        Dim GPSLongSecond As Double

        Dim propItems() As System.Drawing.Imaging.PropertyItem
        propItems = myimage.PropertyItems
        Dim i As Integer = 0
        Dim LontitudeRef As String = ""
        Dim LatitudeRef As String = ""

        For Each propItem As System.Drawing.Imaging.PropertyItem In propItems

            ' Ids are compared as hex text. For example, rationals 48/1, 30/1 and 36/1 give 48 +
            ' 30/60 + 36/3600 = 48.51.
            If propItem.Id.ToString("x") = "2" Then
                GPSLatDegree = BitConverter.ToInt32(propItem.Value, 0) / BitConverter.ToInt32(propItem.Value, 4)
                GPSLatMinute = BitConverter.ToInt32(propItem.Value, 8) / BitConverter.ToInt32(propItem.Value, 12)
                GPSLatSecond = BitConverter.ToInt32(propItem.Value, 16) / BitConverter.ToInt32(propItem.Value, 20)
                GPSLatitude = GPSLatDegree + (GPSLatMinute / 60) + (GPSLatSecond / 3600)
            End If

            If propItem.Id.ToString("x") = "1" Then
                ' Only the first byte of the reference is read. "S" here, or "W" for longitude,
                ' negates the coordinate below.
                LatitudeRef = System.Text.Encoding.ASCII.GetString(New Byte() {propItem.Value(0)})
            End If

            If propItem.Id.ToString("x") = "3" Then
                LontitudeRef = System.Text.Encoding.ASCII.GetString(New Byte() {propItem.Value(0)})
            End If

            If propItem.Id.ToString("x") = "4" Then
                GPSLongDegree = BitConverter.ToInt32(propItem.Value, 0) / BitConverter.ToInt32(propItem.Value, 4)
                GPSLongMinute = BitConverter.ToInt32(propItem.Value, 8) / BitConverter.ToInt32(propItem.Value, 12)
                GPSLongSecond = BitConverter.ToInt32(propItem.Value, 16) / BitConverter.ToInt32(propItem.Value, 20)
                GPSLongitude = GPSLongDegree + (GPSLongMinute / 60) + (GPSLongSecond / 3600)

            End If

        Next

        ' A point is returned only when both magnitudes are above zero. An image without these
        ' tags, or with either coordinate exactly zero, returns vbEmpty instead.
        If GPSLatitude > 0 And GPSLongitude > 0 Then
            Return New GMap.NET.PointLatLng(If(LatitudeRef = "S", -GPSLatitude, GPSLatitude), If(LontitudeRef = "W", -GPSLongitude, GPSLongitude))
        Else
            Return vbEmpty
        End If

    End Function

End Module
