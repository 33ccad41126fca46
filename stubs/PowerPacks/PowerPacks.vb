' Stand-in for Microsoft.VisualBasic.PowerPacks (not served here): a ShapeContainer control that draws
' the rectangle and line shapes it hosts, and PrintForm, which prints the form's image (DrawToBitmap).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>A control that hosts shapes and paints them, in the order they were added.</summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A shape drawn by its ShapeContainer; not a Control.</summary>
    Public MustInherit Class Shape
        Inherits Component

        Private _location As Point
        Private _size As Size = New Size(75, 23)

        Public Property Name As String
        Public Property Parent As ShapeContainer
        Public Property BorderColor As Color = SystemColors.WindowText

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class RectangleShape
        Inherits Shape

        Friend Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, New Rectangle(Location, Size))
            End Using
        End Sub
    End Class

    ''' <summary>A line from the top-left to the bottom-right corner of its bounds.</summary>
    Public Class LineShape
        Inherits Shape

        Friend Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor)
                ' The line runs from Location to Location + Size. PowerPacks' LineShape is instead
                ' placed by its X1, Y1, X2 and Y2 end points.
                g.DrawLine(p, Location, Location + Size)
            End Using
        End Sub
    End Class

End Namespace

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    ''' <summary>Prints an image of Form (taken with DrawToBitmap) through a PrintDocument.</summary>
    Public Class PrintForm
        Inherits Component

        Public Property Form As Form
        Public Property DocumentName As String = "document"
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings = New PrinterSettings()
        Public Property PrintFileName As String

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub Print()
            If Form Is Nothing Then Return
            Using bmp As New Bitmap(Math.Max(1, Form.ClientSize.Width), Math.Max(1, Form.ClientSize.Height))
                Form.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                Using doc As New PrintDocument()
                    doc.DocumentName = DocumentName
                    If PrinterSettings IsNot Nothing Then doc.PrinterSettings = PrinterSettings
                    If PrintAction = PrintAction.PrintToFile Then
                        doc.PrinterSettings.PrintToFile = True
                        doc.PrinterSettings.PrintFileName = PrintFileName
                    End If
                    AddHandler doc.PrintPage, Sub(s, e) e.Graphics.DrawImage(bmp, e.MarginBounds.Location)
                    If PrintAction = PrintAction.PrintToPreview Then
                        Using dlg As New PrintPreviewDialog()
                            dlg.Document = doc
                            dlg.ShowDialog()
                        End Using
                    Else
                        doc.Print()
                    End If
                End Using
            End Using
        End Sub
    End Class

End Namespace
