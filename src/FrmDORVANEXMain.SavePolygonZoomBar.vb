' Stores a drawn polygon as a new area row plus one ordered coordinate row per vertex, then has
' the database build that area's Bounds geometry from those rows. A map mouse-move handler shows
' the zoom control when the cursor nears the map's left edge and hides it once the cursor leaves
' the control, unless the zoom tool toggle is checked.
Imports GMap.NET

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Public Sub savePoly(ByVal poly As List(Of PointLatLng), ByVal outl_name As String)

        Dim query As String


        Dim dt As DataTable


        query = "Select max(AREA_ID) from AREAS"

        dt = BD.QueryView(query)


        ' The new area ID is one above the current maximum; with a maximum of 41, the area and all
        ' its coordinates get ID 42.
        Dim Lastid As Integer = Class1.NZ(dt.Rows(0)(0), 0)
        Lastid = Lastid + 1


        ' Backslashes and single quotes are doubled so the name survives inside a quoted SQL
        ' literal, e.g. O'Hara becomes O''Hara.
        Dim level1 As String = Replace(Replace(outl_name, "\", "\\"), "'", "''")


        BD.QueryInsert("insert into AREAS(AREA_ID, Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" & Lastid & ",1,'" & level1 & "','TC','',0)")
        Dim seq As Integer = 1
        For Each point As PointLatLng In poly
            ' Invariant culture keeps a period as decimal separator, so 40.5 is never written 40,5
            ' and split into extra values; seq records vertex order.
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & seq & "," & point.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & point.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Lastid & ")")
            seq = seq + 1
        Next
        Dim sqlupdate As String
        ' The concatenation limit is raised so large polygons are not cut short; vertices are
        ' joined as "Lat Lon" pairs in seqNum order into polygon text.
        sqlupdate = "SET group_concat_max_len=4294967295;  " &
            "SET @ID=" & Lastid & "; " &
                     "Update AREAS  " &
                     "Set Bounds=( " &
                     "Select  " &
                      " ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY seqNum) ,'))' ) ) " &
                      " From(AREAS_COORDINATES) " &
                      " Where(AREA_ID = @ID) " &
                      " Group by  AREAS_COORDINATES.AREA_ID) " &
                      " where AREA_ID=@ID;"

        BD.ExecuteQuerytAlter(sqlupdate)
    End Sub
    Private Sub MyForm_MouseMove(sender As Object, e As MouseEventArgs) Handles DORVANEXMap.MouseMove

        ' While the zoom tool toggle is checked, the control's visibility is left untouched.
        If TS_CKBX_ZOOMToolView.Checked Then

        Else
            Try
                ' Verificar si el control deseado es visible
                If TS_ZoomContol.Visible Then
                    If TS_ZoomContol.Bounds.Contains(e.Location) Then
                        TS_ZoomContol.Visible = True
                    Else
                        TS_ZoomContol.Visible = False
                    End If

                Else
                    ' Only the leftmost two pixel columns (X of 0 or 1) reveal the hidden control.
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
