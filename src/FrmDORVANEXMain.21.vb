Imports GMap.NET

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Public Sub setareas(ByVal query As String)

        Dim dt As DataTable

        Dim nr As DataRow
        dt = BD.QueryView(query)
        Dim finde As Boolean = False


        If dt.Rows.Count > 0 Then


            ' For reads its end value once, so the corner rows appended inside the loop are never
            ' looped over themselves.
            For i As Integer = 0 To dt.Rows.Count - 1

                ' Each original point adds four corners of a box 0.0005 degrees either side; lat
                ' 10.0, lon 20.0 gives 9.9995/19.9995 through 10.0005/20.0005.
                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                dt.Rows.Add(nr)

            Next

            If dt.Rows.Count > 0 Then
                ' With And, the copy of the first row is appended only when both latitude and
                ' longitude differ from the last row.
                If dt.Rows(0).Item("LATY_NUM") <> dt.Rows(dt.Rows.Count - 1).Item("LATY_NUM") And dt.Rows(0).Item("LONX_NUM") <> dt.Rows(dt.Rows.Count - 1).Item("LONX_NUM") Then
                    nr = dt.NewRow
                    nr(0) = dt.Rows(0)("lATY_NUM")
                    nr(1) = dt.Rows(0)("LONX_NUM")
                    dt.Rows.Add(nr)
                End If
            End If
            Dim hull As List(Of PointLatLng) = Utilities.Create__ConvexHull(dt, True)

            ' Row 0 is still an original query row, so it holds the territory value that the added
            ' corner rows lack.
            savePoly(hull, "TC " & dt.Rows(0)("TC_TERRITORY"))
        End If

    End Sub
    Public Sub savePoly(ByVal poly As List(Of PointLatLng), ByVal outl_name As String)

        Dim query As String


        Dim dt As DataTable


        query = "Select max(AREA_ID) from AREAS"

        dt = BD.QueryView(query)


        ' An empty AREAS gives a null max, which becomes 0, so the first id is 1.
        Dim Lastid As Integer = Class1.NZ(dt.Rows(0)(0), 0)
        Lastid = Lastid + 1


        Dim level1 As String = Replace(Replace(outl_name, "\", "\\"), "'", "''")


        BD.QueryInsert("insert into AREAS(AREA_ID, Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" & Lastid & ",1,'" & level1 & "','TC','',0)")
        Dim seq As Integer = 1
        For Each point As PointLatLng In poly
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & seq & "," & point.Lat & "," & point.Lng & "," & Lastid & ")")
            seq = seq + 1
        Next
        Dim sqlupdate As String
        ' The limit is raised so GROUP_CONCAT does not cut off the polygon text for large hulls.
        sqlupdate = "SET group_concat_max_len=4294967295;  " &
            "SET @ID=" & Lastid & "; " &
                     "Update AREAS  " &
                     "Set Bounds=( " &
                     "Select  " &
                      " ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon) ,'))' ) ) " &
                      " From(AREAS_COORDINATES) " &
                      " Where(AREA_ID = @ID) " &
                      " Group by  AREAS_COORDINATES.AREA_ID) " &
                      " where AREA_ID=@ID;"

        BD.ExecuteQuerytAlter(sqlupdate)
    End Sub
    Private Sub MyForm_MouseMove(sender As Object, e As MouseEventArgs)

        If TS_CKBX_ZOOMToolView.Checked Then

        Else
            Try
                ' Verificar si el control deseado es visible
                If TS_ZoomContol.Visible Then
                    ' Once shown, the toolbar stays visible only while the cursor is over it.
                    If TS_ZoomContol.Bounds.Contains(e.Location) Then
                        TS_ZoomContol.Visible = True
                    Else
                        TS_ZoomContol.Visible = False
                    End If

                Else
                    ' The toolbar appears when the cursor is within 2 pixels of the left edge.
                    If e.X < 2 Then
                        TS_ZoomContol.Visible = True
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
End Class
