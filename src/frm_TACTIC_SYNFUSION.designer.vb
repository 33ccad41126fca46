<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TACTIC_SYNFUSION
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridBaseStyle1 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim GridBaseStyle2 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim GridBaseStyle3 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim GridBaseStyle4 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim ToolTipInfo1 As Syncfusion.Windows.Forms.Tools.ToolTipInfo = New Syncfusion.Windows.Forms.Tools.ToolTipInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TACTIC_SYNFUSION))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.GridDataBoundGrid1 = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ComboBoxAdv1 = New Syncfusion.Windows.Forms.Tools.ComboBoxAdv()
        Me.SuperToolTip1 = New Syncfusion.Windows.Forms.Tools.SuperToolTip(CType(Me, System.Windows.Forms.Control))
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.cbo_Prod = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.StatusStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_CKBX_LOGO = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_DAILY = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_USDOLLAR = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_BLINK = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripLabel1 = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.btn_COPY = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.TS_btn_FONT = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SS_btn_PRINT = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.TS_DD_BTN_REFRESH = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StatusStripButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SS_btn_Resize_Cols = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SS_BTN_FILTER = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiMenu.SuspendLayout()
        CType(Me.ComboBoxAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridDataBoundGrid1
        '
        Me.GridDataBoundGrid1.AllowDragSelectedCols = True
        Me.GridDataBoundGrid1.AllowResizeToFit = False
        GridBaseStyle1.Name = "Column Header"
        GridBaseStyle1.StyleInfo.BaseStyle = "Header"
        GridBaseStyle1.StyleInfo.CellType = "ColumnHeaderCell"
        GridBaseStyle1.StyleInfo.Enabled = False
        GridBaseStyle1.StyleInfo.Font.Bold = False
        GridBaseStyle1.StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
        GridBaseStyle2.Name = "Header"
        GridBaseStyle2.StyleInfo.Borders.Bottom = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid)
        GridBaseStyle2.StyleInfo.Borders.Left = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid)
        GridBaseStyle2.StyleInfo.Borders.Right = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid)
        GridBaseStyle2.StyleInfo.Borders.Top = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid)
        GridBaseStyle2.StyleInfo.CellType = "Header"
        GridBaseStyle2.StyleInfo.Font.Bold = True
        GridBaseStyle2.StyleInfo.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Control)
        GridBaseStyle2.StyleInfo.VerticalAlignment = Syncfusion.Windows.Forms.Grid.GridVerticalAlignment.Middle
        GridBaseStyle3.Name = "Standard"
        GridBaseStyle3.StyleInfo.CheckBoxOptions.CheckedValue = "True"
        GridBaseStyle3.StyleInfo.CheckBoxOptions.UncheckedValue = "False"
        GridBaseStyle3.StyleInfo.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Window)
        GridBaseStyle4.Name = "Row Header"
        GridBaseStyle4.StyleInfo.BaseStyle = "Header"
        GridBaseStyle4.StyleInfo.CellType = "RowHeaderCell"
        GridBaseStyle4.StyleInfo.Enabled = True
        GridBaseStyle4.StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Left
        Me.GridDataBoundGrid1.BaseStylesMap.AddRange(New Syncfusion.Windows.Forms.Grid.GridBaseStyle() {GridBaseStyle1, GridBaseStyle2, GridBaseStyle3, GridBaseStyle4})
        Me.GridDataBoundGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDataBoundGrid1.EnableAddNew = False
        Me.GridDataBoundGrid1.Location = New System.Drawing.Point(0, 30)
        Me.GridDataBoundGrid1.Name = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.OptimizeInsertRemoveCells = True
        Me.GridDataBoundGrid1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.GridDataBoundGrid1.Size = New System.Drawing.Size(1177, 499)
        Me.GridDataBoundGrid1.SmartSizeBox = False
        Me.GridDataBoundGrid1.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.DoubleClick
        Me.GridDataBoundGrid1.TabIndex = 10
        Me.GridDataBoundGrid1.Text = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.ThemesEnabled = True
        Me.GridDataBoundGrid1.UseListChangedEvent = True
        Me.GridDataBoundGrid1.UseRightToLeftCompatibleTextBox = True
        '
        'MiMenu
        '
        Me.MiMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.MiMenu.Name = "MiMenu"
        Me.MiMenu.ShowImageMargin = False
        Me.MiMenu.Size = New System.Drawing.Size(82, 70)
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'FotoToolStripMenuItem
        '
        Me.FotoToolStripMenuItem.Name = "FotoToolStripMenuItem"
        Me.FotoToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.FotoToolStripMenuItem.Text = "Photo"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.DatosToolStripMenuItem.Text = "Data"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'ComboBoxAdv1
        '
        Me.ComboBoxAdv1.BeforeTouchSize = New System.Drawing.Size(124, 21)
        Me.ComboBoxAdv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxAdv1.Location = New System.Drawing.Point(0, 2)
        Me.ComboBoxAdv1.Name = "ComboBoxAdv1"
        Me.ComboBoxAdv1.Size = New System.Drawing.Size(124, 21)
        Me.ComboBoxAdv1.TabIndex = 0
        '
        'SuperToolTip1
        '
        Me.SuperToolTip1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(218, Byte), Integer))
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbo_Prod})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(129, 27)
        Me.StatusStripPanelItem1.Text = "ssPanel1"
        ToolTipInfo1.Body.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo1.Footer.Size = New System.Drawing.Size(20, 20)
        ToolTipInfo1.Header.Size = New System.Drawing.Size(20, 20)
        Me.SuperToolTip1.SetToolTip(Me.StatusStripPanelItem1, ToolTipInfo1)
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'cbo_Prod
        '
        Me.cbo_Prod.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbo_Prod.MaxLength = 32767
        Me.cbo_Prod.Name = "cbo_Prod"
        Me.cbo_Prod.Size = New System.Drawing.Size(121, 23)
        '
        'StatusStripPanelItem2
        '
        Me.StatusStripPanelItem2.CausesValidation = False
        Me.StatusStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_LOGO, Me.TS_CKBX_DAILY, Me.TS_CKBX_USDOLLAR, Me.TS_CKBX_BLINK})
        Me.StatusStripPanelItem2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem2.Name = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Size = New System.Drawing.Size(209, 26)
        Me.StatusStripPanelItem2.Text = "StatusStripPanelItem2"
        Me.SuperToolTip1.SetToolTip(Me.StatusStripPanelItem2, ToolTipInfo1)
        Me.StatusStripPanelItem2.Transparent = True
        Me.StatusStripPanelItem2.UseStandardLayout = True
        '
        'TS_CKBX_LOGO
        '
        Me.TS_CKBX_LOGO.Name = "TS_CKBX_LOGO"
        Me.TS_CKBX_LOGO.Size = New System.Drawing.Size(53, 19)
        Me.TS_CKBX_LOGO.Text = "Logo"
        '
        'TS_CKBX_DAILY
        '
        Me.TS_CKBX_DAILY.Name = "TS_CKBX_DAILY"
        Me.TS_CKBX_DAILY.Size = New System.Drawing.Size(52, 19)
        Me.TS_CKBX_DAILY.Text = "Daily"
        '
        'TS_CKBX_USDOLLAR
        '
        Me.TS_CKBX_USDOLLAR.Name = "TS_CKBX_USDOLLAR"
        Me.TS_CKBX_USDOLLAR.Size = New System.Drawing.Size(46, 19)
        Me.TS_CKBX_USDOLLAR.Text = "US$"
        '
        'TS_CKBX_BLINK
        '
        Me.TS_CKBX_BLINK.Name = "TS_CKBX_BLINK"
        Me.TS_CKBX_BLINK.Size = New System.Drawing.Size(52, 19)
        Me.TS_CKBX_BLINK.Text = "Blink"
        Me.TS_CKBX_BLINK.ThreeState = True
        Me.TS_CKBX_BLINK.ToolTipText = "Blink selected outlets"
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.AutoSize = False
        Me.StatusStripEx1.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStripEx1.BackgroundImage = My.Resources.Resources.refresh
        Me.StatusStripEx1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1177, 30)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.StatusStripEx1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.StatusStripEx1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripLabel1, Me.StatusStripPanelItem1, Me.btn_COPY, Me.TS_btn_FONT, Me.SS_btn_PRINT, Me.TS_DD_BTN_REFRESH, Me.StatusStripPanelItem2, Me.StatusStripButton1, Me.SS_btn_Resize_Cols, Me.SS_BTN_FILTER})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.ShowItemToolTips = True
        Me.StatusStripEx1.Size = New System.Drawing.Size(1177, 30)
        Me.StatusStripEx1.TabIndex = 42
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'StatusStripLabel1
        '
        Me.StatusStripLabel1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripLabel1.Name = "StatusStripLabel1"
        Me.StatusStripLabel1.Size = New System.Drawing.Size(49, 15)
        Me.StatusStripLabel1.Text = "Product"
        '
        'btn_COPY
        '
        Me.btn_COPY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_COPY.Image = My.Resources.Resources.excel_png_office_xlsx_icon_3
        Me.btn_COPY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_COPY.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.btn_COPY.Name = "btn_COPY"
        Me.btn_COPY.Size = New System.Drawing.Size(32, 32)
        Me.btn_COPY.Text = "StatusStripButton1"
        Me.btn_COPY.ToolTipText = "Copy"
        '
        'TS_btn_FONT
        '
        Me.TS_btn_FONT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_FONT.Image = CType(resources.GetObject("TS_btn_FONT.Image"), System.Drawing.Image)
        Me.TS_btn_FONT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_FONT.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.TS_btn_FONT.Name = "TS_btn_FONT"
        Me.TS_btn_FONT.Size = New System.Drawing.Size(32, 32)
        Me.TS_btn_FONT.Text = "StatusStripButton2"
        Me.TS_btn_FONT.ToolTipText = "Font adjustment"
        '
        'SS_btn_PRINT
        '
        Me.SS_btn_PRINT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SS_btn_PRINT.Image = CType(resources.GetObject("SS_btn_PRINT.Image"), System.Drawing.Image)
        Me.SS_btn_PRINT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SS_btn_PRINT.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SS_btn_PRINT.Name = "SS_btn_PRINT"
        Me.SS_btn_PRINT.Size = New System.Drawing.Size(32, 32)
        Me.SS_btn_PRINT.Text = "StatusStripButton3"
        Me.SS_btn_PRINT.ToolTipText = "Print report..."
        '
        'TS_DD_BTN_REFRESH
        '
        Me.TS_DD_BTN_REFRESH.BackgroundImage = My.Resources.Resources.refresh
        Me.TS_DD_BTN_REFRESH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TS_DD_BTN_REFRESH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_DD_BTN_REFRESH.Image = CType(resources.GetObject("TS_DD_BTN_REFRESH.Image"), System.Drawing.Image)
        Me.TS_DD_BTN_REFRESH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_DD_BTN_REFRESH.Name = "TS_DD_BTN_REFRESH"
        Me.TS_DD_BTN_REFRESH.Size = New System.Drawing.Size(41, 32)
        Me.TS_DD_BTN_REFRESH.Text = "Refresh"
        '
        'StatusStripButton1
        '
        Me.StatusStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StatusStripButton1.Image = My.Resources.Resources.TA
        Me.StatusStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StatusStripButton1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton1.Name = "StatusStripButton1"
        Me.StatusStripButton1.Size = New System.Drawing.Size(34, 34)
        Me.StatusStripButton1.Text = "Trade Area Definition"
        Me.StatusStripButton1.ToolTipText = "Define Trade Area: select outlets"
        '
        'SS_btn_Resize_Cols
        '
        Me.SS_btn_Resize_Cols.AutoSize = False
        Me.SS_btn_Resize_Cols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SS_btn_Resize_Cols.Image = CType(resources.GetObject("SS_btn_Resize_Cols.Image"), System.Drawing.Image)
        Me.SS_btn_Resize_Cols.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SS_btn_Resize_Cols.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SS_btn_Resize_Cols.Name = "SS_btn_Resize_Cols"
        Me.SS_btn_Resize_Cols.Size = New System.Drawing.Size(28, 24)
        Me.SS_btn_Resize_Cols.Text = "Resize"
        Me.SS_btn_Resize_Cols.ToolTipText = "Resize Grid columns"
        '
        'SS_BTN_FILTER
        '
        Me.SS_BTN_FILTER.BackgroundImage = CType(resources.GetObject("SS_BTN_FILTER.BackgroundImage"), System.Drawing.Image)
        Me.SS_BTN_FILTER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SS_BTN_FILTER.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SS_BTN_FILTER.Image = CType(resources.GetObject("SS_BTN_FILTER.Image"), System.Drawing.Image)
        Me.SS_BTN_FILTER.Name = "SS_BTN_FILTER"
        Me.SS_BTN_FILTER.Size = New System.Drawing.Size(32, 32)
        Me.SS_BTN_FILTER.Text = "StatusStripButton2"
        Me.SS_BTN_FILTER.ToolTipText = "Filter Tactic Results"
        Me.SS_BTN_FILTER.Visible = False
        '
        'frm_TACTIC_SYNFUSION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionBarHeight = 30
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1177, 529)
        Me.Controls.Add(Me.GridDataBoundGrid1)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconTextRelation = System.Windows.Forms.LeftRightAlignment.Right
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frm_TACTIC_SYNFUSION"
        Me.Text = "TACTIC REPORT"
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiMenu.ResumeLayout(False)
        CType(Me.ComboBoxAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridDataBoundGrid1 As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
    Friend WithEvents MiMenu As ContextMenuStrip
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripLabel1 As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents cbo_Prod As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents btn_COPY As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents TS_btn_FONT As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents SS_btn_PRINT As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents TS_DD_BTN_REFRESH As ToolStripDropDownButton
    Private WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolTip1 As ToolTip
    Private WithEvents Timer1 As Timer
    Private WithEvents FontDialog1 As FontDialog
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_CKBX_LOGO As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_CKBX_DAILY As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_CKBX_USDOLLAR As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents StatusStripButton1 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents ComboBoxAdv1 As Syncfusion.Windows.Forms.Tools.ComboBoxAdv
    Friend WithEvents SuperToolTip1 As Syncfusion.Windows.Forms.Tools.SuperToolTip
    Friend WithEvents TS_CKBX_BLINK As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents SS_btn_Resize_Cols As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents SS_BTN_FILTER As Syncfusion.Windows.Forms.Tools.StatusStripButton
End Class
