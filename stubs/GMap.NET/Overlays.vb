' Stand-in for GMap.NET (not served here): overlays, markers, polygons, routes and tooltips.
' Real geometry (point in polygon, distances in km); drawing is plain GDI+ on the map control.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports GMap.NET.ObjectModel
Imports GMap.NET.WindowsForms.ToolTips

Namespace GMap.NET.ObjectModel
    ''' <summary>
    ''' Adds nothing to ObservableCollection in this stub, so CollectionChanged handlers run on
    ''' whichever thread changes the collection, unlike GMap.NET, whose version passes the event to
    ''' the UI thread of the handler's control.
    ''' </summary>
    Public Class ObservableCollectionThreadSafe(Of T)
        Inherits ObservableCollection(Of T)
    End Class
End Namespace

Namespace GMap.NET.WindowsForms

    Public Enum MarkerTooltipMode
        OnMouseOver
        Never
        Always
    End Enum

    Public Enum HelperLineOptions
        DontShow
        DontShowHelperLines = DontShow
        ShowAlways
        ShowOnModifierKey
    End Enum

    Public Enum ScaleModes
        [Integer]
        Fractional
    End Enum

    ''' <summary>A named layer of markers, polygons and routes drawn by its control.</summary>
    Public Class GMapOverlay
        Implements IDisposable
        Public Property Id As String
        Public Property Tag As Object
        Public ReadOnly Markers As New ObservableCollectionThreadSafe(Of GMapMarker)
        Public ReadOnly Polygons As New ObservableCollectionThreadSafe(Of GMapPolygon)
        Public ReadOnly Routes As New ObservableCollectionThreadSafe(Of GMapRoute)
        Private _control As GMapControl
        Private _visible As Boolean = True

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(id As String)
            Me.Id = id
            AddHandler Markers.CollectionChanged, AddressOf ItemsChanged
            AddHandler Polygons.CollectionChanged, AddressOf ItemsChanged
            AddHandler Routes.CollectionChanged, AddressOf ItemsChanged
        End Sub

        Public Property Control As GMapControl
            Get
                Return _control
            End Get
            Friend Set(value As GMapControl)
                _control = value
                UpdateLocals()
            End Set
        End Property

        Public Property IsVisibile As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _control IsNot Nothing Then _control.Redraw()
            End Set
        End Property

        Public Property IsVisible As Boolean
            Get
                Return IsVisibile
            End Get
            Set(value As Boolean)
                IsVisibile = value
            End Set
        End Property

        Private Sub ItemsChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
            If e.NewItems IsNot Nothing Then
                For Each o In e.NewItems
                    If TypeOf o Is GMapMarker Then CType(o, GMapMarker).Overlay = Me
                    If TypeOf o Is GMapPolygon Then CType(o, GMapPolygon).Overlay = Me
                    If TypeOf o Is GMapRoute Then CType(o, GMapRoute).Overlay = Me
                    If _control IsNot Nothing Then _control.UpdateLocal(o)
                Next
            End If
            If _control IsNot Nothing Then _control.Redraw()
        End Sub

        Friend Sub UpdateLocals()
            If _control Is Nothing Then Return
            For Each m In Markers.ToArray() : _control.UpdateLocal(m) : Next
            For Each p In Polygons.ToArray() : _control.UpdateLocal(p) : Next
            For Each r In Routes.ToArray() : _control.UpdateLocal(r) : Next
        End Sub

        Public Sub Clear()
            Markers.Clear() : Polygons.Clear() : Routes.Clear()
        End Sub

        Public Overridable Sub OnRender(g As Graphics)
            If _control Is Nothing Then Return
            If _control.PolygonsEnabled Then
                For Each p In Polygons.ToArray()
                    If p.IsVisible Then p.OnRender(g)
                Next
            End If
            If _control.RoutesEnabled Then
                For Each r In Routes.ToArray()
                    If r.IsVisible Then r.OnRender(g)
                Next
            End If
            If _control.MarkersEnabled Then
                Dim ms = Markers.ToArray()
                For Each m In ms
                    If m.IsVisible Then m.OnRender(g)
                Next
                For Each m In ms
                    If m.IsVisible AndAlso m.ToolTip IsNot Nothing AndAlso Not String.IsNullOrEmpty(m.ToolTipText) AndAlso
                       (m.ToolTipMode = MarkerTooltipMode.Always OrElse (m.ToolTipMode = MarkerTooltipMode.OnMouseOver AndAlso m.IsMouseOver)) Then
                        m.ToolTip.OnRender(g)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' In this stub, disposal only empties the three collections and never calls Dispose on the
        ''' markers, polygons or routes, whereas GMap.NET disposes each item before clearing.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Clear()
        End Sub
    End Class

    ''' <summary>A point on the map drawn at LocalPosition (its local pixel plus Offset), Size wide.</summary>
    <Serializable>
    Public Class GMapMarker
        Implements ISerializable, IDisposable
        Private _position As PointLatLng
        Private _local As Point
        Public Property Offset As Point
        Public Property Size As Size
        Public Property Tag As Object
        Public Property ToolTip As GMapToolTip
        Private _tipText As String
        ''' <summary>Setting a text gives the marker a rounded tooltip when it has none.</summary>
        Public Property ToolTipText As String
            Get
                Return _tipText
            End Get
            Set(value As String)
                _tipText = value
                If ToolTip Is Nothing AndAlso Not String.IsNullOrEmpty(value) Then ToolTip = New GMapRoundedToolTip(Me)
            End Set
        End Property
        Public Property ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        Public Property IsVisible As Boolean = True
        Public Property IsHitTestVisible As Boolean = True
        Public Property DisableRegionCheck As Boolean
        Public Property IsMouseOver As Boolean
        Public Property Overlay As GMapOverlay

        Public Sub New(pos As PointLatLng)
            _position = pos
            ToolTip = New GMapRoundedToolTip(Me)
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            _position = info.GetStruct("Position", PointLatLng.Empty)
            ToolTipText = info.GetString("ToolTipText")
            ToolTipMode = CType(info.GetInt32("ToolTipMode"), MarkerTooltipMode)
            IsVisible = info.GetBoolean("Visible")
            ToolTip = New GMapRoundedToolTip(Me)
        End Sub

        Public Overridable Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
            info.AddValue("Position", _position)
            info.AddValue("ToolTipText", ToolTipText)
            info.AddValue("ToolTipMode", CInt(ToolTipMode))
            info.AddValue("Visible", IsVisible)
        End Sub

        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                If Overlay IsNot Nothing AndAlso Overlay.Control IsNot Nothing Then
                    Overlay.Control.UpdateLocal(Me)
                    Overlay.Control.Redraw()
                End If
            End Set
        End Property

        Public Property LocalPosition As Point
            Get
                Return _local
            End Get
            Set(value As Point)
                _local = value
            End Set
        End Property

        ''' <summary>The marker's own point (local position without the offset).</summary>
        Public ReadOnly Property ToolTipPosition As Point
            Get
                Return New Point(_local.X - Offset.X, _local.Y - Offset.Y)
            End Get
        End Property

        Public ReadOnly Property LocalArea As Rectangle
            Get
                Return New Rectangle(_local, Size)
            End Get
        End Property

        Public Overridable Sub OnRender(g As Graphics)
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>A closed area; Distance is its perimeter in km, IsInside tests a point against it.</summary>
    <Serializable>
    Public Class GMapPolygon
        Inherits MapRoute
        Implements IDisposable
        Public Stroke As Pen = New Pen(Color.FromArgb(155, Color.MidnightBlue), 5)
        Public Fill As Brush = New SolidBrush(Color.FromArgb(155, Color.AliceBlue))
        Public ReadOnly LocalPoints As New List(Of GPoint)
        Public Property IsVisible As Boolean = True
        Public Property IsHitTestVisible As Boolean
        Public Property IsMouseOver As Boolean
        Public Property Overlay As GMapOverlay

        Public Sub New(points As List(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub

        Public Overrides ReadOnly Property Distance As Double
            Get
                Dim d = MyBase.Distance
                If Points.Count > 2 Then d += Geo.GetDistance(Points(Points.Count - 1), Points(0))
                Return d
            End Get
        End Property

        ''' <summary>Even-odd ray test in degrees.</summary>
        Public Function IsInside(p As PointLatLng) As Boolean
            Dim inside = False
            Dim n = Points.Count
            Dim j = n - 1
            For i As Integer = 0 To n - 1
                Dim a = Points(i), b = Points(j)
                If (a.Lat > p.Lat) <> (b.Lat > p.Lat) AndAlso
                   p.Lng < (b.Lng - a.Lng) * (p.Lat - a.Lat) / (b.Lat - a.Lat) + a.Lng Then inside = Not inside
                j = i
            Next
            Return inside
        End Function

        Friend Function LocalPointArray() As Point()
            Return LocalPoints.Select(Function(q) New Point(CInt(q.X), CInt(q.Y))).ToArray()
        End Function

        Public Overridable Sub OnRender(g As Graphics)
            Dim pts = LocalPointArray()
            If pts.Length < 2 Then Return
            If Fill IsNot Nothing AndAlso pts.Length > 2 Then g.FillPolygon(Fill, pts)
            If Stroke IsNot Nothing Then g.DrawPolygon(Stroke, pts)
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>A line through points; Distance is its length in km.</summary>
    <Serializable>
    Public Class GMapRoute
        Inherits MapRoute
        Implements IDisposable
        Public Stroke As Pen = New Pen(Color.FromArgb(144, Color.MidnightBlue), 5)
        Public ReadOnly LocalPoints As New List(Of GPoint)
        Public Property IsVisible As Boolean = True
        Public Property IsHitTestVisible As Boolean
        Public Property IsMouseOver As Boolean
        Public Property Overlay As GMapOverlay

        Public Sub New(name As String)
            MyBase.New(name)
        End Sub

        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub

        Public Overridable Sub OnRender(g As Graphics)
            If Stroke Is Nothing OrElse LocalPoints.Count < 2 Then Return
            g.DrawLines(Stroke, LocalPoints.Select(Function(q) New Point(CInt(q.X), CInt(q.Y))).ToArray())
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>A marker's text box, drawn above its point.</summary>
    <Serializable>
    Public Class GMapToolTip
        Implements ISerializable, IDisposable
        Public Marker As GMapMarker
        Public Offset As Point = New Point(14, -44)
        Public Font As Font = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold, GraphicsUnit.Pixel)
        Public Format As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        Public Fill As Brush = New SolidBrush(Color.FromArgb(222, Color.AliceBlue))
        Public Foreground As Brush = New SolidBrush(Color.Navy)
        Public Stroke As Pen = New Pen(Color.FromArgb(140, Color.MidnightBlue), 2)
        Public TextPadding As Size = New Size(10, 10)

        Public Sub New(marker As GMapMarker)
            Me.Marker = marker
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            Offset = info.GetStruct("Offset", New Point(14, -44))
            TextPadding = info.GetStruct("TextPadding", New Size(10, 10))
        End Sub

        Public Overridable Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
            info.AddValue("Offset", Offset)
            info.AddValue("TextPadding", TextPadding)
        End Sub

        Protected Function TextRect(g As Graphics) As Rectangle
            Dim s = g.MeasureString(Marker.ToolTipText, Font).ToSize()
            Dim r As New Rectangle(Marker.ToolTipPosition.X, Marker.ToolTipPosition.Y - s.Height,
                                   s.Width + TextPadding.Width, s.Height + TextPadding.Height)
            r.Offset(Offset.X, Offset.Y)
            Return r
        End Function

        Public Overridable Sub OnRender(g As Graphics)
            If Marker Is Nothing Then Return
            Dim r = TextRect(g)
            g.DrawLine(Stroke, Marker.ToolTipPosition.X, Marker.ToolTipPosition.Y, r.X, r.Y + r.Height \ 2)
            g.FillRectangle(Fill, r)
            g.DrawRectangle(Stroke, r)
            g.DrawString(Marker.ToolTipText, Font, Foreground, r, Format)
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.ToolTips

    <Serializable>
    Public Class GMapRoundedToolTip
        Inherits GMapToolTip
        Public Radius As Single = 10.0F

        Public Sub New(marker As GMapMarker)
            MyBase.New(marker)
            TextPadding = New Size(CInt(Radius), CInt(Radius))
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            If Marker Is Nothing Then Return
            Dim r = TextRect(g)
            Dim d = Math.Max(1.0F, Radius * 2)
            Using path As New GraphicsPath()
                path.AddArc(r.X, r.Y, d, d, 180, 90)
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
                g.DrawLine(Stroke, Marker.ToolTipPosition.X, Marker.ToolTipPosition.Y, r.X, r.Y + r.Height \ 2)
                g.FillPath(Fill, path)
                g.DrawPath(Stroke, path)
            End Using
            g.DrawString(Marker.ToolTipText, Font, Foreground, r, Format)
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.Markers

    ''' <summary>
    ''' This stub has only seven marker types; GMap.NET's enum has many more colours and shapes.
    ''' </summary>
    Public Enum GMarkerGoogleType
        none
        green
        blue_dot
        red_small
        red_big_stop
        black_small
        white_small
    End Enum

    ''' <summary>A pin drawn in the colour its type names (or a given bitmap), its tip on the point.</summary>
    <Serializable>
    Public Class GMarkerGoogle
        Inherits GMapMarker
        Public ReadOnly Type As GMarkerGoogleType
        Public Bitmap As Bitmap

        Public Sub New(p As PointLatLng, type As GMarkerGoogleType)
            MyBase.New(p)
            Me.Type = type
            Dim small = type.ToString().EndsWith("_small") OrElse type = GMarkerGoogleType.blue_dot
            Size = If(small, New Size(12, 20), If(type = GMarkerGoogleType.red_big_stop, New Size(32, 44), New Size(20, 34)))
            Offset = New Point(-Size.Width \ 2, -Size.Height)
        End Sub

        Public Sub New(p As PointLatLng, bitmap As Bitmap)
            MyBase.New(p)
            Me.Bitmap = bitmap
            Size = bitmap.Size
            Offset = New Point(-Size.Width \ 2, -Size.Height)
        End Sub

        Private Function PinColor() As Color
            Select Case Type
                Case GMarkerGoogleType.green : Return Color.LimeGreen
                Case GMarkerGoogleType.blue_dot : Return Color.RoyalBlue
                Case GMarkerGoogleType.black_small : Return Color.Black
                Case GMarkerGoogleType.white_small : Return Color.White
                Case Else : Return Color.Red
            End Select
        End Function

        ''' <summary>
        ''' In this stub, a pin of filled GDI+ shapes in a colour picked by type is drawn, unlike
        ''' GMap.NET, which draws the marker image bundled for each type.
        ''' </summary>
        Public Overrides Sub OnRender(g As Graphics)
            Dim x = LocalPosition.X, y = LocalPosition.Y, w = Size.Width, h = Size.Height
            If Bitmap IsNot Nothing Then
                g.DrawImage(Bitmap, x, y, w, h)
                Return
            End If
            Using b As New SolidBrush(PinColor())
                g.FillPolygon(b, {New Point(x + w \ 5, y + w \ 2 + w \ 4), New Point(x + w - w \ 5, y + w \ 2 + w \ 4), New Point(x + w \ 2, y + h)})
                g.FillEllipse(b, x, y, w - 1, w - 1)
                g.DrawEllipse(Pens.Black, x, y, w - 1, w - 1)
                g.FillEllipse(Brushes.Black, x + w \ 2 - w \ 8, y + w \ 2 - w \ 8, Math.Max(2, w \ 4), Math.Max(2, w \ 4))
            End Using
        End Sub

        Public Overrides Sub Dispose()
            Bitmap = Nothing
            MyBase.Dispose()
        End Sub
    End Class

    ''' <summary>A cross on the point; it takes no mouse hits.</summary>
    Public Class GMarkerCross
        Inherits GMapMarker
        Public Pen As Pen = New Pen(Brushes.Red, 1)

        Public Sub New(p As PointLatLng)
            MyBase.New(p)
            IsHitTestVisible = False
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            Dim p = ToolTipPosition
            g.DrawLine(Pen, p.X - 5, p.Y, p.X + 5, p.Y)
            g.DrawLine(Pen, p.X, p.Y - 5, p.X, p.Y + 5)
        End Sub
    End Class

End Namespace
