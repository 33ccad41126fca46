<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Outlet_ViewerCST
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Outlet_ViewerCST))
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.BrandCombo = New System.Windows.Forms.ComboBox()
        Me.EDS_ID = New System.Windows.Forms.ComboBox()
        Me.Producto = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VBPBNPrintDialog = New System.Windows.Forms.PrintDialog()
        Me.VBPBNSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.VBPBNPrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.LA_SIZE = New System.Windows.Forms.NumericUpDown()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ImageControl7 = New ZALLALIA.ImageControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ImageControl6 = New ZALLALIA.ImageControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ImageControl5 = New ZALLALIA.ImageControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ImageControl4 = New ZALLALIA.ImageControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ImageControl3 = New ZALLALIA.ImageControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ImageControl2 = New ZALLALIA.ImageControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImageControl1 = New ZALLALIA.ImageControl()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ZedGraphControl1 = New ZedGraph.ZedGraphControl()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(5, 54)
        Me.zg1.MaximumSize = New System.Drawing.Size(2, 505)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(0, 305)
        Me.zg1.TabIndex = 15
        '
        'BrandCombo
        '
        Me.BrandCombo.BackColor = System.Drawing.Color.White
        Me.BrandCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.BrandCombo.FormattingEnabled = True
        Me.BrandCombo.Location = New System.Drawing.Point(277, 6)
        Me.BrandCombo.Name = "BrandCombo"
        Me.BrandCombo.Size = New System.Drawing.Size(88, 24)
        Me.BrandCombo.TabIndex = 16
        '
        'EDS_ID
        '
        Me.EDS_ID.BackColor = System.Drawing.Color.White
        Me.EDS_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EDS_ID.FormattingEnabled = True
        Me.EDS_ID.Location = New System.Drawing.Point(369, 6)
        Me.EDS_ID.Name = "EDS_ID"
        Me.EDS_ID.Size = New System.Drawing.Size(183, 24)
        Me.EDS_ID.TabIndex = 17
        '
        'Producto
        '
        Me.Producto.BackColor = System.Drawing.Color.White
        Me.Producto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Producto.FormattingEnabled = True
        Me.Producto.Location = New System.Drawing.Point(202, 7)
        Me.Producto.Name = "Producto"
        Me.Producto.Size = New System.Drawing.Size(69, 24)
        Me.Producto.TabIndex = 18
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EntornoToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(12, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(186, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator, Me.toolStripSeparator1, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.CopiarToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(140, 6)
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Checked = True
        Me.PrintToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CopiarToolStripMenuItem.Text = "Copy"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'EntornoToolStripMenuItem
        '
        Me.EntornoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralToolStripMenuItem})
        Me.EntornoToolStripMenuItem.Name = "EntornoToolStripMenuItem"
        Me.EntornoToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.EntornoToolStripMenuItem.Text = "Trade Area"
        '
        'GeneralToolStripMenuItem
        '
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.GeneralToolStripMenuItem.Text = "General"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem1, Me.MapaToolStripMenuItem, Me.DatosToolStripMenuItem, Me.FotosToolStripMenuItem})
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.RefreshToolStripMenuItem.Text = "Function"
        '
        'RefreshToolStripMenuItem1
        '
        Me.RefreshToolStripMenuItem1.Name = "RefreshToolStripMenuItem1"
        Me.RefreshToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.RefreshToolStripMenuItem1.Text = "Refresh"
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.DatosToolStripMenuItem.Text = "Data"
        '
        'FotosToolStripMenuItem
        '
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        Me.FotosToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.FotosToolStripMenuItem.Text = "Pics"
        '
        'VBPBNPrintDialog
        '
        Me.VBPBNPrintDialog.AllowCurrentPage = True
        Me.VBPBNPrintDialog.AllowSelection = True
        Me.VBPBNPrintDialog.AllowSomePages = True
        Me.VBPBNPrintDialog.ShowHelp = True
        '
        'VBPBNPrintForm
        '
        Me.VBPBNPrintForm.DocumentName = "document"
        Me.VBPBNPrintForm.Form = Me
        Me.VBPBNPrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.VBPBNPrintForm.PrinterSettings = CType(resources.GetObject("VBPBNPrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.VBPBNPrintForm.PrintFileName = Nothing
        '
        'LA_SIZE
        '
        Me.LA_SIZE.Location = New System.Drawing.Point(557, 7)
        Me.LA_SIZE.Name = "LA_SIZE"
        Me.LA_SIZE.Size = New System.Drawing.Size(44, 20)
        Me.LA_SIZE.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.LA_SIZE, "Area in Sqr KM")
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.DataGridView1.Location = New System.Drawing.Point(12, 372)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Beige
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(1029, 153)
        Me.DataGridView1.TabIndex = 27
        Me.DataGridView1.VirtualMode = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ImageControl7)
        Me.TabPage7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage7.ForeColor = System.Drawing.Color.Blue
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(433, 329)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Img7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ImageControl7
        '
        Me.ImageControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl7.Image = Nothing
        Me.ImageControl7.initialimage = Nothing
        Me.ImageControl7.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl7.Name = "ImageControl7"
        Me.ImageControl7.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl7.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl7.PanMode = True
        Me.ImageControl7.ScrollbarsVisible = True
        Me.ImageControl7.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl7.StretchImageToFit = False
        Me.ImageControl7.TabIndex = 17
        Me.ImageControl7.ZoomFactor = 1.0R
        Me.ImageControl7.ZoomOnMouseWheel = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ImageControl6)
        Me.TabPage6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(433, 329)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Img6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ImageControl6
        '
        Me.ImageControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl6.Image = Nothing
        Me.ImageControl6.initialimage = Nothing
        Me.ImageControl6.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl6.Name = "ImageControl6"
        Me.ImageControl6.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl6.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl6.PanMode = True
        Me.ImageControl6.ScrollbarsVisible = True
        Me.ImageControl6.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl6.StretchImageToFit = False
        Me.ImageControl6.TabIndex = 17
        Me.ImageControl6.ZoomFactor = 1.0R
        Me.ImageControl6.ZoomOnMouseWheel = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ImageControl5)
        Me.TabPage5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(433, 329)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Img5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ImageControl5
        '
        Me.ImageControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl5.Image = Nothing
        Me.ImageControl5.initialimage = Nothing
        Me.ImageControl5.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl5.Name = "ImageControl5"
        Me.ImageControl5.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl5.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl5.PanMode = True
        Me.ImageControl5.ScrollbarsVisible = True
        Me.ImageControl5.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl5.StretchImageToFit = False
        Me.ImageControl5.TabIndex = 17
        Me.ImageControl5.ZoomFactor = 1.0R
        Me.ImageControl5.ZoomOnMouseWheel = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ImageControl4)
        Me.TabPage4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(433, 329)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Img4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ImageControl4
        '
        Me.ImageControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl4.Image = Nothing
        Me.ImageControl4.initialimage = Nothing
        Me.ImageControl4.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl4.Name = "ImageControl4"
        Me.ImageControl4.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl4.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl4.PanMode = True
        Me.ImageControl4.ScrollbarsVisible = True
        Me.ImageControl4.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl4.StretchImageToFit = False
        Me.ImageControl4.TabIndex = 17
        Me.ImageControl4.ZoomFactor = 1.0R
        Me.ImageControl4.ZoomOnMouseWheel = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.ImageControl3)
        Me.TabPage3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(433, 329)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Img3"
        '
        'ImageControl3
        '
        Me.ImageControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl3.Image = Nothing
        Me.ImageControl3.initialimage = Nothing
        Me.ImageControl3.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl3.Name = "ImageControl3"
        Me.ImageControl3.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl3.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl3.PanMode = True
        Me.ImageControl3.ScrollbarsVisible = True
        Me.ImageControl3.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl3.StretchImageToFit = False
        Me.ImageControl3.TabIndex = 17
        Me.ImageControl3.ZoomFactor = 1.0R
        Me.ImageControl3.ZoomOnMouseWheel = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.ImageControl2)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage2.ForeColor = System.Drawing.Color.Blue
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(433, 329)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Img2"
        '
        'ImageControl2
        '
        Me.ImageControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl2.Image = Nothing
        Me.ImageControl2.initialimage = Nothing
        Me.ImageControl2.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl2.Name = "ImageControl2"
        Me.ImageControl2.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl2.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl2.PanMode = True
        Me.ImageControl2.ScrollbarsVisible = True
        Me.ImageControl2.Size = New System.Drawing.Size(427, 323)
        Me.ImageControl2.StretchImageToFit = False
        Me.ImageControl2.TabIndex = 17
        Me.ImageControl2.ZoomFactor = 1.0R
        Me.ImageControl2.ZoomOnMouseWheel = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.ImageControl1)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DarkRed
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(433, 329)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Img1"
        '
        'ImageControl1
        '
        Me.ImageControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ImageControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl1.Image = Nothing
        Me.ImageControl1.initialimage = Nothing
        Me.ImageControl1.Location = New System.Drawing.Point(3, 3)
        Me.ImageControl1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ImageControl1.Name = "ImageControl1"
        Me.ImageControl1.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl1.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl1.PanMode = True
        Me.ImageControl1.ScrollbarsVisible = True
        Me.ImageControl1.Size = New System.Drawing.Size(423, 319)
        Me.ImageControl1.StretchImageToFit = True
        Me.ImageControl1.TabIndex = 17
        Me.ImageControl1.ZoomFactor = 1.0R
        Me.ImageControl1.ZoomOnMouseWheel = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(25, 18)
        Me.TabControl1.Location = New System.Drawing.Point(607, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(441, 355)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 24
        '
        'ZedGraphControl1
        '
        Me.ZedGraphControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZedGraphControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ZedGraphControl1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.ZedGraphControl1.Location = New System.Drawing.Point(12, 32)
        Me.ZedGraphControl1.Name = "ZedGraphControl1"
        Me.ZedGraphControl1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.ZedGraphControl1.ScrollGrace = 0R
        Me.ZedGraphControl1.ScrollMaxX = 0R
        Me.ZedGraphControl1.ScrollMaxY = 0R
        Me.ZedGraphControl1.ScrollMaxY2 = 0R
        Me.ZedGraphControl1.ScrollMinX = 0R
        Me.ZedGraphControl1.ScrollMinY = 0R
        Me.ZedGraphControl1.ScrollMinY2 = 0R
        Me.ZedGraphControl1.Size = New System.Drawing.Size(589, 332)
        Me.ZedGraphControl1.TabIndex = 28
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(619, 39)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(227, 96)
        Me.WebBrowser1.TabIndex = 29
        Me.WebBrowser1.Visible = False
        '
        'Outlet_ViewerCST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1057, 530)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.ZedGraphControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LA_SIZE)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Producto)
        Me.Controls.Add(Me.EDS_ID)
        Me.Controls.Add(Me.BrandCombo)
        Me.Controls.Add(Me.zg1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Outlet_ViewerCST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "sizable"
        Me.Text = "Outllet_Viewer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents BrandCombo As System.Windows.Forms.ComboBox
    Friend WithEvents EDS_ID As System.Windows.Forms.ComboBox
    Friend WithEvents Producto As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents EntornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VBPBNSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Public WithEvents VBPBNPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VBPBNPrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents GeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LA_SIZE As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ZedGraphControl1 As ZedGraph.ZedGraphControl
    Friend WithEvents ImageControl1 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl2 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl3 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl4 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl5 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl6 As ZALLALIA.ImageControl
    Friend WithEvents ImageControl7 As ZALLALIA.ImageControl
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
