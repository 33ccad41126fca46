' Stand-in for PowerPoint automation (CreateObject("PowerPoint.Application"), not available here):
' there is no COM, so the program's late-bound calls land on these classes (found by ProgId). They
' hold the slides, titles and pasted pictures in memory only; nothing is shown or written.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    <ProgId("PowerPoint.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public Property WindowState As Integer
        Public ReadOnly Property Presentations As New Presentations()

        ''' <summary>
        ''' This does nothing, and the presentations stay in memory with this object.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Presentations
        Private ReadOnly items As New List(Of Presentation)

        Public Function Add(Optional withWindow As Object = Nothing) As Presentation
            Dim p As New Presentation()
            items.Add(p)
            Return p
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    Public Class Presentation
        Public ReadOnly Property Slides As New Slides()
        Public ReadOnly Property PageSetup As New PageSetup()

        ''' <summary>Fails, as PowerPoint does, when the template file is missing; otherwise keeps the default design.</summary>
        Public Sub ApplyTemplate(fileName As String)
            Dim path = fileName.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Template not found.", fileName)
        End Sub
    End Class

    ''' <summary>Points; 16:9.</summary>
    Public Class PageSetup
        Public Property SlideWidth As Single = 960
        Public Property SlideHeight As Single = 540
    End Class

    Public Class Slides
        Private ReadOnly items As New List(Of Slide)

        ''' <summary>Layout 12 is blank; any other layout gets a title placeholder as Shapes(1).</summary>
        Public Function Add(Index As Integer, Layout As Integer) As Slide
            ' Only a title placeholder is made. PowerPoint's layouts such as ppLayoutText also add
            ' body placeholders, so Shapes(2) exists there but not here.
            Dim s As New Slide(Layout <> 12)
            ' An Index out of range is clamped to the first or last place, where PowerPoint raises
            ' an error.
            items.Insert(Math.Max(0, Math.Min(Index - 1, items.Count)), s)
            Return s
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Slide
            Get
                Return items(index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    Public Class Slide
        Public ReadOnly Property Shapes As New Shapes()

        Friend Sub New(withTitle As Boolean)
            If withTitle Then Shapes.Title = Shapes.AddShape(50, 20, 860, 80)
        End Sub
    End Class

    Public Class Shapes
        Private ReadOnly items As New List(Of Shape)

        Public Property Title As Shape

        Default Public ReadOnly Property Item(index As Integer) As Shape
            Get
                Return items(index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Friend Function AddShape(left As Single, top As Single, width As Single, height As Single) As Shape
            Dim s As New Shape With {.Left = left, .Top = top}
            s.SetSize(width, height)
            items.Add(s)
            Return s
        End Function

        ''' <summary>Adds a picture shape the size of the clipboard image (96 dpi), or 480 x 270 points when there is none.</summary>
        Public Function PasteSpecial(Optional DataType As Integer = 0, Optional Link As MsoTriState = MsoTriState.msoFalse) As Shape
            ' DataType and Link are ignored, and the shape holds no picture. Only the shape's size
            ' follows the clipboard.
            Dim w As Single = 480, h As Single = 270
            Try
                Using img = System.Windows.Forms.Clipboard.GetImage()
                    If img IsNot Nothing Then
                        w = img.Width * 0.75F
                        h = img.Height * 0.75F
                    End If
                End Using
            Catch
            End Try
            Return AddShape(0, 0, w, h)
        End Function
    End Class

    Public Class Shape
        Private w, h As Single

        Public Property Left As Single
        Public Property Top As Single
        Public Property LockAspectRatio As MsoTriState = MsoTriState.msoFalse
        Public ReadOnly Property TextFrame As New TextFrame()

        Friend Sub SetSize(width As Single, height As Single)
            w = width
            h = height
        End Sub

        Private ReadOnly Property Locked As Boolean
            Get
                Return LockAspectRatio <> MsoTriState.msoFalse AndAlso w > 0 AndAlso h > 0
            End Get
        End Property

        ''' <summary>With the aspect ratio locked, a new width scales the height too (and the other way round).</summary>
        Public Property Width As Single
            Get
                Return w
            End Get
            Set(value As Single)
                If Locked Then h = h * value / w
                w = value
            End Set
        End Property

        Public Property Height As Single
            Get
                Return h
            End Get
            Set(value As Single)
                If Locked Then w = w * value / h
                h = value
            End Set
        End Property
    End Class

    Public Class TextFrame
        Public ReadOnly Property TextRange As New TextRange()
    End Class

    Public Class TextRange
        Public Property Text As String = ""
        Public ReadOnly Property Font As New Font()
    End Class

    Public Class Font
        Public Property Name As String = "Calibri"
        Public Property Size As Single = 18
        Public Property Bold As MsoTriState = MsoTriState.msoFalse
        Public Property Shadow As MsoTriState = MsoTriState.msoFalse
        Public ReadOnly Property Color As New ColorFormat()
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
    End Class

End Namespace
