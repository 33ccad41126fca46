' A form for picking a highway and two of its outlets, fetching Google driving directions between
' them through GMap.NET, and drawing that route on the map handed over by ini_. Button1_Click
' stores the chosen highway in Utilities.ghighwayId, swaps this window's route on the shared
' Utilities.routesOverlay and sizes the highway point buffer. SelectedHighwayPointsFinish walks
' route sample points, collects the outlets near each one and opens frmHighway with them. ini_
' must run before Button1_Click so that myBCGmap is set, and SelectedHighwayPointsIni must run
' before SelectedHighwayPointsFinish so that arrayHighwayPointsCount bounds its loop.
Imports GoogleDirections
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders

Imports Syncfusion.Windows.Forms.Tools

Public Class frmHighwayNew

    Private view1, view2 As New DataView
    Private myBCGmap As GMapControl
    Private arrayHighwayPoints As Object(,)
    Private arrayHighwayPointsCount As Integer
    Private myRoute As GMapRoute ' the route this window last drew on the shared routes overlay

    Public Sub ini_(ByVal mymap As GMapControl)
        myBCGmap = mymap
    End Sub

    Private Sub frmHighwayNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' When the HIGHWAY_OUTL table is missing, the combo gets a single id-0 row, so the
        ' selection handler falls into its all-outlets branch.
        If BD.QueryView("show tables like 'HIGHWAY_OUTL'").Rows.Count > 0 Then
            Utilities.FillComboBox(cboHighway, BD.queryDataTable("select HIGHWAY_ID,NAME from HIGHWAY"), True, "Todo el Mercado")
        Else
            MsgBox("there is not highway table")
            Utilities.FillComboBox(cboHighway, BD.queryDataTable("select 0,""Ninguna"""), False, "")
        End If

        cboHighway_SelectedValueChanged(cboHighway, EventArgs.Empty) ' Mono: binding raises no SelectedValueChanged with the value
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' Equal ids are tested before the Nothing check, so the same outlet chosen in both
            ' boxes is reported first.
            If ComboBox1.SelectedValue = ComboBox2.SelectedValue Then
                MsgBox("the two outlet can't be the same")
            ElseIf ComboBox1.SelectedValue Is Nothing Or ComboBox2.SelectedValue Is Nothing Then
                MsgBox("you need to select both comboboxes.")
            Else
                Dim mySingleSearch(4) As Object
                Utilities.ghighwayId = cboHighway.SelectedValue

                ' Rows(0) assumes each outlet id has a coordinate row; an empty result throws and
                ' ends in the generic message below.
                Dim sourceArray As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & CInt(ComboBox1.SelectedValue))
                Dim destinationArray As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & CInt(ComboBox2.SelectedValue))

                Dim startLatLng As New PointLatLng(sourceArray.Rows(0).Item(0), sourceArray.Rows(0).Item(1))
                Dim endLatLng As New PointLatLng(destinationArray.Rows(0).Item(0), destinationArray.Rows(0).Item(1))

                If Utilities.routesOverlay Is Nothing Then myBCGmap.Overlays.Add(Utilities.routesOverlay)

                Dim del As GMap.NET.GDirections = Nothing
                Dim startLatLngGoogle = New LatLng(startLatLng.Lat, startLatLng.Lng)
                Dim endLatLngGoogle = New LatLng(endLatLng.Lat, endLatLng.Lng)
                Dim arrayPoints As New List(Of PointLatLng)
                Dim strCoords As String = ""


                Dim directSuccess As DirectionsStatusCode = GMap.NET.DirectionsStatusCode.ZERO_RESULTS


                directSuccess = GMapProviders.GoogleMap.GetDirections(del, startLatLng, endLatLng, False, False, False, True, True)

                If directSuccess = GMap.NET.DirectionsStatusCode.OK Then

                    Dim route As GMap.NET.WindowsForms.GMapRoute = Nothing
                    route = New GMap.NET.WindowsForms.GMapRoute(del.Route, "My GM")
                    ' This copy of the points, under another name, is only iterated to build
                    ' arrayPoints and strCoords; the original route is the one that goes on the
                    ' map.
                    Dim newRoute As New GMap.NET.WindowsForms.GMapRoute(route.Points, "Route1")
                    ' The route drawn last time is removed first, so repeated clicks keep one
                    ' route per window; on the first click myRoute is Nothing.
                    Utilities.routesOverlay.Routes.Remove(myRoute)
                    myRoute = route
                    Utilities.routesOverlay.Routes.Add(route)
                    If Not myBCGmap.Overlays.Contains(Utilities.routesOverlay) Then myBCGmap.Overlays.Add(Utilities.routesOverlay)

                    For Each point As PointLatLng In newRoute.Points
                        Dim latText As String = point.Lat.ToString()
                        Dim lngText As String = point.Lng.ToString()
                        arrayPoints.Add(New PointLatLng(latText, lngText))
                        ' Each point adds "lat lng, ", so two points give "a b, c d, " before the
                        ' last two characters are cut below.
                        strCoords = strCoords & latText & " " & lngText & ", "
                    Next
                    strCoords = strCoords.Substring(0, Len(strCoords) - 2)
                    Dim step_ As Integer = 1000
                    ' Adding 0.5 and then rounding rounds to nearest, and Math.Round breaks ties
                    ' to even: 2500 gives 3.0, which rounds to 3 and minus 1 gives 2, so the
                    ' buffer is sized for 4 points. 2000 gives 2.5, which rounds to 2 and minus 1
                    ' gives 1.
                    Dim distToPoint As Double = route.Distance / 1000 + 0.5
                    distToPoint = Math.Round(distToPoint) - 1
                    SelectedHighwayPointsIni(distToPoint + 2)
                    Dim dataArrayLat As New Specialized.StringDictionary
                    Dim dataArrayLon As New Specialized.StringDictionary
                    dataArrayLat.Add(0, arrayPoints(0).Lat)
                    dataArrayLon.Add(0, arrayPoints(0).Lng)
                Else
                End If


            End If

        Catch ex As Exception
            ' Any exception along this path, including a failed directions call or a missing
            ' outlet row, produces only this message.
            MsgBox("please try again!")
        End Try
    End Sub


    Private Sub cboHighway_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHighway.SelectedValueChanged
        ' While a DataSource is being bound, SelectedValue can briefly be the whole DataRowView;
        ' returning skips that pass until a real id arrives.
        If TypeOf (cboHighway.SelectedValue) Is DataRowView Then Return
        ' Clearing both outlet boxes before rebinding stops stale views from raising events
        ' against the new query.
        ComboBox1.DataSource = Nothing
        ComboBox2.DataSource = Nothing
        view1 = Nothing
        view2 = Nothing
        If cboHighway.SelectedValue = 0 Then

            ' The ORDER BY column is the text of ComboBox3's selected item, falling back to
            ' OUTL_ID when nothing is selected yet.
            Dim v1 As DataTable = BD.QueryView("select  OUTL_ID,OUTL_NAME as Nombre,P1_BR_name as Marca, Municipio, Departamento from OUTL order by " & If(Not Information.IsNothing(ComboBox3.SelectedItem), ComboBox3.SelectedItem, "OUTL_ID"))


            view1 = New DataView(v1)


            ComboBox1.DataSource = view1
            ComboBox1.ValueMember = "OUTL_ID"
            ComboBox1.DisplayMember = "Nombre"



            Dim v2 As DataTable = BD.QueryView("select  OUTL_ID,OUTL_NAME  as Nombre,P1_BR_name as Marca, Municipio, Departamento from OUTL order by " & If(Not Information.IsNothing(ComboBox4.SelectedItem), ComboBox4.SelectedItem, "OUTL_ID"))

            view2 = New DataView(v2)
            ComboBox2.DataSource = view2
            ComboBox2.ValueMember = "OUTL_ID"
            ComboBox2.DisplayMember = "Nombre"

        Else

            ' For a chosen highway, only outlets linked to it through HIGHWAY_OUTL are listed,
            ' using the same columns as the all-outlets branch.
            Dim v1 As DataTable = BD.QueryView("select  OUTL.OUTL_ID, OUTL_NAME  as Nombre,P1_BR_name as Marca, Municipio, Departamento  " &
            "from OUTL inner join HIGHWAY_OUTL on  HIGHWAY_OUTL.OUTL_ID=OUTL.OUTL_ID where HIGHWAY_OUTL.HIGHWAY_ID=" & CInt(cboHighway.SelectedValue) &
            " order by " & If(Not Information.IsNothing(ComboBox3.SelectedItem), ComboBox3.SelectedItem, "OUTL_ID"))


            view1 = New DataView(v1)


            ComboBox1.DataSource = view1
            ComboBox1.ValueMember = "OUTL_ID"
            ComboBox1.DisplayMember = "Nombre"



            Dim v2 As DataTable = BD.QueryView("select  OUTL.OUTL_ID, OUTL_NAME  as Nombre,P1_BR_name as Marca, Municipio, Departamento  " &
            "from OUTL inner join HIGHWAY_OUTL on  HIGHWAY_OUTL.OUTL_ID=OUTL.OUTL_ID where HIGHWAY_OUTL.HIGHWAY_ID=" & CInt(cboHighway.SelectedValue) &
            " order by " & If(Not Information.IsNothing(ComboBox4.SelectedItem), ComboBox4.SelectedItem, "OUTL_ID"))

            view2 = New DataView(v2)
            ComboBox2.DataSource = view2
            ComboBox2.ValueMember = "OUTL_ID"
            ComboBox2.DisplayMember = "Nombre"

        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' The chosen outlet id is saved, the view is re-sorted in memory, and the id is selected
        ' again, so changing the sort keeps the current outlet.
        Dim comboCurrentIndex2 As Integer = CType(ComboBox2.SelectedValue, Integer)
        view2.Sort = ComboBox4.SelectedItem.ToString
        ComboBox2.SelectedValue = comboCurrentIndex2
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim comboCurrentIndex As Integer = CType(ComboBox1.SelectedValue, Integer)
        view1.Sort = ComboBox3.SelectedItem.ToString
        ComboBox1.SelectedValue = comboCurrentIndex
    End Sub


    Public Sub SelectedHighwayPointsIni(ByVal numPoints As Integer)

        ' VB array bounds are upper limits, so this gives numPoints + 1 rows of three slots each;
        ' the count is kept for the loop in SelectedHighwayPointsFinish.
        arrayHighwayPoints = New Object(numPoints, 2) {}
        arrayHighwayPointsCount = numPoints
    End Sub
    Public Sub SelectedHighwayPointsFinish(ByVal arrayLat As Object(), ByVal arrayLon As Object())
        ' Fixed room for 1001 outlet ids; j counts how many are filled and the array is trimmed to
        ' j at the end.
        Dim sourceOutletfound(1000) As Integer
        Dim dt As DataTable
        Dim singleOutletResult As Integer = 0
        ' A highway id of 0 means every outlet is a candidate; otherwise only outlets linked to
        ' that highway are.
        If ghighwayId = 0 Then
            dt = BD.queryDataTable("Select OUTL.OUTL_ID, OUTL.LATY_NUM, OUTL.LONX_NUM From OUTL")
        Else
            dt = BD.queryDataTable("Select OUTL.OUTL_ID, OUTL.LATY_NUM, OUTL.LONX_NUM From HIGHWAY_OUTL " &
                                       "Inner Join OUTL on HIGHWAY_OUTL.OUTL_ID=OUTL.OUTL_ID " &
                                       " where HIGHWAY_OUTL.HIGHWAY_ID=" & ghighwayId)


        End If
        Dim dist As Double
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim totOutlets As Integer = dt.Rows.Count
        Try
            ' With a count of 4 this visits k = 1 and 2, comparing outlets against arrayLat and
            ' arrayLon at those indexes; index 0 is used only for the nearest-outlet query.
            For k = 1 To arrayHighwayPointsCount - 2

                If ghighwayId = 0 Then
                    ' Only on the first pass, the database's getdistance function finds the single
                    ' outlet closest to the first route point; 0 is kept when there is none.
                    If k = 1 Then

                        Dim routineOutletID As DataTable = BD.QueryView("Select OUTL.OUTL_ID, getdistance(" & arrayLat(0) & "," & arrayLon(0) & ",OUTL.LATY_NUM, OUTL.LONX_NUM) as dist " &
                                                  " From  OUTL " &
                                                  " order by dist limit 1")

                        If routineOutletID.Rows.Count > 0 Then

                            singleOutletResult = routineOutletID.Rows(0).Item(0)
                        Else
                            singleOutletResult = 0
                        End If

                    End If
                Else
                    If k = 1 Then

                        Dim routineOutletID As DataTable = BD.QueryView("Select OUTL.OUTL_ID, getdistance(" & arrayLat(0) & "," & arrayLon(0) & ",OUTL.LATY_NUM, OUTL.LONX_NUM) as dist " &
                                           " From HIGHWAY_OUTL " &
                                           "Inner Join OUTL on HIGHWAY_OUTL.OUTL_ID=OUTL.OUTL_ID" &
                                           " where HIGHWAY_OUTL.HIGHWAY_ID=" & ghighwayId & " order by dist limit 1")

                        If routineOutletID.Rows.Count > 0 Then

                            singleOutletResult = routineOutletID.Rows(0).Item(0)
                        Else
                            singleOutletResult = 0
                        End If

                    End If
                End If

                i = 0
                While (i < totOutlets)

                    Dim idOutlet As Integer = dt.Rows(i).Item("OUTL_ID")
                    ' Distance receives longitude before latitude for both points; an outlet
                    ' counts as matched when the result is below 1.01.
                    dist = Distance(arrayLon(k), arrayLat(k), dt.Rows(i).Item("LONX_NUM"), dt.Rows(i).Item("LATY_NUM"))
                    If dist < 1.01 Then

                        Debug.Print(dt.Rows(i).Item("OUTL_ID") & "/" & dist)
                        sourceOutletfound(j) = dt.Rows(i).Item("OUTL_ID")
                        ' A matched row is removed and i is stepped back so that the row shifting
                        ' into index i is still checked. Removed outlets cannot match later
                        ' points, so each id is collected once.
                        dt.Rows.RemoveAt(i)
                        i = i - 1
                        totOutlets = totOutlets - 1
                        j = j + 1
                    End If
                    i = i + 1
                End While


                ' Resyncs the row total with the table after this point's removals.
                totOutlets = dt.Rows.Count

            Next
        Catch ex As Exception
            ' An error stops the scan, but the ids gathered so far still go on to the result form.
            MsgBox(ex.Message)
        End Try
        ' When nothing matched, no result form is opened.
        If j = 0 Then MsgBox("No outlets in selected segment...") : Exit Sub
        ReDim Preserve sourceOutletfound(j - 1)

        Dim newHighForm As New frmHighway()
        ' The new form receives the trimmed list of nearby outlet ids along with the outlet
        ' nearest the route's first point.
        newHighForm.ini_(sourceOutletfound, singleOutletResult)
        newHighForm.Show()
        Debug.Print("finshed")
    End Sub

End Class
