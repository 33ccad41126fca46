' Stand-in for Syncfusion.Drawing (Syncfusion.Shared.Base, not served here): BrushInfo describes a solid,
' gradient or hatch fill and can make the matching System.Drawing brush.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Syncfusion.Drawing

    Public Enum GradientStyle
        None
        Vertical
        Horizontal
        ForwardDiagonal
        BackwardDiagonal
        Horizontal2 = 10
        Vertical2
        PathEllipse
        PathRectangle
    End Enum

    Public Enum BrushStyle
        Solid
        Gradient
        Pattern
        None
    End Enum

    Public Enum PatternStyle
        None = -1
        Horizontal = 0
        Vertical = 1
        ForwardDiagonal = 2
        BackwardDiagonal = 3
        Cross = 4
        DiagonalCross = 5
    End Enum

    Public Class BrushInfo
        Public ReadOnly Property Style As BrushStyle
        Public ReadOnly Property GradientStyle As GradientStyle
        Public ReadOnly Property PatternStyle As PatternStyle = PatternStyle.None
        Public ReadOnly Property BackColor As Color
        Public ReadOnly Property ForeColor As Color
        Public ReadOnly Property GradientColors As Color()

        Public Sub New()
            Style = BrushStyle.None
        End Sub
        Public Sub New(color As Color)
            Style = BrushStyle.Solid : BackColor = color : ForeColor = color
        End Sub
        Public Sub New(style As GradientStyle, color1 As Color, color2 As Color)
            Me.Style = BrushStyle.Gradient : GradientStyle = style
            BackColor = color1 : ForeColor = color2 : GradientColors = {color1, color2}
        End Sub
        Public Sub New(style As GradientStyle, colors As Color())
            Me.Style = BrushStyle.Gradient : GradientStyle = style : GradientColors = colors
            If colors IsNot Nothing AndAlso colors.Length > 0 Then BackColor = colors(0) : ForeColor = colors(colors.Length - 1)
        End Sub
        Public Sub New(style As GradientStyle, colors As BrushInfoColorArrayList)
            Me.New(style, colors.ToArray())
        End Sub
        ''' The same fill with the given alpha (0-255) applied to its colours.
        Public Sub New(alpha As Integer, brush As BrushInfo)
            Style = brush.Style : GradientStyle = brush.GradientStyle : PatternStyle = brush.PatternStyle
            BackColor = Color.FromArgb(alpha, brush.BackColor) : ForeColor = Color.FromArgb(alpha, brush.ForeColor)
            If brush.GradientColors IsNot Nothing Then GradientColors = brush.GradientColors.Select(Function(c) Color.FromArgb(alpha, c)).ToArray()
        End Sub
        Public Sub New(pattern As PatternStyle, foreColor As Color, backColor As Color)
            Style = BrushStyle.Pattern : PatternStyle = pattern : Me.ForeColor = foreColor : Me.BackColor = backColor
        End Sub

        ''' The System.Drawing brush that paints this fill over a rectangle.
        Public Function CreateBrush(bounds As Rectangle) As Brush
            Select Case Style
                Case BrushStyle.Gradient
                    If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return New SolidBrush(BackColor)
                    Dim mode = LinearGradientMode.Vertical
                    ' Horizontal2 becomes a one-way horizontal gradient here, and Vertical2,
                    ' PathEllipse and PathRectangle become a plain vertical one, while Syncfusion
                    ' paints the 2 styles mirrored and the Path styles as path gradients.
                    Select Case GradientStyle
                        Case GradientStyle.Horizontal, GradientStyle.Horizontal2 : mode = LinearGradientMode.Horizontal
                        Case GradientStyle.ForwardDiagonal : mode = LinearGradientMode.ForwardDiagonal
                        Case GradientStyle.BackwardDiagonal : mode = LinearGradientMode.BackwardDiagonal
                    End Select
                    Return New LinearGradientBrush(bounds, BackColor, ForeColor, mode)
                Case BrushStyle.Pattern
                    Return New HatchBrush(CType(PatternStyle, HatchStyle), ForeColor, BackColor)
                Case Else
                    Return New SolidBrush(BackColor)
            End Select
        End Function

        Public Overrides Function ToString() As String
            Return Style.ToString() & " " & BackColor.Name
        End Function
    End Class

End Namespace
