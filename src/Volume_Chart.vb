' Shows a column chart of six volume figures for one station under the active tactic and product,
' read from VVSR_TAC. iniID must be called before the form loads, because Load builds its query
' from the stored myOutlID. Without that call the ID is 0. Each bar is drawn in thousands with its
' own colour and label. The finished chart is copied to the clipboard as a bitmap when the form
' loads and again on each double-click.
Imports GMap.NET.WindowsForms
Imports System.Windows.Forms.DataVisualization.Charting
Imports ZALLALIA.Utilities

Partial Public Class Volume_Chart

    Private myOutlID As Integer
    Private _MyDORVANEXMap As GMapControl

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores the station ID used by Load's query, along with a map reference.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer, ByVal myMap1 As GMapControl)
        myOutlID = ID
        _MyDORVANEXMap = myMap1
    End Sub

    Private Sub Volume_Chart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DORVANEX_SKIN.DORVANEX_background(Me, Utilities.Logos_Dir & "DORVANEX1.bmp")

        'NOMBRE DE LA ESTATION ES OUTL_NAME

        Dim dtSalas As DataTable

        ' Only the first returned row is used. It must exist, because Rows(0) is read directly.
        ' Item indexes 0 to 6 follow the column order of this SELECT, so Item(6) is OUTL_NAME.
        dtSalas = BD.queryDataTable("Select Loc_Vol, FL_VOL, BRD_VOL, Price_Vol, OPER_VOL, Calc_vol, OUTL_NAME From VVSR_TAC Where Tactic_ID=" & Active_TACTIC_ID & " And OUTL_ID=" & myOutlID & " and REF_Prod=" & Active_Product)
        Me.Text = myOutlID & " | " & dtSalas.Rows(0).Item(6)

        ' Series defined in the designer are removed, so the chart holds only the single
        ' "Benchmark" series built here.
        Chart1.Series.Clear()

        Chart1.Series.Add("Benchmark")
        Dim MyNewSeriesDORVANEX As System.Windows.Forms.DataVisualization.Charting.Series = Chart1.Series("Benchmark")

        MyNewSeriesDORVANEX.ChartType = DataVisualization.Charting.SeriesChartType.Column

        ' Volumes are shown in thousands, so a stored 45600 enters DORVANEXRound as 45.6.
        MyNewSeriesDORVANEX.Points.AddXY("Loc", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(0) / 1000, 0))

        ' The X labels follow the SELECT order: Loc_Vol, FL_VOL, BRD_VOL, Price_Vol, OPER_VOL,
        ' then Calc_vol.
        MyNewSeriesDORVANEX.Points.AddXY("F/L", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(1) / 1000, 0))
        MyNewSeriesDORVANEX.Points.AddXY("BRD", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(2) / 1000, 0))
        MyNewSeriesDORVANEX.Points.AddXY("Price", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(3) / 1000, 0))
        MyNewSeriesDORVANEX.Points.AddXY("Ops", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(4) / 1000, 0))
        MyNewSeriesDORVANEX.Points.AddXY("Calc", LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(5) / 1000, 0))

        ' Colours are assigned by point index. Reordering the AddXY calls would move each colour
        ' to a different bar.
        MyNewSeriesDORVANEX.Points(0).Color = Color.Green
        MyNewSeriesDORVANEX.Points(1).Color = Color.Yellow
        MyNewSeriesDORVANEX.Points(2).Color = Color.Red
        MyNewSeriesDORVANEX.Points(3).Color = Color.Orange
        MyNewSeriesDORVANEX.Points(4).Color = Color.LightBlue
        MyNewSeriesDORVANEX.Points(5).Color = Color.Black

        ' Each label repeats the value computed for its bar, converted to text.
        MyNewSeriesDORVANEX.Points(0).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(0) / 1000, 0)

        MyNewSeriesDORVANEX.Points(1).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(1) / 1000, 0)
        MyNewSeriesDORVANEX.Points(2).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(2) / 1000, 0)
        MyNewSeriesDORVANEX.Points(3).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(3) / 1000, 0)
        MyNewSeriesDORVANEX.Points(4).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(4) / 1000, 0)
        MyNewSeriesDORVANEX.Points(5).Label = LA_DEMAND.DORVANEXRound(dtSalas.Rows(0).Item(5) / 1000, 0)
        MyNewSeriesDORVANEX.IsValueShownAsLabel = True

        ' Only the local reference is cleared. The series stays in Chart1.Series.
        MyNewSeriesDORVANEX = Nothing

        ' With a single series the legend adds nothing, so it is removed.
        Chart1.Legends.Clear()

        Chart1.ChartAreas(0).AxisX.LabelStyle.Font = New Font("ARIAL", 12.25F, FontStyle.Bold)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Font = New Font("ARIAL", 11.25F, FontStyle.Bold)

        Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False

        ' The bitmap is sized to the chart so that DrawToBitmap captures the whole client area.
        Dim mysize As Drawing.Size = Chart1.Size
        Dim w As Integer = mysize.Width
        Dim h As Integer = mysize.Height
        Dim portraitImage As New Bitmap(w, h)
        Dim width As Integer = 0
        Dim height As Integer = 100

        Dim cht As Chart = Chart1
        cht.DrawToBitmap(portraitImage, cht.ClientRectangle)
        ' Passing True asks the clipboard to keep the image after the application exits. The local
        ' bitmap is then disposed.
        Clipboard.SetDataObject(portraitImage, True)
        portraitImage.Dispose()

    End Sub

    Private Sub Chart1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.DoubleClick
        'This code is for copy chart , It will copy the chart into clip board .After double clicking the chart , you can 
        'paste it in any application
        Dim mysize As Drawing.Size = Chart1.Size
        ' Repeats the capture steps from the end of Volume_Chart_Load, sizing the bitmap to the
        ' chart's current size at the time of the double-click.
        Dim w As Integer = mysize.Width
        Dim h As Integer = mysize.Height
        Dim portraitImage As New Bitmap(w, h)
        Dim width As Integer = 0
        Dim height As Integer = 100

        Dim cht As Chart = Chart1
        cht.DrawToBitmap(portraitImage, cht.ClientRectangle)
        Clipboard.SetDataObject(portraitImage, True)
        portraitImage.Dispose()
    End Sub

End Class
