' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's copy throws NotImplementedException): a Chart control
' that draws its series itself with GDI+ (column, bar, line, point, pie; value axis with a rounded scale and grid, category
' labels, point labels, legend), holding the called members only.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Bar = 7
        Column = 10
        Pie = 17
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class LabelStyle
        Public Property Font As Font
    End Class

    Public Class Axis
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Name As String = ""
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0}
        Public Property AxisLabel As String = ""
        Public Property Label As String = ""
        Public Property Color As Color = Color.Empty
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ' A text X value names the category (AxisLabel), as in the framework's chart; a number is the X value.
        Public Function AddXY(xValue As Object, ParamArray yValue() As Object) As Integer
            Dim p As New DataPoint With {.YValues = yValue.Select(Function(v) CDbl(v)).ToArray()}
            If TypeOf xValue Is String Then p.AxisLabel = xValue Else p.XValue = CDbl(xValue)
            Add(p)
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String = ""
        ''' <summary>
        ''' This name is never read when drawing: every series is drawn in ChartAreas(0), unlike the
        ''' framework's chart, which draws a series in the chart area it names.
        ''' </summary>
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        ''' <summary>
        ''' Duplicate names are accepted here, and the name indexer then finds the first of them;
        ''' the framework's collection throws an ArgumentException when a name is already in use.
        ''' </summary>
        Public Overloads Function Add(name As String) As Series
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                ' A name that matches no series gives Nothing in this stub, unlike the framework's
                ' collection, which throws an ArgumentException.
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105), Color.FromArgb(255, 227, 130)}

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Function ColorOf(s As Charting.Series, j As Integer, p As DataPoint) As Color
            If Not p.Color.IsEmpty Then Return p.Color
            Return Palette(If(s.ChartType = SeriesChartType.Pie, j, Series.IndexOf(s)) Mod Palette.Length)
        End Function

        Private Shared Function Num(v As Double) As String
            Return v.ToString("#,##0.##")
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim area = ClientRectangle
            area.Inflate(-6, -6)
            Dim shown = Series.Where(Function(x) x.Points.Count > 0).ToList()
            Dim pie = shown.Count > 0 AndAlso shown(0).ChartType = SeriesChartType.Pie

            ' Legend at the right: one entry per series, or per slice for a pie.
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                Dim names As New List(Of String), colors As New List(Of Color)
                If pie Then
                    For j = 0 To shown(0).Points.Count - 1
                        names.Add(shown(0).Points(j).AxisLabel) : colors.Add(ColorOf(shown(0), j, shown(0).Points(j)))
                    Next
                Else
                    For i = 0 To Series.Count - 1
                        names.Add(Series(i).Name) : colors.Add(Palette(i Mod Palette.Length))
                    Next
                End If
                Dim lw = names.Max(Function(t) CInt(g.MeasureString(t, Font).Width)) + 22
                For k = 0 To names.Count - 1
                    Using b As New SolidBrush(colors(k))
                        g.FillRectangle(b, area.Right - lw, area.Top + k * (Font.Height + 2) + 2, 12, Font.Height - 2)
                    End Using
                    g.DrawString(names(k), Font, Brushes.Black, area.Right - lw + 16, area.Top + k * (Font.Height + 2))
                Next
                area.Width -= lw + 6
            End If

            If pie Then
                Dim s = shown(0), total = s.Points.Sum(Function(p) Math.Abs(p.YValues(0)))
                Dim d = Math.Min(area.Width, area.Height) - 4
                If total = 0 OrElse d < 10 Then Return
                Dim r As New Rectangle(area.Left + (area.Width - d) \ 2, area.Top + (area.Height - d) \ 2, d, d)
                Dim a As Single = -90
                For j = 0 To s.Points.Count - 1
                    Dim p = s.Points(j), sweep = CSng(360 * Math.Abs(p.YValues(0)) / total)
                    Using b As New SolidBrush(ColorOf(s, j, p))
                        g.FillPie(b, r, a, sweep)
                    End Using
                    g.DrawPie(Pens.White, r, a, sweep)
                    Dim t = If(p.Label <> "", p.Label, If(s.IsValueShownAsLabel, Num(p.YValues(0)), ""))
                    Dim m = (a + sweep / 2) * Math.PI / 180, sz = g.MeasureString(t, Font)
                    g.DrawString(t, Font, Brushes.Black, CSng(r.Left + d / 2 + Math.Cos(m) * d / 3 - sz.Width / 2), CSng(r.Top + d / 2 + Math.Sin(m) * d / 3 - sz.Height / 2))
                    a += sweep
                Next
                Return
            End If

            ' Value scale: includes 0, about five steps of 1, 2 or 5 times a power of ten.
            Dim ax = ChartAreas(0)
            Dim horiz = shown.Count > 0 AndAlso shown(0).ChartType = SeriesChartType.Bar
            Dim ys = shown.SelectMany(Function(x) x.Points).Select(Function(p) p.YValues(0)).ToList()
            Dim lo = Math.Min(0, If(ys.Count > 0, ys.Min(), 0)), hi = Math.Max(0, If(ys.Count > 0, ys.Max(), 1))
            If hi = lo Then hi = lo + 1
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10((hi - lo) / 5)))
            Dim stp = {1, 2, 5, 10}.Select(Function(f) f * mag).First(Function(x) x >= (hi - lo) / 5)
            lo = Math.Floor(lo / stp) * stp : hi = Math.Ceiling(hi / stp) * stp
            Dim n = Math.Max(1, If(shown.Count > 0, shown.Max(Function(x) x.Points.Count), 0))
            Dim cats = Enumerable.Range(0, n).Select(Function(j) shown.Where(Function(x) x.Points.Count > j).Select(Function(x) If(x.Points(j).AxisLabel <> "", x.Points(j).AxisLabel, Num(x.Points(j).XValue))).DefaultIfEmpty("").First()).ToList()
            Dim vFont = If(ax.AxisY.LabelStyle.Font, Font), cFont = If(ax.AxisX.LabelStyle.Font, Font)
            Dim vTexts = Enumerable.Range(0, CInt((hi - lo) / stp) + 1).Select(Function(k) Num(lo + k * stp)).ToList()
            Dim left = If(horiz, cats.Max(Function(t) g.MeasureString(t, cFont).Width), vTexts.Max(Function(t) g.MeasureString(t, vFont).Width)) + 6
            Dim bottom = If(horiz, vFont, cFont).Height + 6
            Dim plot As New Rectangle(area.Left + CInt(left), area.Top + Font.Height + 2, area.Width - CInt(left) - 10, area.Height - Font.Height - 2 - bottom)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Dim cLen = If(horiz, plot.Height, plot.Width), vLen = If(horiz, plot.Width, plot.Height)
            Dim toPt = Function(c As Single, v As Double) As PointF
                           Dim o = CSng((v - lo) / (hi - lo) * vLen)
                           Return If(horiz, New PointF(plot.Left + o, plot.Top + c), New PointF(plot.Left + c, plot.Bottom - o))
                       End Function

            For k = 0 To vTexts.Count - 1
                Dim a = toPt(0, lo + k * stp), sz = g.MeasureString(vTexts(k), vFont)
                If ax.AxisY.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, a, toPt(cLen, lo + k * stp))
                If horiz Then g.DrawString(vTexts(k), vFont, Brushes.Black, a.X - sz.Width / 2, plot.Bottom + 2) Else g.DrawString(vTexts(k), vFont, Brushes.Black, a.X - sz.Width - 2, a.Y - sz.Height / 2)
            Next
            For j = 0 To n - 1
                Dim c = CSng((j + 0.5) * cLen / n), a = toPt(c, lo), sz = g.MeasureString(cats(j), cFont)
                If ax.AxisX.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, a, toPt(c, hi))
                If horiz Then g.DrawString(cats(j), cFont, Brushes.Black, plot.Left - sz.Width - 2, a.Y - sz.Height / 2) Else g.DrawString(cats(j), cFont, Brushes.Black, a.X - sz.Width / 2, plot.Bottom + 2)
            Next
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)

            Dim bars = shown.Where(Function(x) x.ChartType = SeriesChartType.Column OrElse x.ChartType = SeriesChartType.Bar).ToList()
            For Each s In shown
                Dim line As New List(Of PointF)
                For j = 0 To s.Points.Count - 1
                    Dim p = s.Points(j), y = p.YValues(0), tip As PointF
                    Using b As New SolidBrush(ColorOf(s, j, p))
                        If bars.Contains(s) Then
                            Dim w = CSng(cLen / n * 0.8 / bars.Count), c0 = CSng(j * cLen / n + cLen / n * 0.1 + bars.IndexOf(s) * w)
                            Dim p1 = toPt(c0, 0), p2 = toPt(c0 + w, y)
                            g.FillRectangle(b, Math.Min(p1.X, p2.X), Math.Min(p1.Y, p2.Y), Math.Abs(p2.X - p1.X), Math.Abs(p2.Y - p1.Y))
                            tip = toPt(c0 + w / 2, y)
                        Else
                            tip = toPt(CSng((j + 0.5) * cLen / n), y)
                            line.Add(tip)
                            If s.ChartType = SeriesChartType.Point Then g.FillEllipse(b, tip.X - 4, tip.Y - 4, 8, 8)
                        End If
                    End Using
                    Dim t = If(p.Label <> "", p.Label, If(s.IsValueShownAsLabel, Num(y), ""))
                    Dim sz = g.MeasureString(t, Font)
                    If horiz Then g.DrawString(t, Font, Brushes.Black, tip.X + 2, tip.Y - sz.Height / 2) Else g.DrawString(t, Font, Brushes.Black, tip.X - sz.Width / 2, tip.Y - sz.Height - 1)
                Next
                If s.ChartType = SeriesChartType.Line AndAlso line.Count > 1 Then
                    Using pen As New Pen(Palette(Series.IndexOf(s) Mod Palette.Length), 2)
                        g.DrawLines(pen, line.ToArray())
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
