Imports System.Drawing
Imports System.Runtime.Serialization
Imports System.Security.Permissions
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

''' <summary>
''' Marker that delegates drawing to an inner GMarkerGoogle created at the same point and writes a
''' black caption under it.
''' </summary>
Public Class GmapMarkerWithLabel
    Inherits GMapMarker
    Private font As New Font("Arial", 14)

    Private innerMarker As GMarkerGoogle

    Public myCaption As String

    Public Sub New(p As PointLatLng, caption As String, type As GMarkerGoogleType)
        MyBase.New(p)
        innerMarker = New GMarkerGoogle(p, type)
        myCaption = caption
    End Sub

    Public Overrides Sub OnRender(g As Graphics)
        If innerMarker IsNot Nothing Then
            innerMarker.OnRender(g)
            ' The caption is placed at the fixed point (0, inner marker height) in g's current
            ' coordinates, not offset by this marker's LocalPosition.
            g.DrawString(myCaption, font, Brushes.Black, New PointF(0, innerMarker.Size.Height))
        End If
    End Sub

    Public Overrides Sub Dispose()
        If innerMarker IsNot Nothing Then
            innerMarker.Dispose()
            innerMarker = Nothing
        End If

        If font IsNot Nothing Then
            font.Dispose()
            font = Nothing
        End If

        MyBase.Dispose()
    End Sub

    Private Sub GetObjectData(info As SerializationInfo, context As StreamingContext)
        MyBase.GetObjectData(info, context)
    End Sub

    ''' <summary>
    ''' Deserialization restores only base state. The font field initializer runs again, but
    ''' innerMarker stays Nothing, so OnRender draws nothing.
    ''' </summary>
    Protected Sub New(info As SerializationInfo, context As StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
