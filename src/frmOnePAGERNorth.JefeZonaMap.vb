' Two form handlers. One adds a typed zone-chief name to the LK lookup table, reloads the combo
' box and selects the new name. The other centres the map on the current outlet's stored
' coordinates.
Imports MySql.Data.MySqlClient

Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Dim entrada As String
        entrada = InputBox("Escriba el nombre del nuevo jefe de zona", "Insertar Jefe de zona")

        ' InputBox returns an empty string on Cancel, so a cancel and a blank entry both stop
        ' here.
        If entrada = "" Then
            Exit Sub
        End If
        ' The new code is the group's highest BASE_CODE plus one; for example, 4 gives 5.
        Dim nc As Integer = NZ(BD.QueryView("select max(BASE_CODE) from LK where LK_GRP_NAME like 'JEFE_ZONA' ").Rows(0)(0), 0) + 1

        ' The name is escaped once and written to all three name columns.
        Dim entradaSql As String = MySqlHelper.EscapeString(entrada)
        BD.QueryInsert("insert into LK(`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`)VALUES ('JEFE_ZONA', " & nc & ", '" & entradaSql & "', '" & entradaSql & "', '" & entradaSql & "')")

        ' Each entry shows the current language's column, or CODE_NAME when that column is empty.
        Dim qStr As String = "select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"
        Utilities.FillComboBox(cboJefeZona, BD.QueryView(qStr), False, "")
        cboJefeZona.Text = entrada
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'busque la oficina actual y enfoque el mapa

        Dim dt As New DataTable
        Dim sQuery As String
        Dim dr As DataRow
        sQuery = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt = BD.queryDataTable(sQuery)
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)

            Try
                ' PointLatLng takes latitude first. A parse failure shows its message and leaves
                ' the map where it was.
                _myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End If
    End Sub

End Class
