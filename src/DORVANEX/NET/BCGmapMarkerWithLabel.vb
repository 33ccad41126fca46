Imports System.Drawing
Imports System.Security.Permissions
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Namespace DORVANEX.NET
    ''' <summary>
    ''' Map marker that draws a supplied image at the image's own pixel size. When enabled, it also
    ''' draws a centred blue caption just above the image.
    ''' </summary>
    Public Class BCGmapMarkerWithLabel
        Inherits GMapMarker


        Public Property Image As Image
        Public Property Caption As String
        Private _font As Font
        Dim DsiplayTXT As Boolean

        ''' <summary>
        ''' myimage must not be Nothing, since its size sets the marker size. Offset moves the image
        ''' left by a sixth of its width: a 48-pixel-wide image gives Offset (-8, 0).
        ''' </summary>
        Public Sub New(p As GMap.NET.PointLatLng, myimage As Image, mycaptino As String, Display_text As Boolean)
            MyBase.New(p)

            Image = myimage
            MyBase.Size = New Size(myimage.Width, myimage.Height)

            MyBase.Offset = New Point(-MyBase.Size.Width / 6, 0)

            Caption = mycaptino
            DsiplayTXT = Display_text
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            If Image Is Nothing Then
                Return
            End If

            Try
                g.DrawImage(Image, LocalPosition.X, LocalPosition.Y, MyBase.Size.Width, MyBase.Size.Height)


                If DsiplayTXT = True Then

                    ' Created on the first captioned render and reused afterwards; Dispose
                    ' releases it.
                    If _font Is Nothing Then _font = New Font("Arial", 8)

                    'Measure Caption size
                    Dim size As Size = g.MeasureString(Caption, _font).ToSize()

                    ' Beware of the GDI+ bug that lets DrawString draw outside of the clipping
                    ' region if the string ends with any spaces. https://support.microsoft.com/en-us/kb/814675
                    Dim sb As New SolidBrush(Color.WhiteSmoke)
                    Dim brush1 As SolidBrush = New SolidBrush(Color.Blue)
                    Dim drawFormat As StringFormat = New StringFormat()
                    drawFormat.Alignment = StringAlignment.Center
                    Dim back As SolidBrush = New SolidBrush(Color.Gray)
                    ' The caption box sits directly above the marker's top-left corner. It is as
                    ' tall as the text and as wide as the text plus a tenth of the image width:
                    ' 60x13 text on a 48-pixel image gives a 65x13 box at Y-13.
                    Dim rect As New Rectangle(LocalPosition.X, LocalPosition.Y - size.Height, CInt(size.Width + MyBase.Size.Width / 10), size.Height)

                    'Draw Caption at above points
                    g.DrawString(Caption, _font, brush1, rect, drawFormat)
                    sb.Dispose()
                    brush1.Dispose()
                    drawFormat.Dispose()
                    back.Dispose()

                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Disposes the image passed to the constructor, so that image must not be shared with
        ''' other markers or used after this marker is disposed.
        ''' </summary>
        Public Overrides Sub Dispose()
            If Image IsNot Nothing Then
                Image.Dispose()
                Image = Nothing

            End If

            If _font IsNot Nothing Then
                _font.Dispose()
                _font = Nothing
            End If

            MyBase.Dispose()
        End Sub
    End Class
End Namespace
