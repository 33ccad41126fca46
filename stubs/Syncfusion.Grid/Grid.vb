' Stand-in for Syncfusion.Windows.Forms.Grid (Syncfusion's cell grid, paid, not used here):
' GridControl and GridDataBoundGrid are DataGridView subclasses that show their model's cells or
' their bound rows; styles, QueryCellInfo and PrepareViewStyleInfo are applied while cells paint.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.Windows.Forms.Grid

    ''' <summary>
    ''' Rebuilds Syncfusion's grid API on top of the Windows Forms DataGridView. Grid coordinates
    ''' are 1-based, with 0 as the header row and column, and GridModel translates them to
    ''' DataGridView indexes. A cell style keeps only the values set on it, in a dictionary. Each
    ''' read of a model cell raises QueryCellInfo, and CellFormatting then raises
    ''' PrepareViewStyleInfo and copies the result into the DataGridView cell style. Writes to
    ''' CellValue go back through a sink delegate, either to the bound DataGridView cell or to a
    ''' repaint of the unbound grid.
    ''' </summary>
    Public Enum GridHorizontalAlignment
        Left
        Center
        Right
    End Enum
    Public Enum GridVerticalAlignment
        Top
        Middle
        Bottom
    End Enum
    Public Enum GridTextAlign
        [Default]
        Left
        Right
    End Enum
    Public Enum GridBorderStyle
        None
        Solid
        Dashed
        Dotted
        Standard
        NotSet
        [Double]
    End Enum
    Public Enum GridBorderWeight
        Hairline
        Thin
        Medium
        Thick
        ExtraThin
        ExtraThick
    End Enum
    Public Enum GridShowCurrentCellBorder
        AlwaysVisible
        GrayWhenLostFocus
        HideAlways
        WhenGridActive
        VisibleAlways
        HideSelect
        HideFocusSolidAndInactiveHollow
    End Enum
    Public Enum GridSortBehavior
        None
        SingleClick
        DoubleClick
        SortMultiColumn
    End Enum
    Public Enum GridResizeCellsBehavior
        None
        ResizeAll
        ResizeSingle
        InsideGrid
        OutlineHeaders
        OutlineBounds
        IgnoreHeaders
    End Enum
    Public Enum GridResizeToFitOptions
        None
        IncludeHeaders
        ResizeCoveredCells
        NoShrinkSize
    End Enum
    Public Enum GridWrapCellBehavior
        None
        WrapRow
        NextControlInForm
        WrapGrid
    End Enum
    Public Enum GridCellAppearance
        Flat
        Raised
        Sunken
    End Enum
    Public Enum GridScrollbarMode
        Automatic
        Enabled
        Disabled
        [Shared]
    End Enum
    Public Class GridMarginsInfo
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
    End Class
    Public Enum GridImageSizeMode
        Normal
        CenterImage
        StretchImage
        AutoSize
        Zoom
    End Enum

    ''' <summary>Cell type names the callers assign to CellType.</summary>
    Public Class GridCellTypeName
        Public Const [Static] As String = "Static"
        Public Const Header As String = "Header"
        Public Const ColumnHeaderCell As String = "ColumnHeaderCell"
        Public Const CheckBox As String = "CheckBox"
        Public Const Image As String = "Image"
        Public Const TextBox As String = "TextBox"
        Public Const ComboBox As String = "ComboBox"
    End Class

    Public Class GridFontInfo
        Public Property Facename As String = "Microsoft Sans Serif"
        Public Property Size As Single = 8.25F
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Underline As Boolean
        Public Property Strikeout As Boolean
        Public Property Unit As GraphicsUnit = GraphicsUnit.Point
        Friend ReadOnly Property Touched As Boolean
            Get
                Return Facename <> "Microsoft Sans Serif" OrElse Size <> 8.25F OrElse Bold OrElse Italic OrElse Underline OrElse Strikeout
            End Get
        End Property
        Public Sub New()
        End Sub
        Public Sub New(f As Font)
            If f IsNot Nothing Then Facename = f.Name : Size = f.SizeInPoints : Bold = f.Bold : Italic = f.Italic : Underline = f.Underline
        End Sub
        Public Function GdipFont() As Font
            ' Strikeout and Unit are left out of the font built here, although Syncfusion's
            ' GridFontInfo carries both into its GDI+ font.
            Dim st = If(Bold, FontStyle.Bold, 0) Or If(Italic, FontStyle.Italic, 0) Or If(Underline, FontStyle.Underline, 0)
            Return New Font(Facename, Size, CType(st, FontStyle))
        End Function
    End Class

    Public Class GridBorder
        Public Property Style As GridBorderStyle
        Public Property Color As Color
        Public Property Weight As GridBorderWeight
        Public Sub New()
        End Sub
        Public Sub New(style As GridBorderStyle)
            Me.Style = style
        End Sub
        Public Sub New(style As GridBorderStyle, color As Color)
            Me.Style = style : Me.Color = color
        End Sub
        Public Sub New(style As GridBorderStyle, color As Color, weight As GridBorderWeight)
            Me.Style = style : Me.Color = color : Me.Weight = weight
        End Sub
    End Class

    Public Class GridBordersInfo
        Public Property Top As GridBorder
        Public Property Bottom As GridBorder
        Public Property Left As GridBorder
        Public Property Right As GridBorder
        Public Property Inner As GridBorder
        Public WriteOnly Property All As GridBorder
            Set(value As GridBorder)
                Top = value : Bottom = value : Left = value : Right = value
            End Set
        End Property
    End Class

    Public Class GridCheckBoxCellInfo
        Public Property CheckedValue As String
        Public Property UncheckedValue As String
        Public Property IntermediateValue As String
        Public Property FlatLook As Boolean
        Public Sub New()
        End Sub
        Public Sub New(checkedValue As String, uncheckedValue As String, intermediateValue As String, flatLook As Boolean)
            Me.CheckedValue = checkedValue : Me.UncheckedValue = uncheckedValue : Me.IntermediateValue = intermediateValue : Me.FlatLook = flatLook
        End Sub
    End Class

    ''' <summary>The stored values of a style, so a style can be cloned.</summary>
    Public Class GridStyleInfoStore
        Implements ICloneable
        Friend Values As New Dictionary(Of String, Object)
        Private Function Clone1() As Object Implements ICloneable.Clone
            Return Clone()
        End Function
        Public Function Clone() As GridStyleInfoStore
            Dim s As New GridStyleInfoStore
            For Each kv In Values
                s.Values(kv.Key) = kv.Value
            Next
            Return s
        End Function
    End Class

    ''' <summary>A cell's value and look; only the values set are kept (in Store).</summary>
    Public Class GridStyleInfo
        Public ReadOnly Property Store As GridStyleInfoStore
        Friend Sink As Action(Of Object)

        Public Sub New()
            Store = New GridStyleInfoStore
        End Sub
        Public Sub New(store As GridStyleInfoStore)
            Me.Store = If(store, New GridStyleInfoStore)
        End Sub
        Public Sub New(other As GridStyleInfo)
            Me.New(other.Store.Clone())
        End Sub

        Protected Function GetV(Of T)(name As String, Optional def As T = Nothing) As T
            Dim v As Object = Nothing
            If Store.Values.TryGetValue(name, v) Then Return CType(v, T)
            Return def
        End Function
        Protected Sub SetV(name As String, v As Object)
            Store.Values(name) = v
        End Sub
        Public Function HasValue(name As String) As Boolean
            Return Store.Values.ContainsKey(name)
        End Function

        Public Property CellValue As Object
            Get
                Return GetV(Of Object)("CellValue")
            End Get
            Set(value As Object)
                SetV("CellValue", value)
                If Sink IsNot Nothing Then Sink(value)
            End Set
        End Property
        ''' <summary>The value as shown: formatted with Format when it is a number or date.</summary>
        Public Property Text As String
            Get
                Dim v = CellValue
                If v Is Nothing OrElse IsDBNull(v) Then Return ""
                Dim f = Format
                If Not String.IsNullOrEmpty(f) AndAlso TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(f, Nothing)
                Return v.ToString()
            End Get
            Set(value As String)
                CellValue = value
            End Set
        End Property
        Public ReadOnly Property FormattedText As String
            Get
                Return Text
            End Get
        End Property
        Public Sub ResetCellValue()
            Store.Values.Remove("CellValue")
        End Sub
        Public Sub ResetText()
            ResetCellValue()
        End Sub
        ''' <summary>
        ''' modifyType is ignored and every value set in other overwrites this style's value, the
        ''' way Override works. In Syncfusion, ApplyNew keeps values already set and Exclude and
        ''' Remove clear them; here all of them act like Override.
        ''' </summary>
        Public Sub ModifyStyle(other As GridStyleInfo, Optional modifyType As Syncfusion.Styles.StyleModifyType = Syncfusion.Styles.StyleModifyType.Override)
            If other Is Nothing Then Return
            For Each kv In other.Store.Values
                Store.Values(kv.Key) = kv.Value
            Next
        End Sub

        Public Property Format As String
            Get
                Return GetV(Of String)("Format")
            End Get
            Set(value As String)
                SetV("Format", value)
            End Set
        End Property
        Public Property CellType As String
            Get
                Return GetV(Of String)("CellType", "TextBox")
            End Get
            Set(value As String)
                SetV("CellType", value)
            End Set
        End Property
        Public Property CellValueType As Type
            Get
                Return GetV(Of Type)("CellValueType")
            End Get
            Set(value As Type)
                SetV("CellValueType", value)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return GetV(Of Color)("BackColor", Color.Empty)
            End Get
            Set(value As Color)
                SetV("BackColor", value)
            End Set
        End Property
        Public Property TextColor As Color
            Get
                Return GetV(Of Color)("TextColor", Color.Empty)
            End Get
            Set(value As Color)
                SetV("TextColor", value)
            End Set
        End Property
        ''' <summary>The cell's brush; its back colour is used as the cell's back colour.</summary>
        Public Property Interior As Syncfusion.Drawing.BrushInfo
            Get
                Return GetV(Of Syncfusion.Drawing.BrushInfo)("Interior", New Syncfusion.Drawing.BrushInfo(BackColor))
            End Get
            Set(value As Syncfusion.Drawing.BrushInfo)
                SetV("Interior", value)
                If value IsNot Nothing Then BackColor = value.BackColor
            End Set
        End Property
        Public Property Font As GridFontInfo
            Get
                Dim f = GetV(Of GridFontInfo)("Font")
                If f Is Nothing Then f = New GridFontInfo : SetV("Font", f)
                Return f
            End Get
            Set(value As GridFontInfo)
                SetV("Font", value)
            End Set
        End Property
        Public ReadOnly Property Borders As GridBordersInfo
            Get
                Dim b = GetV(Of GridBordersInfo)("Borders")
                If b Is Nothing Then b = New GridBordersInfo : SetV("Borders", b)
                Return b
            End Get
        End Property
        Public Property HorizontalAlignment As GridHorizontalAlignment
            Get
                Return GetV(Of GridHorizontalAlignment)("HorizontalAlignment")
            End Get
            Set(value As GridHorizontalAlignment)
                SetV("HorizontalAlignment", value)
            End Set
        End Property
        Public Property VerticalAlignment As GridVerticalAlignment
            Get
                Return GetV(Of GridVerticalAlignment)("VerticalAlignment")
            End Get
            Set(value As GridVerticalAlignment)
                SetV("VerticalAlignment", value)
            End Set
        End Property
        Public Property TextAlign As GridTextAlign
            Get
                Return GetV(Of GridTextAlign)("TextAlign")
            End Get
            Set(value As GridTextAlign)
                SetV("TextAlign", value)
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return GetV(Of Boolean)("Enabled", True)
            End Get
            Set(value As Boolean)
                SetV("Enabled", value)
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return GetV(Of Boolean)("ReadOnly")
            End Get
            Set(value As Boolean)
                SetV("ReadOnly", value)
            End Set
        End Property
        Public Property Themed As Boolean
            Get
                Return GetV(Of Boolean)("Themed", True)
            End Get
            Set(value As Boolean)
                SetV("Themed", value)
            End Set
        End Property
        Public Property WrapText As Boolean
            Get
                Return GetV(Of Boolean)("WrapText", True)
            End Get
            Set(value As Boolean)
                SetV("WrapText", value)
            End Set
        End Property
        Public Property CellTipText As String
            Get
                Return GetV(Of String)("CellTipText")
            End Get
            Set(value As String)
                SetV("CellTipText", value)
            End Set
        End Property
        Public Property Description As String
            Get
                Return GetV(Of String)("Description")
            End Get
            Set(value As String)
                SetV("Description", value)
            End Set
        End Property
        Public Property Tag As Object
            Get
                Return GetV(Of Object)("Tag")
            End Get
            Set(value As Object)
                SetV("Tag", value)
            End Set
        End Property
        Public Property ImageList As ImageList
            Get
                Return GetV(Of ImageList)("ImageList")
            End Get
            Set(value As ImageList)
                SetV("ImageList", value)
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return GetV(Of Integer)("ImageIndex", -1)
            End Get
            Set(value As Integer)
                SetV("ImageIndex", value)
            End Set
        End Property
        Public Property ImageSizeMode As GridImageSizeMode
            Get
                Return GetV(Of GridImageSizeMode)("ImageSizeMode")
            End Get
            Set(value As GridImageSizeMode)
                SetV("ImageSizeMode", value)
            End Set
        End Property
        Public Property CheckBoxOptions As GridCheckBoxCellInfo
            Get
                ' Made on first read, as designer code sets its values directly.
                Dim c = GetV(Of GridCheckBoxCellInfo)("CheckBoxOptions")
                If c Is Nothing Then c = New GridCheckBoxCellInfo("1", "0", "", True) : SetV("CheckBoxOptions", c)
                Return c
            End Get
            Set(value As GridCheckBoxCellInfo)
                SetV("CheckBoxOptions", value)
            End Set
        End Property
        Public ReadOnly Property TextMargins As GridMarginsInfo
            Get
                Dim m = GetV(Of GridMarginsInfo)("TextMargins")
                If m Is Nothing Then m = New GridMarginsInfo : SetV("TextMargins", m)
                Return m
            End Get
        End Property
        Public Property CellAppearance As GridCellAppearance
            Get
                Return GetV(Of GridCellAppearance)("CellAppearance")
            End Get
            Set(value As GridCellAppearance)
                SetV("CellAppearance", value)
            End Set
        End Property
        Public Property AutoSize As Boolean
            Get
                Return GetV(Of Boolean)("AutoSize")
            End Get
            Set(value As Boolean)
                SetV("AutoSize", value)
            End Set
        End Property
        Public Property BaseStyle As String
            Get
                Return GetV(Of String)("BaseStyle")
            End Get
            Set(value As String)
                SetV("BaseStyle", value)
            End Set
        End Property

        ''' <summary>Applies the set values to a DataGridView cell style.</summary>
        Friend Sub ApplyTo(cs As DataGridViewCellStyle)
            ' Only back colour, text colour, format, font and alignment reach the painted cell.
            ' Borders, ReadOnly, Enabled, WrapText, CellType, check box options, images and
            ' margins are stored but change nothing on screen, whereas Syncfusion's grid renders
            ' and enforces them.
            If HasValue("BackColor") AndAlso Not BackColor.IsEmpty Then cs.BackColor = BackColor
            If HasValue("TextColor") AndAlso Not TextColor.IsEmpty Then cs.ForeColor = TextColor
            If HasValue("Format") Then cs.Format = Format
            If HasValue("Font") AndAlso Font.Touched Then cs.Font = Font.GdipFont()
            If HasValue("HorizontalAlignment") OrElse HasValue("VerticalAlignment") Then
                Dim h = HorizontalAlignment, v = VerticalAlignment
                cs.Alignment = CType(CInt(2 ^ (If(v = GridVerticalAlignment.Top, 0, If(v = GridVerticalAlignment.Middle, 4, 8)) + CInt(h))), DataGridViewContentAlignment)
            End If
        End Sub
    End Class

    ''' <summary>A named base style (Standard, Header, Column Header, Row Header ...).</summary>
    Public Class GridBaseStyle
        Public Property Name As String
        Public Property StyleInfo As New GridStyleInfo
        Public Property System As Boolean
        Public Sub New()
        End Sub
        Public Sub New(name As String, system As Boolean)
            Me.Name = name : Me.System = system
        End Sub
    End Class

    Public Class GridBaseStylesMap
        Inherits List(Of GridBaseStyle)
        Default Public Overloads ReadOnly Property Item(name As String) As GridBaseStyle
            Get
                Dim s = Find(Function(b) String.Equals(b.Name, name, StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then s = New GridBaseStyle(name, False) : Add(s)
                Return s
            End Get
        End Property
    End Class

    Public Enum GridRangeInfoType
        Empty
        Cells
        Rows
        Cols
        Table
    End Enum

    ''' <summary>A block of cells (1-based rows and columns, 0 is the header).</summary>
    Public Class GridRangeInfo
        Public Property RangeType As GridRangeInfoType
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Bottom As Integer
        Public Property Right As Integer
        Public Sub New(type As GridRangeInfoType, top As Integer, left As Integer, bottom As Integer, right As Integer)
            RangeType = type : Me.Top = top : Me.Left = left : Me.Bottom = bottom : Me.Right = right
        End Sub
        Public Shared Function Cell(row As Integer, col As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Cells, row, col, row, col)
        End Function
        Public Shared Function Cells(top As Integer, left As Integer, bottom As Integer, right As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Cells, top, left, bottom, right)
        End Function
        Public Shared Function Row(r As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Rows, r, 0, r, 0)
        End Function
        Public Shared Function Rows(top As Integer, bottom As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Rows, top, 0, bottom, 0)
        End Function
        Public Shared Function Col(c As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Cols, 0, c, 0, c)
        End Function
        Public Shared Function Cols(left As Integer, right As Integer) As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Cols, 0, left, 0, right)
        End Function
        Public Shared Function Table() As GridRangeInfo
            Return New GridRangeInfo(GridRangeInfoType.Table, 0, 0, 0, 0)
        End Function
        Public ReadOnly Property Height As Integer
            Get
                Return Bottom - Top + 1
            End Get
        End Property
        Public ReadOnly Property Width As Integer
            Get
                Return Right - Left + 1
            End Get
        End Property
        Public ReadOnly Property IsRows As Boolean
            Get
                Return RangeType = GridRangeInfoType.Rows
            End Get
        End Property
    End Class

    Public Class GridRangeInfoList
        Inherits List(Of GridRangeInfo)
        Public Function GetRowsList() As GridRangeInfoList
            ' The list comes back unchanged, whereas Syncfusion's GetRowsList turns cell and table
            ' ranges into ranges of whole rows.
            Return Me
        End Function
    End Class

    ''' <summary>Row heights or column widths of a grid; index 0 is the header.</summary>
    Public Class GridRowColSizes
        Private ReadOnly model As GridModel
        Private ReadOnly cols As Boolean
        Friend Sub New(m As GridModel, cols As Boolean)
            model = m : Me.cols = cols
        End Sub
        Default Public Property Item(index As Integer) As Integer
            Get
                Return model.GetSize(cols, index)
            End Get
            Set(value As Integer)
                model.SetSize(cols, index, value)
            End Set
        End Property
        Default Public Property Item(name As String) As Integer
            Get
                Return Item(model.NameToColIndex(name))
            End Get
            Set(value As Integer)
                Dim i = model.NameToColIndex(name) ' a name not (yet) bound is ignored
                If i >= 0 Then Item(i) = value
            End Set
        End Property
        Public Function GetTotal(first As Integer, last As Integer) As Integer
            Dim t = 0
            For i = first To last
                t += Item(i)
            Next
            Return t
        End Function
        Public Sub ResizeToFit(range As GridRangeInfo, Optional options As GridResizeToFitOptions = GridResizeToFitOptions.None)
            ' Both range and options are ignored: every column, or every row, of the shown grid is
            ' auto-sized to its cells. Syncfusion resizes only the rows or columns in range.
            Dim g = model.Grid
            If g Is Nothing Then Return
            If cols Then g.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells) Else g.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        End Sub
        Public Sub ResizeToFit(range As GridRangeInfo, options As Integer)
            ResizeToFit(range, CType(options, GridResizeToFitOptions))
        End Sub
    End Class

    ''' <summary>Column or row flags (Hidden) and frozen count.</summary>
    Public Class GridRowColHidden
        Private ReadOnly model As GridModel
        Private ReadOnly cols As Boolean
        Friend Sub New(m As GridModel, cols As Boolean)
            model = m : Me.cols = cols
        End Sub
        Default Public Property Item(index As Integer) As Boolean
            Get
                Return model.GetHidden(cols, index)
            End Get
            Set(value As Boolean)
                model.SetHidden(cols, index, value)
            End Set
        End Property
        Default Public Property Item(name As String) As Boolean
            Get
                Return Item(model.NameToColIndex(name))
            End Get
            Set(value As Boolean)
                Dim i = model.NameToColIndex(name) ' a name not (yet) bound is ignored
                If i >= 0 Then Item(i) = value
            End Set
        End Property
    End Class

    Public Class GridModelRowColOperations
        Public ReadOnly Property Hidden As GridRowColHidden
        ''' <summary>
        ''' FrozenCount and HeaderCount are only stored: no row or column is frozen, and the header
        ''' count does not change the grid, unlike Syncfusion.
        ''' </summary>
        Public Property FrozenCount As Integer
        Public Property HeaderCount As Integer
        Private ReadOnly model As GridModel
        Friend Sub New(m As GridModel, cols As Boolean)
            Hidden = New GridRowColHidden(m, cols)
            model = m
        End Sub
        ''' <summary>Moves columns of the shown grid (display order).</summary>
        Public Function MoveRange(from As Integer, count As Integer, dest As Integer) As Boolean
            Dim g = model.Grid
            If g Is Nothing Then Return False
            For i = 0 To count - 1
                If from + i >= 1 AndAlso from + i <= g.Columns.Count AndAlso dest + i >= 1 AndAlso dest + i <= g.Columns.Count Then g.Columns(from + i - 1).DisplayIndex = dest + i - 1
            Next
            Return True
        End Function
    End Class

    ''' <summary>
    ''' All of these options are only stored; no grid code here reads them, while Syncfusion's grid
    ''' acts on them.
    ''' </summary>
    Public Class GridModelOptions
        Public Property NumberedRowHeaders As Boolean
        Public Property DisplayEmptyRows As Boolean
        Public Property DefaultGridBorderStyle As GridBorderStyle
        Public Property WrapCellBehavior As GridWrapCellBehavior
        Public Property SelectCellsMouseButtonsMask As MouseButtons
        Public Property ActivateCurrentCellBehavior As Object
        Public Property AllowSelection As Object
        Public Property ExcelLikeCurrentCell As Boolean
        Public Property ExcelLikeSelectionFrame As Boolean
        Public Property ListBoxSelectionMode As SelectionMode
        Public Property ControllerOptions As Object
        Public Property DataObjectConsumerOptions As Object
        Public Property ShowCurrentCellBorderBehavior As GridShowCurrentCellBorder
    End Class

    ''' <summary>
    ''' Nothing here is applied to the DataGridView. Grid lines, header visibility, colours and
    ''' print frame stay as the DataGridView draws them, unlike Syncfusion, where these properties
    ''' drive the drawing.
    ''' </summary>
    Public Class GridProperties
        Public Property FixedLinesColor As Color
        Public Property DisplayVertLines As Boolean = True
        Public Property DisplayHorzLines As Boolean = True
        Public Property MarkColHeader As Boolean
        Public Property MarkRowHeader As Boolean
        Public Property BackgroundColor As Color
        Public Property GridLineColor As Color
        Public Property ColHeaders As Boolean = True
        Public Property RowHeaders As Boolean = True
        Public Property Buttons3D As Boolean
        Public Property PrintFrame As Boolean
    End Class

    ''' <summary>Copies the selected cells (or the whole grid) to the clipboard as tab-separated text.</summary>
    Public Class GridModelCutPaste
        Private ReadOnly model As GridModel
        Friend Sub New(m As GridModel)
            model = m
        End Sub
        Public Function Copy() As Boolean
            Dim g = model.Grid
            ' With one cell or none selected, this falls through to copying the whole grid as
            ' text. Syncfusion's Copy works on the current selection or the current cell instead.
            If g IsNot Nothing AndAlso g.SelectedCells.Count > 1 Then
                g.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
                Dim d = g.GetClipboardContent()
                If d IsNot Nothing Then Clipboard.SetDataObject(d) : Return True
            End If
            Return CopyTextToClipboard(GridRangeInfo.Table())
        End Function
        Public Function CopyTextToClipboard(range As GridRangeInfo) As Boolean
            Dim sb As New System.Text.StringBuilder
            ' The range is ignored and every row from the header row 0 to RowCount is copied,
            ' using columns 1 to ColCount. Column 0 (the row headers) is never included, whereas
            ' Syncfusion copies only the given range.
            For r = 0 To model.RowCount
                Dim cells As New List(Of String)
                For c = 1 To model.ColCount
                    cells.Add(model(r, c).Text)
                Next
                sb.AppendLine(String.Join(vbTab, cells))
            Next
            Clipboard.SetText(sb.ToString())
            Return True
        End Function
        Public Function CopyTextToClipboard(rangeList As GridRangeInfoList) As Boolean
            ' The range list is ignored and the whole grid is copied, as in the overload above.
            Return CopyTextToClipboard(GridRangeInfo.Table())
        End Function
    End Class

    ''' <summary>
    ''' The cells of a grid. A GridControl keeps its cells here; a GridDataBoundGrid reads them
    ''' from its data source (row 0 and column 0 are the headers).
    ''' </summary>
    Public Class GridModel
        Friend Grid As GridControlBase
        Private ReadOnly cells As New Dictionary(Of Long, GridStyleInfo)
        Private ReadOnly sizes As New Dictionary(Of Long, Integer)
        Private ReadOnly hidden As New HashSet(Of Long)
        Private rowCountV As Integer, colCountV As Integer

        Public ReadOnly Property ColWidths As GridRowColSizes
        Public ReadOnly Property RowHeights As GridRowColSizes
        Public ReadOnly Property Cols As GridModelRowColOperations
        Public ReadOnly Property Rows As GridModelRowColOperations
        Public ReadOnly Property Options As New GridModelOptions
        Public ReadOnly Property Properties As New GridProperties
        Public ReadOnly Property BaseStylesMap As New GridBaseStylesMap
        Public ReadOnly Property CutPaste As GridModelCutPaste
        Public ReadOnly Property TableStyle As New GridStyleInfo
        Public Property DefaultRowHeight As Integer = 22
        Public Property DefaultColWidth As Integer = 65

        Public Event QueryCellInfo As GridQueryCellInfoEventHandler
        Public Event SaveCellInfo As GridSaveCellInfoEventHandler
        Public Event QueryColWidth As GridRowColSizeEventHandler
        Public Event QueryRowHeight As GridRowColSizeEventHandler
        Public Event ColWidthsChanged As GridRowColSizeChangedEventHandler
        Public Event RowHeightsChanged As GridRowColSizeChangedEventHandler
        Public Event ColsMoved As GridRangeMovedEventHandler
        ''' <summary>
        ''' QueryRowCount and QueryColCount are never raised: RowCount and ColCount come only from
        ''' the stored counts or the bound DataGridView. In Syncfusion, handlers of these events can
        ''' supply the counts of a virtual grid.
        ''' </summary>
        Public Event QueryRowCount As GridRowColCountEventHandler
        Public Event QueryColCount As GridRowColCountEventHandler

        Public Sub New()
            ColWidths = New GridRowColSizes(Me, True)
            RowHeights = New GridRowColSizes(Me, False)
            Cols = New GridModelRowColOperations(Me, True)
            Rows = New GridModelRowColOperations(Me, False)
            CutPaste = New GridModelCutPaste(Me)
        End Sub
        Friend Sub New(g As GridControlBase)
            Me.New()
            Grid = g
        End Sub

        Private Shared Function Key(a As Integer, b As Integer) As Long
            Return (CLng(a) << 32) Or CLng(CUInt(b))
        End Function
        Private ReadOnly Property Bound As Boolean
            Get
                Return Grid IsNot Nothing AndAlso Grid.IsDataBound
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                If Bound Then Return Grid.Rows.Count - If(Grid.AllowUserToAddRows, 1, 0)
                Return rowCountV
            End Get
            Set(value As Integer)
                rowCountV = value
                If Grid IsNot Nothing Then Grid.SyncShape()
            End Set
        End Property
        Public Property ColCount As Integer
            Get
                If Bound Then Return Grid.Columns.Count
                Return colCountV
            End Get
            Set(value As Integer)
                colCountV = value
                If Grid IsNot Nothing Then Grid.SyncShape()
            End Set
        End Property

        ''' <summary>Column index (1-based) of a bound column name or header text; -1 if none.</summary>
        Public Function NameToColIndex(name As String) As Integer
            If Grid Is Nothing Then Return -1
            For i = 0 To Grid.Columns.Count - 1
                Dim c = Grid.Columns(i)
                If String.Equals(c.DataPropertyName, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return i + 1
            Next
            Return -1
        End Function

        ''' <summary>The style of a cell, with its value; QueryCellInfo may change it.</summary>
        Default Public Property Item(row As Integer, col As Integer) As GridStyleInfo
            Get
                Dim s = GetStoredOrNew(row, col)
                Dim sink = s.Sink
                s.Sink = Nothing
                RaiseEvent QueryCellInfo(Me, New GridQueryCellInfoEventArgs(row, col, s))
                s.Sink = sink
                Return s
            End Get
            Set(value As GridStyleInfo)
                cells(Key(row, col)) = New GridStyleInfo(value)
                Grid?.Invalidate()
            End Set
        End Property

        Private Function GetStoredOrNew(row As Integer, col As Integer) As GridStyleInfo
            Dim s As GridStyleInfo = Nothing
            If Not cells.TryGetValue(Key(row, col), s) Then
                s = New GridStyleInfo
                If Not Bound Then cells(Key(row, col)) = s
            End If
            If Bound Then
                s = New GridStyleInfo(s)
                If row = 0 Then
                    s.Store.Values("CellValue") = If(col >= 1 AndAlso col <= Grid.Columns.Count, Grid.Columns(col - 1).HeaderText, "")
                ElseIf col = 0 Then
                    s.Store.Values("CellValue") = row
                ElseIf row <= Grid.Rows.Count AndAlso col <= Grid.Columns.Count Then
                    Dim cell = Grid.Rows(row - 1).Cells(col - 1)
                    s.Store.Values("CellValue") = cell.Value
                    s.Sink = Sub(v) cell.Value = v
                End If
            Else
                s.Sink = Sub(v) Grid?.InvalidateCellAt(row, col)
            End If
            Return s
        End Function

        Public Sub ResetVolatileData()
            Grid?.Invalidate()
        End Sub
        Public Sub Refresh()
            Grid?.Refresh()
        End Sub
        Public Sub ClearCells(range As GridRangeInfo, clearStyle As Boolean)
            ' Range and clearStyle are ignored and every stored cell of the model is dropped.
            ' Syncfusion clears only the cells in range, and clears their styles only when asked.
            cells.Clear()
            Grid?.Invalidate()
        End Sub

        Friend Function GetSize(cols As Boolean, index As Integer) As Integer
            Dim e As New GridRowColSizeEventArgs(index, 0)
            If cols Then RaiseEvent QueryColWidth(Me, e) Else RaiseEvent QueryRowHeight(Me, e)
            If e.Handled Then Return e.Size
            If Grid IsNot Nothing Then
                If cols Then
                    If index = 0 Then Return If(Grid.RowHeadersVisible, Grid.RowHeadersWidth, 0)
                    If index <= Grid.Columns.Count Then Return Grid.Columns(index - 1).Width
                Else
                    If index = 0 Then Return Grid.ColumnHeadersHeight
                    If index <= Grid.Rows.Count Then Return Grid.Rows(index - 1).Height
                End If
            End If
            Dim v As Integer
            If sizes.TryGetValue(Key(If(cols, 1, 0), index), v) Then Return v
            Return If(cols, DefaultColWidth, DefaultRowHeight)
        End Function
        Friend Sub SetSize(cols As Boolean, index As Integer, value As Integer)
            sizes(Key(If(cols, 1, 0), index)) = value
            If Grid IsNot Nothing AndAlso value > 0 Then
                If cols Then
                    If index = 0 Then Grid.RowHeadersWidth = Math.Max(4, value) Else If index <= Grid.Columns.Count Then Grid.Columns(index - 1).Width = value
                Else
                    If index = 0 Then Grid.ColumnHeadersHeight = Math.Max(4, value) Else If index <= Grid.Rows.Count Then Grid.Rows(index - 1).Height = Math.Max(3, value)
                End If
            End If
            RaiseEvent ColWidthsChanged(Me, New GridRowColSizeChangedEventArgs(GridRangeInfo.Col(index)))
        End Sub
        Friend Function GetHidden(cols As Boolean, index As Integer) As Boolean
            If Grid IsNot Nothing AndAlso index >= 1 Then
                If cols AndAlso index <= Grid.Columns.Count Then Return Not Grid.Columns(index - 1).Visible
                If Not cols AndAlso index <= Grid.Rows.Count Then Return Not Grid.Rows(index - 1).Visible
            End If
            Return hidden.Contains(Key(If(cols, 1, 0), index))
        End Function
        Friend Sub SetHidden(cols As Boolean, index As Integer, value As Boolean)
            If value Then hidden.Add(Key(If(cols, 1, 0), index)) Else hidden.Remove(Key(If(cols, 1, 0), index))
            If Grid Is Nothing Then Return
            If index = 0 Then
                If cols Then Grid.RowHeadersVisible = Not value Else Grid.ColumnHeadersVisible = Not value
            ElseIf cols AndAlso index <= Grid.Columns.Count Then
                Grid.Columns(index - 1).Visible = Not value
            ElseIf Not cols AndAlso index <= Grid.Rows.Count Then
                Try
                    Grid.Rows(index - 1).Visible = Not value
                Catch
                End Try
            End If
        End Sub
        Friend Sub ApplyHidden()
            For Each k In hidden
                Dim c = CInt(k >> 32) = 1, i = CInt(k And &HFFFFFFFFL)
                SetHidden(c, i, True)
            Next
            For Each kv In sizes.ToList() ' SetSize stores into sizes
                If CInt(kv.Key >> 32) = 1 Then SetSize(True, CInt(kv.Key And &HFFFFFFFFL), kv.Value)
            Next
        End Sub
        Friend Sub OnSaveCellInfo(e As GridSaveCellInfoEventArgs)
            RaiseEvent SaveCellInfo(Me, e)
        End Sub
        Friend Sub OnColsMoved(e As GridRangeMovedEventArgs)
            RaiseEvent ColsMoved(Me, e)
        End Sub
    End Class

    Public Class GridCurrentCell
        Private ReadOnly g As GridControlBase
        Friend Sub New(g As GridControlBase)
            Me.g = g
        End Sub
        Public ReadOnly Property RowIndex As Integer
            Get
                Dim c = g.BaseCurrentCell
                Return If(c Is Nothing, -1, c.RowIndex + 1)
            End Get
        End Property
        Public ReadOnly Property ColIndex As Integer
            Get
                Dim c = g.BaseCurrentCell
                Return If(c Is Nothing, -1, c.ColumnIndex + 1)
            End Get
        End Property
        Public ReadOnly Property HasCurrentCell As Boolean
            Get
                Return g.BaseCurrentCell IsNot Nothing
            End Get
        End Property
        Public Function HasCurrentCellAt(row As Integer, col As Integer) As Boolean
            Return RowIndex = row AndAlso ColIndex = col
        End Function
        ''' <summary>The editor of the current cell (its text while editing).</summary>
        Public ReadOnly Property Renderer As GridCellRenderer
            Get
                Return New GridCellRenderer(g)
            End Get
        End Property
        Public ReadOnly Property IsEditing As Boolean
            Get
                Return g.IsCurrentCellInEditMode
            End Get
        End Property
        Public Sub MoveTo(row As Integer, col As Integer)
            If row >= 1 AndAlso col >= 1 AndAlso row <= g.Rows.Count AndAlso col <= g.Columns.Count Then g.BaseCurrentCell = g.Rows(row - 1).Cells(col - 1)
        End Sub
        Public Function EndEdit() As Boolean
            Return g.EndEdit()
        End Function
        Public Sub Deactivate(discardChanges As Boolean)
            If discardChanges Then g.CancelEdit() Else g.EndEdit()
        End Sub
    End Class

    Public Class GridCellRenderer
        Private ReadOnly g As GridControlBase
        Friend Sub New(g As GridControlBase)
            Me.g = g
        End Sub
        Public ReadOnly Property ControlText As String
            Get
                If g.EditingControl IsNot Nothing Then Return g.EditingControl.Text
                Dim c = g.BaseCurrentCell
                Return If(c Is Nothing, "", Convert.ToString(c.Value))
            End Get
        End Property
        Public ReadOnly Property ControlValue As Object
            Get
                Return ControlText
            End Get
        End Property
    End Class

    Public Class GridSelections
        Private ReadOnly g As GridControlBase
        Friend Sub New(g As GridControlBase)
            Me.g = g
        End Sub
        ''' <summary>The selected rows (1-based), one range per row.</summary>
        Public Function GetSelectedRows(Optional bRangeRowsOnly As Boolean = True, Optional considerCurrentCell As Boolean = False) As GridRangeInfoList
            ' bRangeRowsOnly is ignored, so a row with just one selected cell counts as selected,
            ' and each row gives its own one-row range. Syncfusion can limit the result to
            ' whole-row selections and can keep adjacent rows as one range.
            Dim l As New GridRangeInfoList
            Dim rows As New SortedSet(Of Integer)
            For Each r As DataGridViewRow In g.SelectedRows
                rows.Add(r.Index + 1)
            Next
            For Each c As DataGridViewCell In g.SelectedCells
                rows.Add(c.RowIndex + 1)
            Next
            If rows.Count = 0 AndAlso considerCurrentCell AndAlso g.BaseCurrentCell IsNot Nothing Then rows.Add(g.BaseCurrentCell.RowIndex + 1)
            For Each r In rows
                l.Add(GridRangeInfo.Row(r))
            Next
            Return l
        End Function
        Public ReadOnly Property Ranges As GridRangeInfoList
            Get
                ' Only row ranges come back, one per selected row, never cell, column or table
                ' ranges as in Syncfusion.
                Return GetSelectedRows(False, True)
            End Get
        End Property
        Public Sub Clear()
            g.ClearSelection()
        End Sub
        Public Sub Add(range As GridRangeInfo)
            ' Only rows are selected; the range's columns are ignored, so a Cells range selects
            ' whole rows. A Cols or Table range, whose Top and Bottom are 0, selects nothing,
            ' unlike Syncfusion.
            For r = range.Top To range.Bottom
                If r >= 1 AndAlso r <= g.Rows.Count Then g.Rows(r - 1).Selected = True
            Next
        End Sub
    End Class

    ''' <summary>Base of the grids: a DataGridView whose cells come from a GridModel.</summary>
    Public Class GridControlBase
        Inherits Syncfusion.Windows.Forms.ScrollControl

        Public ReadOnly Property Model As GridModel
        Public ReadOnly Property Selections As GridSelections
        Public Shadows ReadOnly Property CurrentCell As GridCurrentCell
        ''' <summary>
        ''' From here down to VScrollBehavior, each setting is only stored, and SortBehavior is the
        ''' only one that any code here reads, when the data-bound grid finishes binding. Themes,
        ''' scroll bar modes, resize behaviours, EnableAddNew and the rest change nothing, unlike in
        ''' Syncfusion.
        ''' </summary>
        Public Property GridVisualStyles As Syncfusion.Windows.Forms.GridVisualStyles
        Public Property ThemesEnabled As Boolean
        Public Property SmartSizeBox As Boolean
        Public Property UseRightToLeftCompatibleTextBox As Boolean
        Public Property ShowCurrentCellBorderBehavior As GridShowCurrentCellBorder
        Public Property SortBehavior As GridSortBehavior
        Public Property OptimizeInsertRemoveCells As Boolean
        Public Property AllowDragSelectedCols As Boolean
        Public Property AllowResizeToFit As Boolean
        Public Property Office2007ScrollBarsColorScheme As Syncfusion.Windows.Forms.Office2007ColorScheme
        Public Property Office2007ScrollBars As Boolean
        Public Property ColorStyles As Syncfusion.Windows.Forms.ColorStyles
        Public Property CanOverrideStyle As Boolean
        Public Property AllowColumnResizeUsingCellBoundaries As Boolean
        Public Property ResizeRowsBehavior As GridResizeCellsBehavior
        Public Property ResizeColsBehavior As GridResizeCellsBehavior
        Public Property ListBoxSelectionMode As SelectionMode
        Public Property HorizontalThumbTrack As Boolean
        Public Property VerticalThumbTrack As Boolean
        Public Property DefaultGridBorderStyle As GridBorderStyle
        Public Property MetroScrollBars As Boolean
        Public Property EnableAddNew As Boolean
        Public Property UseListChangedEvent As Boolean
        Public Property HScrollBehavior As GridScrollbarMode
        Public Property VScrollBehavior As GridScrollbarMode

        Public Event PrepareViewStyleInfo As GridPrepareViewStyleInfoEventHandler
        Public Shadows Event CellClick As GridCellClickEventHandler
        Public Shadows Event CellDoubleClick As GridCellClickEventHandler
        Public Event LeftColChanged As GridRowColIndexChangedEventHandler
        Public Event TopRowChanged As GridRowColIndexChangedEventHandler

        Public Sub New()
            Model = New GridModel(Me)
            Selections = New GridSelections(Me)
            CurrentCell = New GridCurrentCell(Me)
            AllowUserToAddRows = False
            BackgroundColor = SystemColors.Window
        End Sub

        Friend Property BaseCurrentCell As DataGridViewCell
            Get
                Return MyBase.CurrentCell
            End Get
            Set(value As DataGridViewCell)
                MyBase.CurrentCell = value
            End Set
        End Property
        Friend Overridable ReadOnly Property IsDataBound As Boolean
            Get
                Return False
            End Get
        End Property

        Default Public Property Item(row As Integer, col As Integer) As GridStyleInfo
            Get
                Return Model(row, col)
            End Get
            Set(value As GridStyleInfo)
                Model(row, col) = value
            End Set
        End Property
        Public Property DefaultRowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(value As Integer)
                RowTemplate.Height = Math.Max(value, If(DefaultCellStyle.Font, Font).Height + 4) ' Mono draws no text in a cell lower than its font
                ' The getter returns RowTemplate.Height, so with a large font the value read back
                ' can exceed the value set. Syncfusion returns what was set.
                Model.DefaultRowHeight = value
            End Set
        End Property
        Public Property DefaultColWidth As Integer
            Get
                Return Model.DefaultColWidth
            End Get
            Set(value As Integer)
                Model.DefaultColWidth = value
            End Set
        End Property
        Public ReadOnly Property Properties As GridProperties
            Get
                Return Model.Properties
            End Get
        End Property
        Public ReadOnly Property BaseStylesMap As GridBaseStylesMap
            Get
                Return Model.BaseStylesMap
            End Get
        End Property
        Public Property TableStyle As GridStyleInfo
            Get
                Return Model.TableStyle
            End Get
            Set(value As GridStyleInfo)
                Model.TableStyle.ModifyStyle(value)
                If value IsNot Nothing Then value.ApplyTo(DefaultCellStyle)
            End Set
        End Property
        Public ReadOnly Property CellToolTip As New ToolTip
        Public Property AllowProportionalColumnSizing As Boolean
            Get
                Return AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(value As Boolean)
                AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property
        ''' <summary>First shown column (1-based).</summary>
        Public Property LeftColIndex As Integer
            Get
                Return FirstDisplayedScrollingColumnIndex + 1
            End Get
            Set(value As Integer)
                If value >= 1 AndAlso value <= Columns.Count AndAlso Columns(value - 1).Visible Then FirstDisplayedScrollingColumnIndex = value - 1
            End Set
        End Property
        Public Property TopRowIndex As Integer
            Get
                Return FirstDisplayedScrollingRowIndex + 1
            End Get
            Set(value As Integer)
                If value >= 1 AndAlso value <= Rows.Count Then FirstDisplayedScrollingRowIndex = value - 1
            End Set
        End Property
        Public Property GridLineColor As Color
            Get
                Return GridColor
            End Get
            Set(value As Color)
                GridColor = value
            End Set
        End Property
        ''' <summary>
        ''' The setter does nothing and the getter is always the client rectangle; ResetGridBounds
        ''' is empty too. Syncfusion lets a grid be limited to part of the control.
        ''' </summary>
        Public Property GridBounds As Rectangle
            Get
                Return ClientRectangle
            End Get
            Set(value As Rectangle)
            End Set
        End Property
        Public Sub ResetGridBounds()
        End Sub

        ''' <summary>Row and column (1-based, 0 = header) under a client point.</summary>
        Public Function PointToRowCol(pt As Point, ByRef rowIndex As Integer, ByRef colIndex As Integer) As Boolean
            Dim h = HitTest(pt.X, pt.Y)
            rowIndex = h.RowIndex + 1 : colIndex = h.ColumnIndex + 1
            Return h.Type <> DataGridViewHitTestType.None
        End Function
        Public Function RangeInfoToRectangle(range As GridRangeInfo) As Rectangle
            ' Only the displayed rectangle of the range's top-left cell is returned, and a header
            ' or out-of-range start gives Rectangle.Empty. Syncfusion returns the rectangle
            ' covering the whole range.
            If range.Top >= 1 AndAlso range.Left >= 1 AndAlso range.Top <= Rows.Count AndAlso range.Left <= Columns.Count Then Return GetCellDisplayRectangle(range.Left - 1, range.Top - 1, False)
            Return Rectangle.Empty
        End Function
        Public Sub DrawGrid(g As Graphics)
            Using bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                g.DrawImage(bmp, 0, 0)
            End Using
        End Sub
        Public Function GetViewStyleInfo(row As Integer, col As Integer) As GridStyleInfo
            Return ViewStyle(row, col)
        End Function
        Public Sub RefreshRange(range As GridRangeInfo)
            ' The range is ignored and the whole control is repainted.
            Invalidate()
        End Sub
        Public Sub BeginUpdate()
            ' Only layout is suspended, so painting goes on between BeginUpdate and EndUpdate,
            ' whereas Syncfusion's BeginUpdate holds back painting until EndUpdate.
            SuspendLayout()
        End Sub
        Public Sub EndUpdate()
            ResumeLayout()
            Invalidate()
        End Sub
        Public Shadows Sub UpdateStyles()
            Invalidate()
        End Sub

        ''' <summary>Model style plus PrepareViewStyleInfo, as the cell is painted.</summary>
        Friend Function ViewStyle(row As Integer, col As Integer) As GridStyleInfo
            Dim s = Model(row, col)
            s.Sink = Nothing
            RaiseEvent PrepareViewStyleInfo(Me, New GridPrepareViewStyleInfoEventArgs(row, col, s))
            Return s
        End Function

        ''' <summary>Makes the DataGridView's rows and columns match the model's counts (cell grid).</summary>
        Friend Overridable Sub SyncShape()
            If IsDataBound Then Return
            Dim n = Math.Max(0, Model.ColCount)
            While Columns.Count < n
                Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable, .Width = Model.DefaultColWidth})
            End While
            While Columns.Count > n
                Columns.RemoveAt(Columns.Count - 1)
            End While
            If n > 0 Then MyBase.RowCount = Math.Max(0, Model.RowCount) Else Rows.Clear()
            For i = 0 To Columns.Count - 1
                Columns(i).HeaderText = Model(0, i + 1).Text
            Next
        End Sub
        Friend Sub InvalidateCellAt(row As Integer, col As Integer)
            If row = 0 AndAlso col >= 1 AndAlso col <= Columns.Count Then Columns(col - 1).HeaderText = Model(0, col).Text
            Invalidate()
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If IsDataBound OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim s = Model(e.RowIndex + 1, e.ColumnIndex + 1)
            s.Sink = Nothing
            s.CellValue = Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Model.OnSaveCellInfo(New GridSaveCellInfoEventArgs(e.RowIndex + 1, e.ColumnIndex + 1, s))
        End Sub
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim s = ViewStyle(e.RowIndex + 1, e.ColumnIndex + 1)
            s.ApplyTo(e.CellStyle)
            If Not IsDataBound Then e.Value = s.Text : e.FormattingApplied = True : Return
            If Not String.IsNullOrEmpty(s.Format) AndAlso TypeOf e.Value Is IFormattable Then
                e.Value = CType(e.Value, IFormattable).ToString(s.Format, Nothing) : e.FormattingApplied = True
            End If
            If Not String.IsNullOrEmpty(s.CellTipText) Then Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = s.CellTipText
        End Sub
        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            RaiseEvent CellClick(Me, New GridCellClickEventArgs(e.RowIndex + 1, e.ColumnIndex + 1, e))
        End Sub
        Protected Overrides Sub OnCellMouseDoubleClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDoubleClick(e)
            RaiseEvent CellDoubleClick(Me, New GridCellClickEventArgs(e.RowIndex + 1, e.ColumnIndex + 1, e))
        End Sub
        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then RaiseEvent LeftColChanged(Me, New GridRowColIndexChangedEventArgs(FirstDisplayedScrollingColumnIndex + 1)) Else RaiseEvent TopRowChanged(Me, New GridRowColIndexChangedEventArgs(FirstDisplayedScrollingRowIndex + 1))
        End Sub
        Protected Overrides Sub OnColumnDisplayIndexChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDisplayIndexChanged(e)
            Model.OnColsMoved(New GridRangeMovedEventArgs(GridRangeInfo.Col(e.Column.Index + 1)))
        End Sub
    End Class

    ''' <summary>A cell grid: set Model.RowCount/ColCount and the cells, or answer QueryCellInfo.</summary>
    Public Class GridControl
        Inherits GridControlBase
        Public Shadows Property RowCount As Integer
            Get
                Return Model.RowCount
            End Get
            Set(value As Integer)
                Model.RowCount = value
            End Set
        End Property
        Public Property ColCount As Integer
            Get
                Return Model.ColCount
            End Get
            Set(value As Integer)
                Model.ColCount = value
            End Set
        End Property
        Public Shadows ReadOnly Property Rows As GridModelRowColOperations
            Get
                Return Model.Rows
            End Get
        End Property
        Public ReadOnly Property Cols As GridModelRowColOperations
            Get
                Return Model.Cols
            End Get
        End Property
    End Class

    ''' <summary>A bound column of a GridDataBoundGrid.</summary>
    Public Class GridBoundColumn
        Friend Col As DataGridViewColumn
        Private ReadOnly style As New GridStyleInfo
        Public Sub New()
        End Sub
        Public Sub New(mappingName As String)
            Me.MappingName = mappingName
        End Sub
        Friend Sub New(c As DataGridViewColumn)
            Col = c
        End Sub
        Private mapV As String, headV As String
        Public Property MappingName As String
            Get
                Return If(Col IsNot Nothing, Col.DataPropertyName, mapV)
            End Get
            Set(value As String)
                mapV = value
                If Col IsNot Nothing Then Col.DataPropertyName = value
            End Set
        End Property
        Public Property HeaderText As String
            Get
                Return If(Col IsNot Nothing, Col.HeaderText, headV)
            End Get
            Set(value As String)
                headV = value
                If Col IsNot Nothing Then Col.HeaderText = value
            End Set
        End Property
        Public Property Hidden As Boolean
            Get
                Return Col IsNot Nothing AndAlso Not Col.Visible
            End Get
            Set(value As Boolean)
                If Col IsNot Nothing Then Col.Visible = Not value
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return If(Col IsNot Nothing, Col.Width, 0)
            End Get
            Set(value As Integer)
                If Col IsNot Nothing Then Col.Width = value
            End Set
        End Property
        ''' <summary>The column's style; set values are applied to the column's cell style.</summary>
        Public Property StyleInfo As GridStyleInfo
            Get
                If Col IsNot Nothing Then Col.DataGridView?.Invalidate()
                Return style
            End Get
            Set(value As GridStyleInfo)
                style.ModifyStyle(value)
            End Set
        End Property
        Friend Sub Apply(cs As DataGridViewCellStyle)
            style.ApplyTo(cs)
        End Sub
    End Class

    Public Class GridBoundColumnsCollection
        Inherits List(Of GridBoundColumn)
        Default Public Overloads ReadOnly Property Item(name As String) As GridBoundColumn
            Get
                Return Find(Function(c) String.Equals(c.MappingName, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GridModelDataBinder
        Private ReadOnly g As GridDataBoundGrid
        Friend Sub New(g As GridDataBoundGrid)
            Me.g = g
        End Sub
        ''' <summary>
        ''' Only stored: AllowUserToAddRows stays False, so no add-new row appears, unlike
        ''' Syncfusion's binder.
        ''' </summary>
        Public Property EnableAddNew As Boolean
        ''' <summary>The columns of the bound data, in order.</summary>
        Public ReadOnly Property InternalColumns As GridBoundColumnsCollection
            Get
                Return g.BoundColumns
            End Get
        End Property
        Public Function NameToColIndex(name As String) As Integer
            Return g.Model.NameToColIndex(name)
        End Function
        Public Function ColIndexToField(colIndex As Integer) As Integer
            Return colIndex - 1
        End Function
        Public Function RowIndexToPosition(rowIndex As Integer) As Integer
            Return rowIndex - 1
        End Function
        Public Function PositionToRowIndex(position As Integer) As Integer
            Return position + 1
        End Function
        Public ReadOnly Property RecordCount As Integer
            Get
                Return g.Model.RowCount
            End Get
        End Property
    End Class

    ''' <summary>A grid bound to a DataTable/DataView (DataSource), showing its rows.</summary>
    Public Class GridDataBoundGrid
        Inherits GridControlBase
        Public ReadOnly Property Binder As GridModelDataBinder
        Public Property GridBoundColumns As New GridBoundColumnsCollection
        Private ReadOnly boundCols As New GridBoundColumnsCollection
        Friend ReadOnly Property BoundColumns As GridBoundColumnsCollection
            Get
                If boundCols.Count <> Columns.Count OrElse (boundCols.Count > 0 AndAlso boundCols(0).Col IsNot Columns(0)) Then
                    boundCols.Clear()
                    For Each c As DataGridViewColumn In Columns
                        boundCols.Add(New GridBoundColumn(c))
                    Next
                End If
                Return boundCols
            End Get
        End Property
        Public Sub New()
            Binder = New GridModelDataBinder(Me)
            AllowUserToAddRows = False
        End Sub
        Friend Overrides ReadOnly Property IsDataBound As Boolean
            Get
                Return DataSource IsNot Nothing
            End Get
        End Property
        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            For Each c As DataGridViewColumn In Columns
                c.SortMode = If(SortBehavior = GridSortBehavior.None, DataGridViewColumnSortMode.NotSortable, DataGridViewColumnSortMode.Automatic)
            Next
            Model.ApplyHidden()
        End Sub
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex >= 0 AndAlso e.ColumnIndex < BoundColumns.Count Then BoundColumns(e.ColumnIndex).Apply(e.CellStyle)
            MyBase.OnCellFormatting(e)
        End Sub
    End Class

    ''' <summary>Filter row of a GridDataBoundGrid: plain stand-in (no filter row is drawn).</summary>
    Public Class GridFilterBar
        Public Property RowFilter As String
        Public Property AllowEmptyFilter As Boolean
        Public Property ShowNonEmptyOption As Boolean
        Public Event FilterBarTextChanged As GridFilterBarTextChangedEventHandler
        Public Event FilterBarShowDialog As GridFilterBarShowDialogEventHandler
        Public Event CreatingColumnHeader As GridFilterBarCreatingColumnHeaderEventHandler
        Public Overridable Sub WireGrid(grid As GridDataBoundGrid)
        End Sub
        Public Overridable Sub WireGrid(grid As GridDataBoundGrid, style As GridStyleInfo)
        End Sub
        Public Overridable Sub UnwireGrid()
        End Sub
        Public Overridable Sub RefreshFilters()
        End Sub
        Public Overridable Sub ClearFilters()
        End Sub
    End Class

    ''' <summary>Prints a grid: each page draws the grid's picture.</summary>
    Public Class GridPrintDocument
        Inherits System.Drawing.Printing.PrintDocument
        Protected ReadOnly Grid As GridControlBase
        Public Sub New(grid As GridControlBase)
            Me.Grid = grid
        End Sub
        Public Sub New(grid As GridControlBase, printPreview As Boolean)
            ' printPreview is ignored.
            Me.Grid = grid
        End Sub
        Protected Overrides Sub OnPrintPage(e As System.Drawing.Printing.PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            ' Every page gets a picture of the control as it is on screen, drawn at the page's
            ' top-left, and HasMorePages is never set, so one page is printed. Syncfusion prints
            ' all rows and columns spread over as many pages as needed.
            Grid.DrawGrid(e.Graphics)
        End Sub
    End Class

    ' ---- event arguments and delegates ----
    Public Class GridCellEventArgsBase
        Inherits EventArgs
        Public Property RowIndex As Integer
        Public Property ColIndex As Integer
        Public Property Cancel As Boolean
        Public Property Handled As Boolean
        Public Sub New(row As Integer, col As Integer)
            RowIndex = row : ColIndex = col
        End Sub
    End Class
    Public Class GridQueryCellInfoEventArgs
        Inherits GridCellEventArgsBase
        Public Property Style As GridStyleInfo
        Public Sub New(row As Integer, col As Integer, style As GridStyleInfo)
            MyBase.New(row, col)
            Me.Style = style
        End Sub
    End Class
    Public Class GridSaveCellInfoEventArgs
        Inherits GridQueryCellInfoEventArgs
        Public Sub New(row As Integer, col As Integer, style As GridStyleInfo)
            MyBase.New(row, col, style)
        End Sub
    End Class
    Public Class GridPrepareViewStyleInfoEventArgs
        Inherits GridQueryCellInfoEventArgs
        Public Sub New(row As Integer, col As Integer, style As GridStyleInfo)
            MyBase.New(row, col, style)
        End Sub
    End Class
    Public Class GridCellClickEventArgs
        Inherits GridCellEventArgsBase
        Public ReadOnly Property MouseEventArgs As MouseEventArgs
        Public Sub New(row As Integer, col As Integer, e As MouseEventArgs)
            MyBase.New(row, col)
            MouseEventArgs = e
        End Sub
    End Class
    Public Class GridCellCursorEventArgs
        Inherits GridCellEventArgsBase
        Public Property Cursor As Cursor
        Public Sub New(row As Integer, col As Integer, cursor As Cursor)
            MyBase.New(row, col)
            Me.Cursor = cursor
        End Sub
    End Class
    Public Class GridRowColSizeEventArgs
        Inherits EventArgs
        Public Property Index As Integer
        Public Property Size As Integer
        Public Property Handled As Boolean
        Public Sub New(index As Integer, size As Integer)
            Me.Index = index : Me.Size = size
        End Sub
    End Class
    Public Class GridRowColSizeChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Range As GridRangeInfo
        Public Sub New(range As GridRangeInfo)
            Me.Range = range
        End Sub
    End Class
    Public Class GridRangeMovedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Range As GridRangeInfo
        Public Property From As Integer
        Public Property Target As Integer
        Public Property Count As Integer = 1
        Public Sub New(range As GridRangeInfo)
            Me.Range = range : From = range.Left : Target = range.Left
        End Sub
    End Class
    Public Class GridRowColIndexChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Index As Integer
        Public Sub New(index As Integer)
            Me.Index = index
        End Sub
    End Class
    Public Class GridRowColCountEventArgs
        Inherits EventArgs
        Public Property Count As Integer
        Public Property Handled As Boolean
    End Class
    Public Class GridFilterBarTextChangedEventArgs
        Inherits EventArgs
        Public Property ColIndex As Integer
        Public Property Text As String
    End Class
    Public Class GridFilterBarShowDialogEventArgs
        Inherits EventArgs
        Public Property ColIndex As Integer
        Public Property Handled As Boolean
    End Class
    Public Class GridFilterBarCreatingColumnHeaderEventArgs
        Inherits EventArgs
        Public Property ColIndex As Integer
        Public Property ColName As String
        Public Property Cancel As Boolean
        Public Property Style As GridStyleInfo
    End Class

    Public Delegate Sub GridQueryCellInfoEventHandler(sender As Object, e As GridQueryCellInfoEventArgs)
    Public Delegate Sub GridSaveCellInfoEventHandler(sender As Object, e As GridSaveCellInfoEventArgs)
    Public Delegate Sub GridPrepareViewStyleInfoEventHandler(sender As Object, e As GridPrepareViewStyleInfoEventArgs)
    Public Delegate Sub GridCellClickEventHandler(sender As Object, e As GridCellClickEventArgs)
    Public Delegate Sub GridRowColSizeEventHandler(sender As Object, e As GridRowColSizeEventArgs)
    Public Delegate Sub GridRowColSizeChangedEventHandler(sender As Object, e As GridRowColSizeChangedEventArgs)
    Public Delegate Sub GridRangeMovedEventHandler(sender As Object, e As GridRangeMovedEventArgs)
    Public Delegate Sub GridRowColIndexChangedEventHandler(sender As Object, e As GridRowColIndexChangedEventArgs)
    Public Delegate Sub GridRowColCountEventHandler(sender As Object, e As GridRowColCountEventArgs)
    Public Delegate Sub GridFilterBarTextChangedEventHandler(sender As Object, e As GridFilterBarTextChangedEventArgs)
    Public Delegate Sub GridFilterBarShowDialogEventHandler(sender As Object, e As GridFilterBarShowDialogEventArgs)
    Public Delegate Sub GridFilterBarCreatingColumnHeaderEventHandler(sender As Object, e As GridFilterBarCreatingColumnHeaderEventArgs)
End Namespace

Namespace Syncfusion.Windows.Forms
    ''' <summary>Scrolling base of the grids (Syncfusion.Windows.Forms.ScrollControl): a DataGridView here.</summary>
    Public Class ScrollControl
        Inherits DataGridView
    End Class
End Namespace

Namespace Syncfusion.Styles
    Public Enum StyleModifyType
        Override
        ApplyNew
        Changes
        Remove
        Copy
        Exclude
    End Enum
End Namespace
