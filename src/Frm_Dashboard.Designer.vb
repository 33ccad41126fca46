<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Dashboard
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartSeries5 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo5 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartLineInfo5 As Syncfusion.Windows.Forms.Chart.ChartLineInfo = New Syncfusion.Windows.Forms.Chart.ChartLineInfo()
        Dim ChartSeries6 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo6 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartSeries14 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo14 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartSeries15 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo15 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartSeries16 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo16 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim ChartLineInfo16 As Syncfusion.Windows.Forms.Chart.ChartLineInfo = New Syncfusion.Windows.Forms.Chart.ChartLineInfo()
        Dim ChartSeries5_1 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries()
        Dim ChartCustomShapeInfo5_1 As Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo = New Syncfusion.Windows.Forms.Chart.ChartCustomShapeInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Dashboard))
        Me.SplitContainerAdv1 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.SplitContainerAdv2 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.ChartControl1 = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.ChartControl3 = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.SplitContainerAdv3 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.GridGroupingControl1 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
        Me.ChartControl2 = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Txt_HHLD = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TextBoxExt2 = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.Label_Female = New System.Windows.Forms.Label()
        Me.Label_MALE = New System.Windows.Forms.Label()
        Me.Label_POP = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TextBoxExt1 = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txt_female = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txt_Population = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.txt_male = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ButtonAdv1 = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.CheckBoxAdv1 = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.CheckBoxAdv2 = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.CheckBoxAdv3 = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.CheckBoxAdv4 = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        CType(Me.SplitContainerAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAdv1.Panel1.SuspendLayout()
        Me.SplitContainerAdv1.Panel2.SuspendLayout()
        Me.SplitContainerAdv1.SuspendLayout()
        CType(Me.SplitContainerAdv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAdv2.Panel1.SuspendLayout()
        Me.SplitContainerAdv2.Panel2.SuspendLayout()
        Me.SplitContainerAdv2.SuspendLayout()
        CType(Me.SplitContainerAdv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAdv3.Panel1.SuspendLayout()
        Me.SplitContainerAdv3.Panel2.SuspendLayout()
        Me.SplitContainerAdv3.SuspendLayout()
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_HHLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBoxExt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBoxExt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_female, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Population, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_male, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.CheckBoxAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBoxAdv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBoxAdv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBoxAdv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerAdv1
        '
        Me.SplitContainerAdv1.BeforeTouchSize = 7
        Me.SplitContainerAdv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainerAdv1.Location = New System.Drawing.Point(49, 98)
        Me.SplitContainerAdv1.Name = "SplitContainerAdv1"
        Me.SplitContainerAdv1.Orientation = System.Windows.Forms.Orientation.Vertical
        '
        '
        '
        Me.SplitContainerAdv1.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv1.Panel1.Controls.Add(Me.SplitContainerAdv2)
        '
        '
        '
        Me.SplitContainerAdv1.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv1.Panel2.Controls.Add(Me.SplitContainerAdv3)
        Me.SplitContainerAdv1.Size = New System.Drawing.Size(1005, 602)
        Me.SplitContainerAdv1.SplitterDistance = 276
        Me.SplitContainerAdv1.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
        Me.SplitContainerAdv1.TabIndex = 26
        Me.SplitContainerAdv1.Text = "SplitContainerAdv1"
        Me.SplitContainerAdv1.ThemeName = "Office2007Blue"
        '
        'SplitContainerAdv2
        '
        Me.SplitContainerAdv2.BeforeTouchSize = 7
        Me.SplitContainerAdv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAdv2.Name = "SplitContainerAdv2"
        '
        '
        '
        Me.SplitContainerAdv2.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv2.Panel1.Controls.Add(Me.ChartControl1)
        '
        '
        '
        Me.SplitContainerAdv2.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv2.Panel2.Controls.Add(Me.ChartControl3)
        Me.SplitContainerAdv2.Size = New System.Drawing.Size(1003, 274)
        Me.SplitContainerAdv2.SplitterDistance = 483
        Me.SplitContainerAdv2.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
        Me.SplitContainerAdv2.TabIndex = 0
        Me.SplitContainerAdv2.Text = "SplitContainerAdv2"
        Me.SplitContainerAdv2.ThemeName = "Office2007Blue"
        '
        'ChartControl1
        '
        Me.ChartControl1.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl1.ChartArea.CursorReDraw = False
        Me.ChartControl1.DataSourceName = "[none]"
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.IsWindowLess = False
        Me.ChartControl1.Legend.Location = New System.Drawing.Point(210, 75)
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Localize = Nothing
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PrimaryXAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl1.PrimaryXAxis.Margin = True
        Me.ChartControl1.PrimaryXAxis.TitleColor = System.Drawing.SystemColors.ControlText
        Me.ChartControl1.PrimaryYAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl1.PrimaryYAxis.Margin = True
        Me.ChartControl1.PrimaryYAxis.TitleColor = System.Drawing.SystemColors.ControlText
        ChartSeries5.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries5.Name = "Default0"
        ChartSeries5.Resolution = 0.0R
        ChartSeries5.StackingGroup = "Default Group"
        ChartSeries5.Style.AltTagFormat = ""
        ChartSeries5.Style.DrawTextShape = False
        ChartLineInfo5.Alignment = System.Drawing.Drawing2D.PenAlignment.Center
        ChartLineInfo5.Color = System.Drawing.SystemColors.ControlText
        ChartLineInfo5.DashPattern = Nothing
        ChartLineInfo5.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ChartLineInfo5.Width = 1.0!
        ChartCustomShapeInfo5.Border = ChartLineInfo5
        ChartCustomShapeInfo5.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo5.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries5.Style.TextShape = ChartCustomShapeInfo5
        ChartSeries5.Text = "Default0"
        ChartSeries6.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries6.Name = "Default1"
        ChartSeries6.Resolution = 0.0R
        ChartSeries6.StackingGroup = "Default Group"
        ChartSeries6.Style.AltTagFormat = ""
        ChartSeries6.Style.DrawTextShape = False
        ChartCustomShapeInfo6.Border = ChartLineInfo5
        ChartCustomShapeInfo6.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo6.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries6.Style.TextShape = ChartCustomShapeInfo6
        ChartSeries6.Text = "Default1"
        Me.ChartControl1.Series.Add(ChartSeries5)
        Me.ChartControl1.Series.Add(ChartSeries6)
        Me.ChartControl1.Series3D = True
        Me.ChartControl1.ShowToolbar = True
        Me.ChartControl1.Size = New System.Drawing.Size(483, 274)
        Me.ChartControl1.TabIndex = 0
        Me.ChartControl1.Text = "ChartControl1"
        Me.ChartControl1.Title.Name = "Default"
        Me.ChartControl1.Titles.Add(Me.ChartControl1.Title)
        Me.ChartControl1.ToolBar.Visible = True
        Me.ChartControl1.VisualTheme = ""
        '
        'ChartControl3
        '
        Me.ChartControl3.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl3.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl3.ChartArea.CursorReDraw = False
        Me.ChartControl3.DataSourceName = "[none]"
        Me.ChartControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl3.IsWindowLess = False
        Me.ChartControl3.Legend.Location = New System.Drawing.Point(163, 75)
        Me.ChartControl3.Legend.Visible = False
        Me.ChartControl3.Localize = Nothing
        Me.ChartControl3.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl3.Name = "ChartControl3"
        Me.ChartControl3.PrimaryXAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl3.PrimaryXAxis.Margin = True
        Me.ChartControl3.PrimaryXAxis.TitleColor = System.Drawing.SystemColors.ControlText
        Me.ChartControl3.PrimaryYAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl3.PrimaryYAxis.Margin = True
        Me.ChartControl3.PrimaryYAxis.TitleColor = System.Drawing.SystemColors.ControlText
        ChartSeries14.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries14.Name = "Default0"
        ChartSeries14.Resolution = 0.0R
        ChartSeries14.StackingGroup = "Default Group"
        ChartSeries14.Style.AltTagFormat = ""
        ChartSeries14.Style.DrawTextShape = False
        ChartCustomShapeInfo14.Border = ChartLineInfo5
        ChartCustomShapeInfo14.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo14.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries14.Style.TextShape = ChartCustomShapeInfo14
        ChartSeries14.Text = "Default0"
        ChartSeries15.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries15.Name = "Default1"
        ChartSeries15.Resolution = 0.0R
        ChartSeries15.StackingGroup = "Default Group"
        ChartSeries15.Style.AltTagFormat = ""
        ChartSeries15.Style.DrawTextShape = False
        ChartCustomShapeInfo15.Border = ChartLineInfo5
        ChartCustomShapeInfo15.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo15.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries15.Style.TextShape = ChartCustomShapeInfo15
        ChartSeries15.Text = "Default1"
        Me.ChartControl3.Series.Add(ChartSeries14)
        Me.ChartControl3.Series.Add(ChartSeries15)
        Me.ChartControl3.ShowToolbar = True
        Me.ChartControl3.Size = New System.Drawing.Size(513, 274)
        Me.ChartControl3.TabIndex = 0
        Me.ChartControl3.Text = "ChartControl3"
        Me.ChartControl3.Title.Name = "Default"
        Me.ChartControl3.Titles.Add(Me.ChartControl3.Title)
        Me.ChartControl3.ToolBar.Visible = True
        Me.ChartControl3.VisualTheme = ""
        '
        'SplitContainerAdv3
        '
        Me.SplitContainerAdv3.BeforeTouchSize = 7
        Me.SplitContainerAdv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAdv3.Name = "SplitContainerAdv3"
        Me.SplitContainerAdv3.Orientation = System.Windows.Forms.Orientation.Vertical
        '
        '
        '
        Me.SplitContainerAdv3.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv3.Panel1.Controls.Add(Me.ChartControl2)
        '
        '
        '
        Me.SplitContainerAdv3.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv3.Panel2.Controls.Add(Me.GridGroupingControl1)
        Me.SplitContainerAdv3.Size = New System.Drawing.Size(1003, 317)
        Me.SplitContainerAdv3.SplitterDistance = 152
        Me.SplitContainerAdv3.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office2010
        Me.SplitContainerAdv3.TabIndex = 0
        Me.SplitContainerAdv3.Text = "SplitContainerAdv3"
        Me.SplitContainerAdv3.ThemeName = "Office2007Blue"
        '
        'GridGroupingControl1
        '
        Me.GridGroupingControl1.AlphaBlendSelectionColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridGroupingControl1.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupingControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGroupingControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridGroupingControl1.Name = "GridGroupingControl1"
        Me.GridGroupingControl1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.GridGroupingControl1.Size = New System.Drawing.Size(1003, 158)
        Me.GridGroupingControl1.TabIndex = 0
        Me.GridGroupingControl1.Text = "GridGroupingControl1"
        Me.GridGroupingControl1.UseRightToLeftCompatibleTextBox = True
        Me.GridGroupingControl1.VersionInfo = "17.3400.0.14"
        '
        'ChartControl2
        '
        Me.ChartControl2.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl2.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl2.ChartArea.CursorReDraw = False
        Me.ChartControl2.DataSourceName = "[none]"
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl2.IsWindowLess = False
        Me.ChartControl2.Legend.Location = New System.Drawing.Point(144, 32)
        Me.ChartControl2.Legend.Visible = False
        Me.ChartControl2.Localize = Nothing
        Me.ChartControl2.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.PrimaryXAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl2.PrimaryXAxis.Margin = True
        Me.ChartControl2.PrimaryXAxis.TitleColor = System.Drawing.SystemColors.ControlText
        Me.ChartControl2.PrimaryYAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Default
        Me.ChartControl2.PrimaryYAxis.Margin = True
        Me.ChartControl2.PrimaryYAxis.TitleColor = System.Drawing.SystemColors.ControlText
        ChartSeries16.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries16.Name = "Default0"
        ChartSeries16.Resolution = 0.0R
        ChartSeries16.StackingGroup = "Default Group"
        ChartSeries16.Style.AltTagFormat = ""
        ChartSeries16.Style.DrawTextShape = False
        ChartLineInfo16.Alignment = System.Drawing.Drawing2D.PenAlignment.Center
        ChartLineInfo16.Color = System.Drawing.SystemColors.ControlText
        ChartLineInfo16.DashPattern = Nothing
        ChartLineInfo16.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ChartLineInfo16.Width = 1.0!
        ChartCustomShapeInfo16.Border = ChartLineInfo16
        ChartCustomShapeInfo16.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo16.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries16.Style.TextShape = ChartCustomShapeInfo16
        ChartSeries16.Text = "Default0"
        ChartSeries5_1.FancyToolTip.ResizeInsideSymbol = True
        ChartSeries5_1.Name = "Default1"
        ChartSeries5_1.Resolution = 0.0R
        ChartSeries5_1.StackingGroup = "Default Group"
        ChartSeries5_1.Style.AltTagFormat = ""
        ChartSeries5_1.Style.DrawTextShape = False
        ChartCustomShapeInfo5_1.Border = ChartLineInfo16
        ChartCustomShapeInfo5_1.Color = System.Drawing.SystemColors.HighlightText
        ChartCustomShapeInfo5_1.Type = Syncfusion.Windows.Forms.Chart.ChartCustomShape.Square
        ChartSeries5_1.Style.TextShape = ChartCustomShapeInfo5_1
        ChartSeries5_1.Text = "Default1"
        Me.ChartControl2.Series.Add(ChartSeries16)
        Me.ChartControl2.Series.Add(ChartSeries5_1)
        Me.ChartControl2.ShowToolbar = True
        Me.ChartControl2.Size = New System.Drawing.Size(1003, 152)
        Me.ChartControl2.TabIndex = 0
        Me.ChartControl2.Text = "ChartControl2"
        Me.ChartControl2.Title.Name = "Default"
        Me.ChartControl2.Titles.Add(Me.ChartControl2.Title)
        Me.ChartControl2.ToolBar.Visible = True
        Me.ChartControl2.VisualTheme = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Txt_HHLD)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.TextBoxExt2)
        Me.Panel1.Controls.Add(Me.Label_Female)
        Me.Panel1.Controls.Add(Me.Label_MALE)
        Me.Panel1.Controls.Add(Me.Label_POP)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.TextBoxExt1)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.txt_female)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.txt_Population)
        Me.Panel1.Controls.Add(Me.txt_male)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(46, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 88)
        Me.Panel1.TabIndex = 27
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(239, 25)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 39
        Me.PictureBox6.TabStop = False
        '
        'Txt_HHLD
        '
        Me.Txt_HHLD.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.Txt_HHLD.Location = New System.Drawing.Point(236, 72)
        Me.Txt_HHLD.Name = "Txt_HHLD"
        Me.Txt_HHLD.Size = New System.Drawing.Size(53, 20)
        Me.Txt_HHLD.TabIndex = 40
        Me.Txt_HHLD.Text = "HHLD"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(315, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Income"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(318, 25)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 36
        Me.PictureBox5.TabStop = False
        '
        'TextBoxExt2
        '
        Me.TextBoxExt2.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.TextBoxExt2.Location = New System.Drawing.Point(312, 72)
        Me.TextBoxExt2.Name = "TextBoxExt2"
        Me.TextBoxExt2.Size = New System.Drawing.Size(53, 20)
        Me.TextBoxExt2.TabIndex = 37
        Me.TextBoxExt2.Text = "# Super"
        '
        'Label_Female
        '
        Me.Label_Female.AutoSize = True
        Me.Label_Female.Location = New System.Drawing.Point(178, -1)
        Me.Label_Female.Name = "Label_Female"
        Me.Label_Female.Size = New System.Drawing.Size(41, 13)
        Me.Label_Female.TabIndex = 35
        Me.Label_Female.Text = "Female"
        '
        'Label_MALE
        '
        Me.Label_MALE.AutoSize = True
        Me.Label_MALE.Location = New System.Drawing.Point(117, -1)
        Me.Label_MALE.Name = "Label_MALE"
        Me.Label_MALE.Size = New System.Drawing.Size(30, 13)
        Me.Label_MALE.TabIndex = 34
        Me.Label_MALE.Text = "Male"
        '
        'Label_POP
        '
        Me.Label_POP.AutoSize = True
        Me.Label_POP.Location = New System.Drawing.Point(59, -1)
        Me.Label_POP.Name = "Label_POP"
        Me.Label_POP.Size = New System.Drawing.Size(56, 13)
        Me.Label_POP.TabIndex = 33
        Me.Label_POP.Text = "Total POP"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(378, 25)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 31
        Me.PictureBox4.TabStop = False
        '
        'TextBoxExt1
        '
        Me.TextBoxExt1.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.TextBoxExt1.Location = New System.Drawing.Point(372, 72)
        Me.TextBoxExt1.Name = "TextBoxExt1"
        Me.TextBoxExt1.Size = New System.Drawing.Size(53, 20)
        Me.TextBoxExt1.TabIndex = 32
        Me.TextBoxExt1.Text = "# Super"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(179, 25)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'txt_female
        '
        Me.txt_female.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.txt_female.Location = New System.Drawing.Point(169, 72)
        Me.txt_female.Name = "txt_female"
        Me.txt_female.Size = New System.Drawing.Size(54, 20)
        Me.txt_female.TabIndex = 30
        Me.txt_female.Text = "txt_Male"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(50, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(119, 25)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'txt_Population
        '
        Me.txt_Population.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.txt_Population.Location = New System.Drawing.Point(50, 73)
        Me.txt_Population.Name = "txt_Population"
        Me.txt_Population.Size = New System.Drawing.Size(51, 20)
        Me.txt_Population.TabIndex = 26
        Me.txt_Population.Text = "TextBoxExt1"
        '
        'txt_male
        '
        Me.txt_male.BeforeTouchSize = New System.Drawing.Size(49, 20)
        Me.txt_male.Location = New System.Drawing.Point(116, 72)
        Me.txt_male.Name = "txt_male"
        Me.txt_male.Size = New System.Drawing.Size(49, 20)
        Me.txt_male.TabIndex = 28
        Me.txt_male.Text = "txt_Male"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(46, 701)
        Me.Panel2.TabIndex = 28
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CheckBoxAdv4)
        Me.Panel3.Controls.Add(Me.CheckBoxAdv3)
        Me.Panel3.Controls.Add(Me.CheckBoxAdv2)
        Me.Panel3.Controls.Add(Me.CheckBoxAdv1)
        Me.Panel3.Controls.Add(Me.ButtonAdv1)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(39, 305)
        Me.Panel3.TabIndex = 0
        '
        'ButtonAdv1
        '
        Me.ButtonAdv1.BeforeTouchSize = New System.Drawing.Size(29, 32)
        Me.ButtonAdv1.Location = New System.Drawing.Point(3, 20)
        Me.ButtonAdv1.Name = "ButtonAdv1"
        Me.ButtonAdv1.Size = New System.Drawing.Size(29, 32)
        Me.ButtonAdv1.TabIndex = 0
        Me.ButtonAdv1.Text = "ButtonAdv1"
        '
        'CheckBoxAdv1
        '
        Me.CheckBoxAdv1.BeforeTouchSize = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv1.Location = New System.Drawing.Point(10, 81)
        Me.CheckBoxAdv1.Name = "CheckBoxAdv1"
        Me.CheckBoxAdv1.Size = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv1.TabIndex = 1
        Me.CheckBoxAdv1.Text = "CheckBoxAdv1"
        '
        'CheckBoxAdv2
        '
        Me.CheckBoxAdv2.BeforeTouchSize = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv2.Location = New System.Drawing.Point(10, 121)
        Me.CheckBoxAdv2.Name = "CheckBoxAdv2"
        Me.CheckBoxAdv2.Size = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv2.TabIndex = 2
        Me.CheckBoxAdv2.Text = "CheckBoxAdv2"
        '
        'CheckBoxAdv3
        '
        Me.CheckBoxAdv3.BeforeTouchSize = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv3.Location = New System.Drawing.Point(10, 153)
        Me.CheckBoxAdv3.Name = "CheckBoxAdv3"
        Me.CheckBoxAdv3.Size = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv3.TabIndex = 3
        Me.CheckBoxAdv3.Text = "CheckBoxAdv3"
        '
        'CheckBoxAdv4
        '
        Me.CheckBoxAdv4.BeforeTouchSize = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv4.Location = New System.Drawing.Point(10, 189)
        Me.CheckBoxAdv4.Name = "CheckBoxAdv4"
        Me.CheckBoxAdv4.Size = New System.Drawing.Size(21, 17)
        Me.CheckBoxAdv4.TabIndex = 4
        Me.CheckBoxAdv4.Text = "CheckBoxAdv4"
        '
        'Frm_Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1056, 701)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.SplitContainerAdv1)
        Me.Name = "Frm_Dashboard"
        Me.Text = "Frm_Dashboard"
        Me.SplitContainerAdv1.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv1.ResumeLayout(False)
        Me.SplitContainerAdv2.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAdv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv2.ResumeLayout(False)
        Me.SplitContainerAdv3.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAdv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv3.ResumeLayout(False)
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_HHLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBoxExt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBoxExt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_female, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Population, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_male, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.CheckBoxAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBoxAdv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBoxAdv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBoxAdv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainerAdv1 As Syncfusion.Windows.Forms.Tools.SplitContainerAdv
    Friend WithEvents SplitContainerAdv2 As Syncfusion.Windows.Forms.Tools.SplitContainerAdv
    Friend WithEvents ChartControl1 As Syncfusion.Windows.Forms.Chart.ChartControl
    Friend WithEvents ChartControl3 As Syncfusion.Windows.Forms.Chart.ChartControl
    Friend WithEvents SplitContainerAdv3 As Syncfusion.Windows.Forms.Tools.SplitContainerAdv
    Friend WithEvents GridGroupingControl1 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
    Friend WithEvents ChartControl2 As Syncfusion.Windows.Forms.Chart.ChartControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Txt_HHLD As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxExt2 As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents Label_Female As System.Windows.Forms.Label
    Friend WithEvents Label_MALE As System.Windows.Forms.Label
    Friend WithEvents Label_POP As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxExt1 As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_female As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_Population As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents txt_male As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdv1 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents CheckBoxAdv4 As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents CheckBoxAdv3 As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents CheckBoxAdv2 As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents CheckBoxAdv1 As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
End Class
