Imports System.Drawing.Drawing2D
Imports System.Runtime.Serialization
Imports GMap.NET
Imports GMap.NET.WindowsForms

Namespace MYBCG.NET
    ''' <summary>
    ''' Tooltip drawn as a rounded balloon around the marker's ToolTipText, with a small tail below
    ''' its bottom-left corner and an optional picture underneath.
    ''' </summary>
    <Serializable>
    Public Class DORVANEXBaloonToolTip : Inherits GMapToolTip
        Private myDORVANEX_Image As Image
        Public Radius As Single = 10.0F
        ''' <summary>
        ''' One pen shared by all instances: navy at alpha 140, 3 pixels wide, with a round anchor
        ''' at its start.
        ''' </summary>
        Private Shared ReadOnly DefaultStroke As Pen

        Shared Sub New()
            DefaultStroke = New Pen(Color.FromArgb(140, Color.Navy)) With {
                .Width = 3.0F
            }
            DefaultStroke.StartCap = LineCap.RoundAnchor
        End Sub

        Public Sub New(marker As GMapMarker, myDORVANEX_Image1 As Image)
            MyBase.New(marker)
            Stroke = DefaultStroke
            ' A transparent fill leaves only the outline visible over the map.
            Fill = Brushes.Transparent
            myDORVANEX_Image = myDORVANEX_Image1
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            If Marker Is Nothing Then
                Return
            End If

            Dim font As New Font("ARIAL", 12, FontStyle.Bold)
            Dim size As Size = g.MeasureString(Marker.ToolTipText, font).ToSize()
            ' Beware of the GDI+ bug that lets DrawString draw outside of the clipping
            ' region if the string ends with any spaces. https://support.microsoft.com/en-us/kb/814675
            Dim rect As New Rectangle(Marker.ToolTipPosition.X, Marker.ToolTipPosition.Y - size.Height,
                                  size.Width + TextPadding.Width, size.Height + TextPadding.Height)
            ' rect has its bottom-left at the marker's ToolTipPosition and is the measured text
            ' size plus TextPadding; this line then shifts it by Offset.
            rect.Offset(Offset.X, Offset.Y)

            Using rp As New GraphicsPath()

                ' The path starts on the bottom edge 2*Radius from the left and runs down to the
                ' tail tip and back up. It then goes around the rounded corners: bottom-left,
                ' top-left, top-right, bottom-right. CloseFigure joins it back along the bottom
                ' edge. With Radius 10 the tail tip sits 10 pixels below the box at X+10.
                rp.AddLine(rect.X + 2.0F * Radius, rect.Y + rect.Height, rect.X + Radius, rect.Y + rect.Height + Radius)
                rp.AddLine(rect.X + Radius, rect.Y + rect.Height + Radius, rect.X + Radius, rect.Y + rect.Height)
                rp.AddArc(rect.X, rect.Y + rect.Height - Radius * 2.0F, Radius * 2.0F, Radius * 2.0F, 90, 90)

                rp.AddLine(rect.X, rect.Y + rect.Height - Radius * 2.0F, rect.X, rect.Y + Radius)
                rp.AddArc(rect.X, rect.Y, Radius * 2.0F, Radius * 2.0F, 180, 90)

                rp.AddLine(rect.X + Radius, rect.Y, rect.X + rect.Width - Radius * 2.0F, rect.Y)
                rp.AddArc(rect.X + rect.Width - Radius * 2.0F, rect.Y, Radius * 2.0F, Radius * 2.0F, 270, 90)

                rp.AddLine(rect.X + rect.Width, rect.Y + Radius, rect.X + rect.Width, rect.Y + rect.Height - Radius * 2.0F)
                rp.AddArc(rect.X + rect.Width - Radius * 2.0F, rect.Y + rect.Height - Radius * 2.0F, Radius * 2.0F, Radius * 2.0F, 0, 90)
                rp.CloseFigure()

                g.FillPath(Fill, rp)
                g.DrawPath(Stroke, rp)
            End Using

            g.DrawString(Marker.ToolTipText, font, Foreground, rect, Format)
            font.Dispose()

            Dim p As Image = myDORVANEX_Image

            If p IsNot Nothing Then


                ' The picture is always scaled to 240x240, starting 5 pixels below the text box's
                ' bottom-left corner.
                Dim Prect = New Rectangle With {
                    .Width = 240,
                     .Height = 240,
                     .Location = New Point(rect.Left, rect.Bottom + 5)
                }

                g.DrawImage(p, Prect)
            End If
        End Sub

        ''' <summary>
        ''' Restores Radius, falling back to 10. The picture is not restored, so a deserialized
        ''' tooltip draws text only.
        ''' </summary>
        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
            Radius = info.GetStruct("Radius", 10.0F)
        End Sub
    End Class
End Namespace
