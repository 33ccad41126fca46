' Turns point rows returned by a query into a territory polygon and stores it as a new area with
' ordered coordinates and a spatial bounds value. It also shows or hides the map's zoom toolbar as
' the mouse moves. setareas pads each queried point into four corner points, closes the ring,
' builds a convex hull and passes it to savePoly, which allocates the next area id and writes the
' rows. The mouse handler works on its own.
Imports System.Data.SqlClient
Imports GoogleDirectionsHelper
Imports GoogleDirectionsHelper.Directions
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient
Imports System.Data
Imports Newtonsoft.Json.Linq
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' New rows are filled by column position, so the query's first two columns must be latitude
    ''' and longitude, and it must also return TC_TERRITORY.
    ''' </summary>
    Public Sub setareas(query As String)

        Dim newrow As DataRow

        Dim dt_target As Data.DataTable = Nothing
        dt_target = BD.QueryView(query)

        Dim Border As Boolean = False

        If dt_target.Rows.Count > 0 Then
            'expand each point to 4 other point by latitude, longitude (+ -)
            Const dy As Double = 0.0005
            ' The loop bound is evaluated once, so rows added inside the loop are not expanded
            ' again; 3 queried rows end up as 15.
            For i = 0 To (dt_target.Rows.Count - 1)

                ' Each point gets four corners offset by dy on both axes, e.g. (10, 20) gives
                ' (9.9995, 19.9995), (10.0005, 20.0005), (9.9995, 20.0005) and (10.0005, 19.9995).
                newrow = dt_target.NewRow()
                newrow(0) = dt_target.Rows(i)("lATY_NUM") - dy
                newrow(1) = dt_target.Rows(i)("LONX_NUM") - dy
                dt_target.Rows.Add(newrow)

                newrow = dt_target.NewRow()
                newrow(0) = dt_target.Rows(i)("lATY_NUM") + dy
                newrow(1) = dt_target.Rows(i)("LONX_NUM") + dy
                dt_target.Rows.Add(newrow)

                newrow = dt_target.NewRow()
                newrow(0) = dt_target.Rows(i)("lATY_NUM") - dy
                newrow(1) = dt_target.Rows(i)("LONX_NUM") + dy
                dt_target.Rows.Add(newrow)

                newrow = dt_target.NewRow()
                newrow(0) = dt_target.Rows(i)("lATY_NUM") + dy
                newrow(1) = dt_target.Rows(i)("LONX_NUM") - dy
                dt_target.Rows.Add(newrow)

            Next
            If dt_target.Rows.Count > 0 Then
                ' A copy of the first row is appended only when both its latitude and longitude
                ' differ from the last row's.
                If dt_target.Rows(0)("LATY_NUM") <> dt_target.Rows(dt_target.Rows.Count - 1)("LATY_NUM") And
                   dt_target.Rows(0)("LONX_NUM") <> dt_target.Rows(dt_target.Rows.Count - 1)("LONX_NUM") Then
                    newrow = dt_target.NewRow()
                    newrow(0) = dt_target.Rows(0)("lATY_NUM")
                    newrow(1) = dt_target.Rows(0)("LONX_NUM")
                    dt_target.Rows.Add(newrow)
                End If
            End If
            Dim poly_target As List(Of GMap.NET.PointLatLng) = Utilities.Create__ConvexHull(dt_target, True)


            ' The area name is "TC " followed by the first row's TC_TERRITORY value.
            savePoly(poly_target, "TC " & dt_target.Rows(0)("TC_TERRITORY"))
        End If
    End Sub
    Public Sub savePoly(poly As List(Of GMap.NET.PointLatLng), outl_name As String)

        'newly get the max AreasID + 1  ( enhancement for exact of AreasID given from DB )
        Dim dt As Data.DataTable = BD.QueryView("Select max(AREA_ID) from AREAS")
        ' num becomes the current largest AREA_ID plus one, and it keys both the area row and its
        ' coordinates.
        Dim num As Integer = Class1.NZ(dt.Rows(0)(0), 0)
        num = num + 1
        ' Backslashes and single quotes are doubled so the name stays inside the quoted SQL
        ' literal.
        Dim name As String = Replace(Replace(outl_name, "\", "\\"), "'", "''")
        'insert this  polygon into DB
        BD.QueryInsert("insert into AREAS(AREA_ID, Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" & num & ",1,'" & name & "','TC',''," & 0 & ")")

        'insert its coordinates into DB
        Dim i As Integer = 1
        Dim pt As PointLatLng
        For Each pt In poly
            ' seqNum starts at 1 and follows the polygon's order; invariant culture keeps a period
            ' as the decimal separator whatever the locale.
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & i & "," & pt.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & pt.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & num & ")")
            i += 1
        Next
        'upadte the GIS area
        Dim query As String = "SET group_concat_max_len=4294967295; " & _
                " SET @ID=" & num & "; " & _
                "Update AREAS  " & _
                "Set Bounds=( " & _
                 "Select   " & _
                "ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY seqNum) ,'))' ) )  " & _
                "From(AREAS_COORDINATES)  " & _
                "Where(AREA_ID = @ID)  " & _
                "Group by  AREAS_COORDINATES.AREA_ID) " & _
                " where AREA_ID=@ID;"

        ' Must run after the coordinate inserts. It raises group_concat_max_len so long lists are
        ' not cut, and builds "POLYGON((lat lon, ...))" ordered by seqNum.
        BD.ExecuteQuerytAlter(query)


    End Sub
    ''' <summary>
    ''' Shows the toolbar when the cursor reaches the left edge (X of 0 or 1), keeps it visible
    ''' while the cursor is over it, and hides it once the cursor leaves.
    ''' </summary>
    Private Sub MyForm_MouseMove(sender As Object, e As MouseEventArgs) Handles DORVANEXMap.MouseMove
        If TS_CKBX_ZOOMToolView.Checked Then Exit Sub
        Try
            If TS_ZoomContol.Visible Then
                If TS_ZoomContol.Bounds.Contains(e.Location) Then
                    TS_ZoomContol.Visible = True
                Else
                    TS_ZoomContol.Visible = False
                End If
            Else
                If e.X < 2 Then
                    TS_ZoomContol.Visible = True
                End If
            End If
        Catch ex As Exception
            ' Errors are reported in a message box instead of propagating out of the event.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
