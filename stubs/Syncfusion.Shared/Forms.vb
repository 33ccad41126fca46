' Stand-in for Syncfusion.Windows.Forms (Syncfusion.Shared.Base, not served here): MetroForm and the
' shared controls as thin subclasses of Windows Forms; styling properties are kept, not drawn.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.Windows.Forms

    Public Enum VerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Enum VisualStyle
        [Default]
        Office2007
        Office2010
        Metro
        Office2016Colorful
        Office2016White
        Office2016Black
        Office2016DarkGray
    End Enum

    Public Enum Office2007Theme
        Blue
        Silver
        Black
        Managed
    End Enum

    Public Enum Office2007ColorScheme
        Blue
        Silver
        Black
        Managed
    End Enum

    Public Enum Office2010ColorScheme
        Blue
        Silver
        Black
        Managed
    End Enum

    Public Enum OfficeScrollBars
        None
        Office2007
        Office2010
        Metro
    End Enum

    Public Enum GridVisualStyles
        SystemTheme
        Office2003
        Office2007Blue
        Office2007Black
        Office2007Silver
        Office2010Blue
        Office2010Black
        Office2010Silver
        Metro
        Office2016Colorful
        Office2016White
        Office2016Black
        Office2016DarkGray
        TableTheme
    End Enum

    ''' Image shown in a MetroForm caption.
    Public Class CaptionImage
        Public Property Image As Image
        Public Property BackColor As Color
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
    End Class

    ''' Label shown in a MetroForm caption.
    Public Class CaptionLabel
        Public Property Text As String
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
    End Class

    ''' Metro-style form: a plain Form that keeps the caption styling properties.
    Public Class MetroForm
        Inherits Form
        ''' <summary>
        ''' MetroForm is an ordinary Form in this stub: the caption colours, font, images, labels
        ''' and rounded corners are stored but never drawn, so the window keeps the system title
        ''' bar, unlike Syncfusion, which paints its own caption bar.
        ''' </summary>
        Public Property CaptionBarColor As Color
        Public Property CaptionForeColor As Color
        Public Property CaptionButtonColor As Color
        Public Property CaptionButtonHoverColor As Color
        Public Property BorderColor As Color
        Public Property BorderThickness As Integer = 1
        Public Property CaptionFont As Font
        Public Property MetroColor As Color
        Public Property CaptionBarHeight As Integer = 30
        Public Property CaptionAlign As HorizontalAlignment
        Public Property CaptionVerticalAlignment As VerticalAlignment
        Public Property ShowMaximizeBox As Boolean = True
        Public Property ShowMinimizeBox As Boolean = True
        Public Property AllowRoundedCorners As Boolean
        Public Property CaptionBarBrush As Syncfusion.Drawing.BrushInfo
        Public ReadOnly Property CaptionImages As New List(Of CaptionImage)
        Public ReadOnly Property CaptionLabels As New List(Of CaptionLabel)
        Public Property IconTextRelation As LeftRightAlignment
        Public Property ShowMouseOver As Boolean
        Public Property DropShadow As Boolean
    End Class

    Public Class MetroColorTable
        Public Property ArrowColor As Color
        Public Property ArrowNormal As Color
        Public Property ArrowPushed As Color
        Public Property ArrowChecked As Color
        Public Property ArrowInActive As Color
        Public Property ScrollerBackground As Color
        Public Property ThumbNormal As Color
        Public Property ThumbPushed As Color
        Public Property ThumbChecked As Color
        Public Property ThumbInActive As Color
        Public Property ThumbPushedBorder As Color
        Public Property ThumbNormalBorder As Color
        Public Property ThumbCheckedBorder As Color
        Public Property ArrowNormalBackGround As Color
        Public Property ArrowPushedBackGround As Color
        Public Property ArrowCheckedBackGround As Color
        Public Property ArrowNormalBorderColor As Color
        Public Property ArrowPushedBorderColor As Color
        Public Property ArrowCheckedBorderColor As Color
    End Class

    Public Class ButtonAdv
        Inherits Button
        ''' <summary>
        ''' Appearance, MetroColor, BorderStyleAdv and the other styling properties are only stored
        ''' here, so the button draws as a plain Windows Forms Button rather than in Syncfusion's
        ''' themed look.
        ''' </summary>
        Public Property Appearance As ButtonAppearance
        Public Property BackgroundColor As Color
        Public Property BorderStyleAdv As ButtonAdvBorderStyle
        Public Property IsBackStageButton As Boolean
        Public Property KeepFocusRectangle As Boolean
        Public Property MetroColor As Color
        Public Property UseVisualStyle As Boolean
        Public Property ComboEditBackColor As Color
        Public Property BeforeTouchSize As Size
        Public Property Office2007ColorScheme As Office2007Theme
        Public Property ThemeName As String
    End Class

    Public Enum ButtonAppearance
        Classic
        Office2000
        Office2003
        Office2007
        Office2010
        Metro
        Office2016Colorful
        Office2016White
        Office2016Black
        Office2016DarkGray
        Windows7
        WindowsXP
    End Enum

    Public Enum ButtonAdvBorderStyle
        [Default]
        None
        Solid
        Raised
        Sunken
    End Enum

    ''' Colour picker button: a Button that opens a ColorDialog and keeps the chosen colour.
    Public Class ColorPickerButton
        Inherits ButtonAdv
        Public Event ColorSelected As EventHandler
        Public Property SelectedColor As Color
        Public Property SelectedAsBackcolor As Boolean
        Public Property SelectedAsText As Boolean
        Public Property ColorUISize As Size

        ''' <summary>
        ''' A click opens the standard ColorDialog in this stub, while Syncfusion's
        ''' ColorPickerButton drops down its own colour palette.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using d As New ColorDialog With {.Color = SelectedColor}
                If d.ShowDialog(Me) = DialogResult.OK Then
                    SelectedColor = d.Color
                    If SelectedAsBackcolor Then BackColor = d.Color
                    If SelectedAsText Then Text = d.Color.Name
                    RaiseEvent ColorSelected(Me, EventArgs.Empty)
                End If
            End Using
        End Sub
    End Class

    Public Class MessageBoxAdv
        Public Shared Property MessageBoxStyle As MessageBoxAdvStyle
        Public Shared Property Office2007Theme As Office2007Theme
        ''' <summary>
        ''' Each Show overload passes straight to MessageBox, so MessageBoxStyle and Office2007Theme
        ''' are ignored, unlike Syncfusion, which draws a themed dialog.
        ''' </summary>
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    Public Enum MessageBoxAdvStyle
        [Default]
        Office2007
        Office2010
        Metro
        Office2016
    End Enum

End Namespace
