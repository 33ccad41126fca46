Partial Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NewQuery))
        Me.SplitContainerAdv1 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.SplitContainerAdv2 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.SplitContainerAdv3 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.Select_str_RT = New System.Windows.Forms.RichTextBox()
        Me.Label_Select = New System.Windows.Forms.Label()
        Me.FROM_STR_RT = New System.Windows.Forms.RichTextBox()
        Me.Label_From = New System.Windows.Forms.Label()
        Me.SplitContainerAdv4 = New Syncfusion.Windows.Forms.Tools.SplitContainerAdv()
        Me.Where_str = New System.Windows.Forms.TextBox()
        Me.Label_Where = New System.Windows.Forms.Label()
        Me.SET_VAR_TXT = New System.Windows.Forms.TextBox()
        Me.Label_setvars = New System.Windows.Forms.Label()
        Me.Orderby_str = New System.Windows.Forms.TextBox()
        Me.Label_OrderBy = New System.Windows.Forms.Label()
        Me.having_Str = New System.Windows.Forms.TextBox()
        Me.Label_Having = New System.Windows.Forms.Label()
        Me.Groupby_str = New System.Windows.Forms.TextBox()
        Me.Label_GroupBy = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetCoordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertNewOutletstoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEx_Bottom = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_CKBX_GEO = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_PROD = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TS_BTN_CREATE_LAYER = New System.Windows.Forms.ToolStripButton()
        Me.TS_TXT_LAYER_NAME = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_CkBX_Layer = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_StatusLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_MENU_HIGHWAY = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_MNU_Item_FindAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_MENUItem_SAVE_TABLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEx_Top = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_btn_Collapse = New System.Windows.Forms.ToolStripButton()
        Me.TS_DDButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_mnu_load = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Mnu_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Mnu_SAVE_AS = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Mnu_Clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Mnu_SyntaxT = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_DDB_Map_Actions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CirclesToSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateLayerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAreaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSiteSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_btn_Font = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_CollapseGrid = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Run_Query = New System.Windows.Forms.ToolStripButton()
        Me.TS_CBO_SITES = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_copytoClipboard = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_leaflet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.TS_cbo_Tables = New System.Windows.Forms.ToolStripComboBox()
        Me.SelectedItems = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CM_ROUTING = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TS_mnu_Route = New System.Windows.Forms.ToolStripMenuItem()
        Me.DMD_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetCoordinatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStrip_GeoCode = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CenterMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TS_MNU_MAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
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
        CType(Me.SplitContainerAdv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAdv4.Panel1.SuspendLayout()
        Me.SplitContainerAdv4.Panel2.SuspendLayout()
        Me.SplitContainerAdv4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiMenu.SuspendLayout()
        Me.ToolStripEx_Bottom.SuspendLayout()
        Me.ToolStripEx_Top.SuspendLayout()
        Me.CM_ROUTING.SuspendLayout()
        Me.DMD_MENU.SuspendLayout()
        Me.mnuStrip_GeoCode.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.SuspendLayout()
        'SplitContainerAdv1
        Me.SplitContainerAdv1.BeforeTouchSize = 7
        Me.SplitContainerAdv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainerAdv1.CanOverrideStyle = True
        Me.SplitContainerAdv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv1.Location = New System.Drawing.Point(0, 35)
        Me.SplitContainerAdv1.Name = "SplitContainerAdv1"
        'SplitContainerAdv1.Panel1
        Me.SplitContainerAdv1.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv1.Panel1.Controls.Add(Me.SplitContainerAdv2)
        'SplitContainerAdv1.Panel2
        Me.SplitContainerAdv1.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv1.Panel2.Controls.Add(Me.ListBox1)
        Me.SplitContainerAdv1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainerAdv1.Size = New System.Drawing.Size(1098, 538)
        Me.SplitContainerAdv1.SplitterDistance = 558
        Me.SplitContainerAdv1.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office12
        Me.SplitContainerAdv1.TabIndex = 0
        Me.SplitContainerAdv1.Text = "SplitContainerAdv1"
        Me.SplitContainerAdv1.ThemeName = "Office2007Blue"
        'SplitContainerAdv2
        Me.SplitContainerAdv2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer)))
        Me.SplitContainerAdv2.BeforeTouchSize = 10
        Me.SplitContainerAdv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv2.ExpandFill = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.SplitContainerAdv2.HotBackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer)))
        Me.SplitContainerAdv2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAdv2.Name = "SplitContainerAdv2"
        Me.SplitContainerAdv2.Orientation = System.Windows.Forms.Orientation.Vertical
        'SplitContainerAdv2.Panel1
        Me.SplitContainerAdv2.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv2.Panel1.Controls.Add(Me.SplitContainerAdv3)
        'SplitContainerAdv2.Panel2
        Me.SplitContainerAdv2.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv2.Panel2.Controls.Add(Me.SplitContainerAdv4)
        Me.SplitContainerAdv2.Size = New System.Drawing.Size(556, 536)
        Me.SplitContainerAdv2.SplitterDistance = 234
        Me.SplitContainerAdv2.SplitterWidth = 10
        Me.SplitContainerAdv2.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office12
        Me.SplitContainerAdv2.TabIndex = 0
        Me.SplitContainerAdv2.Text = "SplitContainerAdv2"
        Me.SplitContainerAdv2.ThemeName = "Office2007Blue"
        'SplitContainerAdv3
        Me.SplitContainerAdv3.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer)))
        Me.SplitContainerAdv3.BeforeTouchSize = 7
        Me.SplitContainerAdv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv3.HotBackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer)))
        Me.SplitContainerAdv3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAdv3.Name = "SplitContainerAdv3"
        Me.SplitContainerAdv3.Orientation = System.Windows.Forms.Orientation.Vertical
        'SplitContainerAdv3.Panel1
        Me.SplitContainerAdv3.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv3.Panel1.Controls.Add(Me.Select_str_RT)
        Me.SplitContainerAdv3.Panel1.Controls.Add(Me.Label_Select)
        'SplitContainerAdv3.Panel2
        Me.SplitContainerAdv3.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv3.Panel2.Controls.Add(Me.FROM_STR_RT)
        Me.SplitContainerAdv3.Panel2.Controls.Add(Me.Label_From)
        Me.SplitContainerAdv3.Size = New System.Drawing.Size(556, 234)
        Me.SplitContainerAdv3.SplitterDistance = 104
        Me.SplitContainerAdv3.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office12
        Me.SplitContainerAdv3.TabIndex = 0
        Me.SplitContainerAdv3.Text = "SplitContainerAdv3"
        Me.SplitContainerAdv3.ThemeName = "Office2007Blue"
        'Select_str_RT
        Me.Select_str_RT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Select_str_RT.Location = New System.Drawing.Point(0, 20)
        Me.Select_str_RT.Name = "Select_str_RT"
        Me.Select_str_RT.Size = New System.Drawing.Size(556, 84)
        Me.Select_str_RT.TabIndex = 15
        Me.Select_str_RT.Text = ""
        'Label_Select
        Me.Label_Select.AutoSize = True
        Me.Label_Select.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_Select.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Select.Location = New System.Drawing.Point(0, 0)
        Me.Label_Select.Name = "Label_Select"
        Me.Label_Select.Size = New System.Drawing.Size(60, 20)
        Me.Label_Select.TabIndex = 14
        Me.Label_Select.Text = "Select"
        'FROM_STR_RT
        Me.FROM_STR_RT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FROM_STR_RT.Location = New System.Drawing.Point(0, 18)
        Me.FROM_STR_RT.Name = "FROM_STR_RT"
        Me.FROM_STR_RT.Size = New System.Drawing.Size(556, 105)
        Me.FROM_STR_RT.TabIndex = 22
        Me.FROM_STR_RT.Text = ""
        'Label_From
        Me.Label_From.AutoSize = True
        Me.Label_From.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_From.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_From.Location = New System.Drawing.Point(0, 0)
        Me.Label_From.Name = "Label_From"
        Me.Label_From.Size = New System.Drawing.Size(48, 18)
        Me.Label_From.TabIndex = 8
        Me.Label_From.Text = "From"
        'SplitContainerAdv4
        Me.SplitContainerAdv4.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer)))
        Me.SplitContainerAdv4.BeforeTouchSize = 10
        Me.SplitContainerAdv4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAdv4.HotBackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer)))
        Me.SplitContainerAdv4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAdv4.Name = "SplitContainerAdv4"
        Me.SplitContainerAdv4.Orientation = System.Windows.Forms.Orientation.Vertical
        'SplitContainerAdv4.Panel1
        Me.SplitContainerAdv4.Panel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv4.Panel1.Controls.Add(Me.Where_str)
        Me.SplitContainerAdv4.Panel1.Controls.Add(Me.Label_Where)
        'SplitContainerAdv4.Panel2
        Me.SplitContainerAdv4.Panel2.BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(252, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.SET_VAR_TXT)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Label_setvars)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Orderby_str)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Label_OrderBy)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.having_Str)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Label_Having)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Groupby_str)
        Me.SplitContainerAdv4.Panel2.Controls.Add(Me.Label_GroupBy)
        Me.SplitContainerAdv4.Size = New System.Drawing.Size(556, 292)
        Me.SplitContainerAdv4.SplitterDistance = 121
        Me.SplitContainerAdv4.SplitterWidth = 10
        Me.SplitContainerAdv4.Style = Syncfusion.Windows.Forms.Tools.Enums.Style.Office12
        Me.SplitContainerAdv4.TabIndex = 0
        Me.SplitContainerAdv4.Text = "SplitContainerAdv4"
        Me.SplitContainerAdv4.ThemeName = "Office2007Blue"
        'Where_str
        Me.Where_str.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Where_str.Location = New System.Drawing.Point(0, 18)
        Me.Where_str.Multiline = True
        Me.Where_str.Name = "Where_str"
        Me.Where_str.Size = New System.Drawing.Size(556, 103)
        Me.Where_str.TabIndex = 4
        'Label_Where
        Me.Label_Where.AutoSize = True
        Me.Label_Where.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_Where.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Where.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Where.Location = New System.Drawing.Point(0, 0)
        Me.Label_Where.Name = "Label_Where"
        Me.Label_Where.Size = New System.Drawing.Size(57, 18)
        Me.Label_Where.TabIndex = 7
        Me.Label_Where.Text = "Where"
        'SET_VAR_TXT
        Me.SET_VAR_TXT.Dock = System.Windows.Forms.DockStyle.Top
        Me.SET_VAR_TXT.Location = New System.Drawing.Point(0, 123)
        Me.SET_VAR_TXT.Multiline = True
        Me.SET_VAR_TXT.Name = "SET_VAR_TXT"
        Me.SET_VAR_TXT.Size = New System.Drawing.Size(556, 35)
        Me.SET_VAR_TXT.TabIndex = 37
        'Label_setvars
        Me.Label_setvars.AutoSize = True
        Me.Label_setvars.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_setvars.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_setvars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_setvars.Location = New System.Drawing.Point(0, 107)
        Me.Label_setvars.Name = "Label_setvars"
        Me.Label_setvars.Size = New System.Drawing.Size(100, 16)
        Me.Label_setvars.TabIndex = 42
        Me.Label_setvars.Text = "Set variables"
        'Orderby_str
        Me.Orderby_str.Dock = System.Windows.Forms.DockStyle.Top
        Me.Orderby_str.Location = New System.Drawing.Point(0, 87)
        Me.Orderby_str.Name = "Orderby_str"
        Me.Orderby_str.Size = New System.Drawing.Size(556, 20)
        Me.Orderby_str.TabIndex = 23
        'Label_OrderBy
        Me.Label_OrderBy.AutoSize = True
        Me.Label_OrderBy.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_OrderBy.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_OrderBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_OrderBy.Location = New System.Drawing.Point(0, 71)
        Me.Label_OrderBy.Name = "Label_OrderBy"
        Me.Label_OrderBy.Size = New System.Drawing.Size(69, 16)
        Me.Label_OrderBy.TabIndex = 39
        Me.Label_OrderBy.Text = "Order By"
        'having_Str
        Me.having_Str.Dock = System.Windows.Forms.DockStyle.Top
        Me.having_Str.Location = New System.Drawing.Point(0, 51)
        Me.having_Str.Name = "having_Str"
        Me.having_Str.Size = New System.Drawing.Size(556, 20)
        Me.having_Str.TabIndex = 24
        'Label_Having
        Me.Label_Having.AutoSize = True
        Me.Label_Having.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_Having.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Having.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Having.Location = New System.Drawing.Point(0, 35)
        Me.Label_Having.Name = "Label_Having"
        Me.Label_Having.Size = New System.Drawing.Size(57, 16)
        Me.Label_Having.TabIndex = 38
        Me.Label_Having.Text = "Having"
        'Groupby_str
        Me.Groupby_str.Dock = System.Windows.Forms.DockStyle.Top
        Me.Groupby_str.Location = New System.Drawing.Point(0, 16)
        Me.Groupby_str.Multiline = True
        Me.Groupby_str.Name = "Groupby_str"
        Me.Groupby_str.Size = New System.Drawing.Size(556, 19)
        Me.Groupby_str.TabIndex = 40
        'Label_GroupBy
        Me.Label_GroupBy.AutoSize = True
        Me.Label_GroupBy.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label_GroupBy.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_GroupBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GroupBy.Location = New System.Drawing.Point(0, 0)
        Me.Label_GroupBy.Name = "Label_GroupBy"
        Me.Label_GroupBy.Size = New System.Drawing.Size(72, 16)
        Me.Label_GroupBy.TabIndex = 41
        Me.Label_GroupBy.Text = "Group By"
        'ListBox1
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(0, -1)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(166, 225)
        Me.ListBox1.TabIndex = 6
        Me.ListBox1.Visible = False
        'DataGridView1
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.MiMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(531, 536)
        Me.DataGridView1.TabIndex = 0
        'MiMenu
        Me.MiMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MiMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem, Me.PhotoToolStripMenuItem, Me.StreetViewToolStripMenuItem, Me.PlotToolStripMenuItem, Me.GetCoordsToolStripMenuItem, Me.InsertNewOutletstoreToolStripMenuItem})
        Me.MiMenu.Name = "MiMenu"
        Me.MiMenu.ShowImageMargin = False
        Me.MiMenu.Size = New System.Drawing.Size(172, 180)
        'MapaToolStripMenuItem
        Me.MapaToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        'FotoToolStripMenuItem
        Me.FotoToolStripMenuItem.Name = "FotoToolStripMenuItem"
        Me.FotoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.FotoToolStripMenuItem.Text = "Photo"
        'DatosToolStripMenuItem
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DatosToolStripMenuItem.Text = "Data"
        'PhotoToolStripMenuItem
        Me.PhotoToolStripMenuItem.Name = "PhotoToolStripMenuItem"
        Me.PhotoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PhotoToolStripMenuItem.Text = "Create Photo"
        'StreetViewToolStripMenuItem
        Me.StreetViewToolStripMenuItem.Name = "StreetViewToolStripMenuItem"
        Me.StreetViewToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.StreetViewToolStripMenuItem.Text = "StreetView"
        'PlotToolStripMenuItem
        Me.PlotToolStripMenuItem.Name = "PlotToolStripMenuItem"
        Me.PlotToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PlotToolStripMenuItem.Text = "Coords 4 selected"
        Me.PlotToolStripMenuItem.ToolTipText = "Requires address field"
        'GetCoordsToolStripMenuItem
        Me.GetCoordsToolStripMenuItem.Enabled = False
        Me.GetCoordsToolStripMenuItem.Name = "GetCoordsToolStripMenuItem"
        Me.GetCoordsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.GetCoordsToolStripMenuItem.Text = "Get Coords on grid"
        Me.GetCoordsToolStripMenuItem.ToolTipText = "Requires Address field"
        Me.GetCoordsToolStripMenuItem.Visible = False
        'InsertNewOutletstoreToolStripMenuItem
        Me.InsertNewOutletstoreToolStripMenuItem.Name = "InsertNewOutletstoreToolStripMenuItem"
        Me.InsertNewOutletstoreToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.InsertNewOutletstoreToolStripMenuItem.Text = "Insert new outlet(store)"
        Me.InsertNewOutletstoreToolStripMenuItem.ToolTipText = "Requires Brand, Address,  LATY_NUM, and LONX_NUM"
        'ToolStripEx_Bottom
        Me.ToolStripEx_Bottom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEx_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx_Bottom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx_Bottom.Image = Nothing
        Me.ToolStripEx_Bottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_GEO, Me.TS_CKBX_PROD, Me.TS_ProgressBar1, Me.TS_BTN_CREATE_LAYER, Me.TS_TXT_LAYER_NAME, Me.ToolStripSeparator3, Me.TS_CkBX_Layer, Me.TS_StatusLabel1, Me.ToolStripSeparator2, Me.TS_MENU_HIGHWAY, Me.TS_MNU_Item_FindAddress, Me.ToolStripSeparator1, Me.TS_MENUItem_SAVE_TABLE})
        Me.ToolStripEx_Bottom.Location = New System.Drawing.Point(0, 573)
        Me.ToolStripEx_Bottom.Name = "ToolStripEx_Bottom"
        Me.ToolStripEx_Bottom.Office12Mode = False
        Me.ToolStripEx_Bottom.Size = New System.Drawing.Size(1098, 25)
        Me.ToolStripEx_Bottom.TabIndex = 1
        'TS_CKBX_GEO
        Me.TS_CKBX_GEO.Name = "TS_CKBX_GEO"
        Me.TS_CKBX_GEO.Size = New System.Drawing.Size(96, 22)
        Me.TS_CKBX_GEO.Text = "Georeference"
        'TS_CKBX_PROD
        Me.TS_CKBX_PROD.Name = "TS_CKBX_PROD"
        Me.TS_CKBX_PROD.Size = New System.Drawing.Size(51, 22)
        Me.TS_CKBX_PROD.Text = "Prod"
        'TS_ProgressBar1
        Me.TS_ProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_ProgressBar1.Name = "TS_ProgressBar1"
        Me.TS_ProgressBar1.Size = New System.Drawing.Size(100, 22)
        Me.TS_ProgressBar1.Visible = False
        'TS_BTN_CREATE_LAYER
        Me.TS_BTN_CREATE_LAYER.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_BTN_CREATE_LAYER.BackColor = System.Drawing.Color.Transparent
        Me.TS_BTN_CREATE_LAYER.Image = CType(resources.GetObject("TS_BTN_CREATE_LAYER.Image"), System.Drawing.Image)
        Me.TS_BTN_CREATE_LAYER.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_CREATE_LAYER.Name = "TS_BTN_CREATE_LAYER"
        Me.TS_BTN_CREATE_LAYER.Size = New System.Drawing.Size(61, 22)
        Me.TS_BTN_CREATE_LAYER.Text = "Create"
        Me.TS_BTN_CREATE_LAYER.ToolTipText = "Create New Layer"
        Me.TS_BTN_CREATE_LAYER.Visible = False
        'TS_TXT_LAYER_NAME
        Me.TS_TXT_LAYER_NAME.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_TXT_LAYER_NAME.AutoSize = False
        Me.TS_TXT_LAYER_NAME.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TS_TXT_LAYER_NAME.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_LAYER_NAME.Name = "TS_TXT_LAYER_NAME"
        Me.TS_TXT_LAYER_NAME.Size = New System.Drawing.Size(150, 25)
        Me.TS_TXT_LAYER_NAME.ToolTipText = "Enter layer name"
        Me.TS_TXT_LAYER_NAME.Visible = False
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'TS_CkBX_Layer
        Me.TS_CkBX_Layer.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_CkBX_Layer.Name = "TS_CkBX_Layer"
        Me.TS_CkBX_Layer.Size = New System.Drawing.Size(54, 22)
        Me.TS_CkBX_Layer.Text = "Layer"
        Me.TS_CkBX_Layer.ToolTipText = "Query is a Layer"
        'TS_StatusLabel1
        Me.TS_StatusLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_StatusLabel1.Name = "TS_StatusLabel1"
        Me.TS_StatusLabel1.Size = New System.Drawing.Size(0, 22)
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'TS_MENU_HIGHWAY
        Me.TS_MENU_HIGHWAY.Image = CType(resources.GetObject("TS_MENU_HIGHWAY.Image"), System.Drawing.Image)
        Me.TS_MENU_HIGHWAY.Name = "TS_MENU_HIGHWAY"
        Me.TS_MENU_HIGHWAY.Size = New System.Drawing.Size(82, 25)
        Me.TS_MENU_HIGHWAY.Text = "Highway"
        'TS_MNU_Item_FindAddress
        Me.TS_MNU_Item_FindAddress.Image = CType(resources.GetObject("TS_MNU_Item_FindAddress.Image"), System.Drawing.Image)
        Me.TS_MNU_Item_FindAddress.Name = "TS_MNU_Item_FindAddress"
        Me.TS_MNU_Item_FindAddress.Size = New System.Drawing.Size(103, 25)
        Me.TS_MNU_Item_FindAddress.Text = "Find Address"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'TS_MENUItem_SAVE_TABLE
        Me.TS_MENUItem_SAVE_TABLE.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_MENUItem_SAVE_TABLE.Image = CType(resources.GetObject("TS_MENUItem_SAVE_TABLE.Image"), System.Drawing.Image)
        Me.TS_MENUItem_SAVE_TABLE.Name = "TS_MENUItem_SAVE_TABLE"
        Me.TS_MENUItem_SAVE_TABLE.Size = New System.Drawing.Size(89, 25)
        Me.TS_MENUItem_SAVE_TABLE.Text = "Save Table"
        Me.TS_MENUItem_SAVE_TABLE.Visible = False
        'ToolStripEx_Top
        Me.ToolStripEx_Top.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEx_Top.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Solid
        Me.ToolStripEx_Top.CaptionFont = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEx_Top.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx_Top.Image = Nothing
        Me.ToolStripEx_Top.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ToolStripEx_Top.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_btn_Collapse, Me.TS_DDButton1, Me.TS_DDB_Map_Actions, Me.TS_btn_Font, Me.TS_btn_CollapseGrid, Me.TS_btn_Run_Query, Me.TS_CBO_SITES, Me.TS_btn_copytoClipboard, Me.TS_btn_leaflet, Me.ToolStripButton1, Me.ToolStripButton2, Me.TS_cbo_Tables, Me.SelectedItems})
        Me.ToolStripEx_Top.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx_Top.Name = "ToolStripEx_Top"
        Me.ToolStripEx_Top.Office12Mode = False
        Me.ToolStripEx_Top.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
        Me.ToolStripEx_Top.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx_Top.Size = New System.Drawing.Size(1098, 35)
        Me.ToolStripEx_Top.TabIndex = 1
        'TS_btn_Collapse
        Me.TS_btn_Collapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Collapse.Image = CType(resources.GetObject("TS_btn_Collapse.Image"), System.Drawing.Image)
        Me.TS_btn_Collapse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Collapse.Name = "TS_btn_Collapse"
        Me.TS_btn_Collapse.Size = New System.Drawing.Size(32, 32)
        Me.TS_btn_Collapse.Text = "ToolStripButton1"
        'TS_DDButton1
        Me.TS_DDButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_mnu_load, Me.TS_Mnu_Save, Me.TS_Mnu_SAVE_AS, Me.TS_Mnu_Clear, Me.TS_Mnu_SyntaxT})
        Me.TS_DDButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_DDButton1.Image = CType(resources.GetObject("TS_DDButton1.Image"), System.Drawing.Image)
        Me.TS_DDButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_DDButton1.Name = "TS_DDButton1"
        Me.TS_DDButton1.Size = New System.Drawing.Size(87, 32)
        Me.TS_DDButton1.Text = "Query"
        'TS_mnu_load
        Me.TS_mnu_load.Name = "TS_mnu_load"
        Me.TS_mnu_load.Size = New System.Drawing.Size(123, 22)
        Me.TS_mnu_load.Text = "Load"
        'TS_Mnu_Save
        Me.TS_Mnu_Save.Name = "TS_Mnu_Save"
        Me.TS_Mnu_Save.Size = New System.Drawing.Size(123, 22)
        Me.TS_Mnu_Save.Text = "Save"
        'TS_Mnu_SAVE_AS
        Me.TS_Mnu_SAVE_AS.Name = "TS_Mnu_SAVE_AS"
        Me.TS_Mnu_SAVE_AS.Size = New System.Drawing.Size(123, 22)
        Me.TS_Mnu_SAVE_AS.Text = "Save As"
        'TS_Mnu_Clear
        Me.TS_Mnu_Clear.Name = "TS_Mnu_Clear"
        Me.TS_Mnu_Clear.Size = New System.Drawing.Size(123, 22)
        Me.TS_Mnu_Clear.Text = "Clear"
        'TS_Mnu_SyntaxT
        Me.TS_Mnu_SyntaxT.Name = "TS_Mnu_SyntaxT"
        Me.TS_Mnu_SyntaxT.Size = New System.Drawing.Size(123, 22)
        Me.TS_Mnu_SyntaxT.Text = "Syntax"
        'TS_DDB_Map_Actions
        Me.TS_DDB_Map_Actions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CirclesToSelectionToolStripMenuItem, Me.ShowToolStripMenuItem, Me.CreateLayerToolStripMenuItem1, Me.CreateAreaToolStripMenuItem1, Me.NewSiteSearchToolStripMenuItem})
        Me.TS_DDB_Map_Actions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_DDB_Map_Actions.Image = CType(resources.GetObject("TS_DDB_Map_Actions.Image"), System.Drawing.Image)
        Me.TS_DDB_Map_Actions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_DDB_Map_Actions.Name = "TS_DDB_Map_Actions"
        Me.TS_DDB_Map_Actions.Size = New System.Drawing.Size(126, 32)
        Me.TS_DDB_Map_Actions.Text = "Map Actions"
        Me.TS_DDB_Map_Actions.ToolTipText = "Perform Geographic Actions"
        'CirclesToSelectionToolStripMenuItem
        Me.CirclesToSelectionToolStripMenuItem.Name = "CirclesToSelectionToolStripMenuItem"
        Me.CirclesToSelectionToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CirclesToSelectionToolStripMenuItem.Text = "Circles to selection"
        'ShowToolStripMenuItem
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShowToolStripMenuItem.Text = "Show Selection"
        'CreateLayerToolStripMenuItem1
        Me.CreateLayerToolStripMenuItem1.Name = "CreateLayerToolStripMenuItem1"
        Me.CreateLayerToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.CreateLayerToolStripMenuItem1.Text = "Create Layer"
        'CreateAreaToolStripMenuItem1
        Me.CreateAreaToolStripMenuItem1.Name = "CreateAreaToolStripMenuItem1"
        Me.CreateAreaToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.CreateAreaToolStripMenuItem1.Text = "Create Area"
        'NewSiteSearchToolStripMenuItem
        Me.NewSiteSearchToolStripMenuItem.Name = "NewSiteSearchToolStripMenuItem"
        Me.NewSiteSearchToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.NewSiteSearchToolStripMenuItem.Text = "New Site Search"
        'TS_btn_Font
        Me.TS_btn_Font.BackColor = System.Drawing.Color.Transparent
        Me.TS_btn_Font.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_btn_Font.Image = CType(resources.GetObject("TS_btn_Font.Image"), System.Drawing.Image)
        Me.TS_btn_Font.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Font.Name = "TS_btn_Font"
        Me.TS_btn_Font.Size = New System.Drawing.Size(65, 32)
        Me.TS_btn_Font.Text = "Font"
        'TS_btn_CollapseGrid
        Me.TS_btn_CollapseGrid.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_CollapseGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_CollapseGrid.Image = CType(resources.GetObject("TS_btn_CollapseGrid.Image"), System.Drawing.Image)
        Me.TS_btn_CollapseGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_CollapseGrid.Name = "TS_btn_CollapseGrid"
        Me.TS_btn_CollapseGrid.Size = New System.Drawing.Size(32, 32)
        Me.TS_btn_CollapseGrid.Tag = "1"
        Me.TS_btn_CollapseGrid.Text = "ToolStripButton4"
        'TS_btn_Run_Query
        Me.TS_btn_Run_Query.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Run_Query.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_btn_Run_Query.Image = CType(resources.GetObject("TS_btn_Run_Query.Image"), System.Drawing.Image)
        Me.TS_btn_Run_Query.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Run_Query.Name = "TS_btn_Run_Query"
        Me.TS_btn_Run_Query.Size = New System.Drawing.Size(107, 32)
        Me.TS_btn_Run_Query.Text = "Run Query"
        'TS_CBO_SITES
        Me.TS_CBO_SITES.Name = "TS_CBO_SITES"
        Me.TS_CBO_SITES.Size = New System.Drawing.Size(121, 35)
        'TS_btn_copytoClipboard
        Me.TS_btn_copytoClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_copytoClipboard.Image = CType(resources.GetObject("TS_btn_copytoClipboard.Image"), System.Drawing.Image)
        Me.TS_btn_copytoClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_copytoClipboard.Name = "TS_btn_copytoClipboard"
        Me.TS_btn_copytoClipboard.Size = New System.Drawing.Size(32, 32)
        Me.TS_btn_copytoClipboard.Text = "ToolStripButton1"
        Me.TS_btn_copytoClipboard.ToolTipText = "Copy query to clipboard"
        'TS_btn_leaflet
        Me.TS_btn_leaflet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_leaflet.Image = CType(resources.GetObject("TS_btn_leaflet.Image"), System.Drawing.Image)
        Me.TS_btn_leaflet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_leaflet.Name = "TS_btn_leaflet"
        Me.TS_btn_leaflet.Size = New System.Drawing.Size(32, 32)
        Me.TS_btn_leaflet.Text = "ToolStripButton2"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(32, 32)
        Me.ToolStripButton1.Text = "Generate by Brand Graph"
        'ToolStripButton2
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(32, 32)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        'TS_cbo_Tables
        Me.TS_cbo_Tables.Name = "TS_cbo_Tables"
        Me.TS_cbo_Tables.Size = New System.Drawing.Size(121, 35)
        'SelectedItems
        Me.SelectedItems.AutoSize = False
        Me.SelectedItems.Name = "SelectedItems"
        Me.SelectedItems.Size = New System.Drawing.Size(221, 23)
        'CM_ROUTING
        Me.CM_ROUTING.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.CM_ROUTING.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CM_ROUTING.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_mnu_Route})
        Me.CM_ROUTING.Name = "MiMenu"
        Me.CM_ROUTING.ShowImageMargin = False
        Me.CM_ROUTING.Size = New System.Drawing.Size(81, 26)
        'TS_mnu_Route
        Me.TS_mnu_Route.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_mnu_Route.Name = "TS_mnu_Route"
        Me.TS_mnu_Route.Size = New System.Drawing.Size(80, 22)
        Me.TS_mnu_Route.Text = "Route"
        'DMD_MENU
        Me.DMD_MENU.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DMD_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.DMD_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.GetCoordinatesToolStripMenuItem})
        Me.DMD_MENU.Name = "MiMenu"
        Me.DMD_MENU.ShowImageMargin = False
        Me.DMD_MENU.Size = New System.Drawing.Size(135, 48)
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.ToolStripMenuItem1.Text = "Map"
        'GetCoordinatesToolStripMenuItem
        Me.GetCoordinatesToolStripMenuItem.Name = "GetCoordinatesToolStripMenuItem"
        Me.GetCoordinatesToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.GetCoordinatesToolStripMenuItem.Text = "Get Coordinates"
        'mnuStrip_GeoCode
        Me.mnuStrip_GeoCode.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.mnuStrip_GeoCode.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuStrip_GeoCode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CenterMapToolStripMenuItem, Me.PlotToolStripMenuItem1})
        Me.mnuStrip_GeoCode.Name = "MiMenu"
        Me.mnuStrip_GeoCode.ShowImageMargin = False
        Me.mnuStrip_GeoCode.Size = New System.Drawing.Size(112, 48)
        'CenterMapToolStripMenuItem
        Me.CenterMapToolStripMenuItem.Name = "CenterMapToolStripMenuItem"
        Me.CenterMapToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CenterMapToolStripMenuItem.Text = "Center Map"
        'PlotToolStripMenuItem1
        Me.PlotToolStripMenuItem1.Name = "PlotToolStripMenuItem1"
        Me.PlotToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.PlotToolStripMenuItem1.Text = "Plot"
        'HelpProvider1
        Me.HelpProvider1.HelpNamespace = "https://help.example/Planner/HELP/evaluations_ratings.htm"
        'ContextMenuStrip2
        Me.ContextMenuStrip2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_MNU_MAP, Me.ToolStripMenuItem5, Me.RouteToolStripMenuItem, Me.PlotToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "MiMenu"
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(175, 92)
        'TS_MNU_MAP
        Me.TS_MNU_MAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_MNU_MAP.Name = "TS_MNU_MAP"
        Me.TS_MNU_MAP.Size = New System.Drawing.Size(174, 22)
        Me.TS_MNU_MAP.Text = "Map"
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem5.Text = "Get Coordinates from D"
        'RouteToolStripMenuItem
        Me.RouteToolStripMenuItem.Name = "RouteToolStripMenuItem"
        Me.RouteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.RouteToolStripMenuItem.Text = "Route"
        'PlotToolStripMenuItem2
        Me.PlotToolStripMenuItem2.Name = "PlotToolStripMenuItem2"
        Me.PlotToolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.PlotToolStripMenuItem2.Text = "Plot"
        'ContextMenuStrip4
        Me.ContextMenuStrip4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ContextMenuStrip4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.ContextMenuStrip4.Name = "MiMenu"
        Me.ContextMenuStrip4.ShowImageMargin = False
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(135, 48)
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(134, 22)
        Me.ToolStripMenuItem8.Text = "Map"
        'ToolStripMenuItem9
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(134, 22)
        Me.ToolStripMenuItem9.Text = "Get Coordinates"
        'Frm_NewQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 598)
        Me.Controls.Add(Me.SplitContainerAdv1)
        Me.Controls.Add(Me.ToolStripEx_Bottom)
        Me.Controls.Add(Me.ToolStripEx_Top)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_NewQuery"
        Me.Text = "Form1"
        Me.SplitContainerAdv1.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv1.ResumeLayout(False)
        Me.SplitContainerAdv2.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAdv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv2.ResumeLayout(False)
        Me.SplitContainerAdv3.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv3.Panel1.PerformLayout()
        Me.SplitContainerAdv3.Panel2.ResumeLayout(False)
        Me.SplitContainerAdv3.Panel2.PerformLayout()
        CType(Me.SplitContainerAdv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv3.ResumeLayout(False)
        Me.SplitContainerAdv4.Panel1.ResumeLayout(False)
        Me.SplitContainerAdv4.Panel1.PerformLayout()
        Me.SplitContainerAdv4.Panel2.ResumeLayout(False)
        Me.SplitContainerAdv4.Panel2.PerformLayout()
        CType(Me.SplitContainerAdv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAdv4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiMenu.ResumeLayout(False)
        Me.ToolStripEx_Bottom.ResumeLayout(False)
        Me.ToolStripEx_Bottom.PerformLayout()
        Me.ToolStripEx_Top.ResumeLayout(False)
        Me.ToolStripEx_Top.PerformLayout()
        Me.CM_ROUTING.ResumeLayout(False)
        Me.DMD_MENU.ResumeLayout(False)
        Me.mnuStrip_GeoCode.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
