Imports System.Drawing
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms

Namespace DORVANEX.NET
    Public Class GMapMarkerGoogleRed
        Inherits GMapMarker

        Public Sub New(p As PointLatLng)
            MyBase.New(p)
            Size = New Size(My.Resources.GPS.Width, My.Resources.GPS.Height)
            ' Draws the shared image 10 pixels left of and 34 pixels above the marker's map
            ' position.
            Offset = New Point(-10, -34)
        End Sub

        ''' <summary>
        ''' Rotation in degrees for the red arrow. GDI+ rotates clockwise, so 0 points the arrow up
        ''' and 90 points it right; Nothing draws no arrow.
        ''' </summary>
        Public Bearing As Single?

        Private Shared ReadOnly GpsImage As Image = My.Resources.GPS

        ''' <summary>
        ''' Arrow outline around the origin, with its tip at (0, -20) and a notch at (0, 2). It is
        ''' drawn after the origin is translated to ToolTipPosition.
        ''' </summary>
        Private Shared ReadOnly Arrow As Point() = New Point() {
            New Point(-5, 5),
            New Point(0, -20),
            New Point(5, 5),
            New Point(0, 2)
        }

        Public Overrides Sub OnRender(g As Graphics)
            g.DrawImageUnscaled(GpsImage, Me.LocalPosition.X, Me.LocalPosition.Y)
            If (Bearing.HasValue) Then
                g.TranslateTransform(Me.ToolTipPosition.X, Me.ToolTipPosition.Y)
                g.RotateTransform(Bearing.Value)
                g.FillPolygon(Brushes.Red, Arrow)
                ' ResetTransform returns g to identity, discarding any transform it had before
                ' OnRender.
                g.ResetTransform()
            End If
            g.DrawImageUnscaled(GpsImage, Me.LocalPosition.X, Me.LocalPosition.Y)
        End Sub

        ''' <summary>
        ''' Rotates the whole surface by angle_deg, draws img with position and size multiplied by
        ''' scaleFactor, then rotates back by the same angle. The dx/dy correction is computed only
        ''' when ptImg differs from ptRot. ang_top_left stays 0 when ptRot.X is 0, avoiding a
        ''' division by zero. At angle 0 both corrections work out to 0, because cos(-a) equals
        ''' cos(a) and the sine terms cancel.
        ''' </summary>
        Protected Sub Rotate_Image(pe As Graphics, img As Image, ptImg As Point, ptRot As Point, angle_deg As Single, scaleFactor As Single)
            ' Given the center of rotation and the point
            ' where the image's top left corner will be,
            ' translate to find the image's left corner.
            Dim ang_top_left As Double = 0
            Dim radius As Double = 0
            Dim dx_center As Single = 0
            Dim dy_center As Single = 0

            ' Convert from degrees to radians.
            Dim angle_rad As Double = angle_deg * Math.PI / 180.0

            If ptImg <> ptRot Then

                If ptRot.X <> 0 Then
                    ang_top_left = Math.Atan(ptRot.Y / ptRot.X)
                End If

                radius = Math.Sqrt(ptRot.X * ptRot.X + ptRot.Y * ptRot.Y)

                dx_center = radius * (Math.Cos(angle_rad - ang_top_left) - Math.Cos(angle_rad) * Math.Cos(angle_rad + ang_top_left) - Math.Sin(angle_rad) * Math.Sin(angle_rad + ang_top_left))

                dy_center = radius * (Math.Sin(ang_top_left - angle_rad) + Math.Sin(angle_rad) * Math.Cos(angle_rad + ang_top_left) - Math.Cos(angle_rad) * Math.Sin(angle_rad + ang_top_left))
            End If

            ' Rotate the image and draw the results.
            pe.RotateTransform(angle_deg)
            pe.DrawImage(img, (ptImg.X + dx_center) * scaleFactor, (ptImg.Y + dy_center) * scaleFactor, img.Width * scaleFactor, img.Height * scaleFactor)

            ' Restore the RotateTransform.
            pe.RotateTransform(-angle_deg)
        End Sub
    End Class

End Namespace
