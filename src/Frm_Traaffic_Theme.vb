' Edits road-segment rows from the FLUJOS_TRECHOS table in a grid: the user checks a row, copies
' the map's current centre into its start or end coordinates, and asks Google for directions
' between them. The route is then drawn on the map in a colour chosen from a traffic value, and
' can also be stored point by point in FLUJOS_COORDINATES. DGVSource stores the query in the sql
' field and then calls Load_DGWV1, which reads it back. Row choice depends on the "Selected_Item"
' checkbox column, which the dirty-state handler commits at once. Every map action needs INI to
' have supplied the map control first.
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports Newtonsoft.Json
Imports System.Data.Common
Imports Syncfusion.Windows.Forms.Grid
Imports System.Drawing.Drawing2D
Imports GoogleDirections

Public Class Frm_Traaffic_Theme
    ''' <summary>
    ''' Sits between the filled DataTable and DataGridView1, so the grid shows the table Load_DGWV1
    ''' last loaded.
    ''' </summary>
    Private bsource As New BindingSource()
    Private da As MySqlDataAdapter
    Private conn As MySqlConnection
    Private ds As DataSet = Nothing
    Private sql As String
    Private _myDORVANEXMap As GMapControl
    ''' <summary>
    ''' The cell the mouse last entered. The context-menu handler reads it to know which row was
    ''' right-clicked, so it is Nothing until the pointer has entered a cell.
    ''' </summary>
    Private mouseLocation As DataGridViewCellEventArgs


    ''' <summary>
    ''' Maps Active_Product to the FLUJOS column holding that product's traffic value: index 1 gives
    ''' "GASOLINE_TRAFFIC" and index 2 gives "DIESEL_TRAFFIC".
    ''' </summary>
    Private my_prod As Object() = {"", "GASOLINE_TRAFFIC", "DIESEL_TRAFFIC"}

    ''' <summary>
    ''' This must be called before any map action. Every map step uses _myDORVANEXMap, which is
    ''' otherwise Nothing.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMapControl)
        _myDORVANEXMap = mymap

    End Sub


    ''' <summary>
    ''' Applies the skin, attaches the context menu, then loads every FLUJOS_TRECHOS row through
    ''' DGVSource, which also adds the checkbox column.
    ''' </summary>
    Private Sub Frm_Traaffic_Theme_Load(sender As Object, e As EventArgs) Handles Me.Load

        DORVANEX_SKIN.DORVANEX_background(Me, "")
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridView1.ContextMenuStrip = ContextMenuStrip1

        DGVSource("Select * From FLUJOS_TRECHOS;")
    End Sub


    Private Sub CenterOnMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterOnMapToolStripMenuItem.Click
        Try
            ' If the mouse has not yet entered a cell, mouseLocation is Nothing and this throws;
            ' the Catch below shows the message.
            Dim MyLon As Double = CDbl(DataGridView1.Rows(mouseLocation.RowIndex).Cells("lon").Value)
            Dim MyLat As Double = CDbl(DataGridView1.Rows(mouseLocation.RowIndex).Cells("lat").Value)
            _myDORVANEXMap.Position = New PointLatLng(Double.Parse(MyLat), Double.Parse(MyLon))
            ' The circle is drawn about a point shifted slightly from the row's coordinates (lat
            ' minus 0.00009, lon plus 0.0001) with a radius argument of 0.0085. It gets a green
            ' outline and a fully transparent fill, so only the ring shows.
            Dim poly As GMapPolygon = New GMapPolygon(DrawCircleSCB(New PointLatLng((MyLat - 0.00009), (MyLon + 0.0001)), 0.0085), "polygon")
            poly.Fill = New Drawing.SolidBrush(Color.FromArgb(0, Color.Transparent))
            poly.Stroke = New Pen(Color.Green, 4)
            poly.Tag = "Traf.|"
            polygons.Polygons.Add(poly)
            _myDORVANEXMap.Overlays.Add(polygons)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Any numeric cell value below zero is painted red. For example, -3 turns red, while 0 and
        ' text values keep the default colour.
        If ((e.Value IsNot Nothing) And (IsNumeric(e.Value))) Then
            If (e.Value < 0) Then
                Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the start point (Lat1/Lon1) of the single checked row to the map's current centre. One
    ''' pass counts the checked rows, so zero or several stop with a message. A second pass updates
    ''' the grid cells and captures Traffic_ID.
    ''' </summary>
    Private Sub SST_BTN_FROM_Click(sender As Object, e As EventArgs) Handles SST_BTN_FROM.Click
        Dim activos As Integer = 0
        Dim trafid As Integer = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim collected As Boolean = (CBool(row.Cells("Selected_Item").Value))

            If (collected) Then
                activos += 1
            End If
        Next


        If activos = 0 Then
            MsgBox("Please select one row...")
            Exit Sub
        ElseIf activos > 1 Then
            MsgBox("Only one row should be selected...")
            Exit Sub
        End If
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim collected As Boolean = (CBool(row.Cells("Selected_Item").Value))
            If (collected) Then
                row.Cells("Lat1").Value = _myDORVANEXMap.Position.Lat
                row.Cells("Lon1").Value = _myDORVANEXMap.Position.Lng
                trafid = row.Cells("Traffic_ID").Value

            End If
        Next

        ' The coordinates are formatted with the invariant culture, so the decimal separator is
        ' always a dot whatever the locale. For example, 40.4168 stays 40.4168 rather than
        ' 40,4168.
        BD.QueryUpdate("Update FLUJOS_TRECHOS Set Lat1=" & _myDORVANEXMap.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , Lon1=" & _myDORVANEXMap.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Traffic_ID=" & trafid)

        TS_StatusLabel1.Text = ""

    End Sub

    Private Sub dataGridView_CellMouseEnter(sender As Object, location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub

    ''' <summary>
    ''' Uses the sql field, so DGVSource must set it before this runs. The connection is opened here
    ''' and stays open until the form closes. Whatever the query, the filled table is always named
    ''' "FLUJOS_TRECHOS".
    ''' </summary>
    Private Sub Load_DGWV1()
        Dim ConnectionString As String = BD.getConnecionString
        conn = New MySql.Data.MySqlClient.MySqlConnection(ConnectionString)

        Try
            da = New MySqlDataAdapter(sql, conn)
            conn.Open()
            ds = New DataSet                            '  MySqlCommandBuilder(da) is needed to comit/save the datagridview into the database... 
            Dim cb As MySqlCommandBuilder = New MySqlCommandBuilder(da)
            da.Fill(ds, "FLUJOS_TRECHOS")
            bsource.DataSource = ds.Tables("FLUJOS_TRECHOS")
            DataGridView1.DataSource = bsource
        Catch ex As Exception
            MsgBox("Something Is Not Right: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the query once through BD.QueryView as a check. If that returns no columns, the method
    ''' returns False, leaves sql untouched and leaves the grid as it was. It has no declared return
    ''' type, so the Boolean comes back as Object.
    ''' </summary>
    Private Function DGVSource(ByVal mysql As String)

        Dim _dt As DataTable = BD.QueryView(mysql)
        If _dt.Columns.Count = 0 Then
            Return False
        End If

        sql = mysql

        DataGridView1.AllowUserToAddRows = False
        With DataGridView1
            .DataSource = Nothing
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        End With

        Load_DGWV1()

        ' Hides the first bound column.
        DataGridView1.Columns(0).Visible = False
        ' Bound to the data column "Visible", with 1 for checked and 0 for unchecked. The
        ' row-selection handlers all read it under the name "Selected_Item".
        Dim c As New DataGridViewCheckBoxColumn()
        With c
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0

            .DataPropertyName = "Visible"
            .HeaderText = "     "
            .Name = "Selected_Item"
            .ReadOnly = False
        End With
        ' Any exception from Add is swallowed. The lines after it find the column by name, so they
        ' need a column called "Selected_Item" to exist by then.
        Try
            DataGridView1.Columns.Add(c)
        Catch ex As Exception
        End Try
        DataGridView1.Columns("Selected_Item").DisplayIndex = 0
        DataGridView1.Columns("Selected_Item").Width = 20
        DataGridView1.ReadOnly = False
        Return True
    End Function


    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' The Catch also absorbs the case with no current cell, where CurrentCellAddress.X is -1
        ' and Columns(-1) throws.
        Try
            Dim chkCell As DataGridViewCheckBoxCell
            ' This commits the checkbox edit at once, so Value is current without leaving the
            ' cell. It only applies to the column named "Selected_Item".
            If Me.DataGridView1.Columns(Me.DataGridView1.CurrentCellAddress.X).Name = "Selected_Item" Then
                chkCell = Me.DataGridView1.CurrentRow.Cells(Me.DataGridView1.CurrentCellAddress.X)
                If Me.DataGridView1.IsCurrentCellDirty Then
                    Me.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If (CBool(chkCell.Value)) Then
                    Else
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the start-point handler but writes the end point (Lat2/Lon2) and stamps the status
    ''' label with the save time.
    ''' </summary>
    Private Sub SST_BTN_TO_Click(sender As Object, e As EventArgs) Handles SST_BTN_TO.Click
        Dim activos As Integer = 0
        Dim trafid As Integer

        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim collected As Boolean = (CBool(row.Cells("Selected_Item").Value))

            If (collected) Then
                activos += 1
            End If
        Next

        If activos = 0 Then
            MsgBox("Please select one row...")
            Exit Sub
        ElseIf activos > 1 Then
            MsgBox("Only one row should be selected...")
            Exit Sub
        Else
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim collected As Boolean = (CBool(row.Cells("Selected_Item").Value))
                If (collected) Then
                    row.Cells("Lat2").Value = _myDORVANEXMap.Position.Lat
                    row.Cells("Lon2").Value = _myDORVANEXMap.Position.Lng
                    trafid = row.Cells("Traffic_ID").Value
                End If
            Next
        End If

        BD.QueryUpdate("Update FLUJOS_TRECHOS Set Lat2=" & _myDORVANEXMap.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , Lon2=" & _myDORVANEXMap.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Traffic_ID=" & trafid)
        TS_StatusLabel1.Text = "Coordinates Have been saved..." & Now()
    End Sub

    ''' <summary>
    ''' Routes every checked row, not just one. For each row it looks up the active product's
    ''' traffic value in FLUJOS and calls Google_Routing with saving on and the row's Traffic_ID. An
    ''' exception stops the loop, but routes already drawn and saved for earlier rows remain. The
    ''' map is refreshed on both paths.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        TS_StatusLabel1.Text = "Start loading coords"
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim collected As Boolean = (CBool(row.Cells("Selected_Item").Value))

                If (collected) Then
                    Dim myProdTraff As Integer = BD.QueryView("Select " & my_prod(Active_Product) & " From FLUJOS Where TRAFFICID=" & CInt(row.Cells("Traffic_ID").Value)).Rows(0).Item(0)
                    Google_Routing(row.Cells("lat1").Value, row.Cells("lon1").Value, row.Cells("lat2").Value, row.Cells("lon2").Value, myProdTraff, True, row.Cells("Traffic_ID").Value)


                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            _myDORVANEXMap.Refresh()
            TS_StatusLabel1.Text = "Loading coords stopped: " & ex.Message
            Exit Sub
        End Try
        _myDORVANEXMap.Refresh()
        TS_StatusLabel1.Text = "FLUJOS_COORDINATES has been populated..." & Now()
    End Sub


    ''' <summary>
    ''' GetDirections fills route by reference, and nothing is drawn unless the status is OK. With
    ''' SaveCoords False, _id is not used and defaults to 0.
    ''' </summary>
    Public Sub Google_Routing(ByVal LatIni As Double, ByVal LonIni As Double, ByVal LatEnd As Double, ByVal LonEnd As Double, ByVal Traff As String, ByVal SaveCoords As Boolean, Optional ByVal _id As Integer = Nothing)
        Dim pntLatLonIni As New PointLatLng(LatIni, LonIni)
        Dim pntLatLonEnd As New PointLatLng(LatEnd, LonEnd)

        Dim route As GDirections = Nothing
        Dim status As DirectionsStatusCode = DirectionsStatusCode.ZERO_RESULTS
        GMapProviders.GoogleMap.ApiKey = "YOUR_GOOGLE_API_KEY"

        status = GMapProviders.GoogleMap.GetDirections(route, pntLatLonIni, pntLatLonEnd, False, False, False, True, True)
        If status = DirectionsStatusCode.OK Then

            Dim newTrack As GMap.NET.WindowsForms.GMapRoute = Nothing
            newTrack = New GMap.NET.WindowsForms.GMapRoute(route.Route, "My GM")

            If SaveCoords = True Then
                ' Clearing the id's rows first means an older, longer route leaves nothing behind.
                ' For example, an old route of 5 points replaced by one of 3 leaves only seqNum 1
                ' to 3.
                BD.QueryDelete("Delete From  FLUJOS_COORDINATES where Traffic_Id=" & _id & ";")

                ' seqNum starts at 1, so point i of the route is stored as i + 1.
                For i As Integer = 0 To route.Route.Count - 1
                    BD.QueryUpdate("Replace Into FLUJOS_COORDINATES (Traffic_Id, seqNum, Lat, Lon) values (" & _id & ", " & (i + 1) & ", " & route.Route(i).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & route.Route(i).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ");")
                Next
            End If

            Dim localtraff As New Traffic_Poly_Functions
            ' The line colour comes from Traffic_category, which gets the traffic value passed in
            ' as Traff.
            Dim newColor As System.Drawing.Color = localtraff.Traffic_category(Traff)

            newTrack.IsVisible = True
            newTrack.IsHitTestVisible = True


            newTrack.Stroke = New Pen(newColor)
            With newTrack.Stroke
                .Width = 5
                .Color = newColor
                .DashCap = DashCap.Round
                .DashStyle = CInt(CStr("1" & "2") = 5)
                .StartCap = LineCap.RoundAnchor
                .EndCap = LineCap.ArrowAnchor
            End With

            routesOverlay.Routes.Add(newTrack)

            ' The overlay is added only once, so repeated calls put every route into the same
            ' overlay instead of stacking duplicates.
            If Not _myDORVANEXMap.Overlays.Contains(Utilities.routesOverlay) Then _myDORVANEXMap.Overlays.Add(Utilities.routesOverlay)

        Else
            MsgBox("No route generated for traffic Id: ")
        End If

    End Sub

    ''' <summary>
    ''' Requests a route through the GoogleDirections library and draws each leg as its own
    ''' GMapRoute, named "MyGM0", "MyGM1" and so on. Nothing is saved to the database.
    ''' </summary>
    Public Sub New_Google_Routing(ByVal LatIni As Double, ByVal LonIni As Double, ByVal LatEnd As Double, ByVal LonEnd As Double)

        Dim origin As New LatLng(LatIni, LonIni)
        Dim destination = New LatLng(LatEnd, LonEnd)

        Dim rd As RouteDirections = New RouteDirections("YOUR_GOOGLE_API_KEY")
        Dim route As Route = rd.GetRoute(True, New Location() {
                                         New Location(origin),
                                         New Location(destination)})


        Dim vertices As New List(Of GMap.NET.PointLatLng)

        Dim counter As Integer = 0
        Dim tot As Integer = 0
        For Each leg As RouteLeg In route.Legs      ' Each leg is a route from waypoint origin to waypoint destination
            ' Each leg gets a fresh list holding the leg start, then each step's start and end,
            ' then the leg end. For example, a leg with 2 steps yields 1 + 2×2 + 1 = 6 vertices.
            vertices = New List(Of GMap.NET.PointLatLng)
            vertices.Add(New PointLatLng((leg.StartLocation.Latitude), (leg.StartLocation.Longitude)))
            For Each [step] As RouteStep In leg.Steps
                vertices.Add(New PointLatLng(([step].StartLocation.Latitude), ([step].StartLocation.Longitude)))
                vertices.Add(New PointLatLng(([step].EndLocation.Latitude), ([step].EndLocation.Longitude)))
            Next
            vertices.Add(New PointLatLng((leg.EndLocation.Latitude), (leg.EndLocation.Longitude)))


            If vertices Is Nothing Then
            Else
                Dim newTrack As GMap.NET.WindowsForms.GMapRoute = Nothing
                newTrack = New GMap.NET.WindowsForms.GMapRoute(vertices, "MyGM" & counter)
                With newTrack.Stroke
                    .Width = 4
                    .DashStyle = CInt(CStr("1" & "2") = 5)
                    .StartCap = LineCap.RoundAnchor
                    .EndCap = LineCap.ArrowAnchor
                End With

                routesOverlay.Routes.Add(newTrack)
                If Not _myDORVANEXMap.Overlays.Contains(Utilities.routesOverlay) Then _myDORVANEXMap.Overlays.Add(Utilities.routesOverlay)
            End If
            counter = counter + 1
        Next
    End Sub

    ''' <summary>
    ''' Previews the route for a checked row without saving coordinates. Exit For stops after the
    ''' first row that routes without error. If routing throws, the message is shown and the loop
    ''' moves on to the next checked row.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim activos As Integer = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim collected As Boolean = CBool(row.Cells("Selected_Item").Value)
            If (collected) Then
                activos += 1
            End If
        Next

        If activos = 0 Then
            MsgBox("Please select one row...")
        ElseIf activos > 1 Then
            MsgBox("Only one row shouldbe selected...")
            Exit Sub
        End If
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim collected As Boolean = CBool(row.Cells("Selected_Item").Value)
            If (collected) Then
                Try
                    Dim myProdTraff As Integer = BD.QueryView("Select " & my_prod(Active_Product) & " From FLUJOS Where TRAFFICID=" & CInt(row.Cells("Traffic_ID").Value)).Rows(0).Item(0)

                    Google_Routing(row.Cells("lat1").Value, row.Cells("lon1").Value, row.Cells("lat2").Value, row.Cells("lon2").Value, myProdTraff, False)
                    Exit For
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Next

    End Sub

    ''' <summary>
    ''' Releases the connection and adapter that Load_DGWV1 created. The empty Catch covers the case
    ''' where they were never created and are still Nothing.
    ''' </summary>
    Private Sub Frm_Traaffic_Theme_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            conn.Close()
            da.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
