' Opened from the main form's Save Polygon button: ini_(sqlFrom, map, form) then
' saves the polygon drawn with the vertex markers of the polygons overlay as a new AREAS row with
' its AREAS_COORDINATES, and links the outlets inside it (read with "Select OUTL_ID, LATY_NUM,
' LONX_NUM" & sqlFrom) in AREAS_OUTL.
Imports GMap.NET
Imports GMap.NET.WindowsForms

Public Class frmPolygonosSave
    Private _sqlFrom As String
    Private _map As GMapControl

    ''' <summary>
    ''' The owner argument is not stored. The map is kept for later use by the form.
    ''' </summary>
    Public Sub ini_(ByVal sqlFrom As String, ByVal map As GMapControl, ByVal owner As Form)
        _sqlFrom = sqlFrom
        _map = map
    End Sub

    ''' <summary>
    ''' This is an even-odd ray test. Each edge (j, i) whose ends lie on both sides of lat is
    ''' crossed at some longitude, and every crossing east of lng flips the result. For the square
    ''' (0,0), (0,10), (10,10), (10,0) as (lat, lng) and the point (5,5), only the edge at lng 10
    ''' counts, so the result is True. An edge with equal latitudes fails the straddle test, so its
    ''' zero divisor is never reached.
    ''' </summary>
    Private Shared Function Inside(ByVal pts As List(Of PointLatLng), ByVal lat As Double, ByVal lng As Double) As Boolean
        Dim result As Boolean = False
        Dim j As Integer = pts.Count - 1
        For i As Integer = 0 To pts.Count - 1
            If (pts(i).Lat > lat) <> (pts(j).Lat > lat) AndAlso
               lng < (pts(j).Lng - pts(i).Lng) * (lat - pts(i).Lat) / (pts(j).Lat - pts(i).Lat) + pts(i).Lng Then result = Not result
            j = i
        Next
        Return result
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The vertices are taken in marker order, and that order becomes the saved seqNum.
        Dim pts As List(Of PointLatLng) = polygons.Markers.Select(Function(m) m.Position).ToList()
        If pts.Count < 3 Then
            MsgBox("Draw a polygon of at least three points first.")
            Exit Sub
        End If
        If txtName.Text.Trim = "" Then
            MsgBox("Please give the polygon a name.")
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' The new id is the current maximum plus one, or 1 when AREAS is empty.
            Dim areaId As Integer = CInt(QueryParams("Select IFNULL(Max(AREA_ID),0)+1 From AREAS").Rows(0)(0))
            Dim outlets As New List(Of Integer)
            For Each r As DataRow In BD.QueryView("Select OUTL.OUTL_ID, OUTL.LATY_NUM, OUTL.LONX_NUM " & _sqlFrom).Rows
                ' Null coordinates are read as 0, 0, and only outlets inside the polygon are kept.
                If Inside(pts, CDbl(Class1.NZ(r(1), 0)), CDbl(Class1.NZ(r(2), 0))) Then outlets.Add(CInt(r(0)))
            Next
            ExecParams("Insert into AREAS (AREA_ID, OUTL_ID, Deletable, Area_Name, SUBMARKET, LEVEL1, LEVEL2, N_OUTLETS) values (@p0, 0, 1, @p1, 0, 'Polygons', '', @p2)", areaId, txtName.Text.Trim, outlets.Count)
            ' seqNum starts at 1 for the first vertex.
            For i As Integer = 0 To pts.Count - 1
                ExecParams("Insert into AREAS_COORDINATES (seqNum, lat, lon, Area_ID) values (@p0, @p1, @p2, @p3)", i + 1, pts(i).Lat, pts(i).Lng, areaId)
            Next
            For Each id As Integer In outlets
                ExecParams("Insert into AREAS_OUTL (OUTL_ID, Area_ID) values (@p0, @p1)", id, areaId)
            Next
            MsgBox("Polygon '" & txtName.Text.Trim & "' saved with " & outlets.Count & " outlets.")
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MsgBox("The polygon was not saved: " & ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
