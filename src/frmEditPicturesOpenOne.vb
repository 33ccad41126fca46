' Opened from frmViewPicturesByQuery by a double-click on a photo cell: setPic(value)
' shows that photo (an Image, image bytes or a file path) in a zoomable ImageControl.
Imports System.IO

Public Class frmEditPicturesOpenOne

    Public Sub setPic(ByVal pic As Object)
        If TypeOf pic Is Image Then
            ImageControl1.Image = CType(pic, Image)
        ElseIf TypeOf pic Is Byte() Then
            ImageControl1.Image = Image.FromStream(New MemoryStream(CType(pic, Byte())))
        ElseIf TypeOf pic Is String AndAlso File.Exists(CStr(pic)) Then
            ImageControl1.Image = Image.FromFile(CStr(pic))
        End If
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        ImageControl1.ZoomIn()
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        ImageControl1.ZoomOut()
    End Sub
End Class
