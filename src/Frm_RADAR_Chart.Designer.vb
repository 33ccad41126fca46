<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RADAR_Chart
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartSeries1 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo1 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartLineInfo1 As Syncfusion.Windows.Forms.Chart.ChartLineInfo = New Syncfusion.Windows.Forms.Chart.ChartLineInfo()
        Dim ChartSeries2 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo2 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartToolBarSaveItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSaveItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarSaveItem()
        Dim ChartToolBarCopyItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarCopyItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarCopyItem()
        Dim ChartToolBarPrintItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPrintItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPrintItem()
        Dim ChartToolBarPrintPreviewItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPrintPreviewItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPrintPreviewItem()
        Dim ChartToolBarSplitter1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSplitter = New Syncfusion.Windows.Forms.Chart.ChartToolBarSplitter()
        Dim ChartToolBarPaletteItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarPaletteItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarPaletteItem()
        Dim ChartToolBarStyleItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarStyleItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarStyleItem()
        Dim ChartToolBarTypeItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarTypeItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarTypeItem()
        Dim ChartToolBarSeries3DItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarSeries3DItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarSeries3DItem()
        Dim ChartToolBarShowLegendItem1 As Syncfusion.Windows.Forms.Chart.ChartToolBarShowLegendItem = New Syncfusion.Windows.Forms.Chart.ChartToolBarShowLegendItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RADAR_Chart))
        Me.ChartControl1 = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.imageListAdv1 = New Syncfusion.Windows.Forms.Tools.ImageListAdv(Me.components)
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AllowGradientPalette = True
        Me.ChartControl1.AutoHighlight = True
        Me.ChartControl1.BackInterior = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer)))
        Me.ChartControl1.BorderAppearance.BaseColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChartControl1.BorderAppearance.Interior.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ChartControl1.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl1.ChartArea.CursorReDraw = False
        Me.ChartControl1.ChartAreaShadow = True
        Me.ChartControl1.ChartInterior = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.White, System.Drawing.Color.White)
        Me.ChartControl1.CustomPalette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(34, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(82, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(153, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(36, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(38, Byte), Integer))}
        Me.ChartControl1.DataSourceName = "[none]"
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.EnableXZooming = True
        Me.ChartControl1.EnableYZooming = True
        Me.ChartControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChartControl1.IsWindowLess = False
        Me.ChartControl1.KeyZoom = True
        Me.ChartControl1.Legend.Location = New System.Drawing.Point(1048, 103)
        Me.ChartControl1.Localize = Nothing
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PrimaryXAxis.Crossing = Double.NaN
        Me.ChartControl1.PrimaryXAxis.Margin = True
        Me.ChartControl1.PrimaryXAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.Crossing = Double.NaN
        Me.ChartControl1.PrimaryYAxis.Margin = True
        Me.ChartControl1.PrimaryYAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        ChartSeries1.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries1.Name = "Default0"
        ChartSeries1.Points.Add(1.0R, 55.0R)
        ChartSeries1.Points.Add(2.0R, 70.0R)
        ChartSeries1.Points.Add(3.0R, 80.0R)
        ChartSeries1.Points.Add(4.0R, 65.0R)
        ChartSeries1.Points.Add(5.0R, 75.0R)
        ChartSeries1.Resolution = 0.0R
        ChartSeries1.StackingGroup = "Default Group"
        ChartSeries1.Style.AltTagFormat = ""
        ChartSeries1.Style.DrawTextShape = False
        ChartLineInfo1.Alignment = System.Drawing.Drawing2D.PenAlignment.Center
        ChartLineInfo1.Color = System.Drawing.SystemColors.ControlText
        ChartLineInfo1.DashPattern = Nothing
        ChartLineInfo1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ChartLineInfo1.Width = 1.0!
        ChartCustomShapeInfo1.Border = ChartLineInfo1
        ChartCustomShapeInfo1.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo1.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries1.Style.TextShape = ChartCustomShapeInfo1
        ChartSeries1.Text = "Default0"
        ChartSeries1.Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Radar
        ChartSeries2.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries2.Name = "Default1"
        ChartSeries2.Points.Add(1.0R, 70.0R)
        ChartSeries2.Points.Add(2.0R, 35.0R)
        ChartSeries2.Points.Add(3.0R, 65.0R)
        ChartSeries2.Points.Add(4.0R, 25.0R)
        ChartSeries2.Points.Add(5.0R, 50.0R)
        ChartSeries2.Resolution = 0.0R
        ChartSeries2.StackingGroup = "Default Group"
        ChartSeries2.Style.AltTagFormat = ""
        ChartSeries2.Style.DrawTextShape = False
        ChartCustomShapeInfo2.Border = ChartLineInfo1
        ChartCustomShapeInfo2.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo2.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries2.Style.TextShape = ChartCustomShapeInfo2
        ChartSeries2.Text = "Default1"
        ChartSeries2.Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Radar
        Me.ChartControl1.Series.Add(ChartSeries1)
        Me.ChartControl1.Series.Add(ChartSeries2)
        Me.ChartControl1.Series3D = True
        Me.ChartControl1.ShowContextMenu = True
        Me.ChartControl1.ShowToolbar = True
        Me.ChartControl1.Size = New System.Drawing.Size(1159, 571)
        Me.ChartControl1.Skins = Syncfusion.Windows.Forms.Chart.Skins.Black
        Me.ChartControl1.Style3D = True
        Me.ChartControl1.TabIndex = 4
        Me.ChartControl1.Text = "Radar Chart"
        Me.ChartControl1.Title.Name = "Default"
        Me.ChartControl1.Titles.Add(Me.ChartControl1.Title)
        Me.ChartControl1.ToolBar.EnableDefaultItems = False
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSaveItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarCopyItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPrintItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPrintPreviewItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSplitter1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarPaletteItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarStyleItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarTypeItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarSeries3DItem1)
        Me.ChartControl1.ToolBar.Items.Add(ChartToolBarShowLegendItem1)
        Me.ChartControl1.ToolBar.Visible = True
        '
        'imageListAdv1
        '
        Me.imageListAdv1.Images.AddRange(New System.Drawing.Image() {CType(resources.GetObject("imageListAdv1.Images"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images1"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images2"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images3"), System.Drawing.Image)})
        '
        'Frm_RADAR_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 571)
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "Frm_RADAR_Chart"
        Me.Text = "Frm_RADAR_Chart"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As Syncfusion.Windows.Forms.Chart.ChartControl
    Private WithEvents imageListAdv1 As Syncfusion.Windows.Forms.Tools.ImageListAdv
End Class
