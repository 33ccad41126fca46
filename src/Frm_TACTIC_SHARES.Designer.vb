<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TACTIC_SHARES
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
        Dim LeaderheadStyle1 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim LeaderheadStyle2 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim LeaderheadStyle3 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim LeaderheadStyle4 As Syncfusion.Windows.Forms.Grid.GridBaseStyle = New Syncfusion.Windows.Forms.Grid.GridBaseStyle()
        Dim GridStyleInfo1 As Syncfusion.Windows.Forms.Grid.GridStyleInfo = New Syncfusion.Windows.Forms.Grid.GridStyleInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TACTIC_SHARES))
        Dim captionimage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.GridDataBoundGrid1 = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.TrackBarItem1 = New Syncfusion.Windows.Forms.Tools.TrackBarItem()
        Me.StatusStripEx2 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripLabel1 = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_CBO_PRODUCT = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_BTN_COPY = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_PRINT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_FONT = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_RADIO_SHARES = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TS_RADIO_NEB = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.StatusStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.TS_CKBX_LOGO = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_ALL_NEB = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiMenu.SuspendLayout()
        Me.StatusStripEx1.SuspendLayout()
        Me.StatusStripEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridDataBoundGrid1
        '
        Me.GridDataBoundGrid1.AllowColumnResizeUsingCellBoundaries = True
        Me.GridDataBoundGrid1.AllowDragSelectedCols = True
        LeaderheadStyle1.Name = "Column Header"
        LeaderheadStyle1.StyleInfo.BaseStyle = "Header"
        LeaderheadStyle1.StyleInfo.CellType = Syncfusion.Windows.Forms.Grid.GridCellTypeName.ColumnHeaderCell
        LeaderheadStyle1.StyleInfo.Enabled = False
        LeaderheadStyle1.StyleInfo.Font.Bold = False
        LeaderheadStyle1.StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
        LeaderheadStyle2.Name = "Header"
        LeaderheadStyle2.StyleInfo.Borders.Bottom = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.None)
        LeaderheadStyle2.StyleInfo.Borders.Left = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.None)
        LeaderheadStyle2.StyleInfo.Borders.Right = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.None)
        LeaderheadStyle2.StyleInfo.Borders.Top = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.None)
        LeaderheadStyle2.StyleInfo.CellType = "Header"
        LeaderheadStyle2.StyleInfo.Font.Bold = True
        LeaderheadStyle2.StyleInfo.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Control)
        LeaderheadStyle2.StyleInfo.VerticalAlignment = Syncfusion.Windows.Forms.Grid.GridVerticalAlignment.Middle
        LeaderheadStyle3.Name = "Standard"
        LeaderheadStyle3.StyleInfo.CheckBoxOptions.CheckedValue = "True"
        LeaderheadStyle3.StyleInfo.CheckBoxOptions.UncheckedValue = "False"
        LeaderheadStyle3.StyleInfo.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Window)
        LeaderheadStyle4.Name = "Row Header"
        LeaderheadStyle4.StyleInfo.BaseStyle = "Header"
        LeaderheadStyle4.StyleInfo.CellType = "RowHeaderCell"
        LeaderheadStyle4.StyleInfo.Enabled = True
        LeaderheadStyle4.StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Left
        Me.GridDataBoundGrid1.BaseStylesMap.AddRange(New Syncfusion.Windows.Forms.Grid.GridBaseStyle() {LeaderheadStyle1, LeaderheadStyle2, LeaderheadStyle3, LeaderheadStyle4})
        Me.GridDataBoundGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridDataBoundGrid1.CanOverrideStyle = True
        Me.GridDataBoundGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDataBoundGrid1.EnableAddNew = False
        Me.GridDataBoundGrid1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.GridDataBoundGrid1.Location = New System.Drawing.Point(0, 33)
        Me.GridDataBoundGrid1.Margin = New System.Windows.Forms.Padding(6)
        Me.GridDataBoundGrid1.Name = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.OptimizeInsertRemoveCells = True
        Me.GridDataBoundGrid1.Properties.MarkColHeader = True
        Me.GridDataBoundGrid1.ShowCurrentCellBorderBehavior = CType(4, Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder)
        Me.GridDataBoundGrid1.Size = New System.Drawing.Size(1185, 365)
        Me.GridDataBoundGrid1.SmartSizeBox = False
        Me.GridDataBoundGrid1.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.DoubleClick
        Me.GridDataBoundGrid1.TabIndex = 10
        GridStyleInfo1.Font.Bold = True
        GridStyleInfo1.Font.Facename = "Arial"
        GridStyleInfo1.Font.Italic = False
        GridStyleInfo1.Font.Size = 15.75!
        GridStyleInfo1.Font.Strikeout = False
        GridStyleInfo1.Font.Underline = False
        Me.GridDataBoundGrid1.TableStyle = GridStyleInfo1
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
        'StatusStripEx1
        '
        Me.StatusStripEx1.BackColor = System.Drawing.Color.White
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1185, 22)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrackBarItem1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 398)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Padding = New System.Windows.Forms.Padding(1, 0, 29, 0)
        Me.StatusStripEx1.Size = New System.Drawing.Size(1185, 22)
        Me.StatusStripEx1.TabIndex = 42
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'TrackBarItem1
        '
        Me.TrackBarItem1.Maximum = 200
        Me.TrackBarItem1.Name = "TrackBarItem1"
        Me.TrackBarItem1.Size = New System.Drawing.Size(499, 20)
        Me.TrackBarItem1.Text = "TrackBarItem1"
        Me.TrackBarItem1.Value = 100
        Me.TrackBarItem1.Visible = False
        '
        'StatusStripEx2
        '
        Me.StatusStripEx2.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStripEx2.BackgroundImage = My.Resources.Resources.refresh
        Me.StatusStripEx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStripEx2.BeforeTouchSize = New System.Drawing.Size(1185, 33)
        Me.StatusStripEx2.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.StatusStripEx2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripLabel1, Me.StatusStripPanelItem1, Me.StatusStripPanelItem2, Me.StatusStripPanelItem3, Me.ToolStripPanelItem1})
        Me.StatusStripEx2.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripEx2.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx2.Name = "StatusStripEx2"
        Me.StatusStripEx2.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.StatusStripEx2.Size = New System.Drawing.Size(1185, 33)
        Me.StatusStripEx2.TabIndex = 43
        Me.StatusStripEx2.Text = "StatusStripEx2"
        '
        'StatusStripLabel1
        '
        Me.StatusStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.StatusStripLabel1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripLabel1.Name = "StatusStripLabel1"
        Me.StatusStripLabel1.Size = New System.Drawing.Size(49, 15)
        Me.StatusStripLabel1.Text = "Product"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CBO_PRODUCT, Me.TS_BTN_COPY, Me.TS_BTN_PRINT, Me.TS_BTN_FONT})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(167, 27)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'TS_CBO_PRODUCT
        '
        Me.TS_CBO_PRODUCT.Name = "TS_CBO_PRODUCT"
        Me.TS_CBO_PRODUCT.Size = New System.Drawing.Size(90, 23)
        '
        'TS_BTN_COPY
        '
        Me.TS_BTN_COPY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_COPY.Image = CType(resources.GetObject("TS_BTN_COPY.Image"), System.Drawing.Image)
        Me.TS_BTN_COPY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_COPY.Name = "TS_BTN_COPY"
        Me.TS_BTN_COPY.Size = New System.Drawing.Size(23, 20)
        Me.TS_BTN_COPY.Text = "ToolStripButton1"
        '
        'TS_BTN_PRINT
        '
        Me.TS_BTN_PRINT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_PRINT.Image = My.Resources.Resources.print
        Me.TS_BTN_PRINT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_PRINT.Name = "TS_BTN_PRINT"
        Me.TS_BTN_PRINT.Size = New System.Drawing.Size(23, 20)
        Me.TS_BTN_PRINT.Text = "ToolStripButton2"
        '
        'TS_BTN_FONT
        '
        Me.TS_BTN_FONT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_FONT.Image = CType(resources.GetObject("TS_BTN_FONT.Image"), System.Drawing.Image)
        Me.TS_BTN_FONT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_FONT.Name = "TS_BTN_FONT"
        Me.TS_BTN_FONT.Size = New System.Drawing.Size(23, 20)
        Me.TS_BTN_FONT.Text = "ToolStripButton3"
        '
        'StatusStripPanelItem2
        '
        Me.StatusStripPanelItem2.CausesValidation = False
        Me.StatusStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_RADIO_SHARES, Me.TS_RADIO_NEB})
        Me.StatusStripPanelItem2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem2.Name = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Size = New System.Drawing.Size(112, 26)
        Me.StatusStripPanelItem2.Text = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Transparent = True
        Me.StatusStripPanelItem2.UseStandardLayout = True
        '
        'TS_RADIO_SHARES
        '
        Me.TS_RADIO_SHARES.Checked = True
        Me.TS_RADIO_SHARES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_RADIO_SHARES.Name = "TS_RADIO_SHARES"
        Me.TS_RADIO_SHARES.Size = New System.Drawing.Size(59, 19)
        Me.TS_RADIO_SHARES.Text = "Shares"
        '
        'TS_RADIO_NEB
        '
        Me.TS_RADIO_NEB.Name = "TS_RADIO_NEB"
        Me.TS_RADIO_NEB.Size = New System.Drawing.Size(47, 19)
        Me.TS_RADIO_NEB.Text = "NEB"
        '
        'StatusStripPanelItem3
        '
        Me.StatusStripPanelItem3.CausesValidation = False
        Me.StatusStripPanelItem3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_LOGO, Me.TS_CKBX_ALL_NEB})
        Me.StatusStripPanelItem3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem3.Name = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Size = New System.Drawing.Size(124, 26)
        Me.StatusStripPanelItem3.Text = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Transparent = True
        Me.StatusStripPanelItem3.UseStandardLayout = True
        '
        'TS_CKBX_LOGO
        '
        Me.TS_CKBX_LOGO.Checked = True
        Me.TS_CKBX_LOGO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_CKBX_LOGO.Name = "TS_CKBX_LOGO"
        Me.TS_CKBX_LOGO.Size = New System.Drawing.Size(53, 19)
        Me.TS_CKBX_LOGO.Text = "Logo"
        '
        'TS_CKBX_ALL_NEB
        '
        Me.TS_CKBX_ALL_NEB.Name = "TS_CKBX_ALL_NEB"
        Me.TS_CKBX_ALL_NEB.Size = New System.Drawing.Size(65, 19)
        Me.TS_CKBX_ALL_NEB.Text = "All NEB"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(27, 27)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.refresh1
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'Frm_TACTIC_SHARES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 4
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        captionimage1.Image = My.Resources.Resources.Planner
        captionimage1.Location = New System.Drawing.Point(0, 0)
        captionimage1.Name = "CaptionImage1"
        captionimage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(captionimage1)
        Me.ClientSize = New System.Drawing.Size(1185, 420)
        Me.Controls.Add(Me.GridDataBoundGrid1)
        Me.Controls.Add(Me.StatusStripEx2)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(1197, 341)
        Me.Name = "frm_TACTIC_SHARES"
        Me.Text = "Tactic Results: Shares"
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiMenu.ResumeLayout(False)
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.StatusStripEx2.ResumeLayout(False)
        Me.StatusStripEx2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridDataBoundGrid1 As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
    Friend WithEvents MiMenu As ContextMenuStrip
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents TrackBarItem1 As Syncfusion.Windows.Forms.Tools.TrackBarItem
    Private WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolTip1 As ToolTip
    Private WithEvents Timer1 As Timer
    Private WithEvents FontDialog1 As FontDialog
    Friend WithEvents StatusStripEx2 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripLabel1 As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_CBO_PRODUCT As ToolStripComboBox
    Friend WithEvents TS_BTN_COPY As ToolStripButton
    Friend WithEvents TS_BTN_PRINT As ToolStripButton
    Friend WithEvents TS_BTN_FONT As ToolStripButton
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents TS_CKBX_LOGO As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_RADIO_SHARES As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_RADIO_NEB As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_CKBX_ALL_NEB As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripButton1 As ToolStripButton
End Class
