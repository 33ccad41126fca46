' Used by the photo and street-view forms: a picture viewer with zoom (buttons and
' mouse wheel), drag to pan, stretch-to-fit and rotate/flip.
Imports System.ComponentModel

''' <summary>
''' Shows an image either scaled by a zoom factor and shifted by a pan offset, or fitted to the
''' client area. Setting Image, ZoomFactor, Origin or StretchImageToFit, or calling RotateFlip,
''' repaints through Invalidate, and OnPaint reads the current state each time. The wheel calls
''' ZoomIn or ZoomOut. A mouse-down with PanButton while PanMode is on starts a drag, each
''' mouse-move turns it into Origin changes, and mouse-up ends it. When Image is Nothing,
''' initialimage is drawn instead.
''' </summary>
Public Class ImageControl
    Inherits UserControl

    Private _image As Image
    Private _zoom As Double = 1.0
    Private _origin As Point
    Private _dragFrom As Point
    Private _dragging As Boolean

    Public Property initialimage As Image
    Public Property PanButton As MouseButtons = MouseButtons.Left
    Public Property PanMode As Boolean = True
    Public Property ScrollbarsVisible As Boolean = True
    Public Property ZoomOnMouseWheel As Boolean = True

    Public Sub New()
        DoubleBuffered = True
        BackColor = Color.White
    End Sub

    <DefaultValue(GetType(Image), Nothing)>
    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
            ' A new image starts unpanned at its top-left corner, but the current zoom is kept.
            _origin = Point.Empty
            Invalidate()
        End Set
    End Property

    Public Property ZoomFactor As Double
        Get
            Return _zoom
        End Get
        Set(ByVal value As Double)
            ' Repeated ZoomIn from 1 reaches 18.19 after 13 steps, and the 14th step (22.7) is
            ' clamped to 20.
            _zoom = Math.Max(0.05, Math.Min(20, value))
            Invalidate()
        End Set
    End Property

    Public Property Origin As Point
        Get
            Return _origin
        End Get
        Set(ByVal value As Point)
            _origin = value
            Invalidate()
        End Set
    End Property

    Private _stretch As Boolean
    Public Property StretchImageToFit As Boolean
        Get
            Return _stretch
        End Get
        Set(ByVal value As Boolean)
            _stretch = value
            Invalidate()
        End Set
    End Property

    Public Sub ZoomIn()
        ZoomFactor = _zoom * 1.25
    End Sub

    Public Sub ZoomOut()
        ZoomFactor = _zoom / 1.25
    End Sub

    Public Sub RotateFlip(ByVal how As RotateFlipType)
        If _image Is Nothing Then Exit Sub
        ' Image.RotateFlip changes the bitmap object itself, so any other holder of the same Image
        ' sees the rotation too.
        _image.RotateFlip(how)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim img As Image = If(_image, initialimage)
        If img Is Nothing Then Exit Sub
        If _stretch Then
            ' The smaller ratio makes the whole image fit and keeps its aspect. Example: 400x200
            ' in a 200x200 client gives f = min(0.5, 1) = 0.5, drawn 200x100; zoom and Origin are
            ' ignored.
            Dim f As Double = Math.Min(ClientSize.Width / img.Width, ClientSize.Height / img.Height)
            e.Graphics.DrawImage(img, 0, 0, CInt(img.Width * f), CInt(img.Height * f))
        Else
            e.Graphics.DrawImage(img, -_origin.X, -_origin.Y, CInt(img.Width * _zoom), CInt(img.Height * _zoom))
        End If
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If Not ZoomOnMouseWheel Then Exit Sub
        If e.Delta > 0 Then ZoomIn() Else ZoomOut()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        If PanMode AndAlso e.Button = PanButton Then
            _dragging = True
            _dragFrom = e.Location
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Not _dragging Then Exit Sub
        ' Dragging 10 pixels right lowers Origin.X by 10, so the image, drawn at -Origin.X,
        ' follows the mouse. Resetting _dragFrom makes each move apply only its own delta.
        _origin = New Point(_origin.X - (e.X - _dragFrom.X), _origin.Y - (e.Y - _dragFrom.Y))
        _dragFrom = e.Location
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        _dragging = False
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Invalidate()
    End Sub
End Class
