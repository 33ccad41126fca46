' Stand-in for Syncfusion.Windows.Forms.Tools status strips (Syncfusion.Tools, not served here):
' StatusStripEx and its items are the Windows Forms status strip and tool strip items.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.Windows.Forms.Tools

    Public Enum StatusStripExStyle
        [Default]
        Metro
        Office2016Colorful
    End Enum

    Public Class StatusStripEx
        Inherits StatusStrip
        Public Shadows Property Dock As DockStyleEx
            Get
                Return CType(MyBase.Dock, DockStyleEx)
            End Get
            Set(value As DockStyleEx)
                ' A designer value past Fill (6: laid out by its Anchor) docks nowhere.
                MyBase.Dock = If(value > DockStyleEx.Fill, System.Windows.Forms.DockStyle.None, CType(value, System.Windows.Forms.DockStyle))
            End Set
        End Property
        Public Property MetroColor As Color
        Public Property BeforeTouchSize As Size
        Public Property OfficeColorScheme As ToolStripEx.ColorScheme
        Public Property VisualStyle As StatusStripExStyle
        Public Property ThemeName As String
    End Class

    Public Class StatusStripButton
        Inherits ToolStripButton
    End Class

    Public Class StatusStripLabel
        Inherits ToolStripStatusLabel
    End Class

    Public Class StatusStripProgressBar
        Inherits ToolStripProgressBar
    End Class

    Public Class StatusStripSplitButton
        Inherits ToolStripSplitButton
    End Class

    Public Class StatusStripDropDownButton
        Inherits ToolStripDropDownButton
    End Class

    Public Class StatusStripPanelItem
        Inherits ToolStripPanelItem
        Public Property StatusString As String
    End Class

End Namespace
