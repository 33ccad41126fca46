' Stand-in for Syncfusion.Windows.Forms.Tools.MultiColumnTreeView (Syncfusion.Tools, not served here):
' a Windows Forms TreeView whose nodes carry sub-items, drawn in the columns to the right of the tree.
Imports System.Drawing
Imports System.Windows.Forms
Imports Syncfusion.Drawing
Imports NodeAdv = Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv

Namespace Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

    Public Enum MultiColumnVisualStyle
        [Default]
        Office2007
        Office2007Blue
        Office2010
        Metro
    End Enum

    ''' Style values that the designer stores in BaseStylePairs.
    Public Class StyleInfoBase
        Public Property Background As BrushInfo
        Public Property Font As Font
        Public Property TextColor As Color
        Public Property BorderColor As Color
        Public Property BorderSingle As ButtonBorderStyle
        Public Property BorderStyle As BorderStyle
        Public Property BorderSides As Border3DSide
        Public Property HighlightBorderColor As Color
        Public Property CheckBoxTickThickness As Integer
        Public Property CheckColor As Color
        Public Property DisabledCheckColor As Color
        Public Property DisabledOptionButtonColor As Color
        Public Property HoverCheckColor As Color
        Public Property HoverOptionButtonColor As Color
        Public Property IntermediateCheckColor As Color
        Public Property IntermediateDisabledCheckColor As Color
        Public Property IntermediateHoverCheckColor As Color
        Public Property OptionButtonColor As Color
        Public Property SelectedOptionButtonColor As Color
        Public Property ThemesEnabled As Boolean
        Public Property ShowCheckBox As Boolean
        Public Property ShowOptionButton As Boolean
        Public Property ShowPlusMinus As Boolean = True
    End Class

    Public Class TreeNodeAdvStyleInfo
        Inherits StyleInfoBase
    End Class

    Public Class TreeNodeAdvSubItemStyleInfo
        Inherits StyleInfoBase
    End Class

    Public Class TreeColumnAdvStyleInfo
        Inherits StyleInfoBase
    End Class

    Public Class StyleNamePair
        Public Sub New()
        End Sub
        Public Sub New(name As String, style As StyleInfoBase)
            Me.Name = name : Me.Style = style
        End Sub
        Public Property Name As String
        Public Property Style As StyleInfoBase
    End Class

    Public Class TreeStyleTheme
        Public ReadOnly Property TreeNodeAdvStyle As New TreeNodeAdvStyleInfo
    End Class

    ''' A column of the view: the first is the tree itself, the others show the nodes' sub-items.
    Public Class TreeColumnAdv
        Public Property Text As String
        Public Property Width As Integer = 100
        Public Property HelpText As String
        Public Property Highlighted As Boolean
        Public Property Background As BrushInfo
        Public Property AreaBackground As BrushInfo
        Public Property BorderStyle As BorderStyle
        Public Property Border3DStyle As Border3DStyle
        Public Property HorizontalAlignment As StringAlignment
        Public Property BorderColor As Color
        Public Property BorderSingle As ButtonBorderStyle
        Public Property VerticalAlignment As StringAlignment = StringAlignment.Center
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
        Public Property Visible As Boolean = True
        Public Property Name As String
        Public Property Tag As Object
    End Class

    Public Class TreeColumnAdvCollection
        Inherits List(Of TreeColumnAdv)
        Friend Owner As MultiColumnTreeView
        Public Shadows Sub AddRange(cols As IEnumerable(Of TreeColumnAdv))
            MyBase.AddRange(cols)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' A value shown in a column next to a node.
    Public Class TreeNodeAdvSubItem
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
        Public Property Text As String = ""
        Public Property HelpText As String
        Public Property BorderSingle As ButtonBorderStyle
        Public Property BorderStyle As BorderStyle
        Public Property BorderSides As Border3DSide
        Public Property Alignment As StringAlignment
        Public Property LineAlignment As StringAlignment = StringAlignment.Center
        Public Property Background As BrushInfo
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property RightImage As Image
        Public Property RightImageIndices As Integer()
        Public Property LeftImage As Image
        Public Property LeftImageIndices As Integer()
        Public Property Tag As Object
        Public Property Visible As Boolean = True
    End Class

    Public Class TreeNodeAdvSubItemCollection
        Inherits List(Of TreeNodeAdvSubItem)
    End Class

    ''' The child nodes of a node or of the view, typed as TreeNodeAdv.
    Public Class TreeNodeAdvCollection
        Implements IEnumerable

        Private ReadOnly inner As TreeNodeCollection
        Friend Sub New(inner As TreeNodeCollection)
            Me.inner = inner
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As TreeNodeAdv
            Get
                Return CType(inner(index), TreeNodeAdv)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return inner.Count
            End Get
        End Property
        Public Function Add(node As TreeNodeAdv) As Integer
            Return inner.Add(node)
        End Function
        Public Function Add(text As String) As TreeNodeAdv
            Dim n As New TreeNodeAdv(text)
            inner.Add(n)
            Return n
        End Function
        Public Sub AddRange(nodes As MultiColumnTreeView.TreeNodeAdv())
            inner.AddRange(nodes)
        End Sub
        Public Sub Insert(index As Integer, node As TreeNodeAdv)
            inner.Insert(index, node)
        End Sub
        Public Sub Remove(node As TreeNodeAdv)
            inner.Remove(node)
        End Sub
        Public Sub RemoveAt(index As Integer)
            inner.RemoveAt(index)
        End Sub
        Public Sub Clear()
            inner.Clear()
        End Sub
        Public Function Contains(node As TreeNodeAdv) As Boolean
            Return inner.Contains(node)
        End Function
        Public Function IndexOf(node As TreeNodeAdv) As Integer
            Return inner.IndexOf(node)
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return inner.GetEnumerator()
        End Function
    End Class

    ''' A tree node with sub-items and the Syncfusion node properties (Level counts from 1).
    Public Class TreeNodeAdv
        Inherits MultiColumnTreeView.TreeNodeAdv

        Public Sub New()
        End Sub
        Public Sub New(text As String)
            MyBase.New(text)
        End Sub

        Public ReadOnly Property SubItems As New TreeNodeAdvSubItemCollection
        Public Shadows ReadOnly Property Nodes As TreeNodeAdvCollection
            Get
                Return New TreeNodeAdvCollection(MyBase.Nodes)
            End Get
        End Property
        Public Shadows ReadOnly Property Parent As TreeNodeAdv
            Get
                Return TryCast(MyBase.Parent, TreeNodeAdv)
            End Get
        End Property
        Public Shadows ReadOnly Property Level As Integer
            Get
                Return MyBase.Level + 1
            End Get
        End Property
        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(value As Boolean)
                ' As Syncfusion does: expanding a node with no children still raises BeforeExpand (callers fill it there).
                If value AndAlso TreeView IsNot Nothing AndAlso Not TreeView.IsDisposed AndAlso Not IsExpanded AndAlso MyBase.Nodes.Count = 0 Then TreeView.RaiseBeforeExpand(Me)
                If value Then Expand() Else Collapse()
            End Set
        End Property
        Private _expandedOnce As Boolean
        Public Property ExpandedOnce As Boolean
            Get
                Return _expandedOnce OrElse IsExpanded
            End Get
            Set(value As Boolean)
                _expandedOnce = value
            End Set
        End Property
        ''' <summary>
        ''' Visible, Enabled and Height are only stored in this stub: a hidden or disabled node
        ''' still shows and can be selected, while Syncfusion hides a node set to Visible = False.
        ''' </summary>
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Height As Integer
        Public ReadOnly Property NodeStyle As New TreeNodeAdvStyleInfo
        Public Property Background As BrushInfo
            Get
                Return NodeStyle.Background
            End Get
            Set(value As BrushInfo)
                NodeStyle.Background = value
            End Set
        End Property
        Public Property ShowPlusMinus As Boolean = True
        Public Shadows ReadOnly Property TreeView As MultiColumnTreeView
            Get
                Return TryCast(MyBase.TreeView, MultiColumnTreeView)
            End Get
        End Property
        Public Sub CollapseAll()
            Collapse(False)
        End Sub
        Public Property Font As Font
        Public Property TextColor As Color
        Public Property HelpText As String
        Public Property OpenImage As Image
        Public Property ClosedImage As Image
        Public Property LeftImage As Image
        Public Property RightImage As Image
        Public Property LeftImageIndices As Integer()
        Public Property RightImageIndices As Integer()
        Public Property ShowCheckBox As Boolean
        Public Property ShowLine As Boolean
        Public Property MultiLine As Boolean
        Public Property PlusMinusSize As Size
        Public Property Optioned As Boolean
        ''' <summary>
        ''' Indeterminate is stored as Checked and is always read back as Checked or Unchecked,
        ''' whereas Syncfusion's TreeNodeAdv keeps the third state.
        ''' </summary>
        Public Property CheckState As CheckState
            Get
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(value As CheckState)
                Checked = value <> CheckState.Unchecked
            End Set
        End Property
    End Class

    Public Class TreeViewAdvCancelableNodeEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public Sub New(node As TreeNodeAdv)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As TreeNodeAdv
        Public Property Action As TreeViewAction
    End Class

    Public Class TreeNodeAdvEventArgs
        Inherits EventArgs
        Public Sub New(node As TreeNodeAdv)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As TreeNodeAdv
        Public Property Action As TreeViewAction
    End Class

    Public Class TreeNodeAdvAfterFindArgs
        Inherits EventArgs
        Public Sub New(node As TreeNodeAdv)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As TreeNodeAdv
        Public Property Cancel As Boolean
    End Class

    Public Enum TreeViewSearchOption
        None = 0
        MatchCase = 1
        MatchWholeText = 2
    End Enum

    Public Enum TreeViewSearchRange
        AllNodes = 0
        SelectedNode = 1
    End Enum

    ''' Finds the next node whose text or sub-item text contains a string, selects it and reports it.
    Public Class TreeViewFindReplaceDialog
        Inherits Form
        Private ReadOnly tree As MultiColumnTreeView
        Private last As TreeNodeAdv
        Public Sub New(tree As MultiColumnTreeView)
            Me.tree = tree
        End Sub
        ''' <summary>
        ''' The range argument is ignored here: every search runs over all nodes from the one after
        ''' the last match, wrapping round, where Syncfusion's SelectedNode range limits the search
        ''' to the selected node.
        ''' </summary>
        Public Function Find(text As String, options As TreeViewSearchOption, range As TreeViewSearchRange) As Boolean
            Dim cmp = If((options And TreeViewSearchOption.MatchCase) <> 0, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim whole = (options And TreeViewSearchOption.MatchWholeText) <> 0
            Dim all As New List(Of TreeNodeAdv)
            tree.Collect(tree.Nodes, all)
            Dim start = If(last Is Nothing, 0, all.IndexOf(last) + 1)
            For k = 0 To all.Count - 1
                Dim n = all((start + k) Mod all.Count)
                Dim texts = New List(Of String) From {n.Text}
                texts.AddRange(n.SubItems.Select(Function(s) s.Text))
                If texts.Any(Function(t) t IsNot Nothing AndAlso If(whole, String.Equals(t, text, cmp), t.IndexOf(text, cmp) >= 0)) Then
                    last = n
                    tree.SelectedNode = n
                    n.EnsureVisible()
                    tree.RaiseFound(n)
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Delegate Sub TreeViewAdvCancelableNodeEventHandler(sender As Object, e As TreeViewAdvCancelableNodeEventArgs)
    Public Delegate Sub TreeNodeAdvEventHandler(sender As Object, e As TreeNodeAdvEventArgs)
    Public Delegate Sub TreeNodeAdvAfterFindEventHandler(sender As Object, e As TreeNodeAdvAfterFindArgs)

    ''' Tree view with columns: column 0 is the tree, column i shows each node's sub-item i-1.
    Public Class MultiColumnTreeView
        Inherits TreeView
        Implements System.ComponentModel.ISupportInitialize

        ' Nested names, for callers that write MultiColumnTreeView.TreeNodeAdv / .TreeColumnAdv where the
        ' class name hides the namespace: the node is the base of the namespace's TreeNodeAdv, the column
        ' derives from the namespace's TreeColumnAdv.
        Public Class TreeNodeAdv
            Inherits TreeNode
            Public Sub New()
            End Sub
            Public Sub New(text As String)
                MyBase.New(text)
            End Sub
        End Class

        Public Class TreeColumnAdv
            Inherits Global.Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
        End Class

        Public Shadows Event BeforeExpand As TreeViewAdvCancelableNodeEventHandler
        Public Shadows Event AfterCheck As TreeNodeAdvEventHandler
        Public Shadows Event AfterSelect As EventHandler
        Public Event OnNodeAfterFound As TreeNodeAdvAfterFindEventHandler

        Public Sub New()
            DrawMode = TreeViewDrawMode.OwnerDrawText
            Columns.Owner = Me
        End Sub

        Public ReadOnly Property Columns As New TreeColumnAdvCollection
        Public ReadOnly Property BaseStylePairs As New List(Of StyleNamePair)
        Public ReadOnly Property ThemeStyle As New TreeStyleTheme
        Public ReadOnly Property HelpTextControl As New HelpTextLabel
        Public ReadOnly Property ToolTipControl As New HelpTextLabel
        Public Shadows ReadOnly Property Nodes As TreeNodeAdvCollection
            Get
                Return New TreeNodeAdvCollection(MyBase.Nodes)
            End Get
        End Property
        Public Shadows Property SelectedNode As NodeAdv
            Get
                Return TryCast(MyBase.SelectedNode, NodeAdv)
            End Get
            Set(value As NodeAdv)
                MyBase.SelectedNode = value
            End Set
        End Property

        Public Property AutoAdjustMultiLineHeight As Boolean
        Public Property BeforeTouchSize As Size
        Public Property ColumnsHeaderBackground As BrushInfo
        Public Property GridOfficeScrollBars As OfficeScrollBars
        Public Property LeftImageList As ImageList
            Get
                Return ImageList
            End Get
            Set(value As ImageList)
                ImageList = value
            End Set
        End Property
        ''' <summary>
        ''' RightImageList is only stored and no right-hand images are drawn, unlike Syncfusion,
        ''' which shows them beside the nodes.
        ''' </summary>
        Public Property RightImageList As ImageList
        Public Property NodeHoverColor As Color
        Public Property Office2007ScrollBars As Boolean
        Public Property Office2007ScrollBarsColorScheme As Office2007ColorScheme
        Public Property Office2010ScrollBarsColorScheme As Office2010ColorScheme
        Public Property ThemesEnabled As Boolean
        Public Property ShowColumnHeader As Boolean = True
        Public Property ShowHeader As Boolean = True
        Public Property VisualStyle As MultiColumnVisualStyle
        Public Property MetroColor As Color
        Public Property CanSelectDisabledNode As Boolean
        Public Property ShowFocusRect As Boolean
        Public Property AutoSizeMode As AutoSizeMode
        Public Property BorderSides As Border3DSide
        Public Property BorderSingle As ButtonBorderStyle
        Public Property HeaderHeight As Integer = 24
        Public Property ShowOptionButtons As Boolean
        Public Property SmartSizeBox As Boolean
        Public Property SelectedNodeBackground As BrushInfo
        Public Property Style As MultiColumnVisualStyle
        Public Property ShowCheckBoxes As Boolean
            Get
                Return CheckBoxes
            End Get
            Set(value As Boolean)
                CheckBoxes = value
            End Set
        End Property
        Private _background As BrushInfo
        Public Property BackgroundColor As BrushInfo
            Get
                Return _background
            End Get
            Set(value As BrushInfo)
                _background = value
                ' Only an opaque BackColor of the brush reaches the control; gradients and
                ' translucent colours that Syncfusion paints are dropped in this stub.
                If value IsNot Nothing AndAlso value.BackColor.A = 255 Then BackColor = value.BackColor
            End Set
        End Property

        Public Function GetNodeAtPoint(pt As Point) As NodeAdv
            Return TryCast(GetNodeAt(pt), NodeAdv)
        End Function

        Friend Sub Collect(nodes As TreeNodeAdvCollection, into As List(Of NodeAdv))
            For Each n As NodeAdv In nodes
                into.Add(n)
                Collect(n.Nodes, into)
            Next
        End Sub

        Friend Sub RaiseBeforeExpand(n As NodeAdv)
            RaiseEvent BeforeExpand(Me, New TreeViewAdvCancelableNodeEventArgs(n) With {.Action = TreeViewAction.Expand})
        End Sub

        Friend Sub RaiseFound(n As NodeAdv)
            RaiseEvent OnNodeAfterFound(Me, New TreeNodeAdvAfterFindArgs(n))
        End Sub

        Protected Overrides Sub OnBeforeExpand(e As TreeViewCancelEventArgs)
            MyBase.OnBeforeExpand(e)
            Dim a As New TreeViewAdvCancelableNodeEventArgs(TryCast(e.Node, NodeAdv)) With {.Action = e.Action}
            RaiseEvent BeforeExpand(Me, a)
            e.Cancel = a.Cancel
        End Sub

        Protected Overrides Sub OnAfterCheck(e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            RaiseEvent AfterCheck(Me, New TreeNodeAdvEventArgs(TryCast(e.Node, NodeAdv)) With {.Action = e.Action})
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterSelect(Me, EventArgs.Empty)
        End Sub

        ' Draws the node text, then each sub-item in its column.
        Protected Overrides Sub OnDrawNode(e As DrawTreeNodeEventArgs)
            ' Column headers are never drawn, so ShowColumnHeader, HeaderHeight and the column
            ' Text hold values only, while Syncfusion paints a header row above the columns.
            Dim n = TryCast(e.Node, NodeAdv)
            Dim selected = (e.State And TreeNodeStates.Selected) <> 0
            ' The tree's ForeColor and font are used for node text, so the TextColor, Font and
            ' images set on a TreeNodeAdv have no effect here, unlike Syncfusion, which draws
            ' them.
            Dim fore = If(selected, SystemColors.HighlightText, ForeColor)
            Dim back = If(selected, If(SelectedNodeBackground, New BrushInfo(SystemColors.Highlight)), If(n IsNot Nothing, n.Background, Nothing))
            If back IsNot Nothing Then
                Dim row As New Rectangle(e.Bounds.X, e.Bounds.Y, Math.Max(1, ClientSize.Width - e.Bounds.X), Math.Max(1, e.Bounds.Height))
                Using b = back.CreateBrush(row)
                    e.Graphics.FillRectangle(b, row)
                End Using
            End If
            TextRenderer.DrawText(e.Graphics, e.Node.Text, If(e.Node.NodeFont, Font), e.Bounds.Location, fore)
            If n Is Nothing OrElse Columns.Count < 2 Then Return
            Dim x = Columns(0).Width
            ' Column Visible, HorizontalAlignment and ForeColor are not read, and sub-item images,
            ' Background and Visible are ignored, so a hidden column still takes its width;
            ' Syncfusion skips hidden columns and draws sub-item images.
            For i = 1 To Columns.Count - 1
                Dim w = Columns(i).Width
                If i - 1 < n.SubItems.Count Then
                    Dim s = n.SubItems(i - 1)
                    Dim r As New Rectangle(x, e.Bounds.Top, w, e.Bounds.Height)
                    Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                        If(s.Alignment = StringAlignment.Center, TextFormatFlags.HorizontalCenter, If(s.Alignment = StringAlignment.Far, TextFormatFlags.Right, TextFormatFlags.Left))
                    TextRenderer.DrawText(e.Graphics, s.Text, If(s.Font, Font), r, If(s.ForeColor.IsEmpty, ForeColor, s.ForeColor), flags)
                End If
                x += w
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' The help-text and tooltip label of a tree view.
    Public Class HelpTextLabel
        Inherits Label
        Public Property BaseThemeName As String
    End Class

End Namespace
