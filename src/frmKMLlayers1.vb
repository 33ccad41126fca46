' Opened from the main form's Load KML button: INI(map); opens KML files and draws
' their placemarks (polygons, lines, points) on KML_Overlay; Clear removes them.
Imports GMap.NET.WindowsForms

Public Class frmKMLlayers1
    Private _map As GMapControl

    Public Sub INI(ByVal map As GMapControl)
        _map = map
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        If _map Is Nothing Then Exit Sub
        Using dlg As New OpenFileDialog With {.Filter = "KML files (*.kml)|*.kml", .Multiselect = True}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            For Each f As String In dlg.FileNames
                Try
                    lstFiles.Items.Add(IO.Path.GetFileName(f) & " (" & Load_KML(_map, f) & ")")
                Catch ex As Exception
                    MsgBox(IO.Path.GetFileName(f) & ": " & ex.Message)
                End Try
            Next
        End Using
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        KML_Overlay.Clear()
        lstFiles.Items.Clear()
        If _map IsNot Nothing Then _map.Refresh()
    End Sub
End Class
