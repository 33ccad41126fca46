' Builds a buffer area around a driving route and saves which points fall inside it as a named
' highway. The route runs between two "lat,lng" text fields, comes from Google directions, and is
' drawn on the map control passed to ini_. MySQL's ST_BUFFER widens the route into a polygon,
' which Utilities draws. The save button tests each dt_OUTL row against polygonHighway and writes
' the matches to HIGHWAY_OUTL. ini_ must run before either button is used, because both depend on
' myBCGmap.
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports GoogleDirections
Imports GMap.NET.WindowsForms.Markers

Imports GoogleDirections.JsonCore
Public Class Frm_Create_HiWay_Boundary
    Friend routesOverlay As New GMapOverlay("routes")
    Private myBCGmap As GMapControl
    Dim gpoints = New List(Of PointLatLng)
    Public Sub ini_(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        Me.myBCGmap = mymap
    End Sub

    Private Sub btn_Create_buffer_Click(sender As Object, e As EventArgs) Handles btn_Create_buffer.Click
        Draw_Buffer()
    End Sub
    Sub Draw_Buffer()


        ' Each text is split on a comma and must hold at least two parts, or the index below
        ' throws. The parts are converted implicitly to latitude and longitude.
        Dim co1 = TXT_FROM.Text.Split(Chr(44))
        Dim p1 = New PointLatLng(co1(0), co1(1))
        Dim co2 = TXT_TO.Text.Split(Chr(44))
        Dim p2 = New PointLatLng(co2(0), co2(1))
        Dim SPgeometry As String = ""
        Dim gpoints = New List(Of PointLatLng)
        myBCGmap.Position = New PointLatLng(co1(0), co1(1))
        Dim p = New PointLatLng(co1(0), co1(1))
        Dim p2b = New PointLatLng(co2(0), co2(1))
        Dim lp As PointLatLng

        If routesOverlay Is Nothing Then myBCGmap.Overlays.Add(routesOverlay)

        Dim dirs As GDirections = Nothing
        Dim origin = New LatLng(p.Lat, p.Lng)
        Dim dest = New LatLng(p2b.Lat, p2b.Lng)

        Dim status As DirectionsStatusCode = DirectionsStatusCode.ZERO_RESULTS

        ' dirs is filled by reference, and only an OK status lets the route be drawn and turned
        ' into geometry.
        status = GMapProviders.GoogleMap.GetDirections(dirs, p, p2b, False, False, False, True, True)

        If status = DirectionsStatusCode.OK Then
            Dim r As GMapRoute = Nothing
            r = New GMapRoute(dirs.Route, "My GM")
            Dim r2 = New GMapRoute(r.Points, "Route1")
            routesOverlay.Routes.Add(r)
            ' The overlay is attached only once, so later clicks add more routes to the same
            ' overlay.
            If Not myBCGmap.Overlays.Contains(routesOverlay) Then myBCGmap.Overlays.Add(routesOverlay)
            For Each lp In r2.Points
                Dim y As String = lp.Lat.ToString
                Dim x As String = lp.Lng.ToString
                gpoints.Add(New PointLatLng(y, x))
                ' Builds WKT coordinates in "lat lng" order, for example "40.1 -3.2, 40.2 -3.3, ".
                ' The next step trims the trailing ", ".
                SPgeometry = SPgeometry & y & " " & x & ", "
            Next
            SPgeometry = SPgeometry.Substring(0, Len(SPgeometry) - 2)
        Else
            MsgBox("There was a problem generaring the route.." & vbCr & "Program exits.")
            Exit Sub
        End If


        Try
            If SPgeometry.Length = 0 Then
                MsgBox("There is no route")
                Exit Sub
            End If


            ' The SET and the SELECT go out as one query, and the buffer text is read from the
            ' first cell. The distance is divided by 10000, so an input of 50 gives 0.005 in
            ' coordinate units.
            SPgeometry = "SET @g1 = ST_GEOMFROMTEXT('LineString(" & SPgeometry & ")'); Select ST_AsText(ST_BUFFER(@g1, " & CDbl(txtDist.Text) / 10000 & "));"
            SPgeometry = BD.QueryView(SPgeometry).Rows(0).Item(0).ToString
            Dim len_ As Integer = Len(SPgeometry)
            ' Starting at character 10 drops the nine-character "POLYGON((" prefix of the returned
            ' text.
            SPgeometry = Mid(SPgeometry, 10, Len(SPgeometry) - 1)
            SPgeometry = Mid(SPgeometry, 1, Len(SPgeometry) - 3)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Utilities.Draw_Street_Polygon_Buffer(SPgeometry, myBCGmap)
        myBCGmap.Refresh()

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Create_Area.Click
        Dim HiWay_NAME = InputBox("Fill the name of the Highway", "")
        ' The name is escaped before it is placed inside any of the quoted SQL strings below.
        Dim HiWay_NAME_sql As String = MySqlHelper.EscapeString(HiWay_NAME)
        Dim Highway_ID As Integer = 0
        Dim sql_ins As String
        Dim nro_pts As Integer
        ' If the name already exists, the user must confirm. No is the default button, and it
        ' exits. Yes keeps the old ID and clears that highway's point rows.
        If BD.QueryView("select count(*) from HIGHWAY where NAME ='" & HiWay_NAME_sql & "'").Rows(0).Item(0) > 0 Then
            Dim result = MsgBox("this highway already exist, You want to replace it? " & HiWay_NAME, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, " replace ")
            If result = MsgBoxResult.Yes Then
                Highway_ID = (BD.QueryView("select HIGHWAY_ID from HIGHWAY where NAME ='" & HiWay_NAME_sql & "'").Rows(0).Item(0))
                BD.QueryDelete("delete from HIGHWAY_OUTL where HIGHWAY_ID=" & Highway_ID)
            Else
                Exit Sub
            End If
        Else
            ' A new highway gets an ID one above the current maximum.
            Highway_ID = NZ(BD.QueryView("select max(HIGHWAY_ID) from HIGHWAY ").Rows(0).Item(0), 0) + 1

            BD.QueryInsert("insert into HIGHWAY(HIGHWAY_ID,NAME) values ( " & Highway_ID & ",'" & HiWay_NAME_sql & "')")

        End If
        ' All matching points go into one multi-row REPLACE statement.
        sql_ins = "replace INTO HIGHWAY_OUTL(HIGHWAY_ID, outl_ID, laty_num, lonx_num) VALUES "



        nro_pts = 0

        For N = 0 To dt_OUTL.Rows.Count - 1

            If Utilities.IsPointInPolygon(polygonHighway.Points, New PointLatLng(NZ(dt_OUTL.Rows(N)!LATY_NUM, 0), NZ(dt_OUTL.Rows(N)!LONX_NUM, 0))) Then
                ' Only the first tuple is written without a leading comma.
                If nro_pts > 0 Then
                    sql_ins = sql_ins & ", (" & Highway_ID & "," & dt_OUTL.Rows(N)!OUTL_ID & "," & dt_OUTL.Rows(N)!LATY_NUM & "," & dt_OUTL.Rows(N)!LONX_NUM & ")"
                Else
                    sql_ins = sql_ins & " (" & Highway_ID & "," & dt_OUTL.Rows(N)!OUTL_ID & "," & dt_OUTL.Rows(N)!LATY_NUM & "," & dt_OUTL.Rows(N)!LONX_NUM & ")"
                End If
                nro_pts = nro_pts + 1
            End If

        Next
        ' The statement runs only when at least one point matched, so a VALUES clause with no
        ' tuples is never sent.
        If nro_pts > 0 Then BD.QueryInsert(sql_ins)
        MsgBox("Finished")
    End Sub
End Class
