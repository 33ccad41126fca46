' Opened from the main form's zone button, next to the price zones: lists ZONES
' (ZONE_ID, Zone_Name); names can be edited and new zones added, Save writes them back.
Public Class frmEditZone
    Private _tb As DataTable

    Private Sub frmEditZone_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _tb = QueryParams("Select ZONE_ID, Zone_Name From ZONES Order by ZONE_ID")
            _tb.Columns("ZONE_ID").ReadOnly = False
            dgvZones.DataSource = _tb
            dgvZones.Columns("ZONE_ID").ReadOnly = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            dgvZones.EndEdit()
            For Each r As DataRow In _tb.Rows
                Select Case r.RowState
                    Case DataRowState.Modified
                        ExecParams("Update ZONES Set Zone_Name = @p0 Where ZONE_ID = @p1", r("Zone_Name"), r("ZONE_ID"))
                    Case DataRowState.Added
                        Dim id As Integer = CInt(QueryParams("Select IFNULL(Max(ZONE_ID),0)+1 From ZONES").Rows(0)(0))
                        ExecParams("Insert into ZONES (ZONE_ID, Zone_Name) values (@p0, @p1)", id, Class1.NZ(r("Zone_Name"), ""))
                End Select
            Next
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
