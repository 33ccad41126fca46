' Stand-in for Syncfusion.Windows.Forms.Chart.ChartControl (not served here): a Control that draws its
' series with GDI+ (columns, bars, lines, splines, areas, scatter/bubbles, pie and radar), with titles,
' legend and axes; raises the region mouse, axis label and area paint events. The toolbar is not drawn.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Syncfusion.Drawing

Namespace Syncfusion.Windows.Forms.Chart

    Public Class ChartArea
        Private ReadOnly _owner As ChartControl
        Public Property CursorLocation As Point
        Public Property CursorReDraw As Boolean
        Public Property BackInterior As BrushInfo
        Public Property BorderColor As Color = Color.Gray
        Friend Sub New(owner As ChartControl)
            _owner = owner
        End Sub
        Public ReadOnly Property PrimaryXAxis As ChartAxis
            Get
                Return _owner.PrimaryXAxis
            End Get
        End Property
        ''' Where a value point lies on the control, after the last drawing.
        Public Function GetPointByValue(p As ChartPoint) As Point
            Dim y = If(p.YValues IsNot Nothing AndAlso p.YValues.Length > 0, p.YValues(0), 0.0)
            Dim pf = _owner.ToPixel(p.X, y)
            Return New Point(CInt(pf.X), CInt(pf.Y))
        End Function
    End Class

    Public Class ChartControl
        Inherits Control

        Private Shared ReadOnly DefaultPalette As Color() = {Color.FromArgb(65, 105, 225), Color.FromArgb(237, 125, 49), Color.FromArgb(112, 173, 71),
            Color.FromArgb(255, 192, 0), Color.FromArgb(158, 72, 14), Color.FromArgb(91, 155, 213), Color.FromArgb(165, 165, 165), Color.FromArgb(38, 68, 120)}
        Private _plot As Rectangle
        Private _transposed As Boolean
        Private ReadOnly _regions As New List(Of ChartRegion)
        Private ReadOnly _tip As New ToolTip

        Public ReadOnly Property Series As New ChartSeriesCollection
        Public ReadOnly Property PrimaryXAxis As New ChartAxis(ChartOrientation.Horizontal)
        Public ReadOnly Property PrimaryYAxis As New ChartAxis(ChartOrientation.Vertical)
        Public ReadOnly Property ChartArea As ChartArea
        Public ReadOnly Property Legend As ChartLegend
        Public Property Title As New ChartTitle With {.Name = "Default"}
        Public ReadOnly Property Titles As New List(Of ChartTitle)
        Public ReadOnly Property ToolBar As New ChartToolBar
        Public ReadOnly Property BorderAppearance As New ChartBorderAppearance
        Public Property ChartInterior As BrushInfo
        Public Property BackInterior As BrushInfo
        Public Property CustomPalette As Color()
        Public Property DataSourceName As String = ""
        Public Property IsWindowLess As Boolean
        Public Property Localize As Object
        Public Property VisualTheme As String = ""
        ''' <summary>
        ''' Skins and VisualTheme are only stored in this stub, so no skin or theme colours are ever
        ''' applied. In the real control, setting them restyles the chart.
        ''' </summary>
        Public Property Skins As Skins = Skins.None
        ''' <summary>
        ''' AllowGradientPalette is only stored, so fills here stay solid. The real control shades
        ''' the palette colours as gradients when it is set.
        ''' </summary>
        Public Property AllowGradientPalette As Boolean
        ''' <summary>
        ''' AutoHighlight is only stored, so nothing is highlighted when the mouse is over a series.
        ''' The real control highlights the series under the pointer when it is set.
        ''' </summary>
        Public Property AutoHighlight As Boolean
        Public Property ChartAreaShadow As Boolean
        ''' <summary>
        ''' Series3D, Style3D and Rotation are only stored here, so every chart is drawn flat. The
        ''' real control renders the series in 3D when Series3D is set and tilts the view by
        ''' Rotation.
        ''' </summary>
        Public Property Series3D As Boolean
        Public Property Style3D As Boolean
        Public Property Rotation As Single = 30
        ''' <summary>
        ''' ShowContextMenu is only stored, so a right click opens no menu here. The real control
        ''' shows its built-in context menu when the property is set.
        ''' </summary>
        Public Property ShowContextMenu As Boolean
        Public Property ShowToolbar As Boolean
        Public Property ShowToolTips As Boolean = True
        ''' <summary>
        ''' CalcRegions is only stored; Render rebuilds the hit regions on every drawing regardless
        ''' of it. The real control computes point regions for the region mouse events only when
        ''' CalcRegions is true.
        ''' </summary>
        Public Property CalcRegions As Boolean
        ''' <summary>
        ''' KeyZoom, EnableXZooming, EnableYZooming, ZoomFactorX, ZoomFactorY and ZoomCancel are
        ''' only stored, so the axis ranges never change from user input. The real control lets the
        ''' user zoom the enabled axes.
        ''' </summary>
        Public Property KeyZoom As Boolean
        Public Property EnableXZooming As Boolean
        Public Property EnableYZooming As Boolean
        Public Property ZoomFactorX As Double = 1
        Public Property ZoomFactorY As Double = 1
        Public Property ZoomCancel As Keys
        Public Property ImprovePerformance As Boolean
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias
        Public Property ElementsSpacing As Integer = 5
        ''' <summary>
        ''' LegendsPlacement, LegendAlignment and LegendPosition are only stored. DrawLegend always
        ''' puts the legend in one column, vertically centred against the right edge, whereas the
        ''' real control places and aligns the legend by these settings.
        ''' </summary>
        Public Property LegendsPlacement As ChartPlacement = ChartPlacement.Outside
        Public Property LegendAlignment As ChartAlignment = ChartAlignment.Center
        Public Property LegendPosition As ChartDock = ChartDock.Right

        Public Event ChartAreaPaint As PaintEventHandler
        Public Event ChartFormatAxisLabel As ChartFormatAxisLabelEventHandler
        Public Event ChartRegionClick As ChartRegionMouseEventHandler
        Public Event ChartRegionMouseHover As ChartRegionMouseEventHandler

        Public Sub New()
            ChartArea = New ChartArea(Me)
            Legend = New ChartLegend(Me)
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub Redraw(repaint As Boolean)
            Invalidate()
        End Sub

        ''' Draws the chart onto an image of any size.
        Public Sub Draw(img As Image)
            Using g = Graphics.FromImage(img)
                Render(g, New Rectangle(0, 0, img.Width, img.Height))
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientRectangle)
        End Sub

        Private Function SeriesColor(i As Integer) As Color
            Dim pal = If(CustomPalette IsNot Nothing AndAlso CustomPalette.Length > 0, CustomPalette, DefaultPalette)
            Return pal(i Mod pal.Length)
        End Function

        Private Function FillOf(st As ChartStyleInfo, si As Integer) As BrushInfo
            Return If(st.Interior, New BrushInfo(SeriesColor(si)))
        End Function

        Private Shared Sub Fill(g As Graphics, bi As BrushInfo, r As Rectangle)
            If bi Is Nothing OrElse r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
            Using b = bi.CreateBrush(r)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Private Function AxisLabel(axis As ChartAxis, v As Double, text As String) As String
            Dim e As New ChartFormatAxisLabelEventArgs With {.AxisOrientation = axis.Orientation, .Value = v, .Label = text}
            RaiseEvent ChartFormatAxisLabel(Me, e)
            Return e.Label
        End Function

        ''' A rounded step giving about five intervals over span.
        Private Shared Function NiceStep(span As Double) As Double
            If span <= 0 OrElse Double.IsNaN(span) Then Return 1
            Dim raw = span / 5, mag = Math.Pow(10, Math.Floor(Math.Log10(raw))), f = raw / mag
            Return If(f < 1.5, 1, If(f < 3, 2, If(f < 7, 5, 10))) * mag
        End Function

        Private Function HasCategories() As Boolean
            Return PrimaryXAxis.ValueType = ChartValueType.Category OrElse Series.Any(Function(s) s.Points.Any(Function(p) p.Category IsNot Nothing))
        End Function

        Private Function IsColumnLike(t As ChartSeriesType) As Boolean
            Return t = ChartSeriesType.Column OrElse t = ChartSeriesType.Bar OrElse t = ChartSeriesType.StackingColumn OrElse t = ChartSeriesType.StackingBar
        End Function

        ''' Works out the automatic ranges from the data.
        Private Sub ComputeRanges()
            Dim pts = Series.Where(Function(s) s.Visible).SelectMany(Function(s) s.Points).ToList()
            Dim cols = Series.Any(Function(s) IsColumnLike(s.Type))
            If PrimaryXAxis.RangeType = ChartAxisRangeType.Auto Then
                Dim mn = If(pts.Count > 0, pts.Min(Function(p) p.X), 0.0), mx = If(pts.Count > 0, pts.Max(Function(p) p.X), 1.0)
                If cols OrElse HasCategories() Then mn -= 0.5 : mx += 0.5
                If mx <= mn Then mx = mn + 1
                PrimaryXAxis._range = New MinMaxInfo(mn, mx, If(HasCategories(), 1, NiceStep(mx - mn)))
            End If
            If PrimaryYAxis.RangeType = ChartAxisRangeType.Auto Then
                Dim ys = pts.Where(Function(p) p.YValues IsNot Nothing AndAlso p.YValues.Length > 0).Select(Function(p) p.YValues(0)).ToList()
                Dim mn = Math.Min(0, If(ys.Count > 0, ys.Min(), 0.0)), mx = If(ys.Count > 0, ys.Max(), 1.0)
                If mx <= mn Then mx = mn + 1
                Dim st = NiceStep(mx - mn)
                PrimaryYAxis._range = New MinMaxInfo(Math.Floor(mn / st) * st, Math.Ceiling(mx / st) * st, st)
            End If
        End Sub

        ''' Pixel position of a value pair inside the plot area of the last drawing.
        Friend Function ToPixel(x As Double, y As Double) As PointF
            Dim rx = PrimaryXAxis.Range, ry = PrimaryYAxis.Range
            Dim fx = (x - rx.Min) / If(rx.Max = rx.Min, 1, rx.Max - rx.Min)
            Dim fy = (y - ry.Min) / If(ry.Max = ry.Min, 1, ry.Max - ry.Min)
            If _transposed Then
                Return New PointF(CSng(_plot.Left + fy * _plot.Width), CSng(_plot.Top + fx * _plot.Height))
            End If
            Return New PointF(CSng(_plot.Left + fx * _plot.Width), CSng(_plot.Bottom - fy * _plot.Height))
        End Function

        Private Function CategoryText(x As Double) As String
            For Each s In Series
                Dim p = s.Points.FirstOrDefault(Function(q) q.Category IsNot Nothing AndAlso q.X = x)
                If p IsNot Nothing Then Return p.Category
            Next
            Return If(HasCategories(), "", x.ToString())
        End Function

        Private Shared Function Fmt(axis As ChartAxis, v As Double) As String
            If String.IsNullOrEmpty(axis.Format) Then Return Math.Round(v, 6).ToString()
            Return v.ToString(axis.Format)
        End Function

        Private Sub Render(g As Graphics, bounds As Rectangle)
            g.SmoothingMode = SmoothingMode
            _regions.Clear()
            g.FillRectangle(Brushes.White, bounds)
            Fill(g, BackInterior, bounds)
            Dim area = Rectangle.Inflate(bounds, -8, -6)
            ' Titles across the top; the default one shows the control's Text when it has none.
            Dim shown = If(Titles.Count > 0, Titles, New List(Of ChartTitle) From {Title})
            For Each t In shown
                Dim txt = If(t Is Title AndAlso String.IsNullOrEmpty(t.Text), Text, t.Text)
                If String.IsNullOrEmpty(txt) OrElse Not t.Visible Then Continue For
                Dim sz = g.MeasureString(txt, t.Font, area.Width)
                Using b As New SolidBrush(t.ForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(txt, t.Font, b, New RectangleF(area.Left, area.Top, area.Width, sz.Height), sf)
                End Using
                area = New Rectangle(area.Left, area.Top + CInt(sz.Height) + 2, area.Width, area.Height - CInt(sz.Height) - 2)
            Next
            If Legend.Visible AndAlso Series.Count > 0 Then area = DrawLegend(g, area)
            Dim visible = Series.Where(Function(s) s.Visible).OrderBy(Function(s) s.ZOrder).ToList()
            Dim first = If(visible.Count > 0, visible(0).Type, ChartSeriesType.Column)
            If first = ChartSeriesType.Pie OrElse first = ChartSeriesType.Radar Then
                _plot = area
                Fill(g, If(ChartInterior, ChartArea.BackInterior), area)
                If first = ChartSeriesType.Pie Then DrawPie(g, visible(0), area) Else DrawRadar(g, visible, area)
            Else
                _transposed = (first = ChartSeriesType.Bar OrElse first = ChartSeriesType.StackingBar)
                ComputeRanges()
                DrawAxes(g, area)
                For Each s In visible
                    DrawSeries(g, s, visible.Where(Function(c) IsColumnLike(c.Type)).ToList())
                Next
            End If
            RaiseEvent ChartAreaPaint(Me, New PaintEventArgs(g, bounds))
        End Sub

        Private Function DrawLegend(g As Graphics, area As Rectangle) As Rectangle
            Dim items = Legend.Items, isz = Legend.ItemsSize
            Dim w = CInt(items.Max(Function(i) g.MeasureString(i.Text, Legend.Font).Width)) + isz.Width + 14
            Dim h = CInt(g.MeasureString("Ag", Legend.Font).Height) + 2
            Dim lx = area.Right - w, ly = area.Top + Math.Max(0, (area.Height - h * items.Length) \ 2)
            For i = 0 To items.Length - 1
                Dim c = If(Series(i).Style.Interior IsNot Nothing, Series(i).Style.Interior.BackColor, SeriesColor(i))
                Using b As New SolidBrush(c)
                    g.FillRectangle(b, lx, ly + i * h + (h - isz.Height) \ 2, isz.Width, isz.Height)
                End Using
                g.DrawString(items(i).Text, Legend.Font, Brushes.Black, lx + isz.Width + 4, ly + i * h)
            Next
            Return New Rectangle(area.Left, area.Top, area.Width - w - 6, area.Height)
        End Function

        Private Sub DrawAxes(g As Graphics, area As Rectangle)
            Dim hAxis = If(_transposed, PrimaryYAxis, PrimaryXAxis), vAxis = If(_transposed, PrimaryXAxis, PrimaryYAxis)
            Dim hLabels = AxisLabels(hAxis), vLabels = AxisLabels(vAxis)
            ' Tick labels on both axes use PrimaryYAxis.Font, or the control's Font when that is
            ' unset. The real control draws each axis's labels in that axis's own font.
            Dim lf = If(PrimaryYAxis.Font, Font)
            Dim vw = If(vLabels.Count > 0, CInt(vLabels.Max(Function(l) g.MeasureString(l.Value, lf).Width)), 0) + 6
            Dim lh = CInt(g.MeasureString("Ag", lf).Height)
            Dim hh = lh + 6
            If hAxis.LabelRotate AndAlso hLabels.Count > 0 Then hh = CInt(hLabels.Max(Function(l) g.MeasureString(l.Value, lf).Width) * Math.Abs(Math.Sin(hAxis.LabelRotateAngle * Math.PI / 180))) + lh + 6
            Dim vt = If(String.IsNullOrEmpty(vAxis.Title), 0, CInt(g.MeasureString("Ag", If(vAxis.TitleFont, Font)).Height) + 4)
            Dim ht = If(String.IsNullOrEmpty(hAxis.Title), 0, CInt(g.MeasureString("Ag", If(hAxis.TitleFont, Font)).Height) + 4)
            _plot = New Rectangle(area.Left + vw + vt, area.Top + lh \ 2, Math.Max(10, area.Width - vw - vt - 4), Math.Max(10, area.Height - hh - ht - lh \ 2))
            Fill(g, If(ChartInterior, ChartArea.BackInterior), _plot)
            Using grid As New Pen(Color.FromArgb(60, Color.Gray)), axisPen As New Pen(ChartArea.BorderColor)
                For Each l In vLabels
                    Dim y = If(_transposed, ToPixel(l.Key, 0).Y, ToPixel(0, l.Key).Y)
                    g.DrawLine(grid, _plot.Left, y, _plot.Right, y)
                    Dim sz = g.MeasureString(l.Value, lf)
                    g.DrawString(l.Value, lf, Brushes.Black, _plot.Left - sz.Width - 3, y - sz.Height / 2)
                Next
                For Each l In hLabels
                    Dim x = If(_transposed, ToPixel(0, l.Key).X, ToPixel(l.Key, 0).X)
                    g.DrawLine(grid, x, _plot.Top, x, _plot.Bottom)
                    Dim sz = g.MeasureString(l.Value, lf)
                    If hAxis.LabelRotate AndAlso hAxis.LabelRotateAngle <> 0 Then
                        Dim st = g.Save()
                        g.TranslateTransform(x, _plot.Bottom + 4 + hAxis.LabelsOffset)
                        g.RotateTransform(hAxis.LabelRotateAngle)
                        g.DrawString(l.Value, lf, Brushes.Black, If(hAxis.LabelRotateAngle < 0, -sz.Width, 0), -sz.Height / 2)
                        g.Restore(st)
                    Else
                        g.DrawString(l.Value, lf, Brushes.Black, x - sz.Width / 2, _plot.Bottom + 3 + hAxis.LabelsOffset)
                    End If
                Next
                g.DrawRectangle(axisPen, _plot)
            End Using
            If ht > 0 Then
                Using b As New SolidBrush(hAxis.TitleColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(hAxis.Title, If(hAxis.TitleFont, Font), b, New RectangleF(_plot.Left, area.Bottom - ht, _plot.Width, ht), sf)
                End Using
            End If
            If vt > 0 Then
                Dim st = g.Save()
                g.TranslateTransform(area.Left, _plot.Top + _plot.Height / 2.0F)
                g.RotateTransform(-90)
                Using b As New SolidBrush(vAxis.TitleColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(vAxis.Title, If(vAxis.TitleFont, Font), b, New RectangleF(-_plot.Height / 2.0F, 0, _plot.Height, vt), sf)
                End Using
                g.Restore(st)
            End If
        End Sub

        ''' The label of each interval of an axis, by value.
        Private Function AxisLabels(axis As ChartAxis) As List(Of KeyValuePair(Of Double, String))
            Dim r As New List(Of KeyValuePair(Of Double, String))
            Dim rg = axis.Range, stp = If(rg.Interval > 0, rg.Interval, NiceStep(rg.Max - rg.Min))
            Dim cat = axis Is PrimaryXAxis AndAlso HasCategories()
            Dim v = If(cat, Math.Ceiling(rg.Min), rg.Min)
            Dim n = 0
            While v <= rg.Max + stp * 0.000001 AndAlso n < 200
                r.Add(New KeyValuePair(Of Double, String)(v, AxisLabel(axis, v, If(cat, CategoryText(v), Fmt(axis, v)))))
                v += stp : n += 1
            End While
            Return r
        End Function

        Private Sub AddRegion(si As Integer, pi As Integer, r As RectangleF, st As ChartStyleInfo)
            _regions.Add(New ChartRegion With {.SeriesIndex = si, .PointIndex = pi, .Bounds = r, .ToolTip = st.ToolTip})
        End Sub

        Private Sub DrawPointText(g As Graphics, st As ChartStyleInfo, p As ChartPoint, at As PointF)
            If Not st.DisplayText.GetValueOrDefault() Then Exit Sub
            Dim y = If(p.YValues IsNot Nothing AndAlso p.YValues.Length > 0, p.YValues(0), 0.0)
            Dim txt = If(st.Text, If(String.IsNullOrEmpty(st.TextFormat), y.ToString("#,##0.##"),
                st.TextFormat.Replace("{c}", y.ToString("#,##0.##")).Replace("{0}", y.ToString())))
            Using f = st.Font.GdipFont, b As New SolidBrush(If(st.TextColor.IsEmpty, Color.Black, st.TextColor))
                Dim sz = g.MeasureString(txt, f)
                Dim off = If(Single.IsNaN(st.TextOffset), 2.0F, st.TextOffset)
                g.DrawString(txt, f, b, at.X - sz.Width / 2, at.Y - sz.Height - off)
            End Using
        End Sub

        Private Sub DrawSymbol(g As Graphics, st As ChartStyleInfo, c As Color, at As PointF, sz As Size)
            Dim r As New RectangleF(at.X - sz.Width / 2.0F, at.Y - sz.Height / 2.0F, sz.Width, sz.Height)
            Dim sym = st.Symbol
            If sym.Shape = ChartSymbolShape.Image AndAlso st.Images IsNot Nothing AndAlso sym.ImageIndex >= 0 AndAlso sym.ImageIndex < st.Images.Count Then
                g.DrawImage(st.Images(sym.ImageIndex), r)
                Exit Sub
            End If
            Using b As New SolidBrush(If(sym.Color.IsEmpty, c, sym.Color))
                Select Case sym.Shape
                    Case ChartSymbolShape.Square : g.FillRectangle(b, r)
                    Case ChartSymbolShape.Diamond, ChartSymbolShape.Triangle
                        Dim pts = If(sym.Shape = ChartSymbolShape.Diamond,
                            {New PointF(at.X, r.Top), New PointF(r.Right, at.Y), New PointF(at.X, r.Bottom), New PointF(r.Left, at.Y)},
                            {New PointF(at.X, r.Top), New PointF(r.Right, r.Bottom), New PointF(r.Left, r.Bottom)})
                        g.FillPolygon(b, pts)
                    Case Else : g.FillEllipse(b, r)
                End Select
            End Using
        End Sub

        Private Sub DrawSeries(g As Graphics, s As ChartSeries, columns As List(Of ChartSeries))
            Dim si = Series.IndexOf(s)
            Dim old = g.Save()
            If Not IsColumnLike(s.Type) Then g.SetClip(_plot)
            If IsColumnLike(s.Type) Then
                Dim k = Math.Max(1, columns.Count), ci = columns.IndexOf(s)
                Dim unit = If(_transposed, _plot.Height, _plot.Width) / Math.Max(0.000001, PrimaryXAxis.Range.Max - PrimaryXAxis.Range.Min)
                Dim slot = CSng(unit * 0.8 / k)
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i), st = s.PointStyle(i)
                    Dim a = ToPixel(p.X, Math.Max(PrimaryYAxis.Range.Min, 0)), b = ToPixel(p.X, p.YValues(0))
                    Dim off = CSng(-unit * 0.4 + slot * ci)
                    Dim r = If(_transposed, RectangleF.FromLTRB(Math.Min(a.X, b.X), a.Y + off, Math.Max(a.X, b.X), a.Y + off + slot),
                                            RectangleF.FromLTRB(a.X + off, Math.Min(a.Y, b.Y), a.X + off + slot, Math.Max(a.Y, b.Y)))
                    Dim rr = Rectangle.Round(r)
                    Fill(g, FillOf(st, si), rr)
                    If Not st.Border.Color.IsEmpty Then
                        Using pen As New Pen(st.Border.Color, st.Border.Width)
                            g.DrawRectangle(pen, rr)
                        End Using
                    End If
                    AddRegion(si, i, r, st)
                    DrawPointText(g, st, p, If(_transposed, New PointF(r.Right + 20, r.Top + r.Height / 2 + 6), New PointF(r.Left + r.Width / 2, r.Top)))
                Next
            Else
                Dim pts = s.Points.Select(Function(p) ToPixel(p.X, If(p.YValues.Length > 0, p.YValues(0), 0))).ToArray()
                Dim main = FillOf(s.Style, si).BackColor
                Dim lc = If(s.Style.Border.Color.IsEmpty OrElse s.Style.Border.Color = SystemColors.ControlText, main, s.Style.Border.Color)
                If s.Type = ChartSeriesType.Area AndAlso pts.Length > 1 Then
                    Dim base = ToPixel(0, Math.Max(PrimaryYAxis.Range.Min, 0)).Y
                    Dim poly = {New PointF(pts(0).X, base)}.Concat(pts).Concat({New PointF(pts(pts.Length - 1).X, base)}).ToArray()
                    Using b As New SolidBrush(Color.FromArgb(160, main))
                        g.FillPolygon(b, poly)
                    End Using
                End If
                If (s.Type = ChartSeriesType.Line OrElse s.Type = ChartSeriesType.Spline OrElse s.Type = ChartSeriesType.Area) AndAlso pts.Length > 1 Then
                    Using pen As New Pen(lc, Math.Max(1, s.Style.Border.Width)) With {.DashStyle = s.Style.Border.DashStyle}
                        If s.Type = ChartSeriesType.Spline Then g.DrawCurve(pen, pts) Else g.DrawLines(pen, pts)
                    End Using
                End If
                Dim bubbles = s.Type = ChartSeriesType.Bubble
                Dim maxSize = If(bubbles AndAlso s.Points.Count > 0, s.Points.Max(Function(p) If(p.YValues.Length > 1, Math.Abs(p.YValues(1)), 1)), 1)
                For i = 0 To pts.Length - 1
                    Dim st = s.PointStyle(i)
                    Dim autoSize = st._symbol Is Nothing
                    Dim sz = st.Symbol.Size
                    Dim drawIt = st.Symbol.Shape <> ChartSymbolShape.None OrElse bubbles OrElse s.Type = ChartSeriesType.Scatter
                    If bubbles AndAlso autoSize Then
                        Dim d = CInt(10 + 40 * If(s.Points(i).YValues.Length > 1, Math.Abs(s.Points(i).YValues(1)), 1) / If(maxSize = 0, 1, maxSize))
                        sz = New Size(d, d)
                    End If
                    If drawIt Then DrawSymbol(g, st, FillOf(st, si).BackColor, pts(i), sz)
                    AddRegion(si, i, New RectangleF(pts(i).X - sz.Width / 2.0F, pts(i).Y - sz.Height / 2.0F, sz.Width, sz.Height), st)
                    DrawPointText(g, st, s.Points(i), New PointF(pts(i).X, pts(i).Y - sz.Height / 2.0F))
                Next
            End If
            g.Restore(old)
        End Sub

        Private Sub DrawPie(g As Graphics, s As ChartSeries, area As Rectangle)
            Dim d = Math.Min(area.Width, area.Height) - 20
            If d <= 0 Then Exit Sub
            Dim r As New Rectangle(area.Left + (area.Width - d) \ 2, area.Top + (area.Height - d) \ 2, d, d)
            _plot = r
            Dim total = s.Points.Sum(Function(p) Math.Abs(p.YValues(0)))
            If total <= 0 Then Exit Sub
            Dim a0 = -90.0F
            For i = 0 To s.Points.Count - 1
                Dim st = s.PointStyle(i), sweep = CSng(360 * Math.Abs(s.Points(i).YValues(0)) / total)
                Using b As New SolidBrush(If(st.Interior IsNot Nothing, st.Interior.BackColor, SeriesColor(i)))
                    g.FillPie(b, r, a0, sweep)
                End Using
                g.DrawPie(Pens.White, r, a0, sweep)
                Dim mid = (a0 + sweep / 2) * Math.PI / 180
                Dim at As New PointF(CSng(r.Left + d / 2 + Math.Cos(mid) * d / 3), CSng(r.Top + d / 2 + Math.Sin(mid) * d / 3))
                AddRegion(Series.IndexOf(s), i, New RectangleF(at.X - 10, at.Y - 10, 20, 20), st)
                Dim lbl = If(s.Points(i).Category, s.Points(i).YValues(0).ToString("#,##0.##"))
                Dim sz = g.MeasureString(lbl, Font)
                g.DrawString(lbl, Font, Brushes.Black, at.X - sz.Width / 2, at.Y - sz.Height / 2)
                a0 += sweep
            Next
        End Sub

        Private Sub DrawRadar(g As Graphics, list As List(Of ChartSeries), area As Rectangle)
            Dim n = Math.Max(3, list.Max(Function(s) s.Points.Count))
            If PrimaryXAxis.RangeType = ChartAxisRangeType.Set Then n = Math.Max(n, CInt(Math.Round(PrimaryXAxis.Range.Max - PrimaryXAxis.Range.Min)))
            Dim ymax = If(PrimaryYAxis.RangeType = ChartAxisRangeType.Set, PrimaryYAxis.Range.Max,
                          Math.Max(1, list.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).DefaultIfEmpty(1).Max()))
            Dim ymin = If(PrimaryYAxis.RangeType = ChartAxisRangeType.Set, PrimaryYAxis.Range.Min, 0)
            Dim stp = If(PrimaryYAxis.RangeType = ChartAxisRangeType.Set AndAlso PrimaryYAxis.Range.Interval > 0, PrimaryYAxis.Range.Interval, NiceStep(ymax - ymin))
            If PrimaryYAxis.RangeType = ChartAxisRangeType.Auto Then ymax = Math.Ceiling(ymax / stp) * stp : PrimaryYAxis._range = New MinMaxInfo(ymin, ymax, stp)
            Dim rad = Math.Min(area.Width, area.Height) / 2.0F - 30
            If rad <= 0 Then Exit Sub
            Dim c As New PointF(area.Left + area.Width / 2.0F, area.Top + area.Height / 2.0F)
            Dim at = Function(i As Double, v As Double) As PointF
                         Dim ang = -Math.PI / 2 + 2 * Math.PI * i / n, f = Math.Max(0, Math.Min(1.05, (v - ymin) / If(ymax = ymin, 1, ymax - ymin)))
                         Return New PointF(CSng(c.X + Math.Cos(ang) * rad * f), CSng(c.Y + Math.Sin(ang) * rad * f))
                     End Function
            Dim rings = Math.Max(1, CInt((ymax - ymin) / stp))
            If rings > 10 Then rings = 5
            Using grid As New Pen(Color.FromArgb(90, Color.Gray))
                For k = 1 To rings
                    g.DrawPolygon(grid, Enumerable.Range(0, n).Select(Function(i) at(i, ymin + k * (ymax - ymin) / rings)).ToArray())
                Next
                For i = 0 To n - 1
                    g.DrawLine(grid, c, at(i, ymax))
                    Dim lbl = AxisLabel(PrimaryXAxis, i, i.ToString())
                    Dim sz = g.MeasureString(lbl, Font), p = at(i, ymax + (ymax - ymin) * 0.1)
                    g.DrawString(lbl, Font, Brushes.Black, p.X - sz.Width / 2, p.Y - sz.Height / 2)
                Next
            End Using
            For Each s In list
                Dim si = Series.IndexOf(s)
                If s.Points.Count = 0 Then Continue For
                Dim pts = s.Points.Select(Function(p) at(p.X - If(PrimaryXAxis.RangeType = ChartAxisRangeType.Set, PrimaryXAxis.Range.Min, 0), p.YValues(0))).ToArray()
                Dim bi = FillOf(s.Style, si)
                Dim lc = If(s.Style.Border.Color.IsEmpty, bi.BackColor, s.Style.Border.Color)
                If s.ConfigItems.RadarItem.Type = ChartRadarDrawType.Area AndAlso pts.Length > 2 Then
                    Using b As New SolidBrush(Color.FromArgb(120, bi.BackColor))
                        g.FillPolygon(b, pts)
                    End Using
                End If
                If pts.Length > 1 Then
                    Using pen As New Pen(lc, Math.Max(1, s.Style.Border.Width))
                        g.DrawPolygon(pen, pts)
                    End Using
                End If
                For i = 0 To pts.Length - 1
                    Dim st = s.PointStyle(i)
                    If st.Symbol.Shape <> ChartSymbolShape.None Then DrawSymbol(g, st, lc, pts(i), st.Symbol.Size)
                    AddRegion(si, i, New RectangleF(pts(i).X - 6, pts(i).Y - 6, 12, 12), st)
                Next
            Next
        End Sub

        Private Function HitTest(p As Point) As ChartRegion
            For i = _regions.Count - 1 To 0 Step -1
                If _regions(i).Bounds.Contains(p) Then Return _regions(i)
            Next
            Return New ChartRegion
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim r = HitTest(e.Location)
            RaiseEvent ChartRegionMouseHover(Me, New ChartRegionMouseEventArgs(r, e))
            Dim tip = If(r.IsChartPoint AndAlso ShowToolTips, r.ToolTip, Nothing)
            If tip <> _tip.GetToolTip(Me) Then _tip.SetToolTip(Me, tip)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            RaiseEvent ChartRegionClick(Me, New ChartRegionMouseEventArgs(HitTest(e.Location), e))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
