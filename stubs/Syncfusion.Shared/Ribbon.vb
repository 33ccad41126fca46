' Stand-in for Syncfusion.Windows.Forms.Tools ribbon and tool strips (Syncfusion.Tools, not served here):
' RibbonForm is a Form; RibbonControlAdv is a control with a row of tab buttons over the selected tab's
' panel; ToolStripEx and its items are Windows Forms tool strips. Styling properties are kept, not drawn.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.Windows.Forms.Tools

    Public Enum DockStyleEx
        None
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    Public Enum ToolStripBorderStyle
        None
        Etched
        Sunken3D
        Solid
        StaticEdge
    End Enum

    Public Enum LauncherStyle
        Office2007
        Office2010
        Metro
        Office12
    End Enum

    Public Enum CaptionStyle
        Top
        Bottom
    End Enum

    Public Enum RibbonHeaderImage
        None
        Office2007
    End Enum

    Public Enum RibbonStyle
        Office2007
        Office2010
        Office2013
        Office2016
        TouchStyle
    End Enum

    Public Enum RibbonDisplayOption
        Auto
        ShowTabs
        ShowTabsAndCommands
    End Enum

    Public Enum QuickPanelAlignment
        Near
        Far
        Left
        Right
    End Enum

    Public Enum BackStageNavigationButtonStyles
        [Default]
        Office2013
        Office2016
    End Enum

    Public Enum Office2013ColorScheme
        White
        LightGray
        DarkGray
    End Enum

    ''' Ribbon-style form: a plain Form that keeps the ribbon colour scheme.
    Public Class RibbonForm
        Inherits Form

        Public Enum ColorSchemeType
            Blue
            Silver
            Black
            Managed
            Metro
        End Enum

        Public Enum AppearanceType
            [Default]
            Aero
            Office2007
        End Enum

        Public Property ColorScheme As ColorSchemeType
        Public Property Appearance As AppearanceType
        Public Property Borders As Padding
        Public Property EnableAeroTheme As Boolean
        Public Property HelpButtonImage As Image
        Public Property ShowHelpButton As Boolean
    End Class

    Public Class TouchStyleColorTable
        Public Property BackStageCaptionColor As Color
        Public Property CaptionBackColor As Color
        Public Property CaptionForeColor As Color
        Public Property HeaderColor As Color
        Public Property TabForeColor As Color
        Public Property TabBackColor As Color
        Public Property RibbonPanelBackColor As Color
    End Class

    ''' A button of the ribbon's title bar (close, minimise, maximise).
    Public Class RibbonTitleButton
        Public Property Image As Image
        Public Property HoverImage As Image
        Public Property PressedImage As Image
        Public Property ToolTipText As String
        Public Property Size As Size
        Public Property HoverBackColor As Color
        Public Property BackColor As Color
        Public Property ForeColor As Color
    End Class

    ''' The ribbon header: the tabs in order.
    Public Class RibbonHeader
        Private ReadOnly owner As RibbonControlAdv
        Friend Sub New(owner As RibbonControlAdv)
            Me.owner = owner
        End Sub
        Public ReadOnly Property MainItems As New List(Of ToolStripTabItem)
        Public ReadOnly Property QuickItems As New List(Of ToolStripItem)
        Public Sub AddMainItem(tab As ToolStripTabItem)
            MainItems.Add(tab)
            owner.AddTab(tab)
        End Sub
        ''' <summary>
        ''' Quick items are only listed in this stub; no quick access toolbar shows them, whereas
        ''' Syncfusion's ribbon draws them in its quick access panel.
        ''' </summary>
        Public Sub AddQuickItem(item As ToolStripItem)
            QuickItems.Add(item)
        End Sub
    End Class

    Public Class RibbonSystemText
        Public Property QuickAccessDialogDropDownName As String
        Public Property RenameDisplayLabelText As String
    End Class

    Public Class RibbonMoreCommandsStyle
        Public Property PropertyGridViewBorderColor As Color
    End Class

    Public Class RibbonThemeStyle
        Public ReadOnly Property MoreCommandsStyle As New RibbonMoreCommandsStyle
    End Class

    ''' The application menu of the ribbon.
    Public Class OfficeMenu
        Inherits ToolStripDropDownMenu
        Public ReadOnly Property MainPanel As New FlowLayoutPanel
        Public ReadOnly Property AuxPanel As New FlowLayoutPanel
    End Class

    ''' The ribbon: a strip of tab buttons over the panel of the selected tab.
    Public Class RibbonControlAdv
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly tabStrip As New ToolStrip With {.Dock = System.Windows.Forms.DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly body As New Panel With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Private _selected As ToolStripTabItem

        Public Event SelectedTabItemChanged As EventHandler
        ''' <summary>
        ''' There is no application menu button in this stub, so MenuButtonClick is never raised and
        ''' OfficeMenu is never shown, unlike Syncfusion, where a click on that button raises it.
        ''' </summary>
        Public Event MenuButtonClick As EventHandler

        Public Sub New()
            Header = New RibbonHeader(Me)
            Controls.Add(body)
            Controls.Add(tabStrip)
            Height = 140
        End Sub

        ''' With AutoSize on, the ribbon is as tall as its tab row over the selected tab's strips.
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim h = If(_selected Is Nothing, 0, _selected.Panel.GetPreferredSize(New Size(Width, 0)).Height)
            Return New Size(Width, tabStrip.Height + h)
        End Function

        Friend Sub AddTab(tab As ToolStripTabItem)
            tab.Ribbon = Me
            tabStrip.Items.Add(tab)
            tab.Panel.Dock = System.Windows.Forms.DockStyle.Fill
            tab.Panel.Visible = False
            body.Controls.Add(tab.Panel)
            If _selected Is Nothing Then SelectedTab = tab
        End Sub

        Public ReadOnly Property Header As RibbonHeader
        Public ReadOnly Property OfficeMenu As New OfficeMenu
        Public ReadOnly Property SystemText As New RibbonSystemText
        Public ReadOnly Property ThemeStyle As New RibbonThemeStyle

        Public Property SelectedTab As ToolStripTabItem
            Get
                Return _selected
            End Get
            Set(value As ToolStripTabItem)
                If value Is _selected Then Return
                If _selected IsNot Nothing Then _selected.Panel.Visible = False : _selected.Checked = False
                _selected = value
                If value IsNot Nothing Then value.Panel.Visible = True : value.Checked = True
                If AutoSize AndAlso Parent IsNot Nothing Then Parent.PerformLayout()
                RaiseEvent SelectedTabItemChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Shadows Property Dock As DockStyleEx
            Get
                Return CType(MyBase.Dock, DockStyleEx)
            End Get
            Set(value As DockStyleEx)
                MyBase.Dock = CType(value, System.Windows.Forms.DockStyle)
            End Set
        End Property

        Public Property OfficeColorScheme As ToolStripEx.ColorScheme
        Public Property ActivateOnFirstClick As Boolean
        Public Property AutoLayoutToolStrip As Boolean
        Public Property BackStageNavigationButtonStyle As BackStageNavigationButtonStyles
        Public Property CaptionFont As Font
        Public Property CaptionStyle As CaptionStyle
        Public Property LauncherStyle As LauncherStyle
        Public Property MenuButtonAutoSize As Boolean
        Public Property MenuButtonFont As Font
        Public Property MenuButtonText As String
        Public Property MenuButtonVisible As Boolean = True
        Public Property MenuColor As Color
        Public Property QuickPanelImageLayout As PictureBoxSizeMode
        Public Property QuickPanelVisible As Boolean = True
        Public Property QuickPanelAlignment As QuickPanelAlignment
        Public Property RibbonHeaderImage As RibbonHeaderImage
        Public Property RibbonTouchModeEnabled As Boolean
        Public Property RibbonStyle As RibbonStyle
        Public Property DisplayOption As RibbonDisplayOption
        Public Property ShowPanelOnMouseHover As Boolean
        Public Property ShowQuickItemsDropDownButton As Boolean
        Public Property ShowRibbonDisplayOptionButton As Boolean
        Public Property ShowMinimizeButton As Boolean = True
        Public Property ShowLauncher As Boolean = True
        Public Property ThemeName As String
        Public Property TitleColor As Color
        Public Property TitleFont As Font
        Public Property TitleAlignment As TextAlignment
        Public Property UseDefaultHighlightColor As Boolean
        Public Property Office2013ColorScheme As Office2013ColorScheme
        Public Property TouchStyleColorTable As TouchStyleColorTable
        Public Property CloseButton As RibbonTitleButton
        Public Property MinimizeButton As RibbonTitleButton
        Public Property MaximizeButton As RibbonTitleButton
        Public Property RestoreButton As RibbonTitleButton
        Public Property MenuButtonImage As Image
        ''' <summary>
        ''' MinimizePanel and DisplayOption are only stored; the tab panels stay open whatever they
        ''' say, while Syncfusion collapses the ribbon to its tab row.
        ''' </summary>
        Public Property MinimizePanel As Boolean
        Public Property Show2010CustomizeQuickItemDialog As Boolean
        Public Property ShowContextMenu As Boolean = True
        Public Property ShowQuickPanelBelowRibbon As Boolean
        Public Property UpdateUIOnAppIdle As Boolean

        Private ReadOnly quickAccess As New HashSet(Of Object)
        ''' Marks an item (or control) as one the quick access menu may offer.
        Public Sub SetUseInQuickAccessMenu(item As Object, use As Boolean)
            If use Then quickAccess.Add(item) Else quickAccess.Remove(item)
        End Sub
        Public Function GetUseInQuickAccessMenu(item As Object) As Boolean
            Return quickAccess.Contains(item)
        End Function

        ''' Saves the selected tab to the state store; LoadState selects it again.
        Public Sub SaveState(state As Syncfusion.Runtime.Serialization.AppStateSerializer)
            state.SerializeObject(Name & ".SelectedTab", If(SelectedTab Is Nothing, "", SelectedTab.Name))
        End Sub
        Public Sub LoadState(state As Syncfusion.Runtime.Serialization.AppStateSerializer)
            Dim n = TryCast(state.DeserializeObject(Name & ".SelectedTab"), String)
            Dim t = Header.MainItems.FirstOrDefault(Function(x) x.Name = n)
            If t IsNot Nothing Then SelectedTab = t
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum TextAlignment
        Left
        Center
        Right
    End Enum

    ''' The panel under a ribbon tab, holding its tool strips.
    Public Class RibbonPanel
        Inherits FlowLayoutPanel
        Public Property ScrollPosition As Integer
        Public Sub AddToolStrip(strip As ToolStrip)
            Controls.Add(strip)
        End Sub
    End Class

    ''' A ribbon tab: a button in the ribbon's tab row with a panel of tool strips.
    Public Class ToolStripTabItem
        Inherits ToolStripButton
        Public ReadOnly Property Panel As New RibbonPanel
        Public Property Position As Integer
        Public Property Tabs As Object
        Friend Property Ribbon As RibbonControlAdv

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If Ribbon IsNot Nothing Then Ribbon.SelectedTab = Me
        End Sub
    End Class

    ''' A tool strip of a ribbon tab, with a caption under its items.
    Public Class ToolStripEx
        Inherits ToolStrip

        Public Enum ColorScheme
            Blue
            Silver
            Black
            Managed
            Metro
            Office2016Colorful
            Office2007Blue
            Office2007Silver
            Office2007Black
            Office2010Blue
            Office2010Silver
            Office2010Black
        End Enum

        ''' <summary>
        ''' No caption or launcher is drawn on the strip, so LauncherClick is never raised here,
        ''' while Syncfusion raises it when the strip's launcher button is clicked.
        ''' </summary>
        Public Event LauncherClick As EventHandler

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property OfficeColorScheme As ColorScheme
        Public Property Image As Image
        Public Property ShowCaption As Boolean = True
        Public Property ShowLauncher As Boolean
        Public Property LauncherStyle As LauncherStyle
        Public Property CaptionFont As Font
        Public Property CaptionAlignment As CaptionAlignment
        Public Property CaptionStyle As CaptionStyle
        Public Property BorderStyle As ToolStripBorderStyle
        Public Property UseVisualStyleBackColor As Boolean
        Public Property ThemeName As String
        Public Property CollapsedDropDownButtonText As String
        Public Property CanApplyTheme As Boolean
        Public Property Office12Mode As Boolean
    End Class

    ''' A quick access copy of a tool strip item: same text and image, a click clicks the original.
    Public Class QuickButtonReflectable
        Inherits ToolStripButton
        Public ReadOnly Property ReflectedItem As ToolStripItem
        Public Sub New(item As ToolStripItem)
            ReflectedItem = item
            If item IsNot Nothing Then
                Text = item.Text : Image = item.Image : ToolTipText = item.ToolTipText : DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If ReflectedItem IsNot Nothing Then ReflectedItem.PerformClick()
        End Sub
    End Class

    Public Enum CaptionAlignment
        Near
        Center
        Far
    End Enum

    ''' A group of tool strip items laid out together inside a tool strip.
    Public Class ToolStripPanelItem
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .LayoutStyle = ToolStripLayoutStyle.Flow, .AutoSize = True, .BackColor = Color.Transparent})
            ' A click on one of its items is a click on the panel item too (callers refresh from it).
            AddHandler Strip.ItemClicked, Sub(s, e) OnClick(EventArgs.Empty)
        End Sub

        Public ReadOnly Property Strip As ToolStrip
            Get
                Return CType(Control, ToolStrip)
            End Get
        End Property
        Public ReadOnly Property Items As ToolStripItemCollection
            Get
                Return Strip.Items
            End Get
        End Property
        Public Property Transparent As Boolean
        Public Property UseStandardLayout As Boolean
        Public Property BorderStyle As ToolStripBorderStyle
        Public Property LayoutStyle As ToolStripLayoutStyle
            Get
                Return Strip.LayoutStyle
            End Get
            Set(value As ToolStripLayoutStyle)
                Strip.LayoutStyle = value
            End Set
        End Property
        Public Property RowCount As Integer
        Public Property GroupedButtons As Boolean
    End Class

    ''' A check box in a tool strip (a checkable tool strip button).
    Public Class ToolStripCheckBox
        Inherits ToolStripButton
        Public Sub New()
            CheckOnClick = True
        End Sub
        ''' <summary>
        ''' ThreeState is only stored: the box toggles between checked and unchecked, whereas
        ''' Syncfusion's check box also passes through an indeterminate state when it is set.
        ''' </summary>
        Public Property ThreeState As Boolean
        Public Property UseVisualStyleBackColor As Boolean
        Public Property CheckedImage As Image
        Public Property UncheckedImage As Image
        Public Property ImageCheckBox As Boolean
    End Class

    ''' A radio button in a tool strip: checking it clears the other radio buttons of the same strip.
    Public Class ToolStripRadioButton
        Inherits ToolStripButton
        Public Sub New()
            CheckOnClick = True
        End Sub
        Public Property UseVisualStyleBackColor As Boolean

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso Owner IsNot Nothing Then
                For Each it As ToolStripItem In Owner.Items
                    Dim r = TryCast(it, ToolStripRadioButton)
                    If r IsNot Nothing AndAlso r IsNot Me Then r.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class ToolStripComboBoxEx
        Inherits ToolStripComboBox
        Public Property Style As Syncfusion.Windows.Forms.VisualStyle
    End Class

End Namespace
