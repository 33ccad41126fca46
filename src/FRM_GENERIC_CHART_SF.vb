' Builds a column-and-spline chart from a DataTable that is handed to the form before it loads.
' INIGraph stores the table, and the Load handler reads every row twice: once into Brand items
' (value from column 1) and once into MKT_AVG items (value from column 2). Both are labelled
' "column 0 / column 3", and each list is bound to its own series through a category model. A
' PrepareStyle handler colours each column by the label text before the last slash, and the
' chart-area paint handler draws a scaled logo.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.Chart

Public Class Frm_Generic_Chart_SF
    Private _graph_dt As DataTable
    ''' <summary>
    ''' The logo is read from disk when the form instance is created, so a missing file fails at
    ''' construction, before Load runs.
    ''' </summary>
    Dim img As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
    ''' <summary>
    ''' Scaled to 30 percent of each dimension; for example, a 400x200 logo becomes 120x60, with
    ''' CInt rounding any fractional size.
    ''' </summary>
    Dim img2 As Bitmap = New Bitmap(img, CInt(img.Width * 0.3), CInt(img.Height * 0.3))

    ''' <summary>
    ''' Call this before showing the form; Load reads the stored table, and an unset table throws
    ''' inside its Try, which shows only the message.
    ''' </summary>
    Public Sub INIGraph(dt As DataTable)
        _graph_dt = dt
    End Sub

    Private Sub Frm_Generic_Chart_SF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call DORVANEX_background(Me, "")

        Try
            Dim dt As DataTable = _graph_dt
            Dim chartDatavars As New BindingList(Of Brand)

            ' An empty table yields series with no points.
            For j As Integer = 0 To dt.Rows.Count - 1

                ' CDbl throws on DBNull or non-numeric text, which jumps to the Catch and skips
                ' all later setup.
                chartDatavars.Add(New Brand() With {
                                      .Name = dt.Rows(j)(0) & " / " & dt.Rows(j)(3),
                                    .Variable = CDbl(dt.Rows(j)(1))
                                    })
            Next

            ' The strings in CategoryName and YNames must match property names on Brand, because
            ' the model reads values by property name.
            Dim categoryModelVars = New CategoryAxisDataBindModel(chartDatavars) With {
                .CategoryName = "Name",
                .YNames = New String() {"Variable"}
            }

            Dim titlevar As New ChartTitle With {.Text = Market_Name & FrmExecSummary.Var_Name(5)}
            Chart.Titles.Add(titlevar)

            Dim series1 As New ChartSeries("Brands") With {
                        .Type = ChartSeriesType.Column,
                        .CategoryModel = categoryModelVars
                    }
            Chart.Series.Add(series1)

            '
            'Mkt Avg
            '
            Dim chartDatavars2 As New BindingList(Of MKT_AVG)

            For j As Integer = 0 To dt.Rows.Count - 1

                chartDatavars2.Add(New MKT_AVG() With {
                                      .Name = dt.Rows(j)(0) & " / " & dt.Rows(j)(3),
                                    .MKTAVG = CDbl(dt.Rows(j)(2))
                                    })
            Next

            ' Reusing the variable does not affect series1, which already holds the first model.
            categoryModelVars = New CategoryAxisDataBindModel(chartDatavars2) With {
                .CategoryName = "Name",
                .YNames = New String() {"MKTAVG"}
            }

            Chart.PrimaryYAxis.ValueType = ChartValueType.Double
            Dim series2 As New ChartSeries("Mkt Avg") With {
                .Type = ChartSeriesType.Spline,
                .CategoryModel = categoryModelVars,
                .ZOrder = 1
            }

            With Chart
                .PrimaryXAxis.LabelRotate = True
                .PrimaryXAxis.LabelRotateAngle = -45
                .PrimaryXAxis.LabelAlignment = StringAlignment.Near
            End With

            Chart.Series.Add(series2)
            series2.Style.Border.Width = 3

            With Chart
                .ChartInterior = New BrushInfo(GradientStyle.BackwardDiagonal, Color.AntiqueWhite, Color.White)
                .BackInterior = New BrushInfo(GradientStyle.Vertical, Color.SteelBlue, Color.White)
                .ChartArea.BackInterior = New BrushInfo(GradientStyle.Vertical, Color.WhiteSmoke, Color.SteelBlue)

                .PrimaryXAxis.Title = Market_Name
                .PrimaryXAxis.ValueType = ChartValueType.Category

                .PrimaryYAxis.Title = FrmExecSummary.Var_Name(5)
                .PrimaryYAxis.ValueType = ChartValueType.Double
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Handlers are attached after the Try so they exist even if setup stopped partway; the
        ' Count check avoids indexing an empty series collection.
        If Chart.Series.Count > 0 Then
            AddHandler Chart.Series(0).PrepareStyle, AddressOf Form1_PrepareStyle
        End If
        AddHandler Chart.ChartFormatAxisLabel, AddressOf chartControl1_ChartFormatAxisLabelEventHandler

    End Sub

    Private Sub Form1_PrepareStyle(ByVal sender As Object, ByVal args As ChartPrepareStyleInfoEventArgs)

        ' Only the first series (the columns) is hooked, so args.Index addresses its points.
        Dim series As ChartSeries = CType(Chart.Series(0), ChartSeries)
        If series IsNot Nothing Then
            ' Keeps the text before the last "/". For example, "Acme / North" gives "Acme " with
            ' its trailing space, and that text is the key for Brand_Color. Every label built in
            ' Load contains the slash.
            Dim l As String = Strings.Left(series.Points(args.Index).Category, series.Points(args.Index).Category.LastIndexOf("/"))
            args.Style.Interior = New BrushInfo(FrmExecSummary.Brand_Color(l))
        End If

    End Sub

    ''' <summary>
    ''' The logo is drawn at a fixed offset of (9, 3) on every chart-area repaint.
    ''' </summary>
    Private Sub ChartControl1_ChartAreaPaint(sender As Object, e As PaintEventArgs) Handles Chart.ChartAreaPaint


        Using paintFont As New Font("ARIAL", 12, FontStyle.Bold)
        Dim location = Chart.ChartArea.GetPointByValue(New ChartPoint(Chart.PrimaryXAxis.Range.Max, Chart.PrimaryYAxis.Range.Min))

        'Logo
        e.Graphics.DrawImage(img2, New PointF(9, 3))
        End Using

    End Sub

    Private Sub chartControl1_ChartFormatAxisLabelEventHandler(sender As Object, args As ChartFormatAxisLabelEventArgs)

    End Sub

    ''' <summary>
    ''' Disposes the scaled copy and then its source image.
    ''' </summary>
    Private Sub Frm_Generic_Chart_SF_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        img2.Dispose()
        img.Dispose()
    End Sub

End Class
Public Class Brand

    Public Property Name As String
    Public Property Variable As Double
End Class
''' <summary>
''' Row shape for the spline series; MKTAVG must match the YNames string set in Load.
''' </summary>
Public Class MKT_AVG

    Public Property Name As String
    Public Property MKTAVG As Double
End Class
