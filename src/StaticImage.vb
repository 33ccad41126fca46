' Opened from the main form's static image button: INI(map) takes a picture of the
' map as it is shown; the picture can be saved as PNG or copied to the clipboard.
Imports GMap.NET.WindowsForms

Public Class StaticImage

    Public Sub INI(ByVal map As GMapControl)
        PictureBox1.Image = map.ToImage()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If PictureBox1.Image Is Nothing Then Exit Sub
        Using dlg As New SaveFileDialog With {.Filter = "PNG image (*.png)|*.png", .FileName = "map.png"}
            If dlg.ShowDialog(Me) = DialogResult.OK Then PictureBox1.Image.Save(dlg.FileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        If PictureBox1.Image IsNot Nothing Then Clipboard.SetImage(PictureBox1.Image)
    End Sub
End Class
