' Draws a GMap.NET map marker: a dashed blue 24-pixel square near its point, with one caption box
' above it and one to its right. Color_Tranp_Code picks the tint of the right-hand box. The two
' captions and the code are saved and restored through custom serialization. The pen and inner
' marker are not serialized and are released in Dispose.
Imports GMap.NET
Imports System.Drawing.Drawing2D
Imports System.Runtime.Serialization
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
<Serializable>
Public Class BGGmapMarkerRect
    Inherits GMapMarker

    ''' <summary>
    ''' Not serialized; on deserialization this initializer runs again and rebuilds the default
    ''' dashed blue pen.
    ''' </summary>
    <NonSerialized>
    Public Pen As Pen = New Pen(Brushes.Blue, 5) With {
        .DashStyle = DashStyle.Dash
    }

    <NonSerialized>
    Public InnerMarker As GMarkerGoogle
    Public Captions_TOP As String = ""
    Public Captions_BOT As String = ""
    ''' <summary>
    ''' 1 gives a faint red fill behind Captions_TOP, 2 a faint blue, and any other value
    ''' half-transparent white.
    ''' </summary>
    Public Color_Tranp_Code As Integer = 0


    Public Sub New(p As PointLatLng)
        MyBase.New(p)
        Size = New System.Drawing.Size(24, 24)
        ' Offset is (-14, -14), so the square spans 14 pixels before to 10 after the point on each
        ' axis and its center sits 2 pixels up and left of it.
        Offset = New Point(-Size.Width \ 2 - 2, -Size.Height \ 2 - 2)
    End Sub


    Public Overrides Sub OnRender(g As Graphics)

        Dim SF As Font = New System.Drawing.Font("ARIAL", 10, System.Drawing.FontStyle.Bold)
        Dim SF2 As Font = New System.Drawing.Font("ARIAL", 10, System.Drawing.FontStyle.Bold)
        Dim SB_RED As SolidBrush = New System.Drawing.SolidBrush(Color.FromArgb(28, 255, 0, 0))
        Dim SB_BLu As SolidBrush = New System.Drawing.SolidBrush(Color.FromArgb(30, 0, 0, 255))
        Dim SB_White As SolidBrush = New System.Drawing.SolidBrush(Color.FromArgb(128, 255, 255, 255))
        Dim BCOL_R As SolidBrush
        If Color_Tranp_Code = 1 Then
            BCOL_R = SB_RED
        ElseIf Color_Tranp_Code = 2 Then
            BCOL_R = SB_BLu
        Else
            BCOL_R = SB_White
        End If

        Try
            g.DrawRectangle(Pen,
                            New Rectangle(LocalPosition.X, LocalPosition.Y,
                                          Size.Width, Size.Height))
            Dim Brush As SolidBrush = New SolidBrush(Color.Black)
            Dim StringF1 As New StringFormat()
            Dim StrF1siz As Size = g.MeasureString(Captions_BOT, SF).ToSize()
            Dim B1 As SolidBrush = New SolidBrush(Color.Gray)
            ' Captions_BOT sits just above the square and is centered on its left edge. For a
            ' 40-pixel-wide text: 40 + 24/10 = 42.4, rounded to 42.
            Dim R1 As New Rectangle(CInt(LocalPosition.X - StrF1siz.Width / 2), LocalPosition.Y - StrF1siz.Height,
                                        CInt(StrF1siz.Width + Size.Width / 10), StrF1siz.Height)
            Dim B2 As New SolidBrush(Color.WhiteSmoke)

            StringF1.Alignment = StringAlignment.Center
            ' This box always gets the white fill, whatever Color_Tranp_Code is.
            g.FillRectangle(SB_White, R1)
            g.DrawString(Captions_BOT, SF, Brush, R1, StringF1)

            Dim SF_TOP As System.Drawing.Font = New System.Drawing.Font("ARIAL", 10, System.Drawing.FontStyle.Bold)

            StrF1siz = g.MeasureString(Captions_TOP, SF_TOP).ToSize()
            ' Starts at the square's right edge, 10 pixels below its top, and is 8 pixels (24/3)
            ' wider than the text.
            Dim R2 As New Rectangle(CInt(LocalPosition.X + Size.Width), CInt(LocalPosition.Y + 10),
                                        CInt(StrF1siz.Width + Size.Width / 3), StrF1siz.Height)
            g.FillRectangle(BCOL_R, R2)
            ' The tinted box is filled even when Captions_TOP is empty; only the text is skipped.
            If Not Captions_TOP = "" Then g.DrawString(Captions_TOP, SF_TOP, Brush, R2, StringF1)

            SF_TOP.Dispose()
            B2.Dispose()
            B1.Dispose()
            StringF1.Dispose()
            Brush.Dispose()

        Catch ex As Exception
            ' A drawing error is swallowed, and the Graphics transform is reset for the markers
            ' drawn after it.
            g.ResetTransform()
        Finally
            ' These five objects are created on every render, so they are released here whether or
            ' not drawing succeeded.
            SF.Dispose()
            SF2.Dispose()
            SB_RED.Dispose()
            SB_BLu.Dispose()
            SB_White.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Setting each field to Nothing makes a second Dispose call skip it before the base cleanup.
    ''' </summary>
    Public Overrides Sub Dispose()

        If Pen IsNot Nothing Then

            Pen.Dispose()
            Pen = Nothing

        End If

        If InnerMarker IsNot Nothing Then

            InnerMarker.Dispose()
            InnerMarker = Nothing

        End If

        MyBase.Dispose()

    End Sub

    Protected Sub New(info As SerializationInfo, context As StreamingContext)
        MyBase.New(info, context)
        ' Only the three caption and color entries are read here; the base constructor handles the
        ' rest.
        For Each entry As SerializationEntry In info
            Select Case entry.Name
                Case "Captions_TOP"
                    Captions_TOP = CStr(entry.Value)
                Case "Captions_BOT"
                    Captions_BOT = CStr(entry.Value)
                Case "Color_Tranp_Code"
                    Color_Tranp_Code = CInt(entry.Value)
            End Select
        Next
    End Sub

    Public Overrides Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
        MyBase.GetObjectData(info, context)
        ' These names must match the Case labels in the deserializing constructor, or the value is
        ' lost on reload.
        info.AddValue("Captions_TOP", Captions_TOP)
        info.AddValue("Captions_BOT", Captions_BOT)
        info.AddValue("Color_Tranp_Code", Color_Tranp_Code)
    End Sub

End Class
