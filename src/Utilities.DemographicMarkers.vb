Imports System.ComponentModel
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Collections.Concurrent
Imports System.Drawing.Imaging
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.ComponentModel
Imports System.Math

Partial Public Module Utilities



    ''' <summary>
    ''' Add Demographis to Map as markers.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Load_or_Display_Demographic(Optional whereClause As String = "")


        Dim sqlCmd As String = "Select DMD_ID,DMD_TXT,MED_HH_INC_AMT,HSEHLD_CNT,AUTO_CNT,POPULATION_CNT,LATY_NUM, LONX_NUM From D " + whereClause

        Dim dt As DataTable = BD.queryDataTable(sqlCmd)
        ' If the query finds no rows, null TACTIC_IDs are set to 0 and the query runs once more.
        ' If it is still empty, the user is warned and nothing is drawn.
        If dt.Rows.Count = 0 Then
            BD.ConsultWithOutAlerts("UPDATE D SET D.TACTIC_ID=0 WHERE TACTIC_ID IS null")
            dt = BD.queryDataTable(sqlCmd)
            If dt.Rows.Count = 0 Then
                MsgBox("D table seem to be empty. Please review.")
                Exit Sub
            End If
        End If

        Dim cont As Integer = 0


        Try
            Dim img As Bitmap = Nothing

            Dim incr As String = ""
            ' With stacking on, each tooltip field starts on its own line. Otherwise the fields
            ' run together on one line.
            If My.Settings.DemogStacked Then incr = vbCrLf & vbCr

            For Each dr As DataRow In dt.Rows
                Dim myToolTipText As String = ""
                Dim MED_HH_INC_AMT As Integer = NZ(dr("MED_HH_INC_AMT"), 0)

                ' A null income counts as 0. A negative income matches no Case, so img keeps the
                ' previous row's image, or Nothing on the first row.
                Select Case MED_HH_INC_AMT
                    Case 0
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "black.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_black.png"), Bitmap)
                        End If
                    Case 1 To 2
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "gray_small.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_gray.png"), Bitmap)
                        End If
                    Case 3 To 4
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "blue.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_blue.png"), Bitmap)
                        End If
                    Case 5 To 6
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "green.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_green.png"), Bitmap)
                        End If
                    Case 7 To 8
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "yellow.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_yellow.png"), Bitmap)
                        End If
                    Case 9 To 10
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "orange.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_orange.png"), Bitmap)
                        End If
                    Case 11 To 12
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_red.png"), Bitmap)
                        End If
                    Case Is > 12
                        If _AppID = Utilities.AppID.Analyzer Then
                            img = TryCast(Image.FromFile(Logos_Dir & "dark_red.png"), Bitmap)
                        Else
                            img = TryCast(Image.FromFile(Logos_Dir & "pop_dark_red.png"), Bitmap)
                        End If
                End Select

                Dim marker1 As GMapMarker = New DORVANEX.NET.BCGmapMarkerWithLabel(New PointLatLng(NZ(dr("LATY_NUM"), 0), NZ(dr("LONX_NUM"), 0)), img, NZ(dr("DMD_TXT"), ""), DisplayDemogText)

                Demographics_Overlay.Markers.Add(marker1)


                ' Markers(cont) is the marker just added only if the overlay held no markers when
                ' this loop began.
                With Demographics_Overlay.Markers(cont)
                    ' The tag has the form "DEMOGRAPHICS|<DMD_ID>|<row index>".
                    .Tag = "DEMOGRAPHICS|" & dr("DMD_ID") & "|" & cont.ToString
                    .ToolTip = New GMapRoundedToolTip(marker1)
                    .ToolTip.Font = New Drawing.Font("ARIAL", 7, FontStyle.Bold)
                    .ToolTipText = NZ(dr("POPULATION_CNT"), 0)
                    ' Any nonzero setting shows tooltips only on hover. Zero shows them all the
                    ' time.
                    .ToolTipMode = If(My.Settings.DemogOnMseOver <> 0, MarkerTooltipMode.OnMouseOver, MarkerTooltipMode.Always)

                    If Language = "Spanish" Then
                        ' Fields are added in this order: ID, name and households, then income,
                        ' cars and population, each behind its own setting.
                        If My.Settings.Demog_1 Then
                            myToolTipText &= dr("DMD_ID") & incr & dr("DMD_TXT")
                            myToolTipText = myToolTipText & incr & "  Hogares: " & dr("HSEHLD_CNT")
                        End If
                        If My.Settings.Demog_3 Then myToolTipText = myToolTipText & incr & " Ingr: " & dr("MED_HH_INC_AMT")
                        If My.Settings.Demog_2 Then myToolTipText = myToolTipText & incr & " Autos: " & dr("AUTO_CNT")
                        If My.Settings.Demog_4 Then myToolTipText = myToolTipText & incr & " Pobl: " & dr("POPULATION_CNT")

                    Else

                        If My.Settings.Demog_1 Then
                            myToolTipText = dr("DMD_ID") & incr & dr("DMD_TXT")
                            myToolTipText = myToolTipText & incr & "  HHLD: " & dr("HSEHLD_CNT")
                        End If
                        If My.Settings.Demog_3 Then myToolTipText = myToolTipText & incr & "  Inc: " & dr("MED_HH_INC_AMT")
                        If My.Settings.Demog_2 Then myToolTipText = myToolTipText & incr & " Autos: " & dr("AUTO_CNT")
                        If My.Settings.Demog_4 Then myToolTipText = myToolTipText & incr & " Pop: " & dr("POPULATION_CNT")

                    End If

                    .ToolTipText = myToolTipText
                    .Size = New Size(13, 18)
                    .IsVisible = True
                End With

                cont += 1
            Next

        Catch ex As Exception
            ' Any error stops the loop, and the markers already added stay on the overlay.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    '''  Calculate the surface of a polygon
    ''' </summary>
    ''' <param name="poly_coordinates"> List of coordinates conforming the Polygon</param>
    ''' <returns>Double <paramref name="d"/> as Polygon's Area</returns>
    ''' <remarks>This function is for GoogleMap only</remarks>
    Public Function CalculatePolygonArea(poly_coordinates As List(Of PointLatLng)) As [Double]
        Dim d As Double = 0
        If poly_coordinates.Count > 2 Then
            For i As Integer = 0 To poly_coordinates.Count - 1
                Dim start = poly_coordinates(i)
                Dim [end] = poly_coordinates((i + 1) Mod poly_coordinates.Count)
                ' Each edge adds its longitude step times (2 + sin lat1 + sin lat2), a spherical
                ' approximation in radians. The last pair wraps to the first point, so the closing
                ' edge is always counted; a repeated first point adds a zero-length edge.
                d += ConvertToRadian([end].Lng - start.Lng) * (2 + Sin(ConvertToRadian(start.Lat)) + Sin(ConvertToRadian([end].Lat)))
            Next
            ' 6378137 is the WGS84 equatorial radius in metres, so the result is in square metres.
            ' With two points or fewer, d stays 0 and the area is 0.
            d = d * 6378137.0 * 6378137.0 / 2
        End If
        ' Abs makes the result the same whether the vertices run clockwise or anticlockwise.
        Return Math.Abs(d)
    End Function
    Private Function ConvertToRadian(input As [Double]) As [Double]
        ' For example, 180 degrees gives PI.
        Return input * PI / 180
    End Function

    ''' <summary>
    ''' Function that calculates if a point is inside a polygon
    ''' </summary>
    ''' <param name="polygon">List of coordinates conforming the Polygon</param>
    ''' <param name="PointToDetermine">Coordinates to evaluate</param>
    ''' <returns>Returns True if the point is inside the polygon, otherwise False</returns>
    ''' <remarks>This function is for GoogleMap only</remarks>
    Public Function IsPointInPolygon(polygon As List(Of PointLatLng), PointToDetermine As PointLatLng) As Boolean
        If polygon.Count() < 3 Then
            Return False
        End If

        ' The copy gets the first vertex appended so the loop also tests the closing edge, and the
        ' caller's list is left unchanged.
        Dim poly_Points As New List(Of PointLatLng)
        poly_Points.AddRange(polygon)
        poly_Points.Add(polygon(0))
        Dim counter As Integer = 0
        Dim i As Integer
        Dim xinters As Double
        Dim p1 As PointLatLng = polygon(0)
        Dim p2 As PointLatLng

        ' i stays below Count, so i Mod Count is always i. p1 starts at vertex 0, so each pass
        ' tests the edge p1 to p2.
        For i = 1 To poly_Points.Count() - 1
            p2 = poly_Points(i Mod poly_Points.Count())
            ' The test is strict at the lower latitude and inclusive at the upper one, so a ray
            ' through a shared vertex is counted once, not twice.
            If PointToDetermine.Lat > Min(p1.Lat, p2.Lat) Then
                If PointToDetermine.Lat <= Max(p1.Lat, p2.Lat) Then
                    ' Edges with equal latitudes are skipped, which also keeps the division below
                    ' from being by zero.
                    If PointToDetermine.Lng <= Max(p1.Lng, p2.Lng) AndAlso p1.Lat <> p2.Lat Then
                        ' xinters is the edge's longitude at the point's latitude. For an edge
                        ' from (0,0) to (10,10) and a point at lat 5, xinters is 5.
                        xinters = (PointToDetermine.Lat - p1.Lat) * (p2.Lng - p1.Lng) / (p2.Lat - p1.Lat) + p1.Lng
                        If p1.Lng = p2.Lng OrElse PointToDetermine.Lng <= xinters Then
                            counter += 1
                        End If
                    End If
                End If
            End If
            p1 = p2
        Next

        ' An odd number of crossings means the point is inside. Fewer than three vertices always
        ' gives False.
        If counter Mod 2 = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Calculates the X Y central point coordinate of a polygon.
    ''' </summary>
    ''' <param name="points">The List of Coordinates of the polygon</param>
    ''' <returns>Returns the X Y central point coordinate of a Polygon</returns>
    ''' <remarks>This function for GoogleMap only</remarks>
    Public Function CalculateMiddlePoint(points As List(Of PointLatLng)) As PointLatLng
        Dim minX = 0.0
        Dim minY = 0.0

        ' This returns the centre of the bounding box, not the area centroid. For latitudes 10 to
        ' 20 and longitudes -5 to 5 it gives (15, 0). An empty list throws, because Max has no
        ' value to return.
        Dim MaxY As Double = points.Max(Function(p) p.Lat)
        Dim medYp As Double = MaxY - points.Min(Function(p) p.Lat)
        Dim medY As Double = medYp / 2
        minY = points.Min(Function(p) p.Lat) + medY

        Dim MaxX As Double = points.Max(Function(p) p.Lng)
        Dim medXp As Double = MaxX - points.Min(Function(p) p.Lng)
        Dim medX As Double = medXp / 2
        minX = points.Min(Function(p) p.Lng) + medX

        Dim p2 As New PointLatLng(minY, minX)

        Return p2
    End Function

    ''' <summary>
    ''' Draw to Google Maps a border square to the selected object 
    ''' </summary>
    ''' <param name="DORVANEXPoint">DORVANEX coordinates</param>
    ''' <param name="mytooltiptxt">Information to show on the tooltips</param>
    ''' <param name="mycolor">Color to set the square border</param>
    ''' <remarks></remarks>
    Public Sub Show_square_in_map(ByVal DORVANEXPoint As PointLatLng, ByVal mytooltiptxt As String, mycolor As System.Drawing.Color)

        'add square to selected objetc
        Dim marker1 As New GMarkerGoogle(DORVANEXPoint, GMarkerGoogleType.red_small)
        With marker1
            .ToolTipText = mytooltiptxt
            .ToolTipMode = MarkerTooltipMode.OnMouseOver
        End With

        Dim square2 As New BGGmapMarkerRect(DORVANEXPoint)
        With square2
            .InnerMarker = marker1
            ' The square shows no tooltip of its own, so hovering shows only the inner marker's
            ' text.
            .ToolTipMode = MarkerTooltipMode.Never
            .Pen.Color = mycolor
            .Pen.DashStyle = Drawing2D.DashStyle.Dot
        End With

        ' Both the marker and its frame go into objectsSquare, so clearing that overlay removes
        ' both.
        objectsSquare.Markers.Add(marker1)
        objectsSquare.Markers.Add(square2)

    End Sub
    ''' <summary>
    ''' Draw to Google Maps a border square to the selected Outlet
    ''' </summary>
    ''' <param name="DORVANEXPoint">DORVANEX coordinates</param>
    ''' <param name="mytooltiptxt">Information to show on the tooltips</param>
    ''' <param name="mycolor">Color to set the square border</param>
    ''' <param name="MyOUTLNAME">Actual name of the outlet</param>
    ''' <param name="myBCGID">DORVANEX Number of the outlet</param>
    ''' <param name="size">Setting calculated of the marker size </param>
    ''' <remarks></remarks>
    Public Sub Outlet_Square_Theme(ByVal DORVANEXPoint As PointLatLng, ByVal mytooltiptxt As String, mycolor As System.Drawing.Color, ByVal MyOUTLNAME As String, ByVal myBCGID As String, ByVal size As Integer, Optional Tactic_Increment As Integer = 0)

        'add square to theme object 
        Dim TranparencyLevel As Integer
        ' Positive increments give code 2, negative ones 1, and zero leaves the default 0.
        If Tactic_Increment > 0 Then
            TranparencyLevel = 2
        ElseIf Not Tactic_Increment = 0 Then
            TranparencyLevel = 1
        End If

        Dim squareOutLay As New BGGmapMarkerRect(DORVANEXPoint)
        With squareOutLay
            .InnerMarker = Nothing
            .ToolTipMode = MarkerTooltipMode.OnMouseOver
            .Pen.Color = mycolor
            .Pen.DashStyle = Drawing2D.DashStyle.Dot
            ' The extra 4 pixels make the square frame the marker it surrounds.
            .Size = New System.Drawing.Size(size + 4, size + 4)
            ' The count is read before the add, so the number in the tag is this square's index in
            ' the overlay.
            .Tag = "SQUARE|" & objectsSquare.Markers.Count

            'Added The BCN and OUTLET_NAME to be show in Global Market by User request 08/29/2022
            .Captions_TOP = myBCGID
            .Captions_BOT = MyOUTLNAME
            .Color_Tranp_Code = TranparencyLevel
        End With

        objectsSquare.Markers.Add(squareOutLay)

    End Sub

    ''' <summary>
    ''' Look if a specific Window is loaded
    ''' </summary>
    ''' <param name="strFrmName">Name of the window to evaluate</param>
    ''' <returns>Returns <paramref name="true"/>If the Windows is open on the screen, or <paramref name="false"/>If It is not visible</returns>
    ''' <remarks>The parameter of this function must be the windows name, the structure is ( <paramref name="strFrmName" /> As <paramref name=" System.Windows.Forms.Form" />)</remarks>
    Public Function IsLoaded(strFrmName As Form) As Boolean
        Dim blnLoaded As Boolean

        'Initialize our variable.
        blnLoaded = False

        ' Determine if the form is loaded 
        If strFrmName Is Nothing Then
            blnLoaded = False
        Else
            blnLoaded = Not strFrmName.IsDisposed AndAlso strFrmName.Visible
        End If

        'Return our result
        Return blnLoaded

    End Function
    ''' <summary>
    ''' Check if any specific Field Exists in a Table
    ''' </summary>
    ''' <param name="myTlb_name">Name of the Table to search for</param>
    ''' <param name="myColumn_name">Name of the column to review</param>
    ''' <returns>Boolean <paramref name="TRUE"/>If the column exist or false if not exist</returns>
    ''' <remarks>The parameter of this function must be the table name  and the column name</remarks>
    Public Function Field_Exits_in_Table(myTlb_name As String, myColumn_name As String) As Boolean
        ' Backslashes are doubled because MySQL reads them as escapes inside string literals by
        ' default. Single quotes are doubled so they stay inside the literal.
        Dim safeTable As String = Replace(Replace(myTlb_name, "\", "\\"), "'", "''")
        Dim safeColumn As String = Replace(Replace(myColumn_name, "\", "\\"), "'", "''")
        ' The search is limited to the schema that BD.getname() returns. Any matching row means
        ' the column exists.
        Dim Sqlstring As String = "SELECT * FROM information_schema.COLUMNS  WHERE TABLE_SCHEMA='" & BD.getname() & "' and TABLE_NAME = '" & safeTable & "' AND COLUMN_NAME = '" & safeColumn & "'"
        Dim exist_t As DataTable = BD.QueryView(Sqlstring)
        If exist_t.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If


    End Function


    ''' <summary>
    ''' Shows the FLUJOS traffic counts as markers on Traffic_Overlay, tagged
    ''' "TRAFFIC|ID|index" as a new count is when it is created on the map.
    ''' </summary>
    Public Sub Load_or_Display_Traffic()
        Dim dt As DataTable = BD.queryDataTable("Select ID, StreetName, GASOLINE_TRAFFIC, DIESEL_TRAFFIC, GNV_TRAFFIC, LatiY, LongX From FLUJOS")
        If dt Is Nothing Then Exit Sub
        Dim thumbNail As Bitmap = TryCast(Image.FromFile(Logos_Dir & "TrafficSmall.png"), Bitmap)
        For Each dr As DataRow In dt.Rows
            Dim marker As New MYBCG.NET.GMapMarkerImage(New PointLatLng(NZ(dr("LatiY"), 0), NZ(dr("LongX"), 0)), thumbNail, False)
            marker.Tag = "TRAFFIC" & "|" & dr("ID") & "|" & Traffic_Overlay.Markers.Count.ToString
            marker.ToolTip = New GMapRoundedToolTip(marker)
            marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
            marker.ToolTipText = "ID: " & dr("ID") & "-" & NZ(dr("StreetName"), "") & vbCrLf & "Gas: " & NZ(dr("GASOLINE_TRAFFIC"), 0) &
                " Dsl: " & NZ(dr("DIESEL_TRAFFIC"), 0) & " GNV: " & NZ(dr("GNV_TRAFFIC"), 0)
            marker.Size = New Size(18, 18)
            Traffic_Overlay.Markers.Add(marker)
        Next
        Traffic_Overlay.IsVisibile = True
    End Sub

End Module
