' Stand-in for Syncfusion.Windows.Forms.Tools controls (Syncfusion.Tools, not served here): each is a thin
' subclass of its Windows Forms counterpart; theme and style properties are kept, not drawn.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.Windows.Forms.Tools.Enums
    Public Enum Style
        [Default]
        Office2007
        Office2007Blue
        Office2010
        Office12
        Metro
        Office2016Colorful
    End Enum
End Namespace

Namespace Syncfusion.Windows.Forms.Tools.Controls.StatusBar
    Public Enum VisualStyle
        [Default]
        Office2007
        Office2010
        Metro
    End Enum

    ''' A status bar panel that lays out the controls it holds.
    Public Class StatusBarExt
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property BeforeTouchSize As Size
        Public Property BorderColor As Color
        Public Property CustomLayoutBounds As Rectangle
        ''' <summary>
        ''' Spacing and CustomLayoutBounds are only stored here, so child controls stay where the
        ''' Panel puts them, while Syncfusion's StatusBarExt arranges its child controls in a row
        ''' itself.
        ''' </summary>
        Public Property Spacing As Size
        Public Property ThemesEnabled As Boolean
        Public Property VisualStyle As VisualStyle
    End Class
End Namespace

Namespace Syncfusion.Windows.Forms.Tools

    Public Enum TreeStyle
        [Default]
        Office2007
        Office2010
        Metro
    End Enum

    Public Enum AutoCompleteStyle
        [Default]
        Office2007
        Metro
    End Enum

    Public Enum CaptionButtonType
        Close
        Pin
        Maximize
        Restore
        Menu
        Custom
    End Enum

    Public Class TextBoxExt
        Inherits TextBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property BeforeTouchSize As Size
        Public Property ThemeName As String
        Public Property MetroColor As Color
        Public Property BorderColor As Color
        Public Property Style As Syncfusion.Windows.Forms.Tools.Enums.Style
    End Class

    ''' A panel of SplitContainerAdv: fills the split panel and takes a BrushInfo background.
    Public Class SplitterPanelAdv
        Inherits Panel
        Private _bg As Syncfusion.Drawing.BrushInfo
        Public Property BackgroundColor As Syncfusion.Drawing.BrushInfo
            Get
                Return _bg
            End Get
            Set(value As Syncfusion.Drawing.BrushInfo)
                _bg = value
                If value IsNot Nothing Then BackColor = value.BackColor
            End Set
        End Property
    End Class

    Public Class SplitContainerAdv
        Inherits SplitContainer
        Private ReadOnly p1 As New SplitterPanelAdv With {.Dock = DockStyle.Fill}
        Private ReadOnly p2 As New SplitterPanelAdv With {.Dock = DockStyle.Fill}
        Public Sub New()
            MyBase.Panel1.Controls.Add(p1)
            MyBase.Panel2.Controls.Add(p2)
        End Sub
        Public Shadows ReadOnly Property Panel1 As SplitterPanelAdv
            Get
                Return p1
            End Get
        End Property
        Public Shadows ReadOnly Property Panel2 As SplitterPanelAdv
            Get
                Return p2
            End Get
        End Property
        Public Property Style As Syncfusion.Windows.Forms.Tools.Enums.Style
        Public Property ThemeName As String
        Public Property BeforeTouchSize As Integer
        Public Property HotBackgroundColor As Syncfusion.Drawing.BrushInfo
        Public Property BackgroundColor As Syncfusion.Drawing.BrushInfo
        Public Property ExpandFill As Syncfusion.Drawing.BrushInfo
        Public Property CanOverrideStyle As Boolean
    End Class

    Public Class CheckBoxAdv
        Inherits CheckBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property BeforeTouchSize As Size
        Public Property ThemeName As String
        Public Property MetroColor As Color
        Public Property Style As Syncfusion.Windows.Forms.Tools.Enums.Style
    End Class

    Public Class ComboBoxBaseAdv
        Inherits ComboBox
        Public Property BeforeTouchSize As Size
        Public Property MetroColor As Color
        Public Property ThemeName As String
        Public Property IgnoreThemeBackground As Boolean
        Public Property AutoComplete As Boolean
        Public Property ScrollMetroColorTable As Syncfusion.Windows.Forms.MetroColorTable
        Public Property AlphaBlendSelectionColor As Color
        Public Property Style As Syncfusion.Windows.Forms.VisualStyle
    End Class

    Public Class ComboBoxAdv
        Inherits ComboBoxBaseAdv
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' A combo box listing rows of a data source; shows DisplayMember, returns ValueMember.
    Public Class MultiColumnComboBox
        Inherits ComboBoxBaseAdv
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        ''' <summary>
        ''' LookUp, ShowColumnHeader and AllowFiltering are only stored in this stub, so the
        ''' drop-down stays a plain single-column ComboBox list, whereas Syncfusion's
        ''' MultiColumnComboBox shows the data source's columns in a grid with a header row.
        ''' </summary>
        Public Property LookUp As Boolean
        Public Property ShowColumnHeader As Boolean = True
        Public Property AllowFiltering As Boolean
    End Class

    ''' The auto-complete part of ComboBoxAutoComplete.
    Public Class AutoCompleteControl
        Implements ISupportInitialize
        Public Property ChangeDataManagerPosition As Boolean
        Public Property MetroColor As Color
        Public Property OverrideCombo As Boolean
        Public Property ParentForm As Form
        Public Property Style As AutoCompleteStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' A combo box that suggests the items starting with the typed text.
    Public Class ComboBoxAutoComplete
        Inherits ComboBoxBaseAdv
        Public Sub New()
            AutoCompleteMode = Global.System.Windows.Forms.AutoCompleteMode.SuggestAppend
            AutoCompleteSource = Global.System.Windows.Forms.AutoCompleteSource.ListItems
        End Sub
        Public ReadOnly Property AutoCompleteControl As New AutoCompleteControl
        Public Property ParentForm As Form
    End Class

    ''' An image list that keeps its images at their own size.
    Public Class ImageListAdv
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property Images As New List(Of Image)
        Public Property Size As Size = New Size(16, 16)
        Public Shared Widening Operator CType(list As ImageList) As ImageListAdv
            If list Is Nothing Then Return Nothing
            Dim r As New ImageListAdv With {.Size = list.ImageSize}
            For Each im As Image In list.Images
                r.Images.Add(im)
            Next
            Return r
        End Operator
    End Class

    ''' A track bar in a tool strip or status strip.
    Public Class TrackBarItem
        Inherits ToolStripControlHost
        Public Sub New()
            MyBase.New(New TrackBar With {.TickStyle = TickStyle.None, .AutoSize = False, .Height = 20})
        End Sub
        Public ReadOnly Property TrackBar As TrackBar
            Get
                Return CType(Control, TrackBar)
            End Get
        End Property
        Public Property Value As Integer
            Get
                Return TrackBar.Value
            End Get
            Set(value As Integer)
                TrackBar.Value = Math.Max(TrackBar.Minimum, Math.Min(TrackBar.Maximum, value))
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return TrackBar.Maximum
            End Get
            Set(value As Integer)
                TrackBar.Maximum = value
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return TrackBar.Minimum
            End Get
            Set(value As Integer)
                TrackBar.Minimum = value
            End Set
        End Property
        Public Event ValueChanged As EventHandler
        Protected Overrides Sub OnSubscribeControlEvents(c As Control)
            MyBase.OnSubscribeControlEvents(c)
            AddHandler CType(c, TrackBar).ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    Public Class CaptionButton
        Public Sub New()
        End Sub
        Public Sub New(type As CaptionButtonType, name As String)
            Me.Type = type : Me.Name = name
        End Sub
        Public Property Type As CaptionButtonType
        Public Property Name As String
        Public Property Image As Image
        Public Property ToolTipText As String
    End Class

    ''' The docking manager: it keeps the host and settings; docked windows stay where the form puts them.
    Public Class DockingManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property CaptionButtons As New List(Of CaptionButton)
        Public Property AnimateAutoHiddenWindow As Boolean
        Public Property AutoHideTabForeColor As Color
        Public Property CloseTabOnMiddleClick As Boolean
        Public Property DockLayoutStream As System.IO.MemoryStream
        Public Property HostControl As Control
        Public Property MetroButtonColor As Color
        Public Property MetroColor As Color
        Public Property MetroSplitterBackColor As Color
        Public Property ReduceFlickeringInRtl As Boolean
        Public Property VisualStyle As Syncfusion.Windows.Forms.VisualStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ToolTipInfoPart
        Public Property Text As String
        Public Property Size As Size
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Image As Image
        Public Property ImageScalingSize As Size
    End Class

    Public Class ToolTipInfo
        Public ReadOnly Property Header As New ToolTipInfoPart
        Public ReadOnly Property Body As New ToolTipInfoPart
        Public ReadOnly Property Footer As New ToolTipInfoPart
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Separator As Boolean
        Public Property MaxWidth As Integer
        Public Overrides Function ToString() As String
            Return String.Join(Environment.NewLine, {Header.Text, Body.Text, Footer.Text}.Where(Function(t) Not String.IsNullOrEmpty(t)))
        End Function
    End Class

    ''' Rich tool tips, shown as plain tool tips (header, body and footer joined).
    Public Class SuperToolTip
        Inherits Component
        Private ReadOnly tips As New ToolTip
        Public Sub New()
        End Sub
        Public Sub New(owner As Control)
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property MetroColor As Color
        Public Property VisualStyle As Syncfusion.Windows.Forms.VisualStyle
        Public Sub SetToolTip(target As Object, info As ToolTipInfo)
            If info Is Nothing Then Return
            Dim c = TryCast(target, Control)
            If c IsNot Nothing Then tips.SetToolTip(c, info.ToString())
            Dim it = TryCast(target, ToolStripItem)
            If it IsNot Nothing Then it.ToolTipText = info.ToString()
        End Sub
        ''' <summary>
        ''' Show and Hide have empty bodies in this stub, so nothing pops up at the given point,
        ''' unlike Syncfusion's SuperToolTip, which opens and closes the rich tip on these calls.
        ''' </summary>
        Public Sub Show(info As ToolTipInfo, location As Point)
        End Sub
        Public Sub Hide()
        End Sub
    End Class

    ''' Tree view with Syncfusion settings; its nodes are TreeNodeAdv (a TreeNode).
    Public Class TreeViewAdv
        Inherits TreeView
        Implements ISupportInitialize
        Public ReadOnly Property HelpTextControl As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.HelpTextLabel
        Public ReadOnly Property ToolTipControl As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.HelpTextLabel
        Public Property CanSelectDisabledNode As Boolean
        Public Property MetroColor As Color
        Public Property ShowFocusRect As Boolean
        Public Property Style As TreeStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' Tools.TreeNodeAdv sits in a module so that, where both Tools and Tools.MultiColumnTreeView are
    ''' imported, the plain name TreeNodeAdv means the multi-column one (the module's type ranks lower).
    Public Module TreeViewAdvTypes
        Public Class TreeNodeAdvChildStyle
            Public Property EnsureDefaultOptionedChild As Boolean
        End Class

        Public Class TreeNodeAdv
            Inherits TreeNode
            Public Sub New()
            End Sub
            Public Sub New(text As String)
                MyBase.New(text)
            End Sub
            Public ReadOnly Property ChildStyle As New TreeNodeAdvChildStyle
            Public Property EnsureDefaultOptionedChild As Boolean
            Public Property MultiLine As Boolean
            Public Property PlusMinusSize As Size
            Public Property ShowLine As Boolean
        End Class
    End Module

End Namespace
