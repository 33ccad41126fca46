' Stand-in for Syncfusion.Windows.Forms.Chart (not served here): the chart's data model - series, points,
' styles, axes, legend, titles, toolbar items and event arguments. ChartControl.vb draws them.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Syncfusion.Drawing

Namespace Syncfusion.Chart
    ''' <summary>
    ''' Plain data classes that stand in for Syncfusion's Windows Forms chart model: enums, points,
    ''' series, styles, axes, legend, titles and toolbar items. A point's final style is built in
    ''' two steps: its own per-point style is laid over the series style, and then PrepareStyle
    ''' handlers may replace the result. The legend rebuilds one item per series each time it is
    ''' read. Binding a CategoryAxisDataBindModel to a series fills the series' points from the list
    ''' as soon as the model is assigned.
    ''' </summary>
    Public Enum VerticalAlignment
        Top
        Center
        Bottom
    End Enum
End Namespace

Namespace Syncfusion.Windows.Forms.Chart

    Public Enum ChartSeriesType
        Line = 0
        Spline = 1
        Scatter = 2
        Column = 3
        Bar = 4
        Area = 5
        Pie = 6
        Radar = 7
        StackingColumn = 8
        StackingBar = 9
        Bubble = 22
    End Enum
    Public Enum ChartCustomShape
        Circle = 0
        Square = 1
        Hexagon = 2
        Pentagon = 3
    End Enum
    Public Enum ChartSymbolShape
        None = 0
        Circle = 1
        Square = 2
        Diamond = 3
        Triangle = 4
        Cross = 5
        Image = 14
    End Enum
    Public Enum ChartValueType
        [Double]
        Category
        DateTime
        Logarithmic
        Custom
    End Enum
    Public Enum ChartAxisRangeType
        Auto
        [Set]
    End Enum
    Public Enum LogLabelsDisplayMode
        [Default]
        Hide
    End Enum
    Public Enum ChartRadarDrawType
        Area
        Line
        Symbol
    End Enum
    Public Enum ChartBubbleType
        Circle
        Square
        Image
    End Enum
    Public Enum ChartOrientation
        Horizontal
        Vertical
    End Enum
    Public Enum ChartTextOrientation
        Up
        Down
        Left
        Right
        Center
        RegionCenter
        Smart
    End Enum
    Public Enum ChartPlacement
        Inside
        Outside
    End Enum
    Public Enum ChartAlignment
        Near
        Center
        Far
    End Enum
    Public Enum ChartDock
        Left
        Right
        Top
        Bottom
        Floating
    End Enum
    Public Enum ChartLegendStyle
        [Default]
        Simple
    End Enum
    Public Enum ChartBorderSkinStyle
        None
        Emboss
        DarkBevel
        LightBevel
    End Enum
    Public Enum Skins
        None = 0
        [Default] = 1
        Almond = 2
        Black = 3
        Blend = 4
        Marble = 5
        Midnight = 6
        Monochrome = 7
        Office2007Black = 8
        Office2007Blue = 9
        Office2007Silver = 10
    End Enum

    Public Class MinMaxInfo
        Public Property Min As Double
        Public Property Max As Double
        Public Property Interval As Double
        Public Sub New(min As Double, max As Double, interval As Double)
            Me.Min = min : Me.Max = max : Me.Interval = interval
        End Sub
    End Class

    Public Class ChartPoint
        Public Property X As Double
        Public Property YValues As Double()
        Public Property Category As String
        Public Sub New(x As Double, ParamArray y As Double())
            Me.X = x : YValues = y
        End Sub
        Public Sub New(category As String, ParamArray y As Double())
            Me.Category = category : YValues = y
        End Sub
    End Class

    ''' The points of a series: added as (x, y...), (category, y...) or whole ChartPoints.
    Public Class ChartPointIndexer
        Inherits List(Of ChartPoint)
        Public Overloads Sub Add(x As Double, ParamArray y As Double())
            MyBase.Add(New ChartPoint(x, y))
        End Sub
        Public Overloads Sub Add(category As String, ParamArray y As Double())
            MyBase.Add(New ChartPoint(category, y) With {.X = Count})
        End Sub
    End Class

    Public Class ChartLineInfo
        Public Property Color As Color = Color.Empty
        Public Property Width As Single = 1.0F
        Public Property DashStyle As DashStyle = DashStyle.Solid
        Public Property DashPattern As Single()
        Public Property Alignment As PenAlignment = PenAlignment.Center
    End Class

    Public Class ChartCustomShapeInfo
        Public Property Type As ChartCustomShape = ChartCustomShape.Square
        Public Property Color As Color = Color.White
        Public Property Border As New ChartLineInfo
    End Class

    Public Class ChartSymbolInfo
        Public Property Shape As ChartSymbolShape = ChartSymbolShape.None
        Public Property Color As Color = Color.Empty
        Public Property Size As Size = New Size(8, 8)
        Public Property ImageIndex As Integer = -1
    End Class

    Public Class ChartFontInfo
        Public Property Facename As String = "Segoe UI"
        Public Property Size As Single = 8.25F
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public ReadOnly Property GdipFont As Font
            Get
                Return New Font(Facename, Size, If(Bold, FontStyle.Bold, FontStyle.Regular) Or If(Italic, FontStyle.Italic, FontStyle.Regular))
            End Get
        End Property
    End Class

    Public Class ChartImageCollection
        Inherits List(Of Image)
        Public Sub New(images As IList)
            If images IsNot Nothing Then
                For Each im In images
                    Add(CType(im, Image))
                Next
            End If
        End Sub
    End Class

    ''' Appearance of a series or of one of its points. On a point, unset members (Nothing) take the series' value.
    Public Class ChartStyleInfo
        Friend _border As ChartLineInfo, _symbol As ChartSymbolInfo, _font As ChartFontInfo
        Public Property Interior As BrushInfo
        Public Property Text As String
        Public Property ToolTip As String
        Public Property TextColor As Color = Color.Empty
        Public Property TextOffset As Single = Single.NaN
        Public Property DisplayText As Boolean?
        Public Property TextOrientation As ChartTextOrientation = ChartTextOrientation.Up
        Public Property TextFormat As String
        Public Property Images As ChartImageCollection
        Public Property Label As String = ""
        Public Property TextShape As ChartCustomShapeInfo
        Public Property DrawTextShape As Boolean
        Public Property AltTagFormat As String = ""
        Public Property Border As ChartLineInfo
            Get
                If _border Is Nothing Then _border = New ChartLineInfo
                Return _border
            End Get
            Set(value As ChartLineInfo)
                _border = value
            End Set
        End Property
        Public Property Symbol As ChartSymbolInfo
            Get
                If _symbol Is Nothing Then _symbol = New ChartSymbolInfo
                Return _symbol
            End Get
            Set(value As ChartSymbolInfo)
                _symbol = value
            End Set
        End Property
        Public Property Font As ChartFontInfo
            Get
                If _font Is Nothing Then _font = New ChartFontInfo
                Return _font
            End Get
            Set(value As ChartFontInfo)
                _font = value
            End Set
        End Property

        ''' This style with the unset members taken from baseStyle (a new object).
        Friend Function Over(baseStyle As ChartStyleInfo) As ChartStyleInfo
            Dim r = DirectCast(baseStyle.MemberwiseClone(), ChartStyleInfo)
            If Interior IsNot Nothing Then r.Interior = Interior
            If Text IsNot Nothing Then r.Text = Text
            If ToolTip IsNot Nothing Then r.ToolTip = ToolTip
            If Not TextColor.IsEmpty Then r.TextColor = TextColor
            If Not Single.IsNaN(TextOffset) Then r.TextOffset = TextOffset
            If DisplayText.HasValue Then r.DisplayText = DisplayText
            If Images IsNot Nothing Then r.Images = Images
            If _border IsNot Nothing Then r._border = _border
            If _symbol IsNot Nothing Then r._symbol = _symbol
            If _font IsNot Nothing Then r._font = _font
            Return r
        End Function
    End Class

    Public Class ChartFancyToolTipInfo
        Public Property ResizeInsideSymbol As Boolean
        Public Property Visible As Boolean
    End Class
    Public Class ChartRadarConfigItem
        Public Property Type As ChartRadarDrawType = ChartRadarDrawType.Line
    End Class
    Public Class ChartBubbleConfigItem
        Public Property BubbleType As ChartBubbleType = ChartBubbleType.Circle
        Public Property MaxBounds As RectangleF
    End Class
    Public Class ChartConfigItems
        Public ReadOnly Property RadarItem As New ChartRadarConfigItem
        Public ReadOnly Property BubbleItem As New ChartBubbleConfigItem
    End Class

    ''' Points taken from a list: each item gives a category (CategoryName) and Y values (YNames).
    Public Class CategoryAxisDataBindModel
        Public Property DataSource As Object
        Public Property CategoryName As String
        Public Property YNames As String()
        Public Sub New(dataSource As Object)
            Me.DataSource = dataSource
        End Sub
        Friend Sub Fill(points As ChartPointIndexer)
            points.Clear()
            Dim list = ListBindingHelper.GetList(DataSource)
            If list Is Nothing OrElse Not TypeOf list Is IEnumerable Then Exit Sub
            For Each item In CType(list, IEnumerable)
                Dim props = TypeDescriptor.GetProperties(item)
                Dim cat = If(props(CategoryName)?.GetValue(item), "").ToString()
                Dim ys As New List(Of Double)
                For Each n In If(YNames, New String() {})
                    Dim v = props(n)?.GetValue(item)
                    ys.Add(If(v Is Nothing OrElse IsDBNull(v), 0.0, Convert.ToDouble(v)))
                Next
                points.Add(cat, ys.ToArray())
            Next
        End Sub
    End Class

    Public Class ChartPrepareStyleInfoEventArgs
        Inherits EventArgs
        Public Property Index As Integer
        Public Property Style As ChartStyleInfo
        Public Property Handled As Boolean
    End Class
    Public Delegate Sub ChartPrepareStyleInfoEventHandler(sender As Object, args As ChartPrepareStyleInfoEventArgs)

    Public Class ChartSeries
        Private _model As CategoryAxisDataBindModel
        Private ReadOnly _styles As New Dictionary(Of Integer, ChartStyleInfo)
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Type As ChartSeriesType = ChartSeriesType.Column
        Public ReadOnly Property Points As New ChartPointIndexer
        Public Property Style As New ChartStyleInfo
        Public Property ZOrder As Integer
        Public ReadOnly Property ConfigItems As New ChartConfigItems
        Public ReadOnly Property FancyToolTip As New ChartFancyToolTipInfo
        Public Property Resolution As Double
        Public Property StackingGroup As String = ""
        Public Property ShowTicks As Boolean
        Public Property SmartLabels As Boolean
        Public Property SmartLabelsBorderColor As Color
        Public Property SmartLabelsBorderWidth As Integer
        Public Property Visible As Boolean = True
        Public Event PrepareStyle As ChartPrepareStyleInfoEventHandler

        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name : Text = name
        End Sub
        Public Sub New(name As String, type As ChartSeriesType)
            Me.New(name)
            Me.Type = type
        End Sub

        Public Property CategoryModel As CategoryAxisDataBindModel
            Get
                Return _model
            End Get
            Set(value As CategoryAxisDataBindModel)
                ' The points are copied from the data source only at this moment, so later changes
                ' to the source appear only after the model is assigned again. Syncfusion's series
                ' instead reads its points through the bound model.
                _model = value
                If value IsNot Nothing Then value.Fill(Points)
            End Set
        End Property

        ''' The style of point i alone (settings made here override the series' Style).
        Public ReadOnly Property Styles(i As Integer) As ChartStyleInfo
            Get
                If Not _styles.ContainsKey(i) Then _styles(i) = New ChartStyleInfo With {.Label = Nothing}
                Return _styles(i)
            End Get
        End Property

        ''' The style point i is drawn with, after the PrepareStyle handlers.
        Friend Function PointStyle(i As Integer) As ChartStyleInfo
            Dim s = If(_styles.ContainsKey(i), _styles(i).Over(Style), Style.Over(Style))
            Dim e As New ChartPrepareStyleInfoEventArgs With {.Index = i, .Style = s}
            RaiseEvent PrepareStyle(Me, e)
            Return e.Style
        End Function
    End Class

    Public Class ChartSeriesCollection
        Inherits List(Of ChartSeries)
        Default Public Overloads ReadOnly Property Item(name As String) As ChartSeries
            Get
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class ChartRegion
        Public Property SeriesIndex As Integer = -1
        Public Property PointIndex As Integer = -1
        Public Property Bounds As RectangleF
        Public Property ToolTip As String
        Public ReadOnly Property IsChartPoint As Boolean
            Get
                Return SeriesIndex >= 0 AndAlso PointIndex >= 0
            End Get
        End Property
    End Class
    Public Class ChartRegionMouseEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property Region As ChartRegion
        Public Sub New(region As ChartRegion, e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.Region = region
        End Sub
    End Class
    Public Delegate Sub ChartRegionMouseEventHandler(sender As Object, e As ChartRegionMouseEventArgs)

    Public Class ChartFormatAxisLabelEventArgs
        Inherits EventArgs
        Public Property AxisOrientation As ChartOrientation
        Public Property Value As Double
        Public Property Label As String
        Public Property Handled As Boolean
        Public Property IsAxisPrimary As Boolean = True
    End Class
    Public Delegate Sub ChartFormatAxisLabelEventHandler(sender As Object, e As ChartFormatAxisLabelEventArgs)

    Public Class ChartAxis
        Friend _range As New MinMaxInfo(0, 1, 0.2)
        Public Property ValueType As ChartValueType = ChartValueType.Double
        Public Property RangeType As ChartAxisRangeType = ChartAxisRangeType.Auto
        Public Property Title As String = ""
        Public Property TitleColor As Color = SystemColors.ControlText
        Public Property TitleFont As Font
        Public Property Font As Font
        Public Property Format As String = ""
        Public Property LabelRotate As Boolean
        Public Property LabelRotateAngle As Integer
        Public Property LabelAlignment As StringAlignment = StringAlignment.Center
        Public Property LabelsOffset As Integer
        Public Property SmallTicksPerInterval As Integer
        Public Property LogLabelsDisplayMode As LogLabelsDisplayMode
        Public Property Margin As Boolean
        Public Property HidePartialLabels As Boolean
        Public Property Crossing As Double = Double.NaN
        Public Property Orientation As ChartOrientation
        ''' The range: the one set, or after drawing with RangeType Auto, the one worked out from the data.
        Public Property Range As MinMaxInfo
            Get
                Return _range
            End Get
            Set(value As MinMaxInfo)
                _range = value
            End Set
        End Property
        Public Sub New(orientation As ChartOrientation)
            Me.Orientation = orientation
        End Sub
    End Class

    Public Class ChartTitle
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Segoe UI", 12.0F, FontStyle.Bold)
        Public Property ForeColor As Color = Color.Black
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartLegendItem
        Public Property Text As String
        Public Property Spacing As Integer
        Public Property TextAligment As Syncfusion.Chart.VerticalAlignment
    End Class

    Public Class ChartLegend
        Private ReadOnly _owner As ChartControl
        Private ReadOnly _items As New List(Of ChartLegendItem)
        Public Property Location As Point
        Public Property Visible As Boolean = True
        Public Property ItemsSize As Size = New Size(12, 12)
        Public Property BackColor As Color = Color.Transparent
        Public Property Font As Font = New Font("Segoe UI", 8.25F)
        Public Property Style As ChartLegendStyle
        Friend Sub New(owner As ChartControl)
            _owner = owner
        End Sub
        ''' One item per series, in series order.
        Public ReadOnly Property Items As ChartLegendItem()
            Get
                While _items.Count < _owner.Series.Count : _items.Add(New ChartLegendItem) : End While
                Dim r = _items.Take(_owner.Series.Count).ToArray()
                For i = 0 To r.Length - 1 : r(i).Text = _owner.Series(i).Text : Next
                Return r
            End Get
        End Property
    End Class

    Public Class ChartBorderInterior
        Public Property ForeColor As Color
        Public Property BackColor As Color
    End Class
    Public Class ChartBorderAppearance
        Public Property BaseColor As Color
        Public Property SkinStyle As ChartBorderSkinStyle
        Public ReadOnly Property Interior As New ChartBorderInterior
    End Class

    Public Class ChartToolBarItem
        Inherits ToolStripButton
    End Class
    Public Class ChartToolBarSaveItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarCopyItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarPrintItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarPrintPreviewItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarSplitter
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarPaletteItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarStyleItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarTypeItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarSeries3DItem
        Inherits ChartToolBarItem
    End Class
    Public Class ChartToolBarShowLegendItem
        Inherits ChartToolBarItem
    End Class

    ''' The chart's toolbar: holds its items; it is not drawn.
    Public Class ChartToolBar
        Public ReadOnly Property Items As New List(Of ChartToolBarItem)
        Public Property Visible As Boolean
        ''' <summary>
        ''' EnableDefaultItems is only stored and Items starts empty. Syncfusion's toolbar fills in
        ''' its default buttons when this is on.
        ''' </summary>
        Public Property EnableDefaultItems As Boolean = True
        Public Property ButtonForeColor As Color
        Public Property ButtonSize As Size
        Public Property Header As Integer
        Public Property IconPadding As Integer
        Public Property Padding As Integer
        Public Property ShowGrip As Boolean
        Public Property Spacing As Integer
    End Class

End Namespace
