Partial Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1P_SinGNV_PR))
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSelected_TS_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllEmptyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintBlankFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label73 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX54 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX55 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX56 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX57 = New RadioButtonDORVANEX(Me.components)
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX73 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX74 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX75 = New RadioButtonDORVANEX(Me.components)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.lblLayout3 = New System.Windows.Forms.Label()
        Me.lblLayout2 = New System.Windows.Forms.Label()
        Me.lblLayout1 = New System.Windows.Forms.Label()
        Me.lblLayout0 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX24 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX25 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX26 = New RadioButtonDORVANEX(Me.components)
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX30 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX31 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX32 = New RadioButtonDORVANEX(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX7 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX19 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX20 = New RadioButtonDORVANEX(Me.components)
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX21 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX22 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX23 = New RadioButtonDORVANEX(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX52 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX44 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX45 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX46 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX51 = New RadioButtonDORVANEX(Me.components)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX68 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX69 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX70 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX71 = New RadioButtonDORVANEX(Me.components)
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX2 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX4 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX5 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX14 = New RadioButtonDORVANEX(Me.components)
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX15 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX16 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX17 = New RadioButtonDORVANEX(Me.components)
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX18 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX62 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX63 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX64 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX65 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX66 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX67 = New RadioButtonDORVANEX(Me.components)
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gbTipoOperacion = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX8 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX9 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX10 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX11 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX12 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX13 = New RadioButtonDORVANEX(Me.components)
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbTipoOperacion.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(786, 24)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.PrintSelected_TS_MenuItem, Me.PrintAllEmptyToolStripMenuItem, Me.PrintBlankFormToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        '
        'CopyClipboardToolStripMenuItem
        '
        Me.CopyClipboardToolStripMenuItem.Name = "CopyClipboardToolStripMenuItem"
        Me.CopyClipboardToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyClipboardToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CopyClipboardToolStripMenuItem.Text = "Copy Clipboard"
        '
        'PrintAllToolStripMenuItem
        '
        Me.PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        Me.PrintAllToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintAllToolStripMenuItem.Text = "Print All "
        '
        'PrintSelected_TS_MenuItem
        '
        Me.PrintSelected_TS_MenuItem.Name = "PrintSelected_TS_MenuItem"
        Me.PrintSelected_TS_MenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintSelected_TS_MenuItem.Text = "Print Selected"
        '
        'PrintAllEmptyToolStripMenuItem
        '
        Me.PrintAllEmptyToolStripMenuItem.Name = "PrintAllEmptyToolStripMenuItem"
        Me.PrintAllEmptyToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintAllEmptyToolStripMenuItem.Text = "Print All empty"
        '
        'PrintBlankFormToolStripMenuItem
        '
        Me.PrintBlankFormToolStripMenuItem.Name = "PrintBlankFormToolStripMenuItem"
        Me.PrintBlankFormToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintBlankFormToolStripMenuItem.Text = "Print Blank Form"
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(6, 104)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(68, 18)
        Me.Label73.TabIndex = 339
        Me.Label73.Text = "#Lav/Mes"
        Me.ToolTip1.SetToolTip(Me.Label73, "# Lavados Mensuales")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX54)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX55)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX56)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX57)
        Me.GroupBox8.Location = New System.Drawing.Point(639, 394)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(27, 97)
        Me.GroupBox8.TabIndex = 505
        Me.GroupBox8.TabStop = False
        '
        'RadioButtonDORVANEX54
        '
        Me.RadioButtonDORVANEX54.AutoSize = True
        Me.RadioButtonDORVANEX54.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX54.Location = New System.Drawing.Point(6, 77)
        Me.RadioButtonDORVANEX54.Name = "RadioButtonDORVANEX54"
        Me.RadioButtonDORVANEX54.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX54.TabIndex = 481
        Me.RadioButtonDORVANEX54.TabStop = True
        Me.RadioButtonDORVANEX54.Tag = "3"
        Me.RadioButtonDORVANEX54.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX55
        '
        Me.RadioButtonDORVANEX55.AutoSize = True
        Me.RadioButtonDORVANEX55.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX55.Location = New System.Drawing.Point(6, 54)
        Me.RadioButtonDORVANEX55.Name = "RadioButtonDORVANEX55"
        Me.RadioButtonDORVANEX55.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX55.TabIndex = 480
        Me.RadioButtonDORVANEX55.TabStop = True
        Me.RadioButtonDORVANEX55.Tag = "2"
        Me.RadioButtonDORVANEX55.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX56
        '
        Me.RadioButtonDORVANEX56.AutoSize = True
        Me.RadioButtonDORVANEX56.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX56.Location = New System.Drawing.Point(6, 34)
        Me.RadioButtonDORVANEX56.Name = "RadioButtonDORVANEX56"
        Me.RadioButtonDORVANEX56.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX56.TabIndex = 479
        Me.RadioButtonDORVANEX56.TabStop = True
        Me.RadioButtonDORVANEX56.Tag = "1"
        Me.RadioButtonDORVANEX56.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX57
        '
        Me.RadioButtonDORVANEX57.AutoSize = True
        Me.RadioButtonDORVANEX57.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX57.Location = New System.Drawing.Point(6, 12)
        Me.RadioButtonDORVANEX57.Name = "RadioButtonDORVANEX57"
        Me.RadioButtonDORVANEX57.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX57.TabIndex = 478
        Me.RadioButtonDORVANEX57.TabStop = True
        Me.RadioButtonDORVANEX57.Tag = "0"
        Me.RadioButtonDORVANEX57.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX73)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX74)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX75)
        Me.GroupBox13.Location = New System.Drawing.Point(67, 16)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(83, 60)
        Me.GroupBox13.TabIndex = 491
        Me.GroupBox13.TabStop = False
        '
        'RadioButtonDORVANEX73
        '
        Me.RadioButtonDORVANEX73.AutoSize = True
        Me.RadioButtonDORVANEX73.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX73.Location = New System.Drawing.Point(5, 43)
        Me.RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        Me.RadioButtonDORVANEX73.Size = New System.Drawing.Size(78, 17)
        Me.RadioButtonDORVANEX73.TabIndex = 480
        Me.RadioButtonDORVANEX73.TabStop = True
        Me.RadioButtonDORVANEX73.Tag = "2"
        Me.RadioButtonDORVANEX73.Text = "Automatico"
        Me.RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX74
        '
        Me.RadioButtonDORVANEX74.AutoSize = True
        Me.RadioButtonDORVANEX74.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX74.Location = New System.Drawing.Point(5, 25)
        Me.RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        Me.RadioButtonDORVANEX74.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonDORVANEX74.TabIndex = 479
        Me.RadioButtonDORVANEX74.TabStop = True
        Me.RadioButtonDORVANEX74.Tag = "1"
        Me.RadioButtonDORVANEX74.Text = "Manual"
        Me.RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX75
        '
        Me.RadioButtonDORVANEX75.AutoSize = True
        Me.RadioButtonDORVANEX75.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX75.Location = New System.Drawing.Point(5, 8)
        Me.RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        Me.RadioButtonDORVANEX75.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX75.TabIndex = 478
        Me.RadioButtonDORVANEX75.TabStop = True
        Me.RadioButtonDORVANEX75.Tag = "0"
        Me.RadioButtonDORVANEX75.Text = "<N/A>"
        Me.RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(14, 506)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 20)
        Me.Label37.TabIndex = 314
        Me.Label37.Text = "Diesel"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.UseCompatibleTextRendering = True
        '
        'Label34
        '
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(11, 557)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 20)
        Me.Label34.TabIndex = 310
        Me.Label34.Text = "Auto servicio"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(14, 534)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(65, 20)
        Me.Label33.TabIndex = 308
        Me.Label33.Text = "S. Completo"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox48.Location = New System.Drawing.Point(283, 414)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 20)
        Me.TextBox48.TabIndex = 318
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(10, 472)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 20)
        Me.Label32.TabIndex = 306
        Me.Label32.Text = "Auto Servicio"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox49.Location = New System.Drawing.Point(359, 414)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 20)
        Me.TextBox49.TabIndex = 320
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(77, 405)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 16)
        Me.Label31.TabIndex = 302
        Me.Label31.Text = "Gasolina"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox50.Location = New System.Drawing.Point(441, 415)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(32, 20)
        Me.TextBox50.TabIndex = 323
        Me.TextBox50.Tag = "#GAS_OCT3_SFP"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(173, 421)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 20)
        Me.Label43.TabIndex = 346
        Me.Label43.Text = "Techo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(224, 421)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, 20)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "S/Techo"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(363, 400)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 13)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "Extra"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(420, 401)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 273
        Me.Label29.Text = "Gas Grad 3"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(278, 400)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = "Corriente"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(482, 479)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 267
        Me.CheckBox12.Tag = "GAS_SELF_OCT3_POST"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(483, 447)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 259
        Me.CheckBox15.Tag = "GAS_ATTD_OCT3_POSTED"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(405, 478)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 256
        Me.CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox42.Location = New System.Drawing.Point(284, 503)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 20)
        Me.TextBox42.TabIndex = 365
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(331, 478)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 249
        Me.CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox41.Location = New System.Drawing.Point(362, 503)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 20)
        Me.TextBox41.TabIndex = 366
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(330, 535)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 246
        Me.CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(330, 561)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 244
        Me.CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(405, 449)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 241
        Me.CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(331, 449)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox35.Location = New System.Drawing.Point(351, 558)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(45, 20)
        Me.TextBox35.TabIndex = 232
        Me.TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox36.Location = New System.Drawing.Point(279, 558)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 20)
        Me.TextBox36.TabIndex = 230
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox37.Location = New System.Drawing.Point(135, 558)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 20)
        Me.TextBox37.TabIndex = 227
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox38.Location = New System.Drawing.Point(236, 557)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 20)
        Me.TextBox38.TabIndex = 226
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox39.Location = New System.Drawing.Point(189, 558)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 20)
        Me.TextBox39.TabIndex = 221
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox40.Location = New System.Drawing.Point(83, 558)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 20)
        Me.TextBox40.TabIndex = 219
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(12, 445)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 20)
        Me.Label7.TabIndex = 376
        Me.Label7.Text = "S. Completo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox28.Location = New System.Drawing.Point(351, 532)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 20)
        Me.TextBox28.TabIndex = 216
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox29.Location = New System.Drawing.Point(279, 532)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 20)
        Me.TextBox29.TabIndex = 213
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox30.Location = New System.Drawing.Point(135, 532)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 20)
        Me.TextBox30.TabIndex = 211
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox31.Location = New System.Drawing.Point(236, 531)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 20)
        Me.TextBox31.TabIndex = 209
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox32.Location = New System.Drawing.Point(189, 532)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 20)
        Me.TextBox32.TabIndex = 206
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox33.Location = New System.Drawing.Point(83, 532)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 20)
        Me.TextBox33.TabIndex = 204
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox20.Location = New System.Drawing.Point(430, 473)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(45, 20)
        Me.TextBox20.TabIndex = 203
        Me.TextBox20.Tag = "#GAS_SELF_GRD3_PRICE"
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox21.Location = New System.Drawing.Point(352, 472)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(45, 20)
        Me.TextBox21.TabIndex = 199
        Me.TextBox21.Tag = "#GAS_SELF_GRD2_PRICE"
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox22.Location = New System.Drawing.Point(280, 472)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(45, 20)
        Me.TextBox22.TabIndex = 198
        Me.TextBox22.Tag = "#GAS_SELF_GRD1_PRICE"
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox23.Location = New System.Drawing.Point(132, 472)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 20)
        Me.TextBox23.TabIndex = 197
        Me.TextBox23.Tag = "#GAS_SELF_NOZZLES"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox24.Location = New System.Drawing.Point(233, 471)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 20)
        Me.TextBox24.TabIndex = 196
        Me.TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label97
        '
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(13, 416)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(54, 20)
        Me.Label97.TabIndex = 386
        Me.Label97.Text = "Servicio"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox25.Location = New System.Drawing.Point(186, 472)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 20)
        Me.TextBox25.TabIndex = 194
        Me.TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox26.Location = New System.Drawing.Point(80, 472)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(32, 20)
        Me.TextBox26.TabIndex = 192
        Me.TextBox26.Tag = "#GAS_SELF_PUMPS"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(123, 421)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 20)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Manguer"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(71, 421)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 20)
        Me.Label24.TabIndex = 183
        Me.Label24.Text = "Surtidor"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox19.Location = New System.Drawing.Point(430, 447)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(45, 20)
        Me.TextBox19.TabIndex = 180
        Me.TextBox19.Tag = "#GAS_ATTD_GRD3_PRICE"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox18.Location = New System.Drawing.Point(352, 446)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(45, 20)
        Me.TextBox18.TabIndex = 177
        Me.TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox17.Location = New System.Drawing.Point(280, 446)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(45, 20)
        Me.TextBox17.TabIndex = 175
        Me.TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox16.Location = New System.Drawing.Point(132, 446)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 20)
        Me.TextBox16.TabIndex = 174
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox15.Location = New System.Drawing.Point(233, 445)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(30, 20)
        Me.TextBox15.TabIndex = 169
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox45.Location = New System.Drawing.Point(404, 534)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox45.TabIndex = 402
        Me.CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox14.Location = New System.Drawing.Point(186, 446)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 20)
        Me.TextBox14.TabIndex = 168
        Me.TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox46.Location = New System.Drawing.Point(404, 560)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox46.TabIndex = 403
        Me.CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox13.Location = New System.Drawing.Point(80, 446)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 20)
        Me.TextBox13.TabIndex = 166
        Me.TextBox13.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label98
        '
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(13, 390)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 20)
        Me.Label98.TabIndex = 388
        Me.Label98.Text = "Producto"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Gainsboro
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(134, 18)
        Me.Label80.TabIndex = 377
        Me.Label80.Text = "Ventas a Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox75.Location = New System.Drawing.Point(48, 37)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(37, 20)
        Me.TextBox75.TabIndex = 378
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox76.Location = New System.Drawing.Point(89, 37)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(37, 20)
        Me.TextBox76.TabIndex = 379
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox78.Location = New System.Drawing.Point(48, 58)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(37, 20)
        Me.TextBox78.TabIndex = 380
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label81
        '
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(48, 21)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 15)
        Me.Label81.TabIndex = 382
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(89, 21)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 15)
        Me.Label82.TabIndex = 383
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(5, 38)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(37, 16)
        Me.Label83.TabIndex = 384
        Me.Label83.Text = "GAS"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Gainsboro
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(734, 398)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(43, 43)
        Me.Label45.TabIndex = 360
        Me.Label45.Text = "Carriles de Paso"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(5, 60)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(37, 16)
        Me.Label84.TabIndex = 385
        Me.Label84.Text = "DSL"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(6, 105)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox21.TabIndex = 354
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Gainsboro
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(641, 381)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(137, 16)
        Me.Label40.TabIndex = 345
        Me.Label40.Text = "Disposición de Islas"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox83.Location = New System.Drawing.Point(89, 59)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(37, 20)
        Me.TextBox83.TabIndex = 381
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox51.Location = New System.Drawing.Point(743, 445)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(28, 20)
        Me.TextBox51.TabIndex = 328
        Me.TextBox51.Tag = "#BYPASS_LANES"
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(28, 221)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox32.TabIndex = 307
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(28, 243)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox33.TabIndex = 309
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(6, 50)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(120, 20)
        Me.TextBox63.TabIndex = 305
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(28, 263)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox34.TabIndex = 312
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(6, 25)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(122, 20)
        Me.TextBox62.TabIndex = 301
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(6, 143)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox35.TabIndex = 313
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(6, 162)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox36.TabIndex = 315
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hambu."
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(6, 181)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(73, 22)
        Me.CheckBox37.TabIndex = 317
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gainsboro
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(1, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 18)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Cadena(s) de C. Ráp."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(81, 146)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox38.TabIndex = 319
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(6, 81)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 18)
        Me.Label60.TabIndex = 292
        Me.Label60.Text = "Garajes"
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(81, 163)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox39.TabIndex = 321
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(7, 131)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox31.TabIndex = 290
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "Manual"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(81, 181)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox40.TabIndex = 322
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(77, 130)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox17.TabIndex = 286
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Automático"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(6, 122)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(123, 18)
        Me.Label65.TabIndex = 324
        Me.Label65.Text = "Tipo de Comidas"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox16.CausesValidation = False
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(7, 170)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(119, 17)
        Me.CheckBox16.TabIndex = 284
        Me.CheckBox16.Tag = "WSH_DRYER"
        Me.CheckBox16.Text = "Secado Automatico"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox64.Location = New System.Drawing.Point(76, 99)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(48, 20)
        Me.TextBox64.TabIndex = 325
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(7, 146)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(72, 24)
        Me.CheckBox10.TabIndex = 282
        Me.CheckBox10.Tag = "WSH_TRUCKS"
        Me.CheckBox10.Text = "Camiones"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(6, 99)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(67, 20)
        Me.Label67.TabIndex = 327
        Me.Label67.Text = "# Sillas"
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox61.Location = New System.Drawing.Point(83, 79)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(42, 20)
        Me.TextBox61.TabIndex = 279
        Me.TextBox61.Tag = "#WSH_BAYS"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Gainsboro
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(2, 2)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(156, 18)
        Me.Label59.TabIndex = 272
        Me.Label59.Text = "Car Wash"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox68.Location = New System.Drawing.Point(75, 73)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(49, 20)
        Me.TextBox68.TabIndex = 336
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(6, 73)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 18)
        Me.Label72.TabIndex = 337
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas/Mes"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox69.Location = New System.Drawing.Point(83, 103)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(44, 20)
        Me.TextBox69.TabIndex = 338
        Me.TextBox69.Tag = "#WSH_VOL"
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox70.Location = New System.Drawing.Point(113, 246)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(31, 20)
        Me.TextBox70.TabIndex = 340
        Me.TextBox70.Tag = "#OIL_CHANGE_VOL"
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(13, 246)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(83, 18)
        Me.Label74.TabIndex = 341
        Me.Label74.Text = "#Cambios/Mes"
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(12, 224)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(84, 18)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "# Garajes"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Gainsboro
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(7, 202)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(149, 18)
        Me.Label79.TabIndex = 352
        Me.Label79.Text = "Cambios Aceite"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(6, 34)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(52, 18)
        Me.Label61.TabIndex = 293
        Me.Label61.Text = "Tipo"
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Document = Me.PrintDocument1
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(443, 31)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(60, 43)
        Me.PrintPreviewControl1.TabIndex = 424
        Me.PrintPreviewControl1.Visible = False
        Me.PrintPreviewControl1.Zoom = 0.02181818181818182R
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox73.Location = New System.Drawing.Point(113, 223)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(30, 20)
        Me.TextBox73.TabIndex = 429
        Me.TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(4, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 18)
        Me.Label36.TabIndex = 434
        Me.Label36.Text = "Acepta Tarjetas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(81, 107)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox41.TabIndex = 435
        Me.CheckBox41.Tag = "PMT_FLEETS"
        Me.CheckBox41.Text = "Flotas"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(5, 122)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(69, 22)
        Me.CheckBox42.TabIndex = 436
        Me.CheckBox42.Tag = "PMT_LOYALTY"
        Me.CheckBox42.Text = "Fidelidad"
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'lblLayout3
        '
        Me.lblLayout3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLayout3.Location = New System.Drawing.Point(670, 471)
        Me.lblLayout3.Name = "lblLayout3"
        Me.lblLayout3.Size = New System.Drawing.Size(67, 13)
        Me.lblLayout3.TabIndex = 510
        Me.lblLayout3.Tag = "3"
        Me.lblLayout3.Text = "Peaje"
        Me.lblLayout3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLayout2
        '
        Me.lblLayout2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLayout2.Location = New System.Drawing.Point(670, 449)
        Me.lblLayout2.Name = "lblLayout2"
        Me.lblLayout2.Size = New System.Drawing.Size(67, 13)
        Me.lblLayout2.TabIndex = 509
        Me.lblLayout2.Tag = "2"
        Me.lblLayout2.Text = "Four Square"
        Me.lblLayout2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLayout1
        '
        Me.lblLayout1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLayout1.Location = New System.Drawing.Point(670, 428)
        Me.lblLayout1.Name = "lblLayout1"
        Me.lblLayout1.Size = New System.Drawing.Size(57, 13)
        Me.lblLayout1.TabIndex = 508
        Me.lblLayout1.Tag = "1"
        Me.lblLayout1.Text = "Otro"
        Me.lblLayout1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLayout0
        '
        Me.lblLayout0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLayout0.Location = New System.Drawing.Point(670, 406)
        Me.lblLayout0.Name = "lblLayout0"
        Me.lblLayout0.Size = New System.Drawing.Size(57, 13)
        Me.lblLayout0.TabIndex = 507
        Me.lblLayout0.Tag = "0"
        Me.lblLayout0.Text = "<N/A>"
        Me.lblLayout0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label94
        '
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(6, 203)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(123, 18)
        Me.Label94.TabIndex = 528
        Me.Label94.Text = "Comidas Servidas"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(181, 390)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(94, 32)
        Me.Label95.TabIndex = 529
        Me.Label95.Text = "Pos. Simúltanea Abastecimiento"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(275, 387)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(212, 13)
        Me.Label96.TabIndex = 530
        Me.Label96.Text = "Posiciones Simultanea Abast.  y Precios"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(498, 444)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 22)
        Me.Label12.TabIndex = 530
        Me.Label12.Text = "<-Anuncia"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(420, 531)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(43, 22)
        Me.Label101.TabIndex = 532
        Me.Label101.Text = "<-Anuncia"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(287, 435)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(31, 9)
        Me.Label104.TabIndex = 533
        Me.Label104.Text = "Precios"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(398, 414)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 22)
        Me.Label106.TabIndex = 535
        Me.Label106.Text = "<-P.S.A.->"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(317, 413)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(42, 22)
        Me.Label107.TabIndex = 536
        Me.Label107.Text = "<-P.S.A.->"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(498, 475)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(43, 22)
        Me.Label108.TabIndex = 537
        Me.Label108.Text = "<-Anuncia"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(420, 555)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(43, 22)
        Me.Label110.TabIndex = 538
        Me.Label110.Text = "<-Anuncia"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(282, 523)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(31, 9)
        Me.Label111.TabIndex = 539
        Me.Label111.Text = "Precios"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(319, 504)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(43, 22)
        Me.Label112.TabIndex = 540
        Me.Label112.Text = "<-P.S.A.->"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.Silver
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(3, 1)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(427, 24)
        Me.Label113.TabIndex = 541
        Me.Label113.Text = "Ficha Técnica EDS / Northwind Advisors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CheckBox57)
        Me.Panel1.Controls.Add(Me.CheckBox56)
        Me.Panel1.Controls.Add(Me.CheckBox55)
        Me.Panel1.Controls.Add(Me.CheckBox54)
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.CheckBox22)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.CheckBox27)
        Me.Panel1.Controls.Add(Me.CheckBox28)
        Me.Panel1.Controls.Add(Me.CheckBox29)
        Me.Panel1.Controls.Add(Me.CheckBox30)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.TextBox28)
        Me.Panel1.Controls.Add(Me.Label117)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.TextBox52)
        Me.Panel1.Controls.Add(Me.TextBox53)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.TextBox54)
        Me.Panel1.Controls.Add(Me.Label116)
        Me.Panel1.Controls.Add(Me.Label115)
        Me.Panel1.Controls.Add(Me.Label114)
        Me.Panel1.Controls.Add(Me.Label113)
        Me.Panel1.Controls.Add(Me.Label112)
        Me.Panel1.Controls.Add(Me.Label111)
        Me.Panel1.Controls.Add(Me.Label110)
        Me.Panel1.Controls.Add(Me.Label108)
        Me.Panel1.Controls.Add(Me.Label107)
        Me.Panel1.Controls.Add(Me.Label106)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.Label101)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.lblLayout0)
        Me.Panel1.Controls.Add(Me.lblLayout1)
        Me.Panel1.Controls.Add(Me.lblLayout2)
        Me.Panel1.Controls.Add(Me.lblLayout3)
        Me.Panel1.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel1.Controls.Add(Me.TextBox51)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.CheckBox46)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.CheckBox45)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.TextBox16)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TextBox26)
        Me.Panel1.Controls.Add(Me.TextBox25)
        Me.Panel1.Controls.Add(Me.TextBox24)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.TextBox22)
        Me.Panel1.Controls.Add(Me.TextBox21)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.TextBox33)
        Me.Panel1.Controls.Add(Me.TextBox32)
        Me.Panel1.Controls.Add(Me.TextBox31)
        Me.Panel1.Controls.Add(Me.TextBox30)
        Me.Panel1.Controls.Add(Me.TextBox29)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBox40)
        Me.Panel1.Controls.Add(Me.TextBox39)
        Me.Panel1.Controls.Add(Me.TextBox38)
        Me.Panel1.Controls.Add(Me.TextBox37)
        Me.Panel1.Controls.Add(Me.TextBox36)
        Me.Panel1.Controls.Add(Me.TextBox35)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.TextBox41)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.TextBox42)
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.CheckBox15)
        Me.Panel1.Controls.Add(Me.CheckBox12)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.TextBox50)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBox49)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.TextBox48)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(786, 996)
        Me.Panel1.TabIndex = 151
        '
        'CheckBox57
        '
        Me.CheckBox57.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(716, 886)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox57.TabIndex = 605
        Me.CheckBox57.Tag = "Restroom"
        Me.CheckBox57.Text = "Baños"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'CheckBox56
        '
        Me.CheckBox56.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox56.Location = New System.Drawing.Point(626, 906)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(129, 18)
        Me.CheckBox56.TabIndex = 604
        Me.CheckBox56.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox56.Text = "Descuentan cheques"
        Me.CheckBox56.UseVisualStyleBackColor = False
        '
        'CheckBox55
        '
        Me.CheckBox55.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox55.Location = New System.Drawing.Point(626, 888)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox55.TabIndex = 603
        Me.CheckBox55.Tag = "SERV_FARMACY"
        Me.CheckBox55.Text = "Farmacia"
        Me.CheckBox55.UseVisualStyleBackColor = False
        '
        'CheckBox54
        '
        Me.CheckBox54.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox54.Location = New System.Drawing.Point(626, 870)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox54.TabIndex = 602
        Me.CheckBox54.Tag = "SERV_HOTEL"
        Me.CheckBox54.Text = "Hotel"
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX24)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX25)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX26)
        Me.GroupBox10.Location = New System.Drawing.Point(386, 340)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(295, 39)
        Me.GroupBox10.TabIndex = 515
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Accesos por:"
        '
        'RadioButtonDORVANEX24
        '
        Me.RadioButtonDORVANEX24.AutoSize = True
        Me.RadioButtonDORVANEX24.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX24.Location = New System.Drawing.Point(219, 11)
        Me.RadioButtonDORVANEX24.Name = "RadioButtonDORVANEX24"
        Me.RadioButtonDORVANEX24.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonDORVANEX24.TabIndex = 481
        Me.RadioButtonDORVANEX24.TabStop = True
        Me.RadioButtonDORVANEX24.Tag = "3"
        Me.RadioButtonDORVANEX24.Text = "3 Calles"
        Me.RadioButtonDORVANEX24.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX25
        '
        Me.RadioButtonDORVANEX25.AutoSize = True
        Me.RadioButtonDORVANEX25.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX25.Location = New System.Drawing.Point(145, 11)
        Me.RadioButtonDORVANEX25.Name = "RadioButtonDORVANEX25"
        Me.RadioButtonDORVANEX25.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonDORVANEX25.TabIndex = 480
        Me.RadioButtonDORVANEX25.TabStop = True
        Me.RadioButtonDORVANEX25.Tag = "2"
        Me.RadioButtonDORVANEX25.Text = "2 Calles"
        Me.RadioButtonDORVANEX25.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX26
        '
        Me.RadioButtonDORVANEX26.AutoSize = True
        Me.RadioButtonDORVANEX26.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX26.Location = New System.Drawing.Point(82, 11)
        Me.RadioButtonDORVANEX26.Name = "RadioButtonDORVANEX26"
        Me.RadioButtonDORVANEX26.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX26.TabIndex = 479
        Me.RadioButtonDORVANEX26.TabStop = True
        Me.RadioButtonDORVANEX26.Tag = "1"
        Me.RadioButtonDORVANEX26.Text = "1 Calle"
        Me.RadioButtonDORVANEX26.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightBlue
        Me.Panel9.Controls.Add(Me.GroupBox14)
        Me.Panel9.Location = New System.Drawing.Point(386, 292)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(219, 45)
        Me.Panel9.TabIndex = 599
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox14.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(212, 38)
        Me.GroupBox14.TabIndex = 510
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Esquina con respecto al semáforo"
        '
        'RadioButtonDORVANEX30
        '
        Me.RadioButtonDORVANEX30.AutoSize = True
        Me.RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(107, 14)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(81, 17)
        Me.RadioButtonDORVANEX30.TabIndex = 480
        Me.RadioButtonDORVANEX30.TabStop = True
        Me.RadioButtonDORVANEX30.Tag = "2"
        Me.RadioButtonDORVANEX30.Text = "Preferencial"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.AutoSize = True
        Me.RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(55, 14)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(50, 17)
        Me.RadioButtonDORVANEX31.TabIndex = 479
        Me.RadioButtonDORVANEX31.TabStop = True
        Me.RadioButtonDORVANEX31.Tag = "1"
        Me.RadioButtonDORVANEX31.Text = "Corta"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.AutoSize = True
        Me.RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(7, 14)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(45, 17)
        Me.RadioButtonDORVANEX32.TabIndex = 478
        Me.RadioButtonDORVANEX32.TabStop = True
        Me.RadioButtonDORVANEX32.Tag = "0"
        Me.RadioButtonDORVANEX32.Text = "N/A"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightBlue
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.TextBox6)
        Me.Panel3.Controls.Add(Me.TextBox5)
        Me.Panel3.Controls.Add(Me.CheckBox3)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.CheckBox2)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(5, 187)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(428, 105)
        Me.Panel3.TabIndex = 598
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 602
        Me.Label3.Text = "Calle Principal"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(398, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 35)
        Me.PictureBox1.TabIndex = 505
        Me.PictureBox1.TabStop = False
        '
        'Label20
        '
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(252, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 15)
        Me.Label20.TabIndex = 500
        Me.Label20.Text = "Separador"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(5, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 498
        Me.Label2.Text = "C. Secundaria"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(3, 71)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(210, 32)
        Me.TextBox3.TabIndex = 495
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(1, 17)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(214, 37)
        Me.TextBox4.TabIndex = 494
        Me.TextBox4.Tag = "ADDRESS_PRIMARY"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox6.Location = New System.Drawing.Point(373, 29)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(25, 20)
        Me.TextBox6.TabIndex = 496
        Me.TextBox6.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox5.Location = New System.Drawing.Point(376, 73)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(26, 20)
        Me.TextBox5.TabIndex = 497
        Me.TextBox5.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(406, 37)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 503
        Me.CheckBox3.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX7)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX19)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX20)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox3.Location = New System.Drawing.Point(218, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 31)
        Me.GroupBox3.TabIndex = 511
        Me.GroupBox3.TabStop = False
        '
        'RadioButtonDORVANEX7
        '
        Me.RadioButtonDORVANEX7.AutoSize = True
        Me.RadioButtonDORVANEX7.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX7.Location = New System.Drawing.Point(105, 10)
        Me.RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        Me.RadioButtonDORVANEX7.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX7.TabIndex = 479
        Me.RadioButtonDORVANEX7.TabStop = True
        Me.RadioButtonDORVANEX7.Tag = "1"
        Me.RadioButtonDORVANEX7.Text = "Total"
        Me.RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX19
        '
        Me.RadioButtonDORVANEX19.AutoSize = True
        Me.RadioButtonDORVANEX19.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX19.Location = New System.Drawing.Point(50, 10)
        Me.RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        Me.RadioButtonDORVANEX19.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX19.TabIndex = 480
        Me.RadioButtonDORVANEX19.TabStop = True
        Me.RadioButtonDORVANEX19.Tag = "2"
        Me.RadioButtonDORVANEX19.Text = "Parcial"
        Me.RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX20
        '
        Me.RadioButtonDORVANEX20.AutoSize = True
        Me.RadioButtonDORVANEX20.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX20.Location = New System.Drawing.Point(2, 10)
        Me.RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        Me.RadioButtonDORVANEX20.Size = New System.Drawing.Size(40, 17)
        Me.RadioButtonDORVANEX20.TabIndex = 478
        Me.RadioButtonDORVANEX20.TabStop = True
        Me.RadioButtonDORVANEX20.Tag = "0"
        Me.RadioButtonDORVANEX20.Text = "Sin"
        Me.RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(407, 77)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 502
        Me.CheckBox2.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX21)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX22)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX23)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox5.Location = New System.Drawing.Point(222, 65)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(152, 36)
        Me.GroupBox5.TabIndex = 512
        Me.GroupBox5.TabStop = False
        '
        'RadioButtonDORVANEX21
        '
        Me.RadioButtonDORVANEX21.AutoSize = True
        Me.RadioButtonDORVANEX21.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX21.Location = New System.Drawing.Point(101, 11)
        Me.RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        Me.RadioButtonDORVANEX21.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX21.TabIndex = 479
        Me.RadioButtonDORVANEX21.TabStop = True
        Me.RadioButtonDORVANEX21.Tag = "1"
        Me.RadioButtonDORVANEX21.Text = "Total"
        Me.RadioButtonDORVANEX21.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX22
        '
        Me.RadioButtonDORVANEX22.AutoSize = True
        Me.RadioButtonDORVANEX22.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX22.Location = New System.Drawing.Point(47, 11)
        Me.RadioButtonDORVANEX22.Name = "RadioButtonDORVANEX22"
        Me.RadioButtonDORVANEX22.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX22.TabIndex = 480
        Me.RadioButtonDORVANEX22.TabStop = True
        Me.RadioButtonDORVANEX22.Tag = "2"
        Me.RadioButtonDORVANEX22.Text = "Parcial"
        Me.RadioButtonDORVANEX22.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX23
        '
        Me.RadioButtonDORVANEX23.AutoSize = True
        Me.RadioButtonDORVANEX23.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX23.Location = New System.Drawing.Point(3, 11)
        Me.RadioButtonDORVANEX23.Name = "RadioButtonDORVANEX23"
        Me.RadioButtonDORVANEX23.Size = New System.Drawing.Size(40, 17)
        Me.RadioButtonDORVANEX23.TabIndex = 478
        Me.RadioButtonDORVANEX23.TabStop = True
        Me.RadioButtonDORVANEX23.Tag = "0"
        Me.RadioButtonDORVANEX23.Text = "Sin"
        Me.RadioButtonDORVANEX23.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(349, -3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 28)
        Me.Label9.TabIndex = 501
        Me.Label9.Text = "# Carriles"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel7.Controls.Add(Me.TextBox92)
        Me.Panel7.Controls.Add(Me.PictureBox2)
        Me.Panel7.Controls.Add(Me.TextBox91)
        Me.Panel7.Controls.Add(Me.TextBox89)
        Me.Panel7.Controls.Add(Me.TextBox88)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Controls.Add(Me.TextBox71)
        Me.Panel7.Controls.Add(Me.TextBox65)
        Me.Panel7.Controls.Add(Me.Label88)
        Me.Panel7.Controls.Add(Me.Label87)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Location = New System.Drawing.Point(6, 292)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(379, 94)
        Me.Panel7.TabIndex = 585
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox92.Location = New System.Drawing.Point(292, 51)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(75, 20)
        Me.TextBox92.TabIndex = 495
        Me.TextBox92.Tag = "#APPEARANCE_RATING"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.DORVANEX
        Me.PictureBox2.Location = New System.Drawing.Point(7, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 51)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 584
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.WaitOnLoad = True
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox91.Location = New System.Drawing.Point(224, 51)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(65, 20)
        Me.TextBox91.TabIndex = 494
        Me.TextBox91.Tag = "#VISIBILITY_RATING"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox89.Location = New System.Drawing.Point(154, 51)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(65, 20)
        Me.TextBox89.TabIndex = 492
        Me.TextBox89.Tag = "#DSL_ACCESS_RATE"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox88.Location = New System.Drawing.Point(83, 51)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(67, 20)
        Me.TextBox88.TabIndex = 491
        Me.TextBox88.Tag = "#ACCESSIBILITY_RATING"
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(4, 72)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 21)
        Me.Label27.TabIndex = 433
        Me.Label27.Text = "Vol (KG/M):"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(84, 72)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(66, 20)
        Me.TextBox71.TabIndex = 342
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(154, 72)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(65, 20)
        Me.TextBox65.TabIndex = 330
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label88
        '
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(84, 29)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(66, 21)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "Acc Gasol"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(153, 29)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(66, 21)
        Me.Label87.TabIndex = 303
        Me.Label87.Text = "Acc Dsl"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(291, 29)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(77, 21)
        Me.Label49.TabIndex = 229
        Me.Label49.Text = "Apariencia"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(224, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 21)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Gainsboro
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(81, 9)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(294, 18)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(4, 50)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "Evaluaciones"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Gainsboro
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(626, 787)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(151, 18)
        Me.Label42.TabIndex = 587
        Me.Label42.Text = "Otros Servicios"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox22
        '
        Me.CheckBox22.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(716, 866)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(59, 20)
        Me.CheckBox22.TabIndex = 588
        Me.CheckBox22.Tag = "SERV_KIOSK"
        Me.CheckBox22.Text = "Kiosko  "
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(716, 812)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox23.TabIndex = 589
        Me.CheckBox23.Tag = "SERV_ATM"
        Me.CheckBox23.Text = "ATM"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(716, 829)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox25.TabIndex = 590
        Me.CheckBox25.Tag = "SERV_OTHER"
        Me.CheckBox25.Text = "Otros"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(626, 852)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox27.TabIndex = 592
        Me.CheckBox27.Tag = "SERV_TIRE_REPAIR"
        Me.CheckBox27.Text = "Rep Llantas"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(716, 846)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(59, 20)
        Me.CheckBox28.TabIndex = 593
        Me.CheckBox28.Tag = "SERV_TBA"
        Me.CheckBox28.Text = "TBA"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(626, 831)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(79, 20)
        Me.CheckBox29.TabIndex = 594
        Me.CheckBox29.Tag = "SERV_LUNCH_BAR"
        Me.CheckBox29.Text = "Café/Bar"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(626, 810)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(81, 20)
        Me.CheckBox30.TabIndex = 595
        Me.CheckBox30.Tag = "SERV_RESTAURANT"
        Me.CheckBox30.Text = "Restaurante"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel5.Controls.Add(Me.CheckBox44)
        Me.Panel5.Controls.Add(Me.TextBox73)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.Label79)
        Me.Panel5.Controls.Add(Me.Label77)
        Me.Panel5.Controls.Add(Me.Label74)
        Me.Panel5.Controls.Add(Me.TextBox70)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.TextBox69)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.TextBox61)
        Me.Panel5.Controls.Add(Me.CheckBox10)
        Me.Panel5.Controls.Add(Me.CheckBox26)
        Me.Panel5.Controls.Add(Me.CheckBox16)
        Me.Panel5.Controls.Add(Me.CheckBox17)
        Me.Panel5.Controls.Add(Me.CheckBox31)
        Me.Panel5.Controls.Add(Me.Label60)
        Me.Panel5.Controls.Add(Me.GroupBox13)
        Me.Panel5.Location = New System.Drawing.Point(623, 497)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(155, 287)
        Me.Panel5.TabIndex = 581
        '
        'CheckBox44
        '
        Me.CheckBox44.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(77, 149)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox44.TabIndex = 492
        Me.CheckBox44.Tag = "WSH_EN_CARPA"
        Me.CheckBox44.Text = "En Carpa"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(13, 265)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(116, 18)
        Me.CheckBox26.TabIndex = 591
        Me.CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        Me.CheckBox26.Text = "C.A. a camiones"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel4.Controls.Add(Me.Label65)
        Me.Panel4.Controls.Add(Me.Label94)
        Me.Panel4.Controls.Add(Me.Label72)
        Me.Panel4.Controls.Add(Me.TextBox68)
        Me.Panel4.Controls.Add(Me.Label67)
        Me.Panel4.Controls.Add(Me.TextBox64)
        Me.Panel4.Controls.Add(Me.CheckBox40)
        Me.Panel4.Controls.Add(Me.CheckBox39)
        Me.Panel4.Controls.Add(Me.CheckBox38)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.CheckBox37)
        Me.Panel4.Controls.Add(Me.CheckBox36)
        Me.Panel4.Controls.Add(Me.CheckBox35)
        Me.Panel4.Controls.Add(Me.TextBox62)
        Me.Panel4.Controls.Add(Me.CheckBox34)
        Me.Panel4.Controls.Add(Me.TextBox63)
        Me.Panel4.Controls.Add(Me.CheckBox33)
        Me.Panel4.Controls.Add(Me.CheckBox32)
        Me.Panel4.Location = New System.Drawing.Point(485, 499)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(138, 282)
        Me.Panel4.TabIndex = 580
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Gainsboro
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label117.Location = New System.Drawing.Point(503, 381)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(127, 16)
        Me.Label117.TabIndex = 545
        Me.Label117.Text = "Lugar de Pago"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(229, 506)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(52, 20)
        Me.Label64.TabIndex = 570
        Me.Label64.Text = "S/Techo"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(178, 506)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(52, 20)
        Me.Label70.TabIndex = 569
        Me.Label70.Text = "Techo"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(77, 506)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 20)
        Me.Label14.TabIndex = 567
        Me.Label14.Text = "Surtidor"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(129, 506)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 20)
        Me.Label15.TabIndex = 568
        Me.Label15.Text = "Manguer"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX52)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX44)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX45)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX46)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX51)
        Me.GroupBox2.Location = New System.Drawing.Point(502, 396)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(131, 71)
        Me.GroupBox2.TabIndex = 546
        Me.GroupBox2.TabStop = False
        '
        'RadioButtonDORVANEX52
        '
        Me.RadioButtonDORVANEX52.BCGfield = "PAYMENT_LOCATION"
        Me.RadioButtonDORVANEX52.Location = New System.Drawing.Point(4, 47)
        Me.RadioButtonDORVANEX52.Name = "RadioButtonDORVANEX52"
        Me.RadioButtonDORVANEX52.Size = New System.Drawing.Size(105, 25)
        Me.RadioButtonDORVANEX52.TabIndex = 482
        Me.RadioButtonDORVANEX52.TabStop = True
        Me.RadioButtonDORVANEX52.Tag = "4"
        Me.RadioButtonDORVANEX52.Text = "Pago Surtidor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButtonDORVANEX52.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX44
        '
        Me.RadioButtonDORVANEX44.AutoSize = True
        Me.RadioButtonDORVANEX44.BCGfield = "PAYMENT_LOCATION"
        Me.RadioButtonDORVANEX44.Location = New System.Drawing.Point(68, 14)
        Me.RadioButtonDORVANEX44.Name = "RadioButtonDORVANEX44"
        Me.RadioButtonDORVANEX44.Size = New System.Drawing.Size(58, 17)
        Me.RadioButtonDORVANEX44.TabIndex = 481
        Me.RadioButtonDORVANEX44.TabStop = True
        Me.RadioButtonDORVANEX44.Tag = "3"
        Me.RadioButtonDORVANEX44.Text = "Caseta"
        Me.RadioButtonDORVANEX44.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX45
        '
        Me.RadioButtonDORVANEX45.AutoSize = True
        Me.RadioButtonDORVANEX45.BCGfield = "PAYMENT_LOCATION"
        Me.RadioButtonDORVANEX45.Location = New System.Drawing.Point(68, 32)
        Me.RadioButtonDORVANEX45.Name = "RadioButtonDORVANEX45"
        Me.RadioButtonDORVANEX45.Size = New System.Drawing.Size(58, 17)
        Me.RadioButtonDORVANEX45.TabIndex = 480
        Me.RadioButtonDORVANEX45.TabStop = True
        Me.RadioButtonDORVANEX45.Tag = "2"
        Me.RadioButtonDORVANEX45.Text = "Tienda"
        Me.RadioButtonDORVANEX45.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX46
        '
        Me.RadioButtonDORVANEX46.AutoSize = True
        Me.RadioButtonDORVANEX46.BCGfield = "PAYMENT_LOCATION"
        Me.RadioButtonDORVANEX46.Location = New System.Drawing.Point(4, 31)
        Me.RadioButtonDORVANEX46.Name = "RadioButtonDORVANEX46"
        Me.RadioButtonDORVANEX46.Size = New System.Drawing.Size(41, 17)
        Me.RadioButtonDORVANEX46.TabIndex = 479
        Me.RadioButtonDORVANEX46.TabStop = True
        Me.RadioButtonDORVANEX46.Tag = "1"
        Me.RadioButtonDORVANEX46.Text = "Isla"
        Me.RadioButtonDORVANEX46.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX51
        '
        Me.RadioButtonDORVANEX51.AutoSize = True
        Me.RadioButtonDORVANEX51.BCGfield = "PAYMENT_LOCATION"
        Me.RadioButtonDORVANEX51.Location = New System.Drawing.Point(4, 12)
        Me.RadioButtonDORVANEX51.Name = "RadioButtonDORVANEX51"
        Me.RadioButtonDORVANEX51.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX51.TabIndex = 478
        Me.RadioButtonDORVANEX51.TabStop = True
        Me.RadioButtonDORVANEX51.Tag = "0"
        Me.RadioButtonDORVANEX51.Text = "<N/A>"
        Me.RadioButtonDORVANEX51.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Gainsboro
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(608, 295)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(69, 23)
        Me.Label41.TabIndex = 435
        Me.Label41.Text = "Horas Oper."
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(717, 296)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(32, 21)
        Me.Label90.TabIndex = 437
        Me.Label90.Text = "Sab"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(751, 295)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(32, 21)
        Me.Label91.TabIndex = 438
        Me.Label91.Text = "Dom"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox52.Location = New System.Drawing.Point(682, 318)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(32, 20)
        Me.TextBox52.TabIndex = 432
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox53.Location = New System.Drawing.Point(717, 318)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(32, 20)
        Me.TextBox53.TabIndex = 433
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(682, 296)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(32, 21)
        Me.Label89.TabIndex = 436
        Me.Label89.Text = "L-V"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox54.Location = New System.Drawing.Point(751, 318)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(32, 20)
        Me.TextBox54.TabIndex = 434
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(358, 524)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(31, 9)
        Me.Label116.TabIndex = 544
        Me.Label116.Text = "Precios"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label115.Location = New System.Drawing.Point(444, 435)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(31, 9)
        Me.Label115.TabIndex = 543
        Me.Label115.Text = "Precios"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(359, 435)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(31, 9)
        Me.Label114.TabIndex = 542
        Me.Label114.Text = "Precios"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel6.Controls.Add(Me.CheckBox42)
        Me.Panel6.Controls.Add(Me.CheckBox41)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.TextBox83)
        Me.Panel6.Controls.Add(Me.CheckBox21)
        Me.Panel6.Controls.Add(Me.Label84)
        Me.Panel6.Controls.Add(Me.Label83)
        Me.Panel6.Controls.Add(Me.Label82)
        Me.Panel6.Controls.Add(Me.Label81)
        Me.Panel6.Controls.Add(Me.TextBox78)
        Me.Panel6.Controls.Add(Me.TextBox76)
        Me.Panel6.Controls.Add(Me.TextBox75)
        Me.Panel6.Controls.Add(Me.Label80)
        Me.Panel6.Location = New System.Drawing.Point(484, 783)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(139, 146)
        Me.Panel6.TabIndex = 582
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel8.Controls.Add(Me.GroupBox12)
        Me.Panel8.Controls.Add(Me.CheckBox53)
        Me.Panel8.Controls.Add(Me.CheckBox52)
        Me.Panel8.Controls.Add(Me.CheckBox51)
        Me.Panel8.Controls.Add(Me.CheckBox50)
        Me.Panel8.Controls.Add(Me.CheckBox49)
        Me.Panel8.Controls.Add(Me.CheckBox48)
        Me.Panel8.Controls.Add(Me.Label19)
        Me.Panel8.Controls.Add(Me.CheckBox47)
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Controls.Add(Me.CheckBox9)
        Me.Panel8.Controls.Add(Me.GroupBox9)
        Me.Panel8.Controls.Add(Me.CheckBox24)
        Me.Panel8.Controls.Add(Me.CheckBox20)
        Me.Panel8.Controls.Add(Me.CheckBox18)
        Me.Panel8.Controls.Add(Me.CheckBox19)
        Me.Panel8.Controls.Add(Me.GroupBox11)
        Me.Panel8.Controls.Add(Me.Label102)
        Me.Panel8.Controls.Add(Me.TextBox8)
        Me.Panel8.Controls.Add(Me.TextBox9)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.TextBox86)
        Me.Panel8.Controls.Add(Me.TextBox84)
        Me.Panel8.Controls.Add(Me.TextBox27)
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.Label50)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.TextBox34)
        Me.Panel8.Controls.Add(Me.Label52)
        Me.Panel8.Controls.Add(Me.TextBox56)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Controls.Add(Me.CheckBox13)
        Me.Panel8.Controls.Add(Me.CheckBox14)
        Me.Panel8.Controls.Add(Me.CheckBox43)
        Me.Panel8.Controls.Add(Me.Label55)
        Me.Panel8.Controls.Add(Me.TextBox57)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Controls.Add(Me.Label71)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Controls.Add(Me.TextBox67)
        Me.Panel8.Controls.Add(Me.TextBox58)
        Me.Panel8.Controls.Add(Me.TextBox60)
        Me.Panel8.Controls.Add(Me.Label92)
        Me.Panel8.Controls.Add(Me.TextBox55)
        Me.Panel8.Location = New System.Drawing.Point(5, 582)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(481, 347)
        Me.Panel8.TabIndex = 586
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX68)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX69)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX70)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX71)
        Me.GroupBox12.Location = New System.Drawing.Point(176, 269)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(276, 33)
        Me.GroupBox12.TabIndex = 588
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Tamaño Gondolas"
        '
        'RadioButtonDORVANEX68
        '
        Me.RadioButtonDORVANEX68.AutoSize = True
        Me.RadioButtonDORVANEX68.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX68.Location = New System.Drawing.Point(208, 15)
        Me.RadioButtonDORVANEX68.Name = "RadioButtonDORVANEX68"
        Me.RadioButtonDORVANEX68.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonDORVANEX68.TabIndex = 481
        Me.RadioButtonDORVANEX68.TabStop = True
        Me.RadioButtonDORVANEX68.Tag = "3"
        Me.RadioButtonDORVANEX68.Text = "Grande"
        Me.RadioButtonDORVANEX68.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX69
        '
        Me.RadioButtonDORVANEX69.AutoSize = True
        Me.RadioButtonDORVANEX69.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX69.Location = New System.Drawing.Point(138, 15)
        Me.RadioButtonDORVANEX69.Name = "RadioButtonDORVANEX69"
        Me.RadioButtonDORVANEX69.Size = New System.Drawing.Size(66, 17)
        Me.RadioButtonDORVANEX69.TabIndex = 480
        Me.RadioButtonDORVANEX69.TabStop = True
        Me.RadioButtonDORVANEX69.Tag = "2"
        Me.RadioButtonDORVANEX69.Text = "Mediana"
        Me.RadioButtonDORVANEX69.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX70
        '
        Me.RadioButtonDORVANEX70.AutoSize = True
        Me.RadioButtonDORVANEX70.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX70.Location = New System.Drawing.Point(69, 15)
        Me.RadioButtonDORVANEX70.Name = "RadioButtonDORVANEX70"
        Me.RadioButtonDORVANEX70.Size = New System.Drawing.Size(68, 17)
        Me.RadioButtonDORVANEX70.TabIndex = 479
        Me.RadioButtonDORVANEX70.TabStop = True
        Me.RadioButtonDORVANEX70.Tag = "1"
        Me.RadioButtonDORVANEX70.Text = "Pequeña"
        Me.RadioButtonDORVANEX70.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX71
        '
        Me.RadioButtonDORVANEX71.AutoSize = True
        Me.RadioButtonDORVANEX71.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX71.Location = New System.Drawing.Point(5, 15)
        Me.RadioButtonDORVANEX71.Name = "RadioButtonDORVANEX71"
        Me.RadioButtonDORVANEX71.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX71.TabIndex = 478
        Me.RadioButtonDORVANEX71.TabStop = True
        Me.RadioButtonDORVANEX71.Tag = "0"
        Me.RadioButtonDORVANEX71.Text = "<N/A>"
        Me.RadioButtonDORVANEX71.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox53.Location = New System.Drawing.Point(342, 228)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox53.TabIndex = 587
        Me.CheckBox53.Tag = "CST_SANDWICH"
        Me.CheckBox53.Text = "Sandwich/Subs"
        Me.CheckBox53.UseVisualStyleBackColor = False
        '
        'CheckBox52
        '
        Me.CheckBox52.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(264, 251)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox52.TabIndex = 586
        Me.CheckBox52.Tag = "CST_OTHER"
        Me.CheckBox52.Text = "Otros"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(342, 205)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox51.TabIndex = 585
        Me.CheckBox51.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox51.Text = "Preparadas en sitio"
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(207, 161)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox50.TabIndex = 584
        Me.CheckBox50.Tag = "CST_UTILITY_PAYMENT"
        Me.CheckBox50.Text = "Pagos Utilities"
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(264, 228)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox49.TabIndex = 583
        Me.CheckBox49.Tag = "CST_HOT_DOGS"
        Me.CheckBox49.Text = "Hot Dogs"
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(190, 230)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox48.TabIndex = 582
        Me.CheckBox48.Tag = "CST_BURGERS"
        Me.CheckBox48.Text = "Burgers"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(188, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(279, 18)
        Me.Label19.TabIndex = 581
        Me.Label19.Text = "Comidas Rápidas"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(207, 122)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox47.TabIndex = 580
        Me.CheckBox47.Tag = "CST_LOTO"
        Me.CheckBox47.Text = "Billetes Loteria"
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX14)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 303)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(252, 38)
        Me.GroupBox4.TabIndex = 579
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Promociones"
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.AutoSize = True
        Me.RadioButtonDORVANEX2.BCGfield = "CST_PROMOTION_RATE"
        Me.RadioButtonDORVANEX2.CausesValidation = False
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(185, 15)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonDORVANEX2.TabIndex = 481
        Me.RadioButtonDORVANEX2.TabStop = True
        Me.RadioButtonDORVANEX2.Tag = "3"
        Me.RadioButtonDORVANEX2.Text = "Superior"
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.AutoSize = True
        Me.RadioButtonDORVANEX4.BCGfield = "CST_PROMOTION_RATE"
        Me.RadioButtonDORVANEX4.CausesValidation = False
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(118, 15)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(69, 17)
        Me.RadioButtonDORVANEX4.TabIndex = 480
        Me.RadioButtonDORVANEX4.TabStop = True
        Me.RadioButtonDORVANEX4.Tag = "2"
        Me.RadioButtonDORVANEX4.Text = "Promedio"
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.AutoSize = True
        Me.RadioButtonDORVANEX5.BCGfield = "CST_PROMOTION_RATE"
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(64, 15)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX5.TabIndex = 479
        Me.RadioButtonDORVANEX5.TabStop = True
        Me.RadioButtonDORVANEX5.Tag = "1"
        Me.RadioButtonDORVANEX5.Text = "Inferior"
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX14
        '
        Me.RadioButtonDORVANEX14.AutoSize = True
        Me.RadioButtonDORVANEX14.BCGfield = "CST_PROMOTION_RATE"
        Me.RadioButtonDORVANEX14.Location = New System.Drawing.Point(8, 15)
        Me.RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        Me.RadioButtonDORVANEX14.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX14.TabIndex = 478
        Me.RadioButtonDORVANEX14.TabStop = True
        Me.RadioButtonDORVANEX14.Tag = "0"
        Me.RadioButtonDORVANEX14.Text = "<N/A>"
        Me.RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(190, 251)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox9.TabIndex = 578
        Me.CheckBox9.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox9.Text = "Pollo "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX15)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX16)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX17)
        Me.GroupBox9.Location = New System.Drawing.Point(263, 301)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(202, 39)
        Me.GroupBox9.TabIndex = 491
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Café"
        '
        'RadioButtonDORVANEX15
        '
        Me.RadioButtonDORVANEX15.AutoSize = True
        Me.RadioButtonDORVANEX15.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX15.CausesValidation = False
        Me.RadioButtonDORVANEX15.Location = New System.Drawing.Point(134, 14)
        Me.RadioButtonDORVANEX15.Name = "RadioButtonDORVANEX15"
        Me.RadioButtonDORVANEX15.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX15.TabIndex = 480
        Me.RadioButtonDORVANEX15.TabStop = True
        Me.RadioButtonDORVANEX15.Tag = "2"
        Me.RadioButtonDORVANEX15.Text = "Barista"
        Me.RadioButtonDORVANEX15.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX16
        '
        Me.RadioButtonDORVANEX16.AutoSize = True
        Me.RadioButtonDORVANEX16.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX16.Location = New System.Drawing.Point(71, 15)
        Me.RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        Me.RadioButtonDORVANEX16.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonDORVANEX16.TabIndex = 479
        Me.RadioButtonDORVANEX16.TabStop = True
        Me.RadioButtonDORVANEX16.Tag = "1"
        Me.RadioButtonDORVANEX16.Text = "Clasico"
        Me.RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX17
        '
        Me.RadioButtonDORVANEX17.AutoSize = True
        Me.RadioButtonDORVANEX17.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX17.Location = New System.Drawing.Point(8, 15)
        Me.RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        Me.RadioButtonDORVANEX17.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX17.TabIndex = 478
        Me.RadioButtonDORVANEX17.TabStop = True
        Me.RadioButtonDORVANEX17.Tag = "0"
        Me.RadioButtonDORVANEX17.Text = "<N/A>"
        Me.RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(207, 66)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox24.TabIndex = 577
        Me.CheckBox24.Tag = "CST_BEER"
        Me.CheckBox24.Text = "Cervezas"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(207, 104)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox20.TabIndex = 576
        Me.CheckBox20.Tag = "CST_BAKERY"
        Me.CheckBox20.Text = "Panaderia"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        Me.CheckBox18.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(342, 251)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox18.TabIndex = 575
        Me.CheckBox18.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox18.Text = "Comidas Saludable"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(207, 142)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox19.TabIndex = 558
        Me.CheckBox19.Tag = "CST_CIGARRETES"
        Me.CheckBox19.Text = "Cigarrillos"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX18)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX62)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX63)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox11.Location = New System.Drawing.Point(349, 26)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(86, 156)
        Me.GroupBox11.TabIndex = 517
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Area M2"
        '
        'RadioButtonDORVANEX18
        '
        Me.RadioButtonDORVANEX18.AutoSize = True
        Me.RadioButtonDORVANEX18.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX18.Location = New System.Drawing.Point(12, 136)
        Me.RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        Me.RadioButtonDORVANEX18.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonDORVANEX18.TabIndex = 484
        Me.RadioButtonDORVANEX18.TabStop = True
        Me.RadioButtonDORVANEX18.Tag = "6"
        Me.RadioButtonDORVANEX18.Text = " > 201"
        Me.RadioButtonDORVANEX18.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX62
        '
        Me.RadioButtonDORVANEX62.AutoSize = True
        Me.RadioButtonDORVANEX62.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX62.Location = New System.Drawing.Point(12, 116)
        Me.RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        Me.RadioButtonDORVANEX62.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonDORVANEX62.TabIndex = 483
        Me.RadioButtonDORVANEX62.TabStop = True
        Me.RadioButtonDORVANEX62.Tag = "5"
        Me.RadioButtonDORVANEX62.Text = "161-200"
        Me.RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX63
        '
        Me.RadioButtonDORVANEX63.AutoSize = True
        Me.RadioButtonDORVANEX63.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX63.Location = New System.Drawing.Point(12, 96)
        Me.RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        Me.RadioButtonDORVANEX63.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonDORVANEX63.TabIndex = 482
        Me.RadioButtonDORVANEX63.TabStop = True
        Me.RadioButtonDORVANEX63.Tag = "4"
        Me.RadioButtonDORVANEX63.Text = "121-160"
        Me.RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.AutoSize = True
        Me.RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(12, 76)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(58, 17)
        Me.RadioButtonDORVANEX64.TabIndex = 481
        Me.RadioButtonDORVANEX64.TabStop = True
        Me.RadioButtonDORVANEX64.Tag = "3"
        Me.RadioButtonDORVANEX64.Text = "81-120"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.AutoSize = True
        Me.RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(12, 56)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonDORVANEX65.TabIndex = 480
        Me.RadioButtonDORVANEX65.TabStop = True
        Me.RadioButtonDORVANEX65.Tag = "2"
        Me.RadioButtonDORVANEX65.Text = " 41-80"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.AutoSize = True
        Me.RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(12, 36)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX66.TabIndex = 479
        Me.RadioButtonDORVANEX66.TabStop = True
        Me.RadioButtonDORVANEX66.Tag = "1"
        Me.RadioButtonDORVANEX66.Text = " < 40"
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.AutoSize = True
        Me.RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(12, 16)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX67.TabIndex = 478
        Me.RadioButtonDORVANEX67.TabStop = True
        Me.RadioButtonDORVANEX67.Tag = "0"
        Me.RadioButtonDORVANEX67.Text = "<N/A>"
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.LightYellow
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(110, 124)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(78, 79)
        Me.Label102.TabIndex = 516
        Me.Label102.Text = "0 <N/A>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 Inferior" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 Debajo Prom" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 Promedio " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 Mejor Prom" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 Superior"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(73, 118)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(25, 20)
        Me.TextBox8.TabIndex = 515
        Me.TextBox8.Tag = "#CST_INSIDE_APPEARANCE"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(73, 141)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(25, 20)
        Me.TextBox9.TabIndex = 514
        Me.TextBox9.Tag = "#CST_PED_RATE"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.LightYellow
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(10, 188)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(59, 18)
        Me.Label68.TabIndex = 439
        Me.Label68.Text = "Variedad"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 18)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(7, 259)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(116, 20)
        Me.Label66.TabIndex = 359
        Me.Label66.Text = "# Sillas"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox86.Location = New System.Drawing.Point(133, 260)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 357
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.Location = New System.Drawing.Point(68, 26)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(124, 20)
        Me.TextBox84.TabIndex = 356
        Me.TextBox84.Tag = "P3_BR_NAME"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox27.Location = New System.Drawing.Point(133, 237)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(30, 20)
        Me.TextBox27.TabIndex = 212
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(207, 25)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(109, 18)
        Me.Label85.TabIndex = 355
        Me.Label85.Text = "Productos Ofrecidos"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(6, 237)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(117, 18)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "# Estacionamientos"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(6, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(465, 18)
        Me.Label51.TabIndex = 218
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox34.Location = New System.Drawing.Point(133, 214)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 222
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(6, 214)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(118, 20)
        Me.Label52.TabIndex = 225
        Me.Label52.Text = "# Puertas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox56.Location = New System.Drawing.Point(34, 93)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 20)
        Me.TextBox56.TabIndex = 228
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(9, 74)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 18)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "Registradoras"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.LightYellow
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(10, 119)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(59, 18)
        Me.Label54.TabIndex = 235
        Me.Label54.Text = "Apariencia"
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(207, 84)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox13.TabIndex = 239
        Me.CheckBox13.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox13.Text = "Licor / Vino        "
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(190, 205)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(137, 17)
        Me.CheckBox14.TabIndex = 242
        Me.CheckBox14.Tag = "CST_FF_MODULE"
        Me.CheckBox14.Text = "Modulo Comidas Ráp."
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(207, 47)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox43.TabIndex = 245
        Me.CheckBox43.Tag = "CST_HOT_DRINKS"
        Me.CheckBox43.Text = "Bebidas Caliente"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(7, 283)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(117, 18)
        Me.Label55.TabIndex = 248
        Me.Label55.Text = "# Tramos Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox57.Location = New System.Drawing.Point(133, 282)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(30, 20)
        Me.TextBox57.TabIndex = 252
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightYellow
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(10, 143)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(59, 18)
        Me.Label57.TabIndex = 260
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(8, 50)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(59, 18)
        Me.Label71.TabIndex = 335
        Me.Label71.Text = "Ventas/M"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.LightYellow
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(10, 165)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(59, 18)
        Me.Label58.TabIndex = 262
        Me.Label58.Text = "Precios"
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox67.Location = New System.Drawing.Point(68, 49)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(57, 20)
        Me.TextBox67.TabIndex = 334
        Me.TextBox67.Tag = "#P3_VOL"
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox58.Location = New System.Drawing.Point(73, 187)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(25, 20)
        Me.TextBox58.TabIndex = 263
        Me.TextBox58.Tag = "#CST_MERCH_RATE"
        Me.TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox60.Location = New System.Drawing.Point(73, 164)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(25, 20)
        Me.TextBox60.TabIndex = 270
        Me.TextBox60.Tag = "#CST_PRICE_RATE"
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(89, 75)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(74, 18)
        Me.Label92.TabIndex = 404
        Me.Label92.Text = "Horas Tienda"
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox55.Location = New System.Drawing.Point(111, 94)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(32, 20)
        Me.TextBox55.TabIndex = 394
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.gbTipoOperacion)
        Me.Panel2.Controls.Add(Me.TextBox44)
        Me.Panel2.Controls.Add(Me.Label76)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.Label69)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.Label63)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.TextBox43)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.TextBox10)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(5, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(425, 160)
        Me.Panel2.TabIndex = 597
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(59, 130)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(362, 25)
        Me.TextBox2.TabIndex = 576
        Me.TextBox2.Tag = "ADDRESS"
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 17)
        Me.Label4.TabIndex = 575
        Me.Label4.Text = "Dirección"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbTipoOperacion
        '
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX8)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX9)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX10)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX11)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX12)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX13)
        Me.gbTipoOperacion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbTipoOperacion.Location = New System.Drawing.Point(269, 4)
        Me.gbTipoOperacion.Name = "gbTipoOperacion"
        Me.gbTipoOperacion.Size = New System.Drawing.Size(149, 81)
        Me.gbTipoOperacion.TabIndex = 485
        Me.gbTipoOperacion.TabStop = False
        Me.gbTipoOperacion.Text = "Tipo de Operación"
        '
        'RadioButtonDORVANEX8
        '
        Me.RadioButtonDORVANEX8.AutoSize = True
        Me.RadioButtonDORVANEX8.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX8.Location = New System.Drawing.Point(5, 60)
        Me.RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        Me.RadioButtonDORVANEX8.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonDORVANEX8.TabIndex = 484
        Me.RadioButtonDORVANEX8.TabStop = True
        Me.RadioButtonDORVANEX8.Tag = "6"
        Me.RadioButtonDORVANEX8.Text = "U Const"
        Me.RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX9
        '
        Me.RadioButtonDORVANEX9.AutoSize = True
        Me.RadioButtonDORVANEX9.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX9.Location = New System.Drawing.Point(68, 62)
        Me.RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        Me.RadioButtonDORVANEX9.Size = New System.Drawing.Size(68, 17)
        Me.RadioButtonDORVANEX9.TabIndex = 483
        Me.RadioButtonDORVANEX9.TabStop = True
        Me.RadioButtonDORVANEX9.Tag = "5"
        Me.RadioButtonDORVANEX9.Text = "CLOSED"
        Me.RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX10
        '
        Me.RadioButtonDORVANEX10.AutoSize = True
        Me.RadioButtonDORVANEX10.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX10.Location = New System.Drawing.Point(68, 39)
        Me.RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        Me.RadioButtonDORVANEX10.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonDORVANEX10.TabIndex = 482
        Me.RadioButtonDORVANEX10.TabStop = True
        Me.RadioButtonDORVANEX10.Tag = "4"
        Me.RadioButtonDORVANEX10.Text = "OTHER"
        Me.RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX11
        '
        Me.RadioButtonDORVANEX11.AutoSize = True
        Me.RadioButtonDORVANEX11.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX11.Location = New System.Drawing.Point(68, 18)
        Me.RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        Me.RadioButtonDORVANEX11.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX11.TabIndex = 481
        Me.RadioButtonDORVANEX11.TabStop = True
        Me.RadioButtonDORVANEX11.Tag = "3"
        Me.RadioButtonDORVANEX11.Text = "DODO"
        Me.RadioButtonDORVANEX11.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX12
        '
        Me.RadioButtonDORVANEX12.AutoSize = True
        Me.RadioButtonDORVANEX12.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX12.Location = New System.Drawing.Point(6, 39)
        Me.RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        Me.RadioButtonDORVANEX12.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonDORVANEX12.TabIndex = 480
        Me.RadioButtonDORVANEX12.TabStop = True
        Me.RadioButtonDORVANEX12.Tag = "2"
        Me.RadioButtonDORVANEX12.Text = "COCO"
        Me.RadioButtonDORVANEX12.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX13
        '
        Me.RadioButtonDORVANEX13.AutoSize = True
        Me.RadioButtonDORVANEX13.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX13.Location = New System.Drawing.Point(6, 18)
        Me.RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        Me.RadioButtonDORVANEX13.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonDORVANEX13.TabIndex = 479
        Me.RadioButtonDORVANEX13.TabStop = True
        Me.RadioButtonDORVANEX13.Tag = "1"
        Me.RadioButtonDORVANEX13.Text = "CODO"
        Me.RadioButtonDORVANEX13.UseVisualStyleBackColor = True
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(81, 32)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(183, 20)
        Me.TextBox44.TabIndex = 564
        Me.TextBox44.Tag = "Suburb"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(276, 113)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(44, 13)
        Me.Label76.TabIndex = 574
        Me.Label76.Text = "DSL FP"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(323, 110)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(97, 20)
        Me.TextBox46.TabIndex = 573
        Me.TextBox46.Tag = "lonx_num"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(274, 91)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 13)
        Me.Label69.TabIndex = 572
        Me.Label69.Text = "GAS FP:"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(323, 88)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(97, 20)
        Me.TextBox45.TabIndex = 571
        Me.TextBox45.Tag = "laty_num"
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(133, 11)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(105, 13)
        Me.Label63.TabIndex = 566
        Me.Label63.Tag = "Encuestador"
        Me.Label63.Text = "Fecha ____/______"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(30, 35)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 565
        Me.Label38.Text = "CRE ID"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(81, 106)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(184, 20)
        Me.TextBox43.TabIndex = 563
        Me.TextBox43.Tag = "Municipio"
        '
        'Label35
        '
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(19, 109)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 561
        Me.Label35.Text = "Municipio"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(47, 5)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(65, 20)
        Me.TextBox10.TabIndex = 519
        Me.TextBox10.Tag = "OUTL_ID"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 518
        Me.Label5.Text = "DORVANEX ID"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(80, 81)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(184, 20)
        Me.TextBox1.TabIndex = 167
        Me.TextBox1.Tag = "P1_BR_NAME"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(31, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Bandera"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(81, 57)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(183, 20)
        Me.TextBox7.TabIndex = 172
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(9, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 171
        Me.Label8.Text = "Nombre EDS"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(430, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(351, 288)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 596
        Me.PictureBox3.TabStop = False
        '
        'PrintDocument2
        '
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Document = Me.PrintDocument1
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog2.Visible = False
        '
        'frm1P_SinGNV_PR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(786, 1020)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frm1P_SinGNV_PR"
        Me.Text = "Ficha Técnica"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbTipoOperacion.ResumeLayout(False)
        Me.gbTipoOperacion.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
