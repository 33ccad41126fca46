Partial Class frmOnePAGERprint2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmOnePAGERprint2))
        PrintDialog1 = New PrintDialog()
        PageSetupDialog1 = New PageSetupDialog()
        PrintPreviewDialog1 = New PrintPreviewDialog()
        PrintDocument1 = New Printing.PrintDocument()
        MenuStrip1 = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        PrintToolStripMenuItem = New ToolStripMenuItem()
        PrintPreviewToolStripMenuItem = New ToolStripMenuItem()
        PageSetupToolStripMenuItem = New ToolStripMenuItem()
        PPControlToolStripMenuItem = New ToolStripMenuItem()
        CopyClipboardToolStripMenuItem = New ToolStripMenuItem()
        PrintAllToolStripMenuItem = New ToolStripMenuItem()
        PrintAllASToolStripMenuItem = New ToolStripMenuItem()
        PrintAllEmptyToolStripMenuItem = New ToolStripMenuItem()
        ToolTip1 = New ToolTip(components)
        Label73 = New Label()
        ShapeContainer1 = New PowerPacks.ShapeContainer()
        RectangleShape4 = New PowerPacks.RectangleShape()
        RectangleShape8 = New PowerPacks.RectangleShape()
        RectangleShape10 = New PowerPacks.RectangleShape()
        RectangleShape6 = New PowerPacks.RectangleShape()
        RectangleShape7 = New PowerPacks.RectangleShape()
        RectangleShape3 = New PowerPacks.RectangleShape()
        RectangleShape2 = New PowerPacks.RectangleShape()
        RectangleShape1 = New PowerPacks.RectangleShape()
        GroupBox6 = New GroupBox()
        RadioButtonDORVANEX43 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX27 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX28 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX29 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX33 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX34 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX35 = New RadioButtonDORVANEX()
        GroupBox15 = New GroupBox()
        RadioButtonDORVANEX79 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX72 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX80 = New RadioButtonDORVANEX()
        GroupBox13 = New GroupBox()
        RadioButtonDORVANEX73 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX74 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX75 = New RadioButtonDORVANEX()
        GroupBox10 = New GroupBox()
        RadioButtonDORVANEX61 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX58 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX59 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX60 = New RadioButtonDORVANEX()
        Label14 = New Label()
        Label15 = New Label()
        Label21 = New Label()
        CheckBox3 = New CheckBox()
        CheckBox4 = New CheckBox()
        CheckBox2 = New CheckBox()
        Label23 = New Label()
        Label62 = New Label()
        Label13 = New Label()
        Label49 = New Label()
        Label87 = New Label()
        Label88 = New Label()
        TextBox52 = New TextBox()
        TextBox53 = New TextBox()
        TextBox54 = New TextBox()
        TextBox55 = New TextBox()
        Label41 = New Label()
        Label89 = New Label()
        Label90 = New Label()
        Label91 = New Label()
        Label92 = New Label()
        Label8 = New Label()
        TextBox7 = New TextBox()
        TextBox6 = New TextBox()
        Label6 = New Label()
        TextBox5 = New TextBox()
        TextBox4 = New TextBox()
        Label4 = New Label()
        TextBox3 = New TextBox()
        Label100 = New Label()
        Label3 = New Label()
        Label103 = New Label()
        TextBox2 = New TextBox()
        CheckBox47 = New CheckBox()
        Label2 = New Label()
        Label1 = New Label()
        PictureBox1 = New PictureBox()
        TextBox1 = New TextBox()
        txtcomme = New TextBox()
        Label35 = New Label()
        Label37 = New Label()
        Label34 = New Label()
        Label38 = New Label()
        Label33 = New Label()
        TextBox48 = New TextBox()
        Label32 = New Label()
        TextBox49 = New TextBox()
        Label31 = New Label()
        TextBox50 = New TextBox()
        CheckBox18 = New CheckBox()
        TextBox43 = New TextBox()
        TextBox44 = New TextBox()
        TextBox45 = New TextBox()
        TextBox46 = New TextBox()
        Label43 = New Label()
        TextBox47 = New TextBox()
        Label44 = New Label()
        Label30 = New Label()
        Label29 = New Label()
        Label28 = New Label()
        CheckBox12 = New CheckBox()
        CheckBox15 = New CheckBox()
        CheckBox11 = New CheckBox()
        TextBox42 = New TextBox()
        CheckBox8 = New CheckBox()
        TextBox41 = New TextBox()
        CheckBox7 = New CheckBox()
        CheckBox6 = New CheckBox()
        CheckBox5 = New CheckBox()
        CheckBox1 = New CheckBox()
        TextBox35 = New TextBox()
        TextBox36 = New TextBox()
        TextBox37 = New TextBox()
        TextBox38 = New TextBox()
        TextBox39 = New TextBox()
        TextBox40 = New TextBox()
        Label7 = New Label()
        TextBox28 = New TextBox()
        TextBox29 = New TextBox()
        TextBox30 = New TextBox()
        TextBox31 = New TextBox()
        TextBox32 = New TextBox()
        TextBox33 = New TextBox()
        TextBox20 = New TextBox()
        TextBox21 = New TextBox()
        TextBox22 = New TextBox()
        TextBox23 = New TextBox()
        TextBox24 = New TextBox()
        Label97 = New Label()
        TextBox25 = New TextBox()
        TextBox26 = New TextBox()
        Label26 = New Label()
        Label24 = New Label()
        TextBox19 = New TextBox()
        TextBox18 = New TextBox()
        TextBox17 = New TextBox()
        TextBox16 = New TextBox()
        TextBox15 = New TextBox()
        CheckBox45 = New CheckBox()
        TextBox14 = New TextBox()
        CheckBox46 = New CheckBox()
        TextBox13 = New TextBox()
        TextBox85 = New TextBox()
        Label98 = New Label()
        Label22 = New Label()
        CheckBox30 = New CheckBox()
        CheckBox29 = New CheckBox()
        CheckBox28 = New CheckBox()
        Label80 = New Label()
        CheckBox27 = New CheckBox()
        TextBox75 = New TextBox()
        CheckBox26 = New CheckBox()
        TextBox76 = New TextBox()
        CheckBox25 = New CheckBox()
        TextBox78 = New TextBox()
        CheckBox23 = New CheckBox()
        Label81 = New Label()
        CheckBox22 = New CheckBox()
        Label82 = New Label()
        Label42 = New Label()
        Label83 = New Label()
        Label84 = New Label()
        CheckBox21 = New CheckBox()
        Label99 = New Label()
        TextBox82 = New TextBox()
        TextBox81 = New TextBox()
        TextBox83 = New TextBox()
        Label39 = New Label()
        CheckBox32 = New CheckBox()
        CheckBox33 = New CheckBox()
        TextBox63 = New TextBox()
        CheckBox34 = New CheckBox()
        TextBox62 = New TextBox()
        CheckBox35 = New CheckBox()
        CheckBox36 = New CheckBox()
        CheckBox37 = New CheckBox()
        Label25 = New Label()
        CheckBox38 = New CheckBox()
        Label60 = New Label()
        CheckBox39 = New CheckBox()
        CheckBox31 = New CheckBox()
        CheckBox40 = New CheckBox()
        CheckBox17 = New CheckBox()
        Label65 = New Label()
        CheckBox16 = New CheckBox()
        TextBox64 = New TextBox()
        CheckBox10 = New CheckBox()
        Label67 = New Label()
        TextBox61 = New TextBox()
        TextBox65 = New TextBox()
        Label59 = New Label()
        TextBox60 = New TextBox()
        TextBox66 = New TextBox()
        TextBox59 = New TextBox()
        TextBox58 = New TextBox()
        TextBox67 = New TextBox()
        Label58 = New Label()
        Label71 = New Label()
        Label57 = New Label()
        TextBox68 = New TextBox()
        Label72 = New Label()
        TextBox69 = New TextBox()
        TextBox57 = New TextBox()
        Label55 = New Label()
        TextBox70 = New TextBox()
        CheckBox14 = New CheckBox()
        Label74 = New Label()
        CheckBox13 = New CheckBox()
        TextBox71 = New TextBox()
        CheckBox9 = New CheckBox()
        Label54 = New Label()
        Label53 = New Label()
        TextBox56 = New TextBox()
        Label76 = New Label()
        Label52 = New Label()
        Label77 = New Label()
        TextBox34 = New TextBox()
        Label78 = New Label()
        Label79 = New Label()
        Label50 = New Label()
        Label85 = New Label()
        TextBox27 = New TextBox()
        TextBox84 = New TextBox()
        TextBox86 = New TextBox()
        Label19 = New Label()
        Label66 = New Label()
        Label11 = New Label()
        Label61 = New Label()
        PrintPreviewControl1 = New PrintPreviewControl()
        TextBox72 = New TextBox()
        TextBox73 = New TextBox()
        TextBox74 = New TextBox()
        Label27 = New Label()
        Label36 = New Label()
        CheckBox41 = New CheckBox()
        CheckBox42 = New CheckBox()
        Label63 = New Label()
        Label64 = New Label()
        Label68 = New Label()
        Label109 = New Label()
        TextBox79 = New TextBox()
        Label70 = New Label()
        GroupBox1 = New GroupBox()
        Label45 = New Label()
        Label40 = New Label()
        TextBox51 = New TextBox()
        TextBox12 = New TextBox()
        gbTipoOperacion = New GroupBox()
        RadioButtonDORVANEX8 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX9 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX10 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX11 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX12 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX13 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX14 = New RadioButtonDORVANEX()
        GroupBox3 = New GroupBox()
        RadioButtonDORVANEX16 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX17 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX18 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX19 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX20 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX21 = New RadioButtonDORVANEX()
        GroupBox5 = New GroupBox()
        RadioButtonDORVANEX30 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX31 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX32 = New RadioButtonDORVANEX()
        TextBox88 = New TextBox()
        TextBox89 = New TextBox()
        TextBox90 = New TextBox()
        TextBox91 = New TextBox()
        TextBox92 = New TextBox()
        TextBox93 = New TextBox()
        Label9 = New Label()
        TextBox9 = New TextBox()
        TextBox8 = New TextBox()
        Label102 = New Label()
        GroupBox11 = New GroupBox()
        RadioButtonDORVANEX62 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX63 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX64 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX65 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX66 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX67 = New RadioButtonDORVANEX()
        GroupBox12 = New GroupBox()
        RadioButtonDORVANEX68 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX69 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX70 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX71 = New RadioButtonDORVANEX()
        GroupBox14 = New GroupBox()
        RadioButtonDORVANEX77 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX76 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX78 = New RadioButtonDORVANEX()
        Label5 = New Label()
        TextBox10 = New TextBox()
        Label48 = New Label()
        Label18 = New Label()
        Label17 = New Label()
        Label46 = New Label()
        Label16 = New Label()
        Label47 = New Label()
        Label10 = New Label()
        Label56 = New Label()
        TextBox11 = New TextBox()
        Label20 = New Label()
        GroupBox7 = New GroupBox()
        RadioButtonDORVANEX42 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX36 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX37 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX38 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX39 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX40 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX41 = New RadioButtonDORVANEX()
        Label75 = New Label()
        Label86 = New Label()
        Label94 = New Label()
        Label95 = New Label()
        Label96 = New Label()
        Label12 = New Label()
        Label101 = New Label()
        Label104 = New Label()
        Label105 = New Label()
        Label106 = New Label()
        Label107 = New Label()
        Label108 = New Label()
        Label110 = New Label()
        Label111 = New Label()
        Label112 = New Label()
        Label113 = New Label()
        Panel1 = New Panel()
        Label118 = New Label()
        TextBox94 = New TextBox()
        PictureBox2 = New PictureBox()
        Label117 = New Label()
        TextBox87 = New TextBox()
        Label93 = New Label()
        TextBox80 = New TextBox()
        CheckBox49 = New CheckBox()
        CheckBox50 = New CheckBox()
        Label69 = New Label()
        CheckBox51 = New CheckBox()
        CheckBox48 = New CheckBox()
        CheckBox44 = New CheckBox()
        CheckBox43 = New CheckBox()
        Label116 = New Label()
        Label115 = New Label()
        Label114 = New Label()
        Label51 = New Label()
        GroupBox16 = New GroupBox()
        RadioButtonDORVANEX53 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX81 = New RadioButtonDORVANEX()
        RadioButtonDORVANEX82 = New RadioButtonDORVANEX()
        MenuStrip1.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox15.SuspendLayout()
        GroupBox13.SuspendLayout()
        GroupBox10.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        gbTipoOperacion.SuspendLayout()
        GroupBox3.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox11.SuspendLayout()
        GroupBox12.SuspendLayout()
        GroupBox14.SuspendLayout()
        GroupBox7.SuspendLayout()
        Panel1.SuspendLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        GroupBox16.SuspendLayout()
        SuspendLayout()
        ' 
        ' PrintDialog1
        ' 
        PrintDialog1.UseEXDialog = True
        ' 
        ' PrintPreviewDialog1
        ' 
        PrintPreviewDialog1.AutoScrollMargin = New Size(0, 0)
        PrintPreviewDialog1.AutoScrollMinSize = New Size(0, 0)
        PrintPreviewDialog1.ClientSize = New Size(400, 300)
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Enabled = True
        PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), Icon)
        PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        PrintPreviewDialog1.Visible = False
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(799, 24)
        MenuStrip1.TabIndex = 424
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PrintToolStripMenuItem, PrintPreviewToolStripMenuItem, PageSetupToolStripMenuItem, PPControlToolStripMenuItem, CopyClipboardToolStripMenuItem, PrintAllToolStripMenuItem, PrintAllASToolStripMenuItem, PrintAllEmptyToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(37, 20)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' PrintToolStripMenuItem
        ' 
        PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        PrintToolStripMenuItem.Size = New Size(199, 22)
        PrintToolStripMenuItem.Text = "Print"
        ' 
        ' PrintPreviewToolStripMenuItem
        ' 
        PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        PrintPreviewToolStripMenuItem.Size = New Size(199, 22)
        PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        ' 
        ' PageSetupToolStripMenuItem
        ' 
        PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        PageSetupToolStripMenuItem.Size = New Size(199, 22)
        PageSetupToolStripMenuItem.Text = "PageSetup"
        ' 
        ' PPControlToolStripMenuItem
        ' 
        PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        PPControlToolStripMenuItem.Size = New Size(199, 22)
        PPControlToolStripMenuItem.Text = "PPControl"
        PPControlToolStripMenuItem.Visible = False
        ' 
        ' CopyClipboardToolStripMenuItem
        ' 
        CopyClipboardToolStripMenuItem.Name = "CopyClipboardToolStripMenuItem"
        CopyClipboardToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.C), Keys)
        CopyClipboardToolStripMenuItem.Size = New Size(199, 22)
        CopyClipboardToolStripMenuItem.Text = "Copy Clipboard"
        ' 
        ' PrintAllToolStripMenuItem
        ' 
        PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        PrintAllToolStripMenuItem.Size = New Size(199, 22)
        PrintAllToolStripMenuItem.Text = "Print All "
        ' 
        ' PrintAllASToolStripMenuItem
        ' 
        PrintAllASToolStripMenuItem.Name = "PrintAllASToolStripMenuItem"
        PrintAllASToolStripMenuItem.Size = New Size(199, 22)
        PrintAllASToolStripMenuItem.Text = "Print All AS"
        ' 
        ' PrintAllEmptyToolStripMenuItem
        ' 
        PrintAllEmptyToolStripMenuItem.Name = "PrintAllEmptyToolStripMenuItem"
        PrintAllEmptyToolStripMenuItem.Size = New Size(199, 22)
        PrintAllEmptyToolStripMenuItem.Text = "Print All empty"
        ' 
        ' Label73
        ' 
        Label73.BorderStyle = BorderStyle.FixedSingle
        Label73.ImeMode = ImeMode.NoControl
        Label73.Location = New Point(329, 709)
        Label73.Name = "Label73"
        Label73.Size = New Size(68, 18)
        Label73.TabIndex = 339
        Label73.Text = "#Lav/Mes"
        ToolTip1.SetToolTip(Label73, "# Lavados Mensuales")
        ' 
        ' ShapeContainer1
        ' 
        ShapeContainer1.Location = New Point(0, 0)
        ShapeContainer1.Margin = New Padding(0)
        ShapeContainer1.Name = "ShapeContainer1"
        ShapeContainer1.Shapes.AddRange(New PowerPacks.Shape() {RectangleShape4, RectangleShape8, RectangleShape10, RectangleShape6, RectangleShape7, RectangleShape3, RectangleShape2, RectangleShape1})
        ShapeContainer1.Size = New Size(779, 1139)
        ShapeContainer1.TabIndex = 531
        ShapeContainer1.TabStop = False
        ' 
        ' RectangleShape4
        ' 
        RectangleShape4.Location = New Point(621, 159)
        RectangleShape4.Name = "RectangleShape4"
        RectangleShape4.Size = New Size(149, 801)
        ' 
        ' RectangleShape8
        ' 
        RectangleShape8.Location = New Point(621, 330)
        RectangleShape8.Name = "RectangleShape8"
        RectangleShape8.Size = New Size(149, 64)
        ' 
        ' RectangleShape10
        ' 
        RectangleShape10.Location = New Point(4, 565)
        RectangleShape10.Name = "RectangleShape10"
        RectangleShape10.Size = New Size(604, 31)
        ' 
        ' RectangleShape6
        ' 
        RectangleShape6.Location = New Point(4, 482)
        RectangleShape6.Name = "RectangleShape6"
        RectangleShape6.Size = New Size(604, 83)
        ' 
        ' RectangleShape7
        ' 
        RectangleShape7.Location = New Point(4, 360)
        RectangleShape7.Name = "RectangleShape7"
        RectangleShape7.Size = New Size(604, 122)
        ' 
        ' RectangleShape3
        ' 
        RectangleShape3.Location = New Point(485, 598)
        RectangleShape3.Name = "RectangleShape3"
        RectangleShape3.Size = New Size(126, 365)
        ' 
        ' RectangleShape2
        ' 
        RectangleShape2.Location = New Point(323, 599)
        RectangleShape2.Name = "RectangleShape2"
        RectangleShape2.Size = New Size(156, 364)
        ' 
        ' RectangleShape1
        ' 
        RectangleShape1.Location = New Point(6, 599)
        RectangleShape1.Name = "RectangleShape1"
        RectangleShape1.Size = New Size(311, 364)
        ' 
        ' GroupBox6
        ' 
        GroupBox6.Controls.Add(RadioButtonDORVANEX43)
        GroupBox6.Controls.Add(RadioButtonDORVANEX27)
        GroupBox6.Controls.Add(RadioButtonDORVANEX28)
        GroupBox6.Controls.Add(RadioButtonDORVANEX29)
        GroupBox6.Controls.Add(RadioButtonDORVANEX33)
        GroupBox6.Controls.Add(RadioButtonDORVANEX34)
        GroupBox6.Controls.Add(RadioButtonDORVANEX35)
        GroupBox6.Location = New Point(628, 187)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New Size(27, 139)
        GroupBox6.TabIndex = 523
        GroupBox6.TabStop = False
        ' 
        ' RadioButtonDORVANEX43
        ' 
        RadioButtonDORVANEX43.AutoSize = True
        RadioButtonDORVANEX43.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX43.Location = New Point(9, 122)
        RadioButtonDORVANEX43.Name = "RadioButtonDORVANEX43"
        RadioButtonDORVANEX43.Size = New Size(28, 17)
        RadioButtonDORVANEX43.TabIndex = 484
        RadioButtonDORVANEX43.Tag = "6"
        RadioButtonDORVANEX43.Text = " "
        RadioButtonDORVANEX43.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX27
        ' 
        RadioButtonDORVANEX27.AutoSize = True
        RadioButtonDORVANEX27.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX27.Location = New Point(9, 103)
        RadioButtonDORVANEX27.Name = "RadioButtonDORVANEX27"
        RadioButtonDORVANEX27.Size = New Size(28, 17)
        RadioButtonDORVANEX27.TabIndex = 483
        RadioButtonDORVANEX27.TabStop = True
        RadioButtonDORVANEX27.Tag = "5"
        RadioButtonDORVANEX27.Text = " "
        RadioButtonDORVANEX27.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX28
        ' 
        RadioButtonDORVANEX28.AutoSize = True
        RadioButtonDORVANEX28.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX28.Location = New Point(9, 84)
        RadioButtonDORVANEX28.Name = "RadioButtonDORVANEX28"
        RadioButtonDORVANEX28.Size = New Size(28, 17)
        RadioButtonDORVANEX28.TabIndex = 482
        RadioButtonDORVANEX28.TabStop = True
        RadioButtonDORVANEX28.Tag = "4"
        RadioButtonDORVANEX28.Text = " "
        RadioButtonDORVANEX28.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX29
        ' 
        RadioButtonDORVANEX29.AutoSize = True
        RadioButtonDORVANEX29.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX29.Location = New Point(9, 65)
        RadioButtonDORVANEX29.Name = "RadioButtonDORVANEX29"
        RadioButtonDORVANEX29.Size = New Size(28, 17)
        RadioButtonDORVANEX29.TabIndex = 481
        RadioButtonDORVANEX29.TabStop = True
        RadioButtonDORVANEX29.Tag = "3"
        RadioButtonDORVANEX29.Text = " "
        RadioButtonDORVANEX29.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX33
        ' 
        RadioButtonDORVANEX33.AutoSize = True
        RadioButtonDORVANEX33.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX33.Location = New Point(9, 46)
        RadioButtonDORVANEX33.Name = "RadioButtonDORVANEX33"
        RadioButtonDORVANEX33.Size = New Size(28, 17)
        RadioButtonDORVANEX33.TabIndex = 480
        RadioButtonDORVANEX33.TabStop = True
        RadioButtonDORVANEX33.Tag = "2"
        RadioButtonDORVANEX33.Text = " "
        RadioButtonDORVANEX33.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX34
        ' 
        RadioButtonDORVANEX34.AutoSize = True
        RadioButtonDORVANEX34.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX34.Location = New Point(9, 27)
        RadioButtonDORVANEX34.Name = "RadioButtonDORVANEX34"
        RadioButtonDORVANEX34.Size = New Size(28, 17)
        RadioButtonDORVANEX34.TabIndex = 479
        RadioButtonDORVANEX34.TabStop = True
        RadioButtonDORVANEX34.Tag = "1"
        RadioButtonDORVANEX34.Text = " "
        RadioButtonDORVANEX34.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX35
        ' 
        RadioButtonDORVANEX35.AutoSize = True
        RadioButtonDORVANEX35.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX35.Location = New Point(9, 8)
        RadioButtonDORVANEX35.Name = "RadioButtonDORVANEX35"
        RadioButtonDORVANEX35.Size = New Size(28, 17)
        RadioButtonDORVANEX35.TabIndex = 478
        RadioButtonDORVANEX35.TabStop = True
        RadioButtonDORVANEX35.Tag = "0"
        RadioButtonDORVANEX35.Text = " "
        RadioButtonDORVANEX35.UseVisualStyleBackColor = True
        ' 
        ' GroupBox15
        ' 
        GroupBox15.Controls.Add(RadioButtonDORVANEX79)
        GroupBox15.Controls.Add(RadioButtonDORVANEX72)
        GroupBox15.Controls.Add(RadioButtonDORVANEX80)
        GroupBox15.Location = New Point(278, 214)
        GroupBox15.Name = "GroupBox15"
        GroupBox15.Size = New Size(126, 36)
        GroupBox15.TabIndex = 492
        GroupBox15.TabStop = False
        ' 
        ' RadioButtonDORVANEX79
        ' 
        RadioButtonDORVANEX79.AutoSize = True
        RadioButtonDORVANEX79.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX79.Location = New Point(83, 11)
        RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        RadioButtonDORVANEX79.Size = New Size(41, 17)
        RadioButtonDORVANEX79.TabIndex = 479
        RadioButtonDORVANEX79.TabStop = True
        RadioButtonDORVANEX79.Tag = "2"
        RadioButtonDORVANEX79.Text = "Tot"
        RadioButtonDORVANEX79.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX72
        ' 
        RadioButtonDORVANEX72.AutoSize = True
        RadioButtonDORVANEX72.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX72.Location = New Point(41, 11)
        RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        RadioButtonDORVANEX72.Size = New Size(41, 17)
        RadioButtonDORVANEX72.TabIndex = 480
        RadioButtonDORVANEX72.TabStop = True
        RadioButtonDORVANEX72.Tag = "3"
        RadioButtonDORVANEX72.Text = "Par"
        RadioButtonDORVANEX72.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX80
        ' 
        RadioButtonDORVANEX80.AutoSize = True
        RadioButtonDORVANEX80.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX80.Location = New Point(3, 11)
        RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        RadioButtonDORVANEX80.Size = New Size(40, 17)
        RadioButtonDORVANEX80.TabIndex = 478
        RadioButtonDORVANEX80.TabStop = True
        RadioButtonDORVANEX80.Tag = "1"
        RadioButtonDORVANEX80.Text = "Sin"
        RadioButtonDORVANEX80.UseVisualStyleBackColor = True
        ' 
        ' GroupBox13
        ' 
        GroupBox13.Controls.Add(RadioButtonDORVANEX73)
        GroupBox13.Controls.Add(RadioButtonDORVANEX74)
        GroupBox13.Controls.Add(RadioButtonDORVANEX75)
        GroupBox13.Location = New Point(390, 620)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New Size(83, 60)
        GroupBox13.TabIndex = 491
        GroupBox13.TabStop = False
        ' 
        ' RadioButtonDORVANEX73
        ' 
        RadioButtonDORVANEX73.AutoSize = True
        RadioButtonDORVANEX73.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX73.Location = New Point(5, 44)
        RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        RadioButtonDORVANEX73.Size = New Size(78, 17)
        RadioButtonDORVANEX73.TabIndex = 480
        RadioButtonDORVANEX73.TabStop = True
        RadioButtonDORVANEX73.Tag = "3"
        RadioButtonDORVANEX73.Text = "Automatico"
        RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX74
        ' 
        RadioButtonDORVANEX74.AutoSize = True
        RadioButtonDORVANEX74.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX74.Location = New Point(5, 26)
        RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        RadioButtonDORVANEX74.Size = New Size(60, 17)
        RadioButtonDORVANEX74.TabIndex = 479
        RadioButtonDORVANEX74.TabStop = True
        RadioButtonDORVANEX74.Tag = "2"
        RadioButtonDORVANEX74.Text = "Manual"
        RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX75
        ' 
        RadioButtonDORVANEX75.AutoSize = True
        RadioButtonDORVANEX75.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX75.Location = New Point(5, 8)
        RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        RadioButtonDORVANEX75.Size = New Size(57, 17)
        RadioButtonDORVANEX75.TabIndex = 478
        RadioButtonDORVANEX75.TabStop = True
        RadioButtonDORVANEX75.Tag = "1"
        RadioButtonDORVANEX75.Text = "<N/A>"
        RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        ' 
        ' GroupBox10
        ' 
        GroupBox10.Controls.Add(RadioButtonDORVANEX61)
        GroupBox10.Controls.Add(RadioButtonDORVANEX58)
        GroupBox10.Controls.Add(RadioButtonDORVANEX59)
        GroupBox10.Controls.Add(RadioButtonDORVANEX60)
        GroupBox10.Location = New Point(94, 639)
        GroupBox10.Name = "GroupBox10"
        GroupBox10.Size = New Size(116, 86)
        GroupBox10.TabIndex = 489
        GroupBox10.TabStop = False
        ' 
        ' RadioButtonDORVANEX61
        ' 
        RadioButtonDORVANEX61.AutoSize = True
        RadioButtonDORVANEX61.BCGfield = "CST_STORE_TYPE"
        RadioButtonDORVANEX61.Location = New Point(6, 66)
        RadioButtonDORVANEX61.Name = "RadioButtonDORVANEX61"
        RadioButtonDORVANEX61.Size = New Size(83, 17)
        RadioButtonDORVANEX61.TabIndex = 481
        RadioButtonDORVANEX61.TabStop = True
        RadioButtonDORVANEX61.Tag = "4"
        RadioButtonDORVANEX61.Text = "Stand-Alone"
        RadioButtonDORVANEX61.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX58
        ' 
        RadioButtonDORVANEX58.AutoSize = True
        RadioButtonDORVANEX58.BCGfield = "CST_STORE_TYPE"
        RadioButtonDORVANEX58.Location = New Point(7, 47)
        RadioButtonDORVANEX58.Name = "RadioButtonDORVANEX58"
        RadioButtonDORVANEX58.Size = New Size(104, 17)
        RadioButtonDORVANEX58.TabIndex = 480
        RadioButtonDORVANEX58.TabStop = True
        RadioButtonDORVANEX58.Tag = "3"
        RadioButtonDORVANEX58.Text = "Tienda Pequeña"
        RadioButtonDORVANEX58.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX59
        ' 
        RadioButtonDORVANEX59.AutoSize = True
        RadioButtonDORVANEX59.BCGfield = "CST_STORE_TYPE"
        RadioButtonDORVANEX59.Location = New Point(6, 27)
        RadioButtonDORVANEX59.Name = "RadioButtonDORVANEX59"
        RadioButtonDORVANEX59.Size = New Size(89, 17)
        RadioButtonDORVANEX59.TabIndex = 479
        RadioButtonDORVANEX59.TabStop = True
        RadioButtonDORVANEX59.Tag = "2"
        RadioButtonDORVANEX59.Text = "Tienda Conv."
        RadioButtonDORVANEX59.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX60
        ' 
        RadioButtonDORVANEX60.AutoSize = True
        RadioButtonDORVANEX60.BCGfield = "CST_STORE_TYPE"
        RadioButtonDORVANEX60.Location = New Point(7, 8)
        RadioButtonDORVANEX60.Name = "RadioButtonDORVANEX60"
        RadioButtonDORVANEX60.Size = New Size(57, 17)
        RadioButtonDORVANEX60.TabIndex = 478
        RadioButtonDORVANEX60.TabStop = True
        RadioButtonDORVANEX60.Tag = "1"
        RadioButtonDORVANEX60.Text = "<N/A>"
        RadioButtonDORVANEX60.UseVisualStyleBackColor = True
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Symbol", 38F)
        Label14.Location = New Point(62, 414)
        Label14.Name = "Label14"
        Label14.Size = New Size(54, 63)
        Label14.TabIndex = 426
        Label14.Text = "{"
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Symbol", 38F)
        Label15.Location = New Point(57, 501)
        Label15.Name = "Label15"
        Label15.Size = New Size(54, 63)
        Label15.TabIndex = 427
        Label15.Text = "{"
        ' 
        ' Label21
        ' 
        Label21.ImeMode = ImeMode.NoControl
        Label21.Location = New Point(393, 155)
        Label21.Name = "Label21"
        Label21.Size = New Size(47, 34)
        Label21.TabIndex = 274
        Label21.Text = "# Carriles"
        Label21.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox3
        ' 
        CheckBox3.AutoSize = True
        CheckBox3.BackColor = SystemColors.Control
        CheckBox3.ImeMode = ImeMode.NoControl
        CheckBox3.Location = New Point(445, 226)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(15, 14)
        CheckBox3.TabIndex = 278
        CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        CheckBox3.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox3.UseVisualStyleBackColor = False
        ' 
        ' CheckBox4
        ' 
        CheckBox4.AutoSize = True
        CheckBox4.BackColor = SystemColors.Control
        CheckBox4.ImeMode = ImeMode.NoControl
        CheckBox4.Location = New Point(445, 195)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New Size(15, 14)
        CheckBox4.TabIndex = 281
        CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        CheckBox4.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox4.UseVisualStyleBackColor = False
        ' 
        ' CheckBox2
        ' 
        CheckBox2.AutoSize = True
        CheckBox2.BackColor = SystemColors.Control
        CheckBox2.ImeMode = ImeMode.NoControl
        CheckBox2.Location = New Point(469, 194)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(73, 17)
        CheckBox2.TabIndex = 247
        CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        CheckBox2.Text = "2 Calles P"
        CheckBox2.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox2.UseVisualStyleBackColor = False
        ' 
        ' Label23
        ' 
        Label23.BorderStyle = BorderStyle.FixedSingle
        Label23.ImeMode = ImeMode.NoControl
        Label23.Location = New Point(5, 314)
        Label23.Name = "Label23"
        Label23.Size = New Size(75, 21)
        Label23.TabIndex = 288
        Label23.Text = "Evaluaciones"
        Label23.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label62
        ' 
        Label62.BackColor = Color.Gainsboro
        Label62.BorderStyle = BorderStyle.FixedSingle
        Label62.ImeMode = ImeMode.NoControl
        Label62.Location = New Point(86, 252)
        Label62.Name = "Label62"
        Label62.Size = New Size(417, 18)
        Label62.TabIndex = 297
        Label62.Text = "Evaluaciones de la Estación"
        Label62.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label13
        ' 
        Label13.BorderStyle = BorderStyle.FixedSingle
        Label13.ImeMode = ImeMode.NoControl
        Label13.Location = New Point(292, 294)
        Label13.Name = "Label13"
        Label13.Size = New Size(66, 21)
        Label13.TabIndex = 234
        Label13.Text = "Visibilidad"
        Label13.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label49
        ' 
        Label49.BorderStyle = BorderStyle.FixedSingle
        Label49.ImeMode = ImeMode.NoControl
        Label49.Location = New Point(359, 294)
        Label49.Name = "Label49"
        Label49.Size = New Size(77, 21)
        Label49.TabIndex = 229
        Label49.Text = "Apar. Liquidos"
        Label49.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label87
        ' 
        Label87.BorderStyle = BorderStyle.FixedSingle
        Label87.ImeMode = ImeMode.NoControl
        Label87.Location = New Point(156, 294)
        Label87.Name = "Label87"
        Label87.Size = New Size(66, 21)
        Label87.TabIndex = 303
        Label87.Text = "Acc Dsl"
        Label87.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label88
        ' 
        Label88.BorderStyle = BorderStyle.FixedSingle
        Label88.ImeMode = ImeMode.NoControl
        Label88.Location = New Point(87, 294)
        Label88.Name = "Label88"
        Label88.Size = New Size(66, 21)
        Label88.TabIndex = 304
        Label88.Text = "Acc Gasol"
        Label88.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox52
        ' 
        TextBox52.BackColor = SystemColors.ControlLightLight
        TextBox52.Location = New Point(730, 336)
        TextBox52.Name = "TextBox52"
        TextBox52.Size = New Size(32, 20)
        TextBox52.TabIndex = 387
        TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        ' 
        ' TextBox53
        ' 
        TextBox53.BackColor = SystemColors.ControlLightLight
        TextBox53.Location = New Point(658, 360)
        TextBox53.Name = "TextBox53"
        TextBox53.Size = New Size(32, 20)
        TextBox53.TabIndex = 389
        TextBox53.Tag = "#HOURS_OPEN_SAT"
        ' 
        ' TextBox54
        ' 
        TextBox54.BackColor = SystemColors.ControlLightLight
        TextBox54.Location = New Point(730, 360)
        TextBox54.Name = "TextBox54"
        TextBox54.Size = New Size(33, 20)
        TextBox54.TabIndex = 392
        TextBox54.Tag = "#HOURS_OPEN_SUN"
        ' 
        ' TextBox55
        ' 
        TextBox55.BackColor = SystemColors.ControlLightLight
        TextBox55.Location = New Point(281, 646)
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New Size(32, 20)
        TextBox55.TabIndex = 394
        TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        ' 
        ' Label41
        ' 
        Label41.BackColor = Color.Gainsboro
        Label41.BorderStyle = BorderStyle.FixedSingle
        Label41.ImeMode = ImeMode.NoControl
        Label41.Location = New Point(622, 336)
        Label41.Name = "Label41"
        Label41.Size = New Size(68, 18)
        Label41.TabIndex = 395
        Label41.Text = "Horas Oper."
        Label41.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label89
        ' 
        Label89.BorderStyle = BorderStyle.FixedSingle
        Label89.ImeMode = ImeMode.NoControl
        Label89.Location = New Point(698, 336)
        Label89.Name = "Label89"
        Label89.Size = New Size(27, 18)
        Label89.TabIndex = 397
        Label89.Text = "L-V"
        ' 
        ' Label90
        ' 
        Label90.BorderStyle = BorderStyle.FixedSingle
        Label90.ImeMode = ImeMode.NoControl
        Label90.Location = New Point(622, 360)
        Label90.Name = "Label90"
        Label90.Size = New Size(30, 18)
        Label90.TabIndex = 399
        Label90.Text = "Sab"
        ' 
        ' Label91
        ' 
        Label91.BorderStyle = BorderStyle.FixedSingle
        Label91.ImeMode = ImeMode.NoControl
        Label91.Location = New Point(698, 360)
        Label91.Name = "Label91"
        Label91.Size = New Size(31, 18)
        Label91.TabIndex = 401
        Label91.Text = "Dom"
        ' 
        ' Label92
        ' 
        Label92.BorderStyle = BorderStyle.FixedSingle
        Label92.ImeMode = ImeMode.NoControl
        Label92.Location = New Point(216, 648)
        Label92.Name = "Label92"
        Label92.Size = New Size(59, 18)
        Label92.TabIndex = 404
        Label92.Text = "Horas"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(372, 40)
        Label8.Name = "Label8"
        Label8.Size = New Size(44, 13)
        Label8.TabIndex = 171
        Label8.Text = "Nombre"
        ' 
        ' TextBox7
        ' 
        TextBox7.Location = New Point(416, 36)
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(154, 20)
        TextBox7.TabIndex = 172
        TextBox7.Tag = "OUTL_NAME"
        ' 
        ' TextBox6
        ' 
        TextBox6.BackColor = SystemColors.ControlLightLight
        TextBox6.Location = New Point(406, 223)
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New Size(26, 20)
        TextBox6.TabIndex = 193
        TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        TextBox6.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label6
        ' 
        Label6.BackColor = Color.Gainsboro
        Label6.BorderStyle = BorderStyle.FixedSingle
        Label6.ImeMode = ImeMode.NoControl
        Label6.Location = New Point(622, 159)
        Label6.Name = "Label6"
        Label6.Size = New Size(148, 18)
        Label6.TabIndex = 191
        Label6.Text = "Tamaño del Terreno"
        Label6.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox5
        ' 
        TextBox5.BackColor = SystemColors.ControlLightLight
        TextBox5.Location = New Point(406, 192)
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(25, 20)
        TextBox5.TabIndex = 188
        TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        TextBox5.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox4
        ' 
        TextBox4.Location = New Point(617, 36)
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New Size(156, 20)
        TextBox4.TabIndex = 178
        TextBox4.Tag = "SUBURB"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.ImeMode = ImeMode.NoControl
        Label4.Location = New Point(578, 38)
        Label4.Name = "Label4"
        Label4.Size = New Size(34, 13)
        Label4.TabIndex = 179
        Label4.Text = "Barrio"
        ' 
        ' TextBox3
        ' 
        TextBox3.Location = New Point(64, 223)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New Size(212, 20)
        TextBox3.TabIndex = 176
        TextBox3.Tag = "ADDRESS_SECONDARY"
        ' 
        ' Label100
        ' 
        Label100.BorderStyle = BorderStyle.FixedSingle
        Label100.ImeMode = ImeMode.NoControl
        Label100.Location = New Point(225, 294)
        Label100.Name = "Label100"
        Label100.Size = New Size(66, 21)
        Label100.TabIndex = 417
        Label100.Text = "Acc GNV"
        Label100.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(3, 228)
        Label3.Name = "Label3"
        Label3.Size = New Size(60, 13)
        Label3.TabIndex = 200
        Label3.Text = "C. Secund."
        ' 
        ' Label103
        ' 
        Label103.ImeMode = ImeMode.NoControl
        Label103.Location = New Point(474, 168)
        Label103.Name = "Label103"
        Label103.Size = New Size(69, 17)
        Label103.TabIndex = 418
        Label103.Text = "Acceso a:"
        Label103.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox2
        ' 
        TextBox2.Location = New Point(63, 192)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(213, 20)
        TextBox2.TabIndex = 173
        TextBox2.Tag = "ADDRESS_PRIMARY"
        ' 
        ' CheckBox47
        ' 
        CheckBox47.BackColor = SystemColors.Control
        CheckBox47.ImeMode = ImeMode.NoControl
        CheckBox47.Location = New Point(469, 225)
        CheckBox47.Name = "CheckBox47"
        CheckBox47.Size = New Size(71, 17)
        CheckBox47.TabIndex = 419
        CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        CheckBox47.Text = "3ra Calle"
        CheckBox47.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox47.UseVisualStyleBackColor = False
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.ImeMode = ImeMode.NoControl
        Label2.Location = New Point(3, 194)
        Label2.Name = "Label2"
        Label2.Size = New Size(60, 13)
        Label2.TabIndex = 170
        Label2.Text = "C .Principal"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(7, 40)
        Label1.Name = "Label1"
        Label1.Size = New Size(81, 13)
        Label1.TabIndex = 165
        Label1.Text = "Marca Gasolina"
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.ImeMode = ImeMode.NoControl
        PictureBox1.Location = New Point(435, 161)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(36, 31)
        PictureBox1.TabIndex = 421
        PictureBox1.TabStop = False
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = SystemColors.ControlLightLight
        TextBox1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TextBox1.Location = New Point(89, 36)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(105, 20)
        TextBox1.TabIndex = 167
        TextBox1.Tag = "P1_BR_NAME"
        ' 
        ' txtcomme
        ' 
        txtcomme.AcceptsReturn = True
        txtcomme.Anchor = AnchorStyles.None
        txtcomme.BackColor = Color.White
        txtcomme.Location = New Point(6, 968)
        txtcomme.Multiline = True
        txtcomme.Name = "txtcomme"
        txtcomme.ScrollBars = ScrollBars.Vertical
        txtcomme.Size = New Size(764, 106)
        txtcomme.TabIndex = 422
        txtcomme.Tag = "Comments"
        ' 
        ' Label35
        ' 
        Label35.ImeMode = ImeMode.NoControl
        Label35.Location = New Point(91, 568)
        Label35.Name = "Label35"
        Label35.Size = New Size(38, 20)
        Label35.TabIndex = 311
        Label35.Text = "Atend"
        Label35.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label37
        ' 
        Label37.AutoSize = True
        Label37.ImeMode = ImeMode.NoControl
        Label37.Location = New Point(25, 535)
        Label37.Name = "Label37"
        Label37.Size = New Size(37, 13)
        Label37.TabIndex = 314
        Label37.Text = "ACPM"
        Label37.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label34
        ' 
        Label34.ImeMode = ImeMode.NoControl
        Label34.Location = New Point(89, 545)
        Label34.Name = "Label34"
        Label34.Size = New Size(38, 20)
        Label34.TabIndex = 310
        Label34.Text = "Self"
        Label34.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label38
        ' 
        Label38.ImeMode = ImeMode.NoControl
        Label38.Location = New Point(19, 568)
        Label38.Name = "Label38"
        Label38.Size = New Size(46, 20)
        Label38.TabIndex = 316
        Label38.Text = "GNV"
        Label38.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label33
        ' 
        Label33.ImeMode = ImeMode.NoControl
        Label33.Location = New Point(89, 518)
        Label33.Name = "Label33"
        Label33.Size = New Size(38, 20)
        Label33.TabIndex = 308
        Label33.Text = "Atend"
        Label33.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox48
        ' 
        TextBox48.BackColor = SystemColors.ControlLightLight
        TextBox48.Location = New Point(349, 390)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New Size(32, 20)
        TextBox48.TabIndex = 318
        TextBox48.Tag = "#GAS_OCT1_SFP"
        TextBox48.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label32
        ' 
        Label32.ImeMode = ImeMode.NoControl
        Label32.Location = New Point(89, 454)
        Label32.Name = "Label32"
        Label32.Size = New Size(38, 20)
        Label32.TabIndex = 306
        Label32.Text = "Self"
        Label32.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox49
        ' 
        TextBox49.BackColor = SystemColors.ControlLightLight
        TextBox49.Location = New Point(422, 390)
        TextBox49.Name = "TextBox49"
        TextBox49.Size = New Size(32, 20)
        TextBox49.TabIndex = 320
        TextBox49.Tag = "#GAS_OCT2_SFP"
        TextBox49.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.ImeMode = ImeMode.NoControl
        Label31.Location = New Point(18, 442)
        Label31.Name = "Label31"
        Label31.Size = New Size(48, 13)
        Label31.TabIndex = 302
        Label31.Text = "Gasolina"
        Label31.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox50
        ' 
        TextBox50.BackColor = SystemColors.ControlLightLight
        TextBox50.Location = New Point(500, 391)
        TextBox50.Name = "TextBox50"
        TextBox50.Size = New Size(32, 20)
        TextBox50.TabIndex = 323
        TextBox50.Tag = "#GAS_OCT3_SFP"
        TextBox50.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox18
        ' 
        CheckBox18.AutoSize = True
        CheckBox18.BackColor = SystemColors.Control
        CheckBox18.ImeMode = ImeMode.NoControl
        CheckBox18.Location = New Point(395, 573)
        CheckBox18.Name = "CheckBox18"
        CheckBox18.Size = New Size(15, 14)
        CheckBox18.TabIndex = 295
        CheckBox18.Tag = "CNG_PRICE_POST"
        CheckBox18.UseVisualStyleBackColor = False
        ' 
        ' TextBox43
        ' 
        TextBox43.BackColor = Color.WhiteSmoke
        TextBox43.Location = New Point(344, 570)
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New Size(45, 20)
        TextBox43.TabIndex = 289
        TextBox43.Tag = "#CNG_PRICE"
        ' 
        ' TextBox44
        ' 
        TextBox44.BackColor = SystemColors.ControlLightLight
        TextBox44.Location = New Point(187, 570)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New Size(32, 20)
        TextBox44.TabIndex = 285
        TextBox44.Tag = "#CNG_NOZ"
        TextBox44.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox45
        ' 
        TextBox45.BackColor = SystemColors.ControlLightLight
        TextBox45.Location = New Point(288, 570)
        TextBox45.Name = "TextBox45"
        TextBox45.Size = New Size(32, 20)
        TextBox45.TabIndex = 283
        TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        TextBox45.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox46
        ' 
        TextBox46.BackColor = SystemColors.ControlLightLight
        TextBox46.Location = New Point(241, 570)
        TextBox46.Name = "TextBox46"
        TextBox46.Size = New Size(32, 20)
        TextBox46.TabIndex = 280
        TextBox46.Tag = "#CNG_CANOPY_SFP"
        TextBox46.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label43
        ' 
        Label43.ImeMode = ImeMode.NoControl
        Label43.Location = New Point(228, 403)
        Label43.Name = "Label43"
        Label43.Size = New Size(52, 20)
        Label43.TabIndex = 346
        Label43.Text = "Techo"
        Label43.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox47
        ' 
        TextBox47.BackColor = SystemColors.ControlLightLight
        TextBox47.Location = New Point(135, 570)
        TextBox47.Name = "TextBox47"
        TextBox47.Size = New Size(32, 20)
        TextBox47.TabIndex = 277
        TextBox47.Tag = "#CNG_PUMPS"
        TextBox47.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label44
        ' 
        Label44.ImeMode = ImeMode.NoControl
        Label44.Location = New Point(279, 403)
        Label44.Name = "Label44"
        Label44.Size = New Size(52, 20)
        Label44.TabIndex = 348
        Label44.Text = "S/Techo"
        Label44.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.ImeMode = ImeMode.NoControl
        Label30.Location = New Point(424, 376)
        Label30.Name = "Label30"
        Label30.Size = New Size(31, 13)
        Label30.TabIndex = 276
        Label30.Text = "Extra"
        Label30.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.ImeMode = ImeMode.NoControl
        Label29.Location = New Point(500, 377)
        Label29.Name = "Label29"
        Label29.Size = New Size(27, 13)
        Label29.TabIndex = 273
        Label29.Text = "N/A"
        Label29.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.ImeMode = ImeMode.NoControl
        Label28.Location = New Point(349, 376)
        Label28.Name = "Label28"
        Label28.Size = New Size(49, 13)
        Label28.TabIndex = 269
        Label28.Text = "Corriente"
        Label28.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox12
        ' 
        CheckBox12.AutoSize = True
        CheckBox12.BackColor = SystemColors.Control
        CheckBox12.ImeMode = ImeMode.NoControl
        CheckBox12.Location = New Point(546, 461)
        CheckBox12.Name = "CheckBox12"
        CheckBox12.Size = New Size(15, 14)
        CheckBox12.TabIndex = 267
        CheckBox12.Tag = "GAS_SELF_OCT3_POST"
        CheckBox12.UseVisualStyleBackColor = False
        ' 
        ' CheckBox15
        ' 
        CheckBox15.AutoSize = True
        CheckBox15.BackColor = SystemColors.Control
        CheckBox15.ImeMode = ImeMode.NoControl
        CheckBox15.Location = New Point(547, 429)
        CheckBox15.Name = "CheckBox15"
        CheckBox15.Size = New Size(15, 14)
        CheckBox15.TabIndex = 259
        CheckBox15.Tag = "GAS_ATTD_OCT3_POSTED"
        CheckBox15.UseVisualStyleBackColor = False
        ' 
        ' CheckBox11
        ' 
        CheckBox11.AutoSize = True
        CheckBox11.BackColor = SystemColors.Control
        CheckBox11.ImeMode = ImeMode.NoControl
        CheckBox11.Location = New Point(469, 460)
        CheckBox11.Name = "CheckBox11"
        CheckBox11.Size = New Size(15, 14)
        CheckBox11.TabIndex = 256
        CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        CheckBox11.UseVisualStyleBackColor = False
        ' 
        ' TextBox42
        ' 
        TextBox42.BackColor = SystemColors.ControlLightLight
        TextBox42.Location = New Point(349, 484)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New Size(32, 20)
        TextBox42.TabIndex = 365
        TextBox42.Tag = "#DSL_GRD1_SFP"
        TextBox42.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox8
        ' 
        CheckBox8.AutoSize = True
        CheckBox8.BackColor = SystemColors.Control
        CheckBox8.ImeMode = ImeMode.NoControl
        CheckBox8.Location = New Point(395, 460)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New Size(15, 14)
        CheckBox8.TabIndex = 249
        CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        CheckBox8.UseVisualStyleBackColor = False
        ' 
        ' TextBox41
        ' 
        TextBox41.BackColor = SystemColors.ControlLightLight
        TextBox41.Location = New Point(422, 484)
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New Size(32, 20)
        TextBox41.TabIndex = 366
        TextBox41.Tag = "#DSL_GRD2_SFP"
        TextBox41.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox7
        ' 
        CheckBox7.AutoSize = True
        CheckBox7.BackColor = SystemColors.Control
        CheckBox7.ImeMode = ImeMode.NoControl
        CheckBox7.Location = New Point(395, 519)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New Size(15, 14)
        CheckBox7.TabIndex = 246
        CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        CheckBox7.UseVisualStyleBackColor = False
        ' 
        ' CheckBox6
        ' 
        CheckBox6.AutoSize = True
        CheckBox6.BackColor = SystemColors.Control
        CheckBox6.ImeMode = ImeMode.NoControl
        CheckBox6.Location = New Point(395, 545)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New Size(15, 14)
        CheckBox6.TabIndex = 244
        CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        CheckBox6.UseVisualStyleBackColor = False
        ' 
        ' CheckBox5
        ' 
        CheckBox5.AutoSize = True
        CheckBox5.BackColor = SystemColors.Control
        CheckBox5.ImeMode = ImeMode.NoControl
        CheckBox5.Location = New Point(469, 431)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New Size(15, 14)
        CheckBox5.TabIndex = 241
        CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        CheckBox5.UseVisualStyleBackColor = False
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.BackColor = SystemColors.Control
        CheckBox1.ImeMode = ImeMode.NoControl
        CheckBox1.Location = New Point(395, 431)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(15, 14)
        CheckBox1.TabIndex = 237
        CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        CheckBox1.UseVisualStyleBackColor = False
        ' 
        ' TextBox35
        ' 
        TextBox35.BackColor = Color.WhiteSmoke
        TextBox35.Location = New Point(416, 542)
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New Size(45, 20)
        TextBox35.TabIndex = 232
        TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        ' 
        ' TextBox36
        ' 
        TextBox36.BackColor = Color.WhiteSmoke
        TextBox36.Location = New Point(344, 542)
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New Size(45, 20)
        TextBox36.TabIndex = 230
        TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        ' 
        ' TextBox37
        ' 
        TextBox37.BackColor = SystemColors.ControlLightLight
        TextBox37.Location = New Point(187, 542)
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New Size(32, 20)
        TextBox37.TabIndex = 227
        TextBox37.Tag = "#DSL_SELF_NOZ"
        TextBox37.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox38
        ' 
        TextBox38.BackColor = SystemColors.ControlLightLight
        TextBox38.Location = New Point(288, 541)
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New Size(32, 20)
        TextBox38.TabIndex = 226
        TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        TextBox38.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox39
        ' 
        TextBox39.BackColor = SystemColors.ControlLightLight
        TextBox39.Location = New Point(241, 542)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New Size(32, 20)
        TextBox39.TabIndex = 221
        TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        TextBox39.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox40
        ' 
        TextBox40.BackColor = SystemColors.ControlLightLight
        TextBox40.Location = New Point(135, 542)
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New Size(32, 20)
        TextBox40.TabIndex = 219
        TextBox40.Tag = "#DSL_SELF_PUMPS"
        TextBox40.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label7
        ' 
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(89, 429)
        Label7.Name = "Label7"
        Label7.Size = New Size(38, 20)
        Label7.TabIndex = 376
        Label7.Text = "Atend"
        Label7.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox28
        ' 
        TextBox28.BackColor = Color.WhiteSmoke
        TextBox28.Location = New Point(416, 516)
        TextBox28.Name = "TextBox28"
        TextBox28.Size = New Size(45, 20)
        TextBox28.TabIndex = 216
        TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        ' 
        ' TextBox29
        ' 
        TextBox29.BackColor = Color.WhiteSmoke
        TextBox29.Location = New Point(344, 516)
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New Size(45, 20)
        TextBox29.TabIndex = 213
        TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        ' 
        ' TextBox30
        ' 
        TextBox30.BackColor = SystemColors.ControlLightLight
        TextBox30.Location = New Point(187, 516)
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New Size(32, 20)
        TextBox30.TabIndex = 211
        TextBox30.Tag = "#DSL_ATTD_NOZ"
        TextBox30.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox31
        ' 
        TextBox31.BackColor = SystemColors.ControlLightLight
        TextBox31.Location = New Point(288, 515)
        TextBox31.Name = "TextBox31"
        TextBox31.Size = New Size(32, 20)
        TextBox31.TabIndex = 209
        TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        TextBox31.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox32
        ' 
        TextBox32.BackColor = SystemColors.ControlLightLight
        TextBox32.Location = New Point(241, 516)
        TextBox32.Name = "TextBox32"
        TextBox32.Size = New Size(32, 20)
        TextBox32.TabIndex = 206
        TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        TextBox32.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox33
        ' 
        TextBox33.BackColor = SystemColors.ControlLightLight
        TextBox33.Location = New Point(135, 516)
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New Size(32, 20)
        TextBox33.TabIndex = 204
        TextBox33.Tag = "#DSL_ATTD_PUMPS"
        TextBox33.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox20
        ' 
        TextBox20.BackColor = Color.WhiteSmoke
        TextBox20.Location = New Point(494, 455)
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New Size(45, 20)
        TextBox20.TabIndex = 203
        TextBox20.Tag = "#GAS_SELF_GRD3_PRICE"
        ' 
        ' TextBox21
        ' 
        TextBox21.BackColor = Color.WhiteSmoke
        TextBox21.Location = New Point(416, 454)
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New Size(45, 20)
        TextBox21.TabIndex = 199
        TextBox21.Tag = "#GAS_SELF_GRD2_PRICE"
        ' 
        ' TextBox22
        ' 
        TextBox22.BackColor = Color.WhiteSmoke
        TextBox22.Location = New Point(344, 454)
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New Size(45, 20)
        TextBox22.TabIndex = 198
        TextBox22.Tag = "#GAS_SELF_GRD1_PRICE"
        ' 
        ' TextBox23
        ' 
        TextBox23.BackColor = SystemColors.ControlLightLight
        TextBox23.Location = New Point(187, 454)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New Size(32, 20)
        TextBox23.TabIndex = 197
        TextBox23.Tag = "#GAS_SELF_NOZZLES"
        TextBox23.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox24
        ' 
        TextBox24.BackColor = SystemColors.ControlLightLight
        TextBox24.Location = New Point(288, 453)
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New Size(32, 20)
        TextBox24.TabIndex = 196
        TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        TextBox24.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label97
        ' 
        Label97.ImeMode = ImeMode.NoControl
        Label97.Location = New Point(71, 402)
        Label97.Name = "Label97"
        Label97.Size = New Size(54, 20)
        Label97.TabIndex = 386
        Label97.Text = "Servicio"
        Label97.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox25
        ' 
        TextBox25.BackColor = SystemColors.ControlLightLight
        TextBox25.Location = New Point(241, 454)
        TextBox25.Name = "TextBox25"
        TextBox25.Size = New Size(32, 20)
        TextBox25.TabIndex = 194
        TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        TextBox25.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox26
        ' 
        TextBox26.BackColor = SystemColors.ControlLightLight
        TextBox26.Location = New Point(135, 454)
        TextBox26.Name = "TextBox26"
        TextBox26.Size = New Size(32, 20)
        TextBox26.TabIndex = 192
        TextBox26.Tag = "#GAS_SELF_PUMPS"
        TextBox26.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label26
        ' 
        Label26.ImeMode = ImeMode.NoControl
        Label26.Location = New Point(178, 403)
        Label26.Name = "Label26"
        Label26.Size = New Size(50, 20)
        Label26.TabIndex = 189
        Label26.Text = "Manguer"
        Label26.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label24
        ' 
        Label24.ImeMode = ImeMode.NoControl
        Label24.Location = New Point(126, 403)
        Label24.Name = "Label24"
        Label24.Size = New Size(53, 20)
        Label24.TabIndex = 183
        Label24.Text = "Surtidor"
        Label24.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox19
        ' 
        TextBox19.BackColor = Color.WhiteSmoke
        TextBox19.Location = New Point(494, 429)
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New Size(45, 20)
        TextBox19.TabIndex = 180
        TextBox19.Tag = "#GAS_ATTD_GRD3_PRICE"
        ' 
        ' TextBox18
        ' 
        TextBox18.BackColor = Color.WhiteSmoke
        TextBox18.Location = New Point(416, 428)
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New Size(45, 20)
        TextBox18.TabIndex = 177
        TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        ' 
        ' TextBox17
        ' 
        TextBox17.BackColor = Color.WhiteSmoke
        TextBox17.Location = New Point(344, 428)
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New Size(45, 20)
        TextBox17.TabIndex = 175
        TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        ' 
        ' TextBox16
        ' 
        TextBox16.BackColor = SystemColors.ControlLightLight
        TextBox16.Location = New Point(187, 428)
        TextBox16.Name = "TextBox16"
        TextBox16.Size = New Size(32, 20)
        TextBox16.TabIndex = 174
        TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        TextBox16.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox15
        ' 
        TextBox15.BackColor = SystemColors.ControlLightLight
        TextBox15.Location = New Point(288, 427)
        TextBox15.Name = "TextBox15"
        TextBox15.Size = New Size(30, 20)
        TextBox15.TabIndex = 169
        TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        TextBox15.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox45
        ' 
        CheckBox45.AutoSize = True
        CheckBox45.BackColor = SystemColors.Control
        CheckBox45.ImeMode = ImeMode.NoControl
        CheckBox45.Location = New Point(469, 518)
        CheckBox45.Name = "CheckBox45"
        CheckBox45.Size = New Size(15, 14)
        CheckBox45.TabIndex = 402
        CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        CheckBox45.UseVisualStyleBackColor = False
        ' 
        ' TextBox14
        ' 
        TextBox14.BackColor = SystemColors.ControlLightLight
        TextBox14.Location = New Point(241, 428)
        TextBox14.Name = "TextBox14"
        TextBox14.Size = New Size(32, 20)
        TextBox14.TabIndex = 168
        TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        TextBox14.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox46
        ' 
        CheckBox46.AutoSize = True
        CheckBox46.BackColor = SystemColors.Control
        CheckBox46.ImeMode = ImeMode.NoControl
        CheckBox46.Location = New Point(469, 544)
        CheckBox46.Name = "CheckBox46"
        CheckBox46.Size = New Size(15, 14)
        CheckBox46.TabIndex = 403
        CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        CheckBox46.UseVisualStyleBackColor = False
        ' 
        ' TextBox13
        ' 
        TextBox13.BackColor = SystemColors.ControlLightLight
        TextBox13.Location = New Point(135, 428)
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New Size(32, 20)
        TextBox13.TabIndex = 166
        TextBox13.Tag = "#GAS_ATTD_PUMPS"
        TextBox13.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox85
        ' 
        TextBox85.BackColor = SystemColors.ControlLightLight
        TextBox85.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TextBox85.Location = New Point(501, 570)
        TextBox85.Name = "TextBox85"
        TextBox85.Size = New Size(100, 20)
        TextBox85.TabIndex = 406
        TextBox85.Tag = "P4_BR_NAME"
        ' 
        ' Label98
        ' 
        Label98.ImeMode = ImeMode.NoControl
        Label98.Location = New Point(15, 403)
        Label98.Name = "Label98"
        Label98.Size = New Size(55, 20)
        Label98.TabIndex = 388
        Label98.Text = "Producto"
        Label98.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label22
        ' 
        Label22.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold)
        Label22.ImeMode = ImeMode.NoControl
        Label22.Location = New Point(422, 568)
        Label22.Name = "Label22"
        Label22.Size = New Size(73, 20)
        Label22.TabIndex = 407
        Label22.Text = "Marca GNV"
        Label22.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox30
        ' 
        CheckBox30.BackColor = SystemColors.Control
        CheckBox30.ImeMode = ImeMode.NoControl
        CheckBox30.Location = New Point(651, 547)
        CheckBox30.Name = "CheckBox30"
        CheckBox30.Size = New Size(92, 20)
        CheckBox30.TabIndex = 375
        CheckBox30.Tag = "SERV_RESTAURANT"
        CheckBox30.Text = "Restaurante"
        CheckBox30.UseVisualStyleBackColor = False
        ' 
        ' CheckBox29
        ' 
        CheckBox29.BackColor = SystemColors.Control
        CheckBox29.ImeMode = ImeMode.NoControl
        CheckBox29.Location = New Point(651, 610)
        CheckBox29.Name = "CheckBox29"
        CheckBox29.Size = New Size(70, 20)
        CheckBox29.TabIndex = 374
        CheckBox29.Tag = "SERV_LUNCH_BAR"
        CheckBox29.Text = "Café/Bar"
        CheckBox29.UseVisualStyleBackColor = False
        ' 
        ' CheckBox28
        ' 
        CheckBox28.BackColor = SystemColors.Control
        CheckBox28.ImeMode = ImeMode.NoControl
        CheckBox28.Location = New Point(651, 589)
        CheckBox28.Name = "CheckBox28"
        CheckBox28.Size = New Size(65, 20)
        CheckBox28.TabIndex = 373
        CheckBox28.Tag = "SERV_TBA"
        CheckBox28.Text = "TBA"
        CheckBox28.UseVisualStyleBackColor = False
        ' 
        ' Label80
        ' 
        Label80.BackColor = Color.Gainsboro
        Label80.BorderStyle = BorderStyle.FixedSingle
        Label80.ImeMode = ImeMode.NoControl
        Label80.Location = New Point(622, 414)
        Label80.Name = "Label80"
        Label80.Size = New Size(148, 18)
        Label80.TabIndex = 377
        Label80.Text = "Crédito"
        Label80.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox27
        ' 
        CheckBox27.BackColor = SystemColors.Control
        CheckBox27.ImeMode = ImeMode.NoControl
        CheckBox27.Location = New Point(651, 630)
        CheckBox27.Name = "CheckBox27"
        CheckBox27.Size = New Size(86, 17)
        CheckBox27.TabIndex = 372
        CheckBox27.Tag = "SERV_TIRE_REPAIR"
        CheckBox27.Text = "Rep Llantas"
        CheckBox27.UseVisualStyleBackColor = False
        ' 
        ' TextBox75
        ' 
        TextBox75.BackColor = SystemColors.ControlLightLight
        TextBox75.Location = New Point(669, 449)
        TextBox75.Name = "TextBox75"
        TextBox75.Size = New Size(37, 20)
        TextBox75.TabIndex = 378
        TextBox75.Tag = "#GAS_CREDIT_PCT"
        TextBox75.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox26
        ' 
        CheckBox26.BackColor = SystemColors.Control
        CheckBox26.ImeMode = ImeMode.NoControl
        CheckBox26.Location = New Point(650, 651)
        CheckBox26.Name = "CheckBox26"
        CheckBox26.Size = New Size(81, 17)
        CheckBox26.TabIndex = 371
        CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        CheckBox26.Text = "C. A. Mulas"
        CheckBox26.UseVisualStyleBackColor = False
        ' 
        ' TextBox76
        ' 
        TextBox76.BackColor = SystemColors.ControlLightLight
        TextBox76.Location = New Point(710, 449)
        TextBox76.Name = "TextBox76"
        TextBox76.Size = New Size(37, 20)
        TextBox76.TabIndex = 379
        TextBox76.Tag = "#GAS_CREDIT_DAYS"
        TextBox76.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox25
        ' 
        CheckBox25.BackColor = SystemColors.Control
        CheckBox25.ImeMode = ImeMode.NoControl
        CheckBox25.Location = New Point(650, 759)
        CheckBox25.Name = "CheckBox25"
        CheckBox25.Size = New Size(64, 17)
        CheckBox25.TabIndex = 370
        CheckBox25.Tag = "SERV_OTHER"
        CheckBox25.Text = "Otros"
        CheckBox25.UseVisualStyleBackColor = False
        ' 
        ' TextBox78
        ' 
        TextBox78.BackColor = SystemColors.ControlLightLight
        TextBox78.Location = New Point(669, 470)
        TextBox78.Name = "TextBox78"
        TextBox78.Size = New Size(37, 20)
        TextBox78.TabIndex = 380
        TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        TextBox78.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox23
        ' 
        CheckBox23.BackColor = SystemColors.Control
        CheckBox23.ImeMode = ImeMode.NoControl
        CheckBox23.Location = New Point(650, 673)
        CheckBox23.Name = "CheckBox23"
        CheckBox23.Size = New Size(58, 17)
        CheckBox23.TabIndex = 369
        CheckBox23.Tag = "SERV_ATM"
        CheckBox23.Text = "ATM"
        CheckBox23.UseVisualStyleBackColor = False
        ' 
        ' Label81
        ' 
        Label81.BorderStyle = BorderStyle.FixedSingle
        Label81.ImeMode = ImeMode.NoControl
        Label81.Location = New Point(669, 433)
        Label81.Name = "Label81"
        Label81.Size = New Size(37, 15)
        Label81.TabIndex = 382
        Label81.Text = "%"
        Label81.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox22
        ' 
        CheckBox22.BackColor = SystemColors.Control
        CheckBox22.ImeMode = ImeMode.NoControl
        CheckBox22.Location = New Point(651, 568)
        CheckBox22.Name = "CheckBox22"
        CheckBox22.Size = New Size(65, 20)
        CheckBox22.TabIndex = 368
        CheckBox22.Tag = "SERV_KIOSK"
        CheckBox22.Text = "Kiosko  "
        CheckBox22.UseVisualStyleBackColor = False
        ' 
        ' Label82
        ' 
        Label82.BorderStyle = BorderStyle.FixedSingle
        Label82.ImeMode = ImeMode.NoControl
        Label82.Location = New Point(710, 433)
        Label82.Name = "Label82"
        Label82.Size = New Size(37, 15)
        Label82.TabIndex = 383
        Label82.Text = "Dias"
        Label82.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label42
        ' 
        Label42.BackColor = Color.Gainsboro
        Label42.BorderStyle = BorderStyle.FixedSingle
        Label42.ImeMode = ImeMode.NoControl
        Label42.Location = New Point(622, 526)
        Label42.Name = "Label42"
        Label42.Size = New Size(148, 18)
        Label42.TabIndex = 367
        Label42.Text = "Otros Servicios"
        Label42.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label83
        ' 
        Label83.BorderStyle = BorderStyle.FixedSingle
        Label83.ImeMode = ImeMode.NoControl
        Label83.Location = New Point(626, 450)
        Label83.Name = "Label83"
        Label83.Size = New Size(37, 16)
        Label83.TabIndex = 384
        Label83.Text = "GAS"
        Label83.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label84
        ' 
        Label84.BorderStyle = BorderStyle.FixedSingle
        Label84.ImeMode = ImeMode.NoControl
        Label84.Location = New Point(626, 472)
        Label84.Name = "Label84"
        Label84.Size = New Size(37, 16)
        Label84.TabIndex = 385
        Label84.Text = "DSL"
        Label84.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox21
        ' 
        CheckBox21.BackColor = SystemColors.Control
        CheckBox21.ImeMode = ImeMode.NoControl
        CheckBox21.Location = New Point(652, 826)
        CheckBox21.Name = "CheckBox21"
        CheckBox21.Size = New Size(69, 17)
        CheckBox21.TabIndex = 354
        CheckBox21.Tag = "CREDIT_CARD_BANK"
        CheckBox21.Text = "Crédito"
        CheckBox21.UseVisualStyleBackColor = False
        ' 
        ' Label99
        ' 
        Label99.BorderStyle = BorderStyle.FixedSingle
        Label99.ImeMode = ImeMode.NoControl
        Label99.Location = New Point(626, 493)
        Label99.Name = "Label99"
        Label99.Size = New Size(37, 16)
        Label99.TabIndex = 390
        Label99.Text = "GNV"
        Label99.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox82
        ' 
        TextBox82.BackColor = SystemColors.ControlLightLight
        TextBox82.Location = New Point(669, 493)
        TextBox82.Name = "TextBox82"
        TextBox82.Size = New Size(37, 20)
        TextBox82.TabIndex = 391
        TextBox82.Tag = "#GNV_CREDITO_PERCENT"
        TextBox82.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox81
        ' 
        TextBox81.BackColor = SystemColors.ControlLightLight
        TextBox81.Location = New Point(710, 493)
        TextBox81.Name = "TextBox81"
        TextBox81.Size = New Size(37, 20)
        TextBox81.TabIndex = 393
        TextBox81.Tag = "#GNV_CREDITO_DIAS"
        TextBox81.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox83
        ' 
        TextBox83.BackColor = SystemColors.ControlLightLight
        TextBox83.Location = New Point(710, 471)
        TextBox83.Name = "TextBox83"
        TextBox83.Size = New Size(37, 20)
        TextBox83.TabIndex = 381
        TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        TextBox83.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label39
        ' 
        Label39.BackColor = Color.Gainsboro
        Label39.BorderStyle = BorderStyle.FixedSingle
        Label39.ImeMode = ImeMode.NoControl
        Label39.Location = New Point(516, 253)
        Label39.Name = "Label39"
        Label39.Size = New Size(73, 16)
        Label39.TabIndex = 344
        Label39.Text = "Tipo Surtidor"
        Label39.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox32
        ' 
        CheckBox32.BackColor = SystemColors.Control
        CheckBox32.ImeMode = ImeMode.NoControl
        CheckBox32.Location = New Point(487, 884)
        CheckBox32.Name = "CheckBox32"
        CheckBox32.Size = New Size(75, 23)
        CheckBox32.TabIndex = 307
        CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        CheckBox32.Text = "Desayuno"
        CheckBox32.UseVisualStyleBackColor = False
        ' 
        ' CheckBox33
        ' 
        CheckBox33.BackColor = SystemColors.Control
        CheckBox33.ImeMode = ImeMode.NoControl
        CheckBox33.Location = New Point(487, 906)
        CheckBox33.Name = "CheckBox33"
        CheckBox33.Size = New Size(69, 17)
        CheckBox33.TabIndex = 309
        CheckBox33.Tag = "QSR_LUNCH_SERVED"
        CheckBox33.Text = "Almuer."
        CheckBox33.UseVisualStyleBackColor = False
        ' 
        ' TextBox63
        ' 
        TextBox63.Location = New Point(487, 676)
        TextBox63.Name = "TextBox63"
        TextBox63.Size = New Size(120, 20)
        TextBox63.TabIndex = 305
        TextBox63.Tag = "QSR_CHAIN2"
        ' 
        ' CheckBox34
        ' 
        CheckBox34.BackColor = SystemColors.Control
        CheckBox34.ImeMode = ImeMode.NoControl
        CheckBox34.Location = New Point(488, 925)
        CheckBox34.Name = "CheckBox34"
        CheckBox34.Size = New Size(51, 17)
        CheckBox34.TabIndex = 312
        CheckBox34.Tag = "QSR_DINNER_SERVED"
        CheckBox34.Text = "Cena      "
        CheckBox34.UseVisualStyleBackColor = False
        ' 
        ' TextBox62
        ' 
        TextBox62.Location = New Point(487, 648)
        TextBox62.Name = "TextBox62"
        TextBox62.Size = New Size(122, 20)
        TextBox62.TabIndex = 301
        TextBox62.Tag = "QSR_CHAIN1"
        ' 
        ' CheckBox35
        ' 
        CheckBox35.AutoSize = True
        CheckBox35.BackColor = SystemColors.Control
        CheckBox35.ImeMode = ImeMode.NoControl
        CheckBox35.Location = New Point(487, 782)
        CheckBox35.Name = "CheckBox35"
        CheckBox35.Size = New Size(66, 17)
        CheckBox35.TabIndex = 313
        CheckBox35.Tag = "QSR_DONUTS"
        CheckBox35.Text = "Donuts  "
        CheckBox35.UseVisualStyleBackColor = False
        ' 
        ' CheckBox36
        ' 
        CheckBox36.AutoSize = True
        CheckBox36.BackColor = SystemColors.Control
        CheckBox36.ImeMode = ImeMode.NoControl
        CheckBox36.Location = New Point(487, 805)
        CheckBox36.Name = "CheckBox36"
        CheckBox36.Size = New Size(63, 17)
        CheckBox36.TabIndex = 315
        CheckBox36.Tag = "QSR_HAMBURGER"
        CheckBox36.Text = "Hambu."
        CheckBox36.UseVisualStyleBackColor = False
        ' 
        ' CheckBox37
        ' 
        CheckBox37.BackColor = SystemColors.Control
        CheckBox37.ImeMode = ImeMode.NoControl
        CheckBox37.Location = New Point(487, 828)
        CheckBox37.Name = "CheckBox37"
        CheckBox37.Size = New Size(76, 22)
        CheckBox37.TabIndex = 317
        CheckBox37.Tag = "QSR_SANDWICH"
        CheckBox37.Text = "Sandwich"
        CheckBox37.UseVisualStyleBackColor = False
        ' 
        ' Label25
        ' 
        Label25.BackColor = Color.Gainsboro
        Label25.BorderStyle = BorderStyle.FixedSingle
        Label25.ImeMode = ImeMode.NoControl
        Label25.Location = New Point(487, 599)
        Label25.Name = "Label25"
        Label25.Size = New Size(125, 18)
        Label25.TabIndex = 296
        Label25.Text = "Cadena(s) de C. Ráp."
        Label25.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox38
        ' 
        CheckBox38.AutoSize = True
        CheckBox38.BackColor = SystemColors.Control
        CheckBox38.ImeMode = ImeMode.NoControl
        CheckBox38.Location = New Point(559, 782)
        CheckBox38.Name = "CheckBox38"
        CheckBox38.Size = New Size(52, 17)
        CheckBox38.TabIndex = 319
        CheckBox38.Tag = "QSR_CHICKEN"
        CheckBox38.Text = "Pollo "
        CheckBox38.UseVisualStyleBackColor = False
        ' 
        ' Label60
        ' 
        Label60.BorderStyle = BorderStyle.FixedSingle
        Label60.ImeMode = ImeMode.NoControl
        Label60.Location = New Point(329, 686)
        Label60.Name = "Label60"
        Label60.Size = New Size(66, 18)
        Label60.TabIndex = 292
        Label60.Text = "Garajes"
        ' 
        ' CheckBox39
        ' 
        CheckBox39.AutoSize = True
        CheckBox39.BackColor = SystemColors.Control
        CheckBox39.ImeMode = ImeMode.NoControl
        CheckBox39.Location = New Point(560, 804)
        CheckBox39.Name = "CheckBox39"
        CheckBox39.Size = New Size(51, 17)
        CheckBox39.TabIndex = 321
        CheckBox39.Tag = "QSR_PIZZA"
        CheckBox39.Text = "Pizza"
        CheckBox39.UseVisualStyleBackColor = False
        ' 
        ' CheckBox31
        ' 
        CheckBox31.BackColor = SystemColors.Control
        CheckBox31.ImeMode = ImeMode.NoControl
        CheckBox31.Location = New Point(345, 737)
        CheckBox31.Name = "CheckBox31"
        CheckBox31.Size = New Size(78, 16)
        CheckBox31.TabIndex = 290
        CheckBox31.Tag = "WSH_BY_HAND"
        CheckBox31.Text = "Manual"
        CheckBox31.UseVisualStyleBackColor = False
        ' 
        ' CheckBox40
        ' 
        CheckBox40.BackColor = SystemColors.Control
        CheckBox40.ImeMode = ImeMode.NoControl
        CheckBox40.Location = New Point(561, 831)
        CheckBox40.Name = "CheckBox40"
        CheckBox40.Size = New Size(49, 17)
        CheckBox40.TabIndex = 322
        CheckBox40.Tag = "QSR_OTHER"
        CheckBox40.Text = "Otro "
        CheckBox40.UseVisualStyleBackColor = False
        ' 
        ' CheckBox17
        ' 
        CheckBox17.AutoSize = True
        CheckBox17.BackColor = SystemColors.Control
        CheckBox17.ImeMode = ImeMode.NoControl
        CheckBox17.Location = New Point(345, 778)
        CheckBox17.Name = "CheckBox17"
        CheckBox17.Size = New Size(68, 17)
        CheckBox17.TabIndex = 286
        CheckBox17.Tag = "WSH_BRUSH"
        CheckBox17.Text = "Automát."
        CheckBox17.UseVisualStyleBackColor = False
        ' 
        ' Label65
        ' 
        Label65.BorderStyle = BorderStyle.FixedSingle
        Label65.ImeMode = ImeMode.NoControl
        Label65.Location = New Point(487, 761)
        Label65.Name = "Label65"
        Label65.Size = New Size(123, 18)
        Label65.TabIndex = 324
        Label65.Text = "Tipo de Comidas"
        ' 
        ' CheckBox16
        ' 
        CheckBox16.AutoSize = True
        CheckBox16.BackColor = SystemColors.Control
        CheckBox16.CausesValidation = False
        CheckBox16.ImeMode = ImeMode.NoControl
        CheckBox16.Location = New Point(345, 758)
        CheckBox16.Name = "CheckBox16"
        CheckBox16.Size = New Size(88, 17)
        CheckBox16.TabIndex = 284
        CheckBox16.Tag = "WSH_DRYER"
        CheckBox16.Text = "Secado Auto"
        CheckBox16.UseVisualStyleBackColor = False
        ' 
        ' TextBox64
        ' 
        TextBox64.BackColor = SystemColors.ControlLightLight
        TextBox64.Location = New Point(551, 730)
        TextBox64.Name = "TextBox64"
        TextBox64.Size = New Size(53, 20)
        TextBox64.TabIndex = 325
        TextBox64.Tag = "#QSR_INSIDE_SEATS"
        ' 
        ' CheckBox10
        ' 
        CheckBox10.BackColor = SystemColors.Control
        CheckBox10.ImeMode = ImeMode.NoControl
        CheckBox10.Location = New Point(345, 801)
        CheckBox10.Name = "CheckBox10"
        CheckBox10.Size = New Size(65, 16)
        CheckBox10.TabIndex = 282
        CheckBox10.Tag = "WSH_TRUCKS"
        CheckBox10.Text = "Camiones"
        CheckBox10.UseVisualStyleBackColor = False
        ' 
        ' Label67
        ' 
        Label67.BorderStyle = BorderStyle.FixedSingle
        Label67.ImeMode = ImeMode.NoControl
        Label67.Location = New Point(487, 730)
        Label67.Name = "Label67"
        Label67.Size = New Size(58, 20)
        Label67.TabIndex = 327
        Label67.Text = "# Sillas"
        ' 
        ' TextBox61
        ' 
        TextBox61.BackColor = SystemColors.ControlLightLight
        TextBox61.Location = New Point(406, 684)
        TextBox61.Name = "TextBox61"
        TextBox61.Size = New Size(42, 20)
        TextBox61.TabIndex = 279
        TextBox61.Tag = "#WSH_BAYS"
        ' 
        ' TextBox65
        ' 
        TextBox65.Location = New Point(157, 338)
        TextBox65.Name = "TextBox65"
        TextBox65.Size = New Size(65, 20)
        TextBox65.TabIndex = 330
        TextBox65.Tag = "#P2_VOL"
        TextBox65.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label59
        ' 
        Label59.BackColor = Color.Gainsboro
        Label59.BorderStyle = BorderStyle.FixedSingle
        Label59.ImeMode = ImeMode.NoControl
        Label59.Location = New Point(325, 599)
        Label59.Name = "Label59"
        Label59.Size = New Size(156, 18)
        Label59.TabIndex = 272
        Label59.Text = "Car Wash"
        Label59.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox60
        ' 
        TextBox60.BackColor = SystemColors.ControlLightLight
        TextBox60.Location = New Point(129, 819)
        TextBox60.Name = "TextBox60"
        TextBox60.Size = New Size(50, 20)
        TextBox60.TabIndex = 270
        TextBox60.Tag = "#CST_PRICE_1"
        TextBox60.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox66
        ' 
        TextBox66.Location = New Point(224, 338)
        TextBox66.Name = "TextBox66"
        TextBox66.Size = New Size(66, 20)
        TextBox66.TabIndex = 332
        TextBox66.Tag = "#P4_VOL"
        TextBox66.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox59
        ' 
        TextBox59.BackColor = SystemColors.ControlLightLight
        TextBox59.Location = New Point(129, 842)
        TextBox59.Name = "TextBox59"
        TextBox59.Size = New Size(49, 20)
        TextBox59.TabIndex = 266
        TextBox59.Tag = "#CST_PRICE_2"
        TextBox59.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox58
        ' 
        TextBox58.BackColor = SystemColors.ControlLightLight
        TextBox58.Location = New Point(129, 863)
        TextBox58.Name = "TextBox58"
        TextBox58.Size = New Size(49, 20)
        TextBox58.TabIndex = 263
        TextBox58.Tag = "#CST_PRICE_3"
        TextBox58.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox67
        ' 
        TextBox67.BackColor = SystemColors.ControlLightLight
        TextBox67.Location = New Point(259, 620)
        TextBox67.Name = "TextBox67"
        TextBox67.Size = New Size(57, 20)
        TextBox67.TabIndex = 334
        TextBox67.Tag = "#P3_VOL"
        ' 
        ' Label58
        ' 
        Label58.BorderStyle = BorderStyle.FixedSingle
        Label58.ImeMode = ImeMode.NoControl
        Label58.Location = New Point(12, 840)
        Label58.Name = "Label58"
        Label58.Size = New Size(70, 18)
        Label58.TabIndex = 262
        Label58.Text = "Precios"
        ' 
        ' Label71
        ' 
        Label71.BorderStyle = BorderStyle.FixedSingle
        Label71.ImeMode = ImeMode.NoControl
        Label71.Location = New Point(200, 621)
        Label71.Name = "Label71"
        Label71.Size = New Size(56, 18)
        Label71.TabIndex = 335
        Label71.Text = "Ventas/M"
        ' 
        ' Label57
        ' 
        Label57.BorderStyle = BorderStyle.FixedSingle
        Label57.ImeMode = ImeMode.NoControl
        Label57.Location = New Point(96, 772)
        Label57.Name = "Label57"
        Label57.Size = New Size(76, 18)
        Label57.TabIndex = 260
        Label57.Text = "Peatones"
        ' 
        ' TextBox68
        ' 
        TextBox68.BackColor = SystemColors.ControlLightLight
        TextBox68.Location = New Point(550, 704)
        TextBox68.Name = "TextBox68"
        TextBox68.Size = New Size(54, 20)
        TextBox68.TabIndex = 336
        TextBox68.Tag = "#QSR_SALES"
        ' 
        ' Label72
        ' 
        Label72.BorderStyle = BorderStyle.FixedSingle
        Label72.ImeMode = ImeMode.NoControl
        Label72.Location = New Point(487, 704)
        Label72.Name = "Label72"
        Label72.Size = New Size(58, 18)
        Label72.TabIndex = 337
        Label72.Tag = " "
        Label72.Text = "Ventas/M"
        ' 
        ' TextBox69
        ' 
        TextBox69.BackColor = SystemColors.ControlLightLight
        TextBox69.Location = New Point(406, 708)
        TextBox69.Name = "TextBox69"
        TextBox69.Size = New Size(44, 20)
        TextBox69.TabIndex = 338
        TextBox69.Tag = "#WSH_VOL"
        ' 
        ' TextBox57
        ' 
        TextBox57.BackColor = SystemColors.ControlLightLight
        TextBox57.Location = New Point(109, 936)
        TextBox57.Name = "TextBox57"
        TextBox57.Size = New Size(30, 20)
        TextBox57.TabIndex = 252
        TextBox57.Tag = "#CST_GONDOLAS"
        TextBox57.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label55
        ' 
        Label55.BorderStyle = BorderStyle.FixedSingle
        Label55.ImeMode = ImeMode.NoControl
        Label55.Location = New Point(13, 935)
        Label55.Name = "Label55"
        Label55.Size = New Size(92, 18)
        Label55.TabIndex = 248
        Label55.Text = "Gondolas"
        ' 
        ' TextBox70
        ' 
        TextBox70.BackColor = SystemColors.ControlLightLight
        TextBox70.Location = New Point(425, 935)
        TextBox70.Name = "TextBox70"
        TextBox70.Size = New Size(31, 20)
        TextBox70.TabIndex = 340
        TextBox70.Tag = "#OIL_CHANGE_VOL"
        ' 
        ' CheckBox14
        ' 
        CheckBox14.BackColor = SystemColors.Control
        CheckBox14.ImeMode = ImeMode.NoControl
        CheckBox14.Location = New Point(216, 743)
        CheckBox14.Name = "CheckBox14"
        CheckBox14.Size = New Size(95, 17)
        CheckBox14.TabIndex = 245
        CheckBox14.Tag = "CST_HOT_DRINKS"
        CheckBox14.Text = "Bebidas Caliente"
        CheckBox14.UseVisualStyleBackColor = False
        ' 
        ' Label74
        ' 
        Label74.BorderStyle = BorderStyle.FixedSingle
        Label74.ImeMode = ImeMode.NoControl
        Label74.Location = New Point(335, 935)
        Label74.Name = "Label74"
        Label74.Size = New Size(77, 18)
        Label74.TabIndex = 341
        Label74.Text = "#Cambios/M"
        ' 
        ' CheckBox13
        ' 
        CheckBox13.BackColor = SystemColors.Control
        CheckBox13.ImeMode = ImeMode.NoControl
        CheckBox13.Location = New Point(216, 721)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New Size(97, 17)
        CheckBox13.TabIndex = 242
        CheckBox13.Tag = "CST_FF_MODULE"
        CheckBox13.Text = "Comidas Ráp."
        CheckBox13.UseVisualStyleBackColor = False
        ' 
        ' TextBox71
        ' 
        TextBox71.Location = New Point(87, 338)
        TextBox71.Name = "TextBox71"
        TextBox71.Size = New Size(66, 20)
        TextBox71.TabIndex = 342
        TextBox71.Tag = "#P1_VOL"
        TextBox71.TextAlign = HorizontalAlignment.Center
        ' 
        ' CheckBox9
        ' 
        CheckBox9.BackColor = SystemColors.Control
        CheckBox9.ImeMode = ImeMode.NoControl
        CheckBox9.Location = New Point(216, 699)
        CheckBox9.Name = "CheckBox9"
        CheckBox9.Size = New Size(98, 17)
        CheckBox9.TabIndex = 239
        CheckBox9.Tag = "CST_WINE_LIQUOR"
        CheckBox9.Text = "Licor / Vino        "
        CheckBox9.UseVisualStyleBackColor = False
        ' 
        ' Label54
        ' 
        Label54.BorderStyle = BorderStyle.FixedSingle
        Label54.ImeMode = ImeMode.NoControl
        Label54.Location = New Point(96, 729)
        Label54.Name = "Label54"
        Label54.Size = New Size(76, 18)
        Label54.TabIndex = 235
        Label54.Text = "Apariencia"
        ' 
        ' Label53
        ' 
        Label53.BorderStyle = BorderStyle.FixedSingle
        Label53.ImeMode = ImeMode.NoControl
        Label53.Location = New Point(184, 912)
        Label53.Name = "Label53"
        Label53.Size = New Size(79, 18)
        Label53.TabIndex = 231
        Label53.Text = "Registradoras"
        ' 
        ' TextBox56
        ' 
        TextBox56.BackColor = SystemColors.ControlLightLight
        TextBox56.Location = New Point(270, 911)
        TextBox56.Name = "TextBox56"
        TextBox56.Size = New Size(30, 20)
        TextBox56.TabIndex = 228
        TextBox56.Tag = "#NO_OF_REGISTERS"
        TextBox56.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label76
        ' 
        Label76.BorderStyle = BorderStyle.FixedSingle
        Label76.ImeMode = ImeMode.NoControl
        Label76.Location = New Point(340, 855)
        Label76.Name = "Label76"
        Label76.Size = New Size(71, 18)
        Label76.TabIndex = 347
        Label76.Text = "Mecánica"
        ' 
        ' Label52
        ' 
        Label52.BorderStyle = BorderStyle.FixedSingle
        Label52.ImeMode = ImeMode.NoControl
        Label52.Location = New Point(13, 887)
        Label52.Name = "Label52"
        Label52.Size = New Size(93, 20)
        Label52.TabIndex = 225
        Label52.Text = "Puertas Neveras"
        ' 
        ' Label77
        ' 
        Label77.BorderStyle = BorderStyle.FixedSingle
        Label77.ImeMode = ImeMode.NoControl
        Label77.Location = New Point(338, 884)
        Label77.Name = "Label77"
        Label77.Size = New Size(72, 18)
        Label77.TabIndex = 349
        Label77.Text = "# Garages"
        ' 
        ' TextBox34
        ' 
        TextBox34.BackColor = SystemColors.ControlLightLight
        TextBox34.Location = New Point(109, 890)
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New Size(30, 20)
        TextBox34.TabIndex = 222
        TextBox34.Tag = "#CST_COOLER_DOORS"
        TextBox34.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label78
        ' 
        Label78.BorderStyle = BorderStyle.FixedSingle
        Label78.ImeMode = ImeMode.NoControl
        Label78.Location = New Point(337, 911)
        Label78.Name = "Label78"
        Label78.Size = New Size(71, 18)
        Label78.TabIndex = 350
        Label78.Text = "Cambio Ráp."
        ' 
        ' Label79
        ' 
        Label79.BackColor = Color.Gainsboro
        Label79.BorderStyle = BorderStyle.FixedSingle
        Label79.ImeMode = ImeMode.NoControl
        Label79.Location = New Point(329, 834)
        Label79.Name = "Label79"
        Label79.Size = New Size(149, 18)
        Label79.TabIndex = 352
        Label79.Text = "Cambios Aceite"
        Label79.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label50
        ' 
        Label50.BorderStyle = BorderStyle.FixedSingle
        Label50.ImeMode = ImeMode.NoControl
        Label50.Location = New Point(14, 912)
        Label50.Name = "Label50"
        Label50.Size = New Size(92, 18)
        Label50.TabIndex = 215
        Label50.Text = "Estacionamientos"
        ' 
        ' Label85
        ' 
        Label85.BorderStyle = BorderStyle.FixedSingle
        Label85.ImeMode = ImeMode.NoControl
        Label85.Location = New Point(216, 676)
        Label85.Name = "Label85"
        Label85.Size = New Size(98, 18)
        Label85.TabIndex = 355
        Label85.Text = "Productos"
        Label85.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox27
        ' 
        TextBox27.BackColor = SystemColors.ControlLightLight
        TextBox27.Location = New Point(109, 913)
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New Size(30, 20)
        TextBox27.TabIndex = 212
        TextBox27.Tag = "#CST_DED_PARK_SPACES"
        TextBox27.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox84
        ' 
        TextBox84.BackColor = SystemColors.ControlLightLight
        TextBox84.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TextBox84.Location = New Point(70, 621)
        TextBox84.Name = "TextBox84"
        TextBox84.Size = New Size(124, 20)
        TextBox84.TabIndex = 356
        TextBox84.Tag = "P3_BR_NAME"
        ' 
        ' TextBox86
        ' 
        TextBox86.BackColor = SystemColors.ControlLightLight
        TextBox86.Location = New Point(270, 935)
        TextBox86.Name = "TextBox86"
        TextBox86.Size = New Size(30, 20)
        TextBox86.TabIndex = 357
        TextBox86.Tag = "#CST_SEATS"
        TextBox86.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label19
        ' 
        Label19.BorderStyle = BorderStyle.FixedSingle
        Label19.ImeMode = ImeMode.NoControl
        Label19.Location = New Point(11, 644)
        Label19.Name = "Label19"
        Label19.Size = New Size(76, 18)
        Label19.TabIndex = 208
        Label19.Text = "Tipo Tienda"
        ' 
        ' Label66
        ' 
        Label66.BorderStyle = BorderStyle.FixedSingle
        Label66.ImeMode = ImeMode.NoControl
        Label66.Location = New Point(184, 933)
        Label66.Name = "Label66"
        Label66.Size = New Size(80, 20)
        Label66.TabIndex = 359
        Label66.Text = "# Sillas"
        ' 
        ' Label11
        ' 
        Label11.BorderStyle = BorderStyle.FixedSingle
        Label11.ImeMode = ImeMode.NoControl
        Label11.Location = New Point(11, 620)
        Label11.Name = "Label11"
        Label11.Size = New Size(53, 18)
        Label11.TabIndex = 207
        Label11.Text = "Marca"
        ' 
        ' Label61
        ' 
        Label61.BorderStyle = BorderStyle.FixedSingle
        Label61.ImeMode = ImeMode.NoControl
        Label61.Location = New Point(329, 638)
        Label61.Name = "Label61"
        Label61.Size = New Size(52, 18)
        Label61.TabIndex = 293
        Label61.Text = "Tipo"
        ' 
        ' PrintPreviewControl1
        ' 
        PrintPreviewControl1.AutoZoom = False
        PrintPreviewControl1.Document = PrintDocument1
        PrintPreviewControl1.Location = New Point(8, 259)
        PrintPreviewControl1.Name = "PrintPreviewControl1"
        PrintPreviewControl1.Size = New Size(60, 43)
        PrintPreviewControl1.TabIndex = 424
        PrintPreviewControl1.Visible = False
        PrintPreviewControl1.Zoom = 0.02181818181818182
        ' 
        ' TextBox72
        ' 
        TextBox72.BackColor = SystemColors.ControlLightLight
        TextBox72.Location = New Point(425, 908)
        TextBox72.Name = "TextBox72"
        TextBox72.Size = New Size(30, 20)
        TextBox72.TabIndex = 428
        TextBox72.Tag = "#QUICK_OIL_CHANGE_BAYS"
        TextBox72.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox73
        ' 
        TextBox73.BackColor = SystemColors.ControlLightLight
        TextBox73.Location = New Point(425, 881)
        TextBox73.Name = "TextBox73"
        TextBox73.Size = New Size(30, 20)
        TextBox73.TabIndex = 429
        TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        TextBox73.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox74
        ' 
        TextBox74.BackColor = SystemColors.ControlLightLight
        TextBox74.Location = New Point(425, 855)
        TextBox74.Name = "TextBox74"
        TextBox74.Size = New Size(30, 20)
        TextBox74.TabIndex = 430
        TextBox74.Tag = "#SERV_AUTO_REPAIR_BAYS"
        TextBox74.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label27
        ' 
        Label27.BorderStyle = BorderStyle.FixedSingle
        Label27.ImeMode = ImeMode.NoControl
        Label27.Location = New Point(5, 337)
        Label27.Name = "Label27"
        Label27.Size = New Size(75, 21)
        Label27.TabIndex = 433
        Label27.Text = "Vol (KG/M):"
        Label27.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label36
        ' 
        Label36.BackColor = Color.Gainsboro
        Label36.BorderStyle = BorderStyle.FixedSingle
        Label36.ImeMode = ImeMode.NoControl
        Label36.Location = New Point(622, 779)
        Label36.Name = "Label36"
        Label36.Size = New Size(148, 18)
        Label36.TabIndex = 434
        Label36.Text = "Tarjetas"
        Label36.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox41
        ' 
        CheckBox41.BackColor = SystemColors.Control
        CheckBox41.ImeMode = ImeMode.NoControl
        CheckBox41.Location = New Point(652, 846)
        CheckBox41.Name = "CheckBox41"
        CheckBox41.Size = New Size(70, 17)
        CheckBox41.TabIndex = 435
        CheckBox41.Tag = "PMT_FLEETS"
        CheckBox41.Text = "Flotas"
        CheckBox41.UseVisualStyleBackColor = False
        ' 
        ' CheckBox42
        ' 
        CheckBox42.BackColor = SystemColors.Control
        CheckBox42.ImeMode = ImeMode.NoControl
        CheckBox42.Location = New Point(652, 802)
        CheckBox42.Name = "CheckBox42"
        CheckBox42.Size = New Size(97, 22)
        CheckBox42.TabIndex = 436
        CheckBox42.Tag = "PMT_LOYALTY"
        CheckBox42.Text = "Fidelidad"
        CheckBox42.UseVisualStyleBackColor = False
        ' 
        ' Label63
        ' 
        Label63.BorderStyle = BorderStyle.FixedSingle
        Label63.ImeMode = ImeMode.NoControl
        Label63.Location = New Point(88, 819)
        Label63.Name = "Label63"
        Label63.Size = New Size(40, 18)
        Label63.TabIndex = 437
        Label63.Text = "Prod1"
        ' 
        ' Label64
        ' 
        Label64.BorderStyle = BorderStyle.FixedSingle
        Label64.ImeMode = ImeMode.NoControl
        Label64.Location = New Point(88, 842)
        Label64.Name = "Label64"
        Label64.Size = New Size(40, 18)
        Label64.TabIndex = 438
        Label64.Text = "Prod2"
        ' 
        ' Label68
        ' 
        Label68.BorderStyle = BorderStyle.FixedSingle
        Label68.ImeMode = ImeMode.NoControl
        Label68.Location = New Point(88, 863)
        Label68.Name = "Label68"
        Label68.Size = New Size(40, 18)
        Label68.TabIndex = 439
        Label68.Text = "Prod3"
        ' 
        ' Label109
        ' 
        Label109.AutoSize = True
        Label109.ImeMode = ImeMode.NoControl
        Label109.Location = New Point(11, 165)
        Label109.Name = "Label109"
        Label109.Size = New Size(52, 13)
        Label109.TabIndex = 474
        Label109.Text = "Direccion"
        ' 
        ' TextBox79
        ' 
        TextBox79.Location = New Point(65, 161)
        TextBox79.Name = "TextBox79"
        TextBox79.Size = New Size(209, 20)
        TextBox79.TabIndex = 475
        TextBox79.Tag = "ADDRESS"
        ' 
        ' Label70
        ' 
        Label70.BorderStyle = BorderStyle.FixedSingle
        Label70.ImeMode = ImeMode.NoControl
        Label70.Location = New Point(437, 294)
        Label70.Name = "Label70"
        Label70.Size = New Size(74, 21)
        Label70.TabIndex = 477
        Label70.Text = "Aparien. GNV"
        Label70.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(Label45)
        GroupBox1.Controls.Add(Label40)
        GroupBox1.Controls.Add(TextBox51)
        GroupBox1.Controls.Add(TextBox12)
        GroupBox1.Location = New Point(477, 109)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(137, 58)
        GroupBox1.TabIndex = 479
        GroupBox1.TabStop = False
        GroupBox1.Text = "Distancia Retorno"
        ' 
        ' Label45
        ' 
        Label45.AutoSize = True
        Label45.ImeMode = ImeMode.NoControl
        Label45.Location = New Point(5, 38)
        Label45.Name = "Label45"
        Label45.Size = New Size(49, 13)
        Label45.TabIndex = 479
        Label45.Text = "Despues"
        Label45.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label40
        ' 
        Label40.AutoSize = True
        Label40.ImeMode = ImeMode.NoControl
        Label40.Location = New Point(6, 18)
        Label40.Name = "Label40"
        Label40.Size = New Size(34, 13)
        Label40.TabIndex = 478
        Label40.Text = "Antes"
        Label40.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' TextBox51
        ' 
        TextBox51.Location = New Point(57, 35)
        TextBox51.Name = "TextBox51"
        TextBox51.Size = New Size(64, 20)
        TextBox51.TabIndex = 477
        TextBox51.Tag = "ADDRESS"
        ' 
        ' TextBox12
        ' 
        TextBox12.Location = New Point(57, 14)
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New Size(64, 20)
        TextBox12.TabIndex = 476
        TextBox12.Tag = "ADDRESS"
        ' 
        ' gbTipoOperacion
        ' 
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX8)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX9)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX10)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX11)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX12)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX13)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX14)
        gbTipoOperacion.Location = New Point(139, 57)
        gbTipoOperacion.Name = "gbTipoOperacion"
        gbTipoOperacion.Size = New Size(165, 100)
        gbTipoOperacion.TabIndex = 485
        gbTipoOperacion.TabStop = False
        gbTipoOperacion.Text = "Tipo Operacion"
        ' 
        ' RadioButtonDORVANEX8
        ' 
        RadioButtonDORVANEX8.AutoSize = True
        RadioButtonDORVANEX8.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX8.Location = New Point(77, 77)
        RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        RadioButtonDORVANEX8.Size = New Size(63, 17)
        RadioButtonDORVANEX8.TabIndex = 484
        RadioButtonDORVANEX8.TabStop = True
        RadioButtonDORVANEX8.Tag = "6"
        RadioButtonDORVANEX8.Text = "U Const"
        RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX9
        ' 
        RadioButtonDORVANEX9.AutoSize = True
        RadioButtonDORVANEX9.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX9.Location = New Point(77, 57)
        RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        RadioButtonDORVANEX9.Size = New Size(68, 17)
        RadioButtonDORVANEX9.TabIndex = 483
        RadioButtonDORVANEX9.TabStop = True
        RadioButtonDORVANEX9.Tag = "5"
        RadioButtonDORVANEX9.Text = "CLOSED"
        RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX10
        ' 
        RadioButtonDORVANEX10.AutoSize = True
        RadioButtonDORVANEX10.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX10.Location = New Point(77, 34)
        RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        RadioButtonDORVANEX10.Size = New Size(63, 17)
        RadioButtonDORVANEX10.TabIndex = 482
        RadioButtonDORVANEX10.TabStop = True
        RadioButtonDORVANEX10.Tag = "4"
        RadioButtonDORVANEX10.Text = "OTHER"
        RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX11
        ' 
        RadioButtonDORVANEX11.AutoSize = True
        RadioButtonDORVANEX11.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX11.Location = New Point(6, 77)
        RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        RadioButtonDORVANEX11.Size = New Size(57, 17)
        RadioButtonDORVANEX11.TabIndex = 481
        RadioButtonDORVANEX11.TabStop = True
        RadioButtonDORVANEX11.Tag = "3"
        RadioButtonDORVANEX11.Text = "DODO"
        RadioButtonDORVANEX11.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX12
        ' 
        RadioButtonDORVANEX12.AutoSize = True
        RadioButtonDORVANEX12.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX12.Location = New Point(6, 58)
        RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        RadioButtonDORVANEX12.Size = New Size(55, 17)
        RadioButtonDORVANEX12.TabIndex = 480
        RadioButtonDORVANEX12.TabStop = True
        RadioButtonDORVANEX12.Tag = "2"
        RadioButtonDORVANEX12.Text = "COCO"
        RadioButtonDORVANEX12.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX13
        ' 
        RadioButtonDORVANEX13.AutoSize = True
        RadioButtonDORVANEX13.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX13.Location = New Point(6, 37)
        RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        RadioButtonDORVANEX13.Size = New Size(56, 17)
        RadioButtonDORVANEX13.TabIndex = 479
        RadioButtonDORVANEX13.TabStop = True
        RadioButtonDORVANEX13.Tag = "1"
        RadioButtonDORVANEX13.Text = "CODO"
        RadioButtonDORVANEX13.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX14
        ' 
        RadioButtonDORVANEX14.AutoSize = True
        RadioButtonDORVANEX14.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX14.Location = New Point(7, 16)
        RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        RadioButtonDORVANEX14.Size = New Size(57, 17)
        RadioButtonDORVANEX14.TabIndex = 478
        RadioButtonDORVANEX14.TabStop = True
        RadioButtonDORVANEX14.Tag = "0"
        RadioButtonDORVANEX14.Text = "<N/A>"
        RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        ' 
        ' GroupBox3
        ' 
        GroupBox3.Controls.Add(RadioButtonDORVANEX16)
        GroupBox3.Controls.Add(RadioButtonDORVANEX17)
        GroupBox3.Controls.Add(RadioButtonDORVANEX18)
        GroupBox3.Controls.Add(RadioButtonDORVANEX19)
        GroupBox3.Controls.Add(RadioButtonDORVANEX20)
        GroupBox3.Controls.Add(RadioButtonDORVANEX21)
        GroupBox3.Location = New Point(307, 57)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New Size(165, 100)
        GroupBox3.TabIndex = 486
        GroupBox3.TabStop = False
        GroupBox3.Text = "Accesos"
        ' 
        ' RadioButtonDORVANEX16
        ' 
        RadioButtonDORVANEX16.AutoSize = True
        RadioButtonDORVANEX16.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX16.Location = New Point(88, 47)
        RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        RadioButtonDORVANEX16.Size = New Size(45, 17)
        RadioButtonDORVANEX16.TabIndex = 483
        RadioButtonDORVANEX16.TabStop = True
        RadioButtonDORVANEX16.Tag = "5"
        RadioButtonDORVANEX16.Text = "Otro"
        RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX17
        ' 
        RadioButtonDORVANEX17.AutoSize = True
        RadioButtonDORVANEX17.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX17.Location = New Point(88, 13)
        RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        RadioButtonDORVANEX17.Size = New Size(73, 30)
        RadioButtonDORVANEX17.TabIndex = 482
        RadioButtonDORVANEX17.TabStop = True
        RadioButtonDORVANEX17.Tag = "4"
        RadioButtonDORVANEX17.Text = "Esq. con" & vbCrLf & " 1 Acceso"
        RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX18
        ' 
        RadioButtonDORVANEX18.AutoSize = True
        RadioButtonDORVANEX18.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX18.Location = New Point(6, 77)
        RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        RadioButtonDORVANEX18.Size = New Size(93, 17)
        RadioButtonDORVANEX18.TabIndex = 481
        RadioButtonDORVANEX18.TabStop = True
        RadioButtonDORVANEX18.Tag = "3"
        RadioButtonDORVANEX18.Text = "Interseccion-T"
        RadioButtonDORVANEX18.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX19
        ' 
        RadioButtonDORVANEX19.AutoSize = True
        RadioButtonDORVANEX19.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX19.Location = New Point(6, 58)
        RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        RadioButtonDORVANEX19.Size = New Size(72, 17)
        RadioButtonDORVANEX19.TabIndex = 480
        RadioButtonDORVANEX19.TabStop = True
        RadioButtonDORVANEX19.Tag = "2"
        RadioButtonDORVANEX19.Text = "Esquinera"
        RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX20
        ' 
        RadioButtonDORVANEX20.AutoSize = True
        RadioButtonDORVANEX20.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX20.Location = New Point(6, 37)
        RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        RadioButtonDORVANEX20.Size = New Size(75, 17)
        RadioButtonDORVANEX20.TabIndex = 479
        RadioButtonDORVANEX20.TabStop = True
        RadioButtonDORVANEX20.Tag = "1"
        RadioButtonDORVANEX20.Text = "Medianera"
        RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX21
        ' 
        RadioButtonDORVANEX21.AutoSize = True
        RadioButtonDORVANEX21.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX21.Location = New Point(7, 16)
        RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        RadioButtonDORVANEX21.Size = New Size(57, 17)
        RadioButtonDORVANEX21.TabIndex = 478
        RadioButtonDORVANEX21.TabStop = True
        RadioButtonDORVANEX21.Tag = "0"
        RadioButtonDORVANEX21.Text = "<N/A>"
        RadioButtonDORVANEX21.UseVisualStyleBackColor = True
        ' 
        ' GroupBox5
        ' 
        GroupBox5.Controls.Add(RadioButtonDORVANEX30)
        GroupBox5.Controls.Add(RadioButtonDORVANEX31)
        GroupBox5.Controls.Add(RadioButtonDORVANEX32)
        GroupBox5.FlatStyle = FlatStyle.System
        GroupBox5.Location = New Point(545, 175)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New Size(73, 72)
        GroupBox5.TabIndex = 488
        GroupBox5.TabStop = False
        GroupBox5.Text = "Esquina"
        ' 
        ' RadioButtonDORVANEX30
        ' 
        RadioButtonDORVANEX30.AutoSize = True
        RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX30.Location = New Point(6, 52)
        RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        RadioButtonDORVANEX30.Size = New Size(57, 17)
        RadioButtonDORVANEX30.TabIndex = 480
        RadioButtonDORVANEX30.TabStop = True
        RadioButtonDORVANEX30.Tag = "2"
        RadioButtonDORVANEX30.Text = "Lejana"
        RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX31
        ' 
        RadioButtonDORVANEX31.AutoSize = True
        RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX31.Location = New Point(6, 33)
        RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        RadioButtonDORVANEX31.Size = New Size(65, 17)
        RadioButtonDORVANEX31.TabIndex = 479
        RadioButtonDORVANEX31.TabStop = True
        RadioButtonDORVANEX31.Tag = "1"
        RadioButtonDORVANEX31.Text = "Cercana"
        RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX32
        ' 
        RadioButtonDORVANEX32.AutoSize = True
        RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX32.Location = New Point(7, 14)
        RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        RadioButtonDORVANEX32.Size = New Size(57, 17)
        RadioButtonDORVANEX32.TabIndex = 478
        RadioButtonDORVANEX32.TabStop = True
        RadioButtonDORVANEX32.Tag = "0"
        RadioButtonDORVANEX32.Text = "<N/A>"
        RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        ' 
        ' TextBox88
        ' 
        TextBox88.BackColor = SystemColors.ControlLightLight
        TextBox88.Location = New Point(86, 316)
        TextBox88.Name = "TextBox88"
        TextBox88.Size = New Size(67, 20)
        TextBox88.TabIndex = 491
        TextBox88.Tag = "#ACCESSIBILITY_RATING"
        TextBox88.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox89
        ' 
        TextBox89.BackColor = SystemColors.ControlLightLight
        TextBox89.Location = New Point(157, 316)
        TextBox89.Name = "TextBox89"
        TextBox89.Size = New Size(65, 20)
        TextBox89.TabIndex = 492
        TextBox89.Tag = "#DSL_ACCESS_RATE"
        TextBox89.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox90
        ' 
        TextBox90.BackColor = SystemColors.ControlLightLight
        TextBox90.Location = New Point(224, 316)
        TextBox90.Name = "TextBox90"
        TextBox90.Size = New Size(66, 20)
        TextBox90.TabIndex = 493
        TextBox90.Tag = "#GNV_Accesibilidad"
        TextBox90.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox91
        ' 
        TextBox91.BackColor = SystemColors.ControlLightLight
        TextBox91.Location = New Point(292, 316)
        TextBox91.Name = "TextBox91"
        TextBox91.Size = New Size(65, 20)
        TextBox91.TabIndex = 494
        TextBox91.Tag = "#VISIBILITY_RATING"
        TextBox91.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox92
        ' 
        TextBox92.BackColor = SystemColors.ControlLightLight
        TextBox92.Location = New Point(360, 316)
        TextBox92.Name = "TextBox92"
        TextBox92.Size = New Size(75, 20)
        TextBox92.TabIndex = 495
        TextBox92.Tag = "#APPEARANCE_RATING"
        TextBox92.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox93
        ' 
        TextBox93.BackColor = SystemColors.ControlLightLight
        TextBox93.Location = New Point(439, 316)
        TextBox93.Name = "TextBox93"
        TextBox93.Size = New Size(71, 20)
        TextBox93.TabIndex = 496
        TextBox93.Tag = "#GNV_APPEARANCE"
        TextBox93.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label9
        ' 
        Label9.ImeMode = ImeMode.NoControl
        Label9.Location = New Point(91, 271)
        Label9.Name = "Label9"
        Label9.Size = New Size(413, 22)
        Label9.TabIndex = 497
        Label9.Text = "0 <N/A> /  1 Inferior  /  2 Debajo Prom  /  3 Promedio  /  4 Mejor Prom  /  5 Superior"
        Label9.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox9
        ' 
        TextBox9.Location = New Point(96, 792)
        TextBox9.Name = "TextBox9"
        TextBox9.Size = New Size(68, 20)
        TextBox9.TabIndex = 514
        TextBox9.Tag = "#CST_PED_RATE"
        TextBox9.TextAlign = HorizontalAlignment.Center
        ' 
        ' TextBox8
        ' 
        TextBox8.Location = New Point(96, 749)
        TextBox8.Name = "TextBox8"
        TextBox8.Size = New Size(67, 20)
        TextBox8.TabIndex = 515
        TextBox8.Tag = "#CST_INSIDE_APPEARANCE"
        TextBox8.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label102
        ' 
        Label102.ImeMode = ImeMode.NoControl
        Label102.Location = New Point(13, 728)
        Label102.Name = "Label102"
        Label102.Size = New Size(80, 79)
        Label102.TabIndex = 516
        Label102.Text = "0 <N/A>" & vbCrLf & "1 Inferior" & vbCrLf & "2 Debajo Prom" & vbCrLf & "3 Promedio " & vbCrLf & "4 Mejor Prom" & vbCrLf & "5 Superior"
        Label102.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' GroupBox11
        ' 
        GroupBox11.Controls.Add(RadioButtonDORVANEX62)
        GroupBox11.Controls.Add(RadioButtonDORVANEX63)
        GroupBox11.Controls.Add(RadioButtonDORVANEX64)
        GroupBox11.Controls.Add(RadioButtonDORVANEX65)
        GroupBox11.Controls.Add(RadioButtonDORVANEX66)
        GroupBox11.Controls.Add(RadioButtonDORVANEX67)
        GroupBox11.FlatStyle = FlatStyle.Popup
        GroupBox11.Location = New Point(181, 767)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New Size(136, 85)
        GroupBox11.TabIndex = 517
        GroupBox11.TabStop = False
        GroupBox11.Text = "Area"
        ' 
        ' RadioButtonDORVANEX62
        ' 
        RadioButtonDORVANEX62.AutoSize = True
        RadioButtonDORVANEX62.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX62.Location = New Point(72, 54)
        RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        RadioButtonDORVANEX62.Size = New Size(52, 17)
        RadioButtonDORVANEX62.TabIndex = 483
        RadioButtonDORVANEX62.TabStop = True
        RadioButtonDORVANEX62.Tag = "5"
        RadioButtonDORVANEX62.Text = "> 160"
        RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX63
        ' 
        RadioButtonDORVANEX63.AutoSize = True
        RadioButtonDORVANEX63.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX63.Location = New Point(72, 34)
        RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        RadioButtonDORVANEX63.Size = New Size(64, 17)
        RadioButtonDORVANEX63.TabIndex = 482
        RadioButtonDORVANEX63.TabStop = True
        RadioButtonDORVANEX63.Tag = "4"
        RadioButtonDORVANEX63.Text = "121-160"
        RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX64
        ' 
        RadioButtonDORVANEX64.AutoSize = True
        RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX64.Location = New Point(72, 16)
        RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        RadioButtonDORVANEX64.Size = New Size(67, 17)
        RadioButtonDORVANEX64.TabIndex = 481
        RadioButtonDORVANEX64.TabStop = True
        RadioButtonDORVANEX64.Tag = "3"
        RadioButtonDORVANEX64.Text = "81-120M"
        RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX65
        ' 
        RadioButtonDORVANEX65.AutoSize = True
        RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX65.Location = New Point(7, 58)
        RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        RadioButtonDORVANEX65.Size = New Size(52, 17)
        RadioButtonDORVANEX65.TabIndex = 480
        RadioButtonDORVANEX65.TabStop = True
        RadioButtonDORVANEX65.Tag = "2"
        RadioButtonDORVANEX65.Text = "41-80"
        RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX66
        ' 
        RadioButtonDORVANEX66.AutoSize = True
        RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX66.Location = New Point(7, 37)
        RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        RadioButtonDORVANEX66.Size = New Size(46, 17)
        RadioButtonDORVANEX66.TabIndex = 479
        RadioButtonDORVANEX66.TabStop = True
        RadioButtonDORVANEX66.Tag = "1"
        RadioButtonDORVANEX66.Text = "< 40"
        RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX67
        ' 
        RadioButtonDORVANEX67.AutoSize = True
        RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX67.Location = New Point(7, 16)
        RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        RadioButtonDORVANEX67.Size = New Size(57, 17)
        RadioButtonDORVANEX67.TabIndex = 478
        RadioButtonDORVANEX67.TabStop = True
        RadioButtonDORVANEX67.Tag = "0"
        RadioButtonDORVANEX67.Text = "<N/A>"
        RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        ' 
        ' GroupBox12
        ' 
        GroupBox12.Controls.Add(RadioButtonDORVANEX68)
        GroupBox12.Controls.Add(RadioButtonDORVANEX69)
        GroupBox12.Controls.Add(RadioButtonDORVANEX70)
        GroupBox12.Controls.Add(RadioButtonDORVANEX71)
        GroupBox12.Location = New Point(178, 855)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New Size(138, 57)
        GroupBox12.TabIndex = 490
        GroupBox12.TabStop = False
        GroupBox12.Text = "Tamaño Gondolas"
        ' 
        ' RadioButtonDORVANEX68
        ' 
        RadioButtonDORVANEX68.AutoSize = True
        RadioButtonDORVANEX68.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX68.Location = New Point(73, 33)
        RadioButtonDORVANEX68.Name = "RadioButtonDORVANEX68"
        RadioButtonDORVANEX68.Size = New Size(60, 17)
        RadioButtonDORVANEX68.TabIndex = 481
        RadioButtonDORVANEX68.TabStop = True
        RadioButtonDORVANEX68.Tag = "3"
        RadioButtonDORVANEX68.Text = "Grande"
        RadioButtonDORVANEX68.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX69
        ' 
        RadioButtonDORVANEX69.AutoSize = True
        RadioButtonDORVANEX69.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX69.Location = New Point(72, 15)
        RadioButtonDORVANEX69.Name = "RadioButtonDORVANEX69"
        RadioButtonDORVANEX69.Size = New Size(66, 17)
        RadioButtonDORVANEX69.TabIndex = 480
        RadioButtonDORVANEX69.TabStop = True
        RadioButtonDORVANEX69.Tag = "2"
        RadioButtonDORVANEX69.Text = "Mediana"
        RadioButtonDORVANEX69.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX70
        ' 
        RadioButtonDORVANEX70.AutoSize = True
        RadioButtonDORVANEX70.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX70.Location = New Point(5, 33)
        RadioButtonDORVANEX70.Name = "RadioButtonDORVANEX70"
        RadioButtonDORVANEX70.Size = New Size(68, 17)
        RadioButtonDORVANEX70.TabIndex = 479
        RadioButtonDORVANEX70.TabStop = True
        RadioButtonDORVANEX70.Tag = "1"
        RadioButtonDORVANEX70.Text = "Pequeña"
        RadioButtonDORVANEX70.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX71
        ' 
        RadioButtonDORVANEX71.AutoSize = True
        RadioButtonDORVANEX71.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX71.Location = New Point(7, 15)
        RadioButtonDORVANEX71.Name = "RadioButtonDORVANEX71"
        RadioButtonDORVANEX71.Size = New Size(57, 17)
        RadioButtonDORVANEX71.TabIndex = 478
        RadioButtonDORVANEX71.TabStop = True
        RadioButtonDORVANEX71.Tag = "0"
        RadioButtonDORVANEX71.Text = "<N/A>"
        RadioButtonDORVANEX71.UseVisualStyleBackColor = True
        ' 
        ' GroupBox14
        ' 
        GroupBox14.Controls.Add(RadioButtonDORVANEX77)
        GroupBox14.Controls.Add(RadioButtonDORVANEX76)
        GroupBox14.Controls.Add(RadioButtonDORVANEX78)
        GroupBox14.Location = New Point(278, 185)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New Size(126, 32)
        GroupBox14.TabIndex = 491
        GroupBox14.TabStop = False
        ' 
        ' RadioButtonDORVANEX77
        ' 
        RadioButtonDORVANEX77.AutoSize = True
        RadioButtonDORVANEX77.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX77.Location = New Point(83, 10)
        RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        RadioButtonDORVANEX77.Size = New Size(41, 17)
        RadioButtonDORVANEX77.TabIndex = 479
        RadioButtonDORVANEX77.TabStop = True
        RadioButtonDORVANEX77.Tag = "2"
        RadioButtonDORVANEX77.Text = "Tot"
        RadioButtonDORVANEX77.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX76
        ' 
        RadioButtonDORVANEX76.AutoSize = True
        RadioButtonDORVANEX76.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX76.Location = New Point(40, 10)
        RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        RadioButtonDORVANEX76.Size = New Size(41, 17)
        RadioButtonDORVANEX76.TabIndex = 480
        RadioButtonDORVANEX76.TabStop = True
        RadioButtonDORVANEX76.Tag = "3"
        RadioButtonDORVANEX76.Text = "Par"
        RadioButtonDORVANEX76.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX78
        ' 
        RadioButtonDORVANEX78.AutoSize = True
        RadioButtonDORVANEX78.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX78.Location = New Point(2, 10)
        RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        RadioButtonDORVANEX78.Size = New Size(40, 17)
        RadioButtonDORVANEX78.TabIndex = 478
        RadioButtonDORVANEX78.TabStop = True
        RadioButtonDORVANEX78.Tag = "1"
        RadioButtonDORVANEX78.Text = "Sin"
        RadioButtonDORVANEX78.UseVisualStyleBackColor = True
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(200, 40)
        Label5.Name = "Label5"
        Label5.Size = New Size(18, 13)
        Label5.TabIndex = 518
        Label5.Text = "ID"
        ' 
        ' TextBox10
        ' 
        TextBox10.Location = New Point(218, 36)
        TextBox10.Name = "TextBox10"
        TextBox10.Size = New Size(58, 20)
        TextBox10.TabIndex = 519
        TextBox10.Tag = "OUTL_ID"
        TextBox10.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label48
        ' 
        Label48.AutoSize = True
        Label48.ImeMode = ImeMode.NoControl
        Label48.Location = New Point(280, 39)
        Label48.Name = "Label48"
        Label48.Size = New Size(32, 13)
        Label48.TabIndex = 520
        Label48.Text = "Zona"
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.ImeMode = ImeMode.NoControl
        Label18.Location = New Point(665, 252)
        Label18.Name = "Label18"
        Label18.Size = New Size(43, 13)
        Label18.TabIndex = 501
        Label18.Text = "31-40M"
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.ImeMode = ImeMode.NoControl
        Label17.Location = New Point(665, 234)
        Label17.Name = "Label17"
        Label17.Size = New Size(43, 13)
        Label17.TabIndex = 500
        Label17.Text = "21-30M"
        ' 
        ' Label46
        ' 
        Label46.AutoSize = True
        Label46.ImeMode = ImeMode.NoControl
        Label46.Location = New Point(665, 272)
        Label46.Name = "Label46"
        Label46.Size = New Size(43, 13)
        Label46.TabIndex = 502
        Label46.Text = "41-60M"
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.ImeMode = ImeMode.NoControl
        Label16.Location = New Point(668, 214)
        Label16.Name = "Label16"
        Label16.Size = New Size(37, 13)
        Label16.TabIndex = 499
        Label16.Text = "< 20M"
        ' 
        ' Label47
        ' 
        Label47.AutoSize = True
        Label47.ImeMode = ImeMode.NoControl
        Label47.Location = New Point(662, 291)
        Label47.Name = "Label47"
        Label47.Size = New Size(49, 13)
        Label47.TabIndex = 503
        Label47.Text = "61-100M"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.ImeMode = ImeMode.NoControl
        Label10.Location = New Point(667, 195)
        Label10.Name = "Label10"
        Label10.Size = New Size(39, 13)
        Label10.TabIndex = 498
        Label10.Text = "<N/A>"
        ' 
        ' Label56
        ' 
        Label56.AutoSize = True
        Label56.ImeMode = ImeMode.NoControl
        Label56.Location = New Point(665, 309)
        Label56.Name = "Label56"
        Label56.Size = New Size(43, 13)
        Label56.TabIndex = 504
        Label56.Text = "> 100M"
        ' 
        ' TextBox11
        ' 
        TextBox11.Location = New Point(313, 37)
        TextBox11.Name = "TextBox11"
        TextBox11.Size = New Size(47, 20)
        TextBox11.TabIndex = 521
        TextBox11.Tag = "zona_ID"
        ' 
        ' Label20
        ' 
        Label20.ImeMode = ImeMode.NoControl
        Label20.Location = New Point(300, 164)
        Label20.Name = "Label20"
        Label20.Size = New Size(74, 15)
        Label20.TabIndex = 271
        Label20.Text = "Separador"
        Label20.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' GroupBox7
        ' 
        GroupBox7.Controls.Add(RadioButtonDORVANEX42)
        GroupBox7.Controls.Add(RadioButtonDORVANEX36)
        GroupBox7.Controls.Add(RadioButtonDORVANEX37)
        GroupBox7.Controls.Add(RadioButtonDORVANEX38)
        GroupBox7.Controls.Add(RadioButtonDORVANEX39)
        GroupBox7.Controls.Add(RadioButtonDORVANEX40)
        GroupBox7.Controls.Add(RadioButtonDORVANEX41)
        GroupBox7.Location = New Point(726, 189)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New Size(27, 137)
        GroupBox7.TabIndex = 489
        GroupBox7.TabStop = False
        ' 
        ' RadioButtonDORVANEX42
        ' 
        RadioButtonDORVANEX42.AutoSize = True
        RadioButtonDORVANEX42.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX42.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX42.Location = New Point(-14, 120)
        RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        RadioButtonDORVANEX42.Size = New Size(31, 17)
        RadioButtonDORVANEX42.TabIndex = 484
        RadioButtonDORVANEX42.TabStop = True
        RadioButtonDORVANEX42.Tag = "6"
        RadioButtonDORVANEX42.Text = "  "
        RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX36
        ' 
        RadioButtonDORVANEX36.AutoSize = True
        RadioButtonDORVANEX36.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX36.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX36.Location = New Point(-14, 103)
        RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        RadioButtonDORVANEX36.Size = New Size(31, 17)
        RadioButtonDORVANEX36.TabIndex = 483
        RadioButtonDORVANEX36.TabStop = True
        RadioButtonDORVANEX36.Tag = "5"
        RadioButtonDORVANEX36.Text = "  "
        RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX37
        ' 
        RadioButtonDORVANEX37.AutoSize = True
        RadioButtonDORVANEX37.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX37.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX37.Location = New Point(-14, 84)
        RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        RadioButtonDORVANEX37.Size = New Size(31, 17)
        RadioButtonDORVANEX37.TabIndex = 482
        RadioButtonDORVANEX37.TabStop = True
        RadioButtonDORVANEX37.Tag = "4"
        RadioButtonDORVANEX37.Text = "  "
        RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX38
        ' 
        RadioButtonDORVANEX38.AutoSize = True
        RadioButtonDORVANEX38.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX38.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX38.Location = New Point(-14, 65)
        RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        RadioButtonDORVANEX38.Size = New Size(31, 17)
        RadioButtonDORVANEX38.TabIndex = 481
        RadioButtonDORVANEX38.TabStop = True
        RadioButtonDORVANEX38.Tag = "3"
        RadioButtonDORVANEX38.Text = "  "
        RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX39
        ' 
        RadioButtonDORVANEX39.AutoSize = True
        RadioButtonDORVANEX39.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX39.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX39.Location = New Point(-14, 46)
        RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        RadioButtonDORVANEX39.Size = New Size(31, 17)
        RadioButtonDORVANEX39.TabIndex = 480
        RadioButtonDORVANEX39.TabStop = True
        RadioButtonDORVANEX39.Tag = "2"
        RadioButtonDORVANEX39.Text = "  "
        RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX40
        ' 
        RadioButtonDORVANEX40.AutoSize = True
        RadioButtonDORVANEX40.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX40.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX40.Location = New Point(-14, 27)
        RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        RadioButtonDORVANEX40.Size = New Size(31, 17)
        RadioButtonDORVANEX40.TabIndex = 479
        RadioButtonDORVANEX40.TabStop = True
        RadioButtonDORVANEX40.Tag = "1"
        RadioButtonDORVANEX40.Text = "  "
        RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX41
        ' 
        RadioButtonDORVANEX41.AutoSize = True
        RadioButtonDORVANEX41.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX41.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX41.Location = New Point(-14, 8)
        RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        RadioButtonDORVANEX41.Size = New Size(31, 17)
        RadioButtonDORVANEX41.TabIndex = 478
        RadioButtonDORVANEX41.TabStop = True
        RadioButtonDORVANEX41.Tag = "0"
        RadioButtonDORVANEX41.Text = "  "
        RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        ' 
        ' Label75
        ' 
        Label75.ImeMode = ImeMode.NoControl
        Label75.Location = New Point(629, 177)
        Label75.Name = "Label75"
        Label75.Size = New Size(42, 19)
        Label75.TabIndex = 525
        Label75.Text = "Frente"
        ' 
        ' Label86
        ' 
        Label86.ImeMode = ImeMode.NoControl
        Label86.Location = New Point(716, 177)
        Label86.Name = "Label86"
        Label86.Size = New Size(42, 19)
        Label86.TabIndex = 526
        Label86.Text = "Fondo"
        ' 
        ' Label94
        ' 
        Label94.BorderStyle = BorderStyle.FixedSingle
        Label94.ImeMode = ImeMode.NoControl
        Label94.Location = New Point(487, 866)
        Label94.Name = "Label94"
        Label94.Size = New Size(123, 18)
        Label94.TabIndex = 528
        Label94.Text = "Comidas Servidas"
        ' 
        ' Label95
        ' 
        Label95.BorderStyle = BorderStyle.FixedSingle
        Label95.ImeMode = ImeMode.NoControl
        Label95.Location = New Point(237, 366)
        Label95.Name = "Label95"
        Label95.Size = New Size(94, 32)
        Label95.TabIndex = 529
        Label95.Text = "Pos. Simultanea Abastecimiento"
        Label95.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label96
        ' 
        Label96.ImeMode = ImeMode.NoControl
        Label96.Location = New Point(347, 361)
        Label96.Name = "Label96"
        Label96.Size = New Size(184, 13)
        Label96.TabIndex = 530
        Label96.Text = "Posic. Simultanea Abast.  y Precios"
        Label96.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label12
        ' 
        Label12.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label12.ImeMode = ImeMode.NoControl
        Label12.Location = New Point(561, 425)
        Label12.Name = "Label12"
        Label12.Size = New Size(43, 22)
        Label12.TabIndex = 530
        Label12.Text = "<-Anuncia"
        Label12.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label101
        ' 
        Label101.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label101.ImeMode = ImeMode.NoControl
        Label101.Location = New Point(485, 515)
        Label101.Name = "Label101"
        Label101.Size = New Size(43, 22)
        Label101.TabIndex = 532
        Label101.Text = "<-Anuncia"
        Label101.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label104
        ' 
        Label104.AutoSize = True
        Label104.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label104.ImeMode = ImeMode.NoControl
        Label104.Location = New Point(351, 417)
        Label104.Name = "Label104"
        Label104.Size = New Size(31, 9)
        Label104.TabIndex = 533
        Label104.Text = "Precios"
        Label104.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label105
        ' 
        Label105.BorderStyle = BorderStyle.FixedSingle
        Label105.ImeMode = ImeMode.NoControl
        Label105.Location = New Point(488, 623)
        Label105.Name = "Label105"
        Label105.Size = New Size(120, 18)
        Label105.TabIndex = 534
        Label105.Tag = " "
        Label105.Text = "Nombre cadenas:"
        ' 
        ' Label106
        ' 
        Label106.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label106.ImeMode = ImeMode.NoControl
        Label106.Location = New Point(458, 390)
        Label106.Name = "Label106"
        Label106.Size = New Size(43, 22)
        Label106.TabIndex = 535
        Label106.Text = "<-P.S.A.->"
        Label106.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label107
        ' 
        Label107.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label107.ImeMode = ImeMode.NoControl
        Label107.Location = New Point(387, 389)
        Label107.Name = "Label107"
        Label107.Size = New Size(43, 22)
        Label107.TabIndex = 536
        Label107.Text = "<-P.S.A.->"
        Label107.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label108
        ' 
        Label108.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label108.ImeMode = ImeMode.NoControl
        Label108.Location = New Point(564, 457)
        Label108.Name = "Label108"
        Label108.Size = New Size(43, 22)
        Label108.TabIndex = 537
        Label108.Text = "<-Anuncia"
        Label108.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label110
        ' 
        Label110.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label110.ImeMode = ImeMode.NoControl
        Label110.Location = New Point(485, 539)
        Label110.Name = "Label110"
        Label110.Size = New Size(43, 22)
        Label110.TabIndex = 538
        Label110.Text = "<-Anuncia"
        Label110.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label111
        ' 
        Label111.AutoSize = True
        Label111.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label111.ImeMode = ImeMode.NoControl
        Label111.Location = New Point(350, 505)
        Label111.Name = "Label111"
        Label111.Size = New Size(31, 9)
        Label111.TabIndex = 539
        Label111.Text = "Precios"
        Label111.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label112
        ' 
        Label112.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label112.ImeMode = ImeMode.NoControl
        Label112.Location = New Point(380, 484)
        Label112.Name = "Label112"
        Label112.Size = New Size(43, 22)
        Label112.TabIndex = 540
        Label112.Text = "<-P.S.A.->"
        Label112.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label113
        ' 
        Label113.AutoSize = True
        Label113.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label113.ImeMode = ImeMode.NoControl
        Label113.Location = New Point(294, 5)
        Label113.Name = "Label113"
        Label113.Size = New Size(190, 24)
        Label113.TabIndex = 541
        Label113.Text = "Ficha Tecnica EDS"
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.WhiteSmoke
        Panel1.Controls.Add(GroupBox16)
        Panel1.Controls.Add(Label118)
        Panel1.Controls.Add(TextBox94)
        Panel1.Controls.Add(PictureBox2)
        Panel1.Controls.Add(Label117)
        Panel1.Controls.Add(TextBox87)
        Panel1.Controls.Add(Label93)
        Panel1.Controls.Add(TextBox80)
        Panel1.Controls.Add(CheckBox49)
        Panel1.Controls.Add(CheckBox50)
        Panel1.Controls.Add(Label69)
        Panel1.Controls.Add(CheckBox51)
        Panel1.Controls.Add(CheckBox48)
        Panel1.Controls.Add(CheckBox44)
        Panel1.Controls.Add(CheckBox43)
        Panel1.Controls.Add(Label15)
        Panel1.Controls.Add(Label14)
        Panel1.Controls.Add(Label116)
        Panel1.Controls.Add(Label115)
        Panel1.Controls.Add(Label114)
        Panel1.Controls.Add(Label113)
        Panel1.Controls.Add(Label112)
        Panel1.Controls.Add(Label111)
        Panel1.Controls.Add(Label110)
        Panel1.Controls.Add(Label108)
        Panel1.Controls.Add(Label107)
        Panel1.Controls.Add(Label106)
        Panel1.Controls.Add(Label105)
        Panel1.Controls.Add(Label104)
        Panel1.Controls.Add(Label101)
        Panel1.Controls.Add(Label12)
        Panel1.Controls.Add(Label96)
        Panel1.Controls.Add(Label95)
        Panel1.Controls.Add(Label94)
        Panel1.Controls.Add(Label86)
        Panel1.Controls.Add(Label75)
        Panel1.Controls.Add(GroupBox7)
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(TextBox11)
        Panel1.Controls.Add(Label56)
        Panel1.Controls.Add(Label10)
        Panel1.Controls.Add(Label47)
        Panel1.Controls.Add(Label16)
        Panel1.Controls.Add(Label46)
        Panel1.Controls.Add(Label17)
        Panel1.Controls.Add(Label18)
        Panel1.Controls.Add(Label48)
        Panel1.Controls.Add(TextBox10)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(GroupBox14)
        Panel1.Controls.Add(GroupBox12)
        Panel1.Controls.Add(GroupBox11)
        Panel1.Controls.Add(Label102)
        Panel1.Controls.Add(TextBox8)
        Panel1.Controls.Add(TextBox9)
        Panel1.Controls.Add(Label9)
        Panel1.Controls.Add(TextBox93)
        Panel1.Controls.Add(TextBox92)
        Panel1.Controls.Add(TextBox91)
        Panel1.Controls.Add(TextBox90)
        Panel1.Controls.Add(TextBox89)
        Panel1.Controls.Add(TextBox88)
        Panel1.Controls.Add(GroupBox5)
        Panel1.Controls.Add(GroupBox3)
        Panel1.Controls.Add(gbTipoOperacion)
        Panel1.Controls.Add(GroupBox1)
        Panel1.Controls.Add(Label70)
        Panel1.Controls.Add(TextBox79)
        Panel1.Controls.Add(Label109)
        Panel1.Controls.Add(Label68)
        Panel1.Controls.Add(Label64)
        Panel1.Controls.Add(Label63)
        Panel1.Controls.Add(CheckBox42)
        Panel1.Controls.Add(CheckBox41)
        Panel1.Controls.Add(Label36)
        Panel1.Controls.Add(Label27)
        Panel1.Controls.Add(TextBox74)
        Panel1.Controls.Add(TextBox73)
        Panel1.Controls.Add(TextBox72)
        Panel1.Controls.Add(PrintPreviewControl1)
        Panel1.Controls.Add(Label61)
        Panel1.Controls.Add(Label11)
        Panel1.Controls.Add(Label66)
        Panel1.Controls.Add(Label19)
        Panel1.Controls.Add(TextBox86)
        Panel1.Controls.Add(TextBox84)
        Panel1.Controls.Add(TextBox27)
        Panel1.Controls.Add(Label85)
        Panel1.Controls.Add(Label50)
        Panel1.Controls.Add(Label79)
        Panel1.Controls.Add(Label51)
        Panel1.Controls.Add(Label78)
        Panel1.Controls.Add(TextBox34)
        Panel1.Controls.Add(Label77)
        Panel1.Controls.Add(Label52)
        Panel1.Controls.Add(Label76)
        Panel1.Controls.Add(TextBox56)
        Panel1.Controls.Add(Label53)
        Panel1.Controls.Add(Label54)
        Panel1.Controls.Add(CheckBox9)
        Panel1.Controls.Add(TextBox71)
        Panel1.Controls.Add(CheckBox13)
        Panel1.Controls.Add(Label74)
        Panel1.Controls.Add(CheckBox14)
        Panel1.Controls.Add(TextBox70)
        Panel1.Controls.Add(Label55)
        Panel1.Controls.Add(Label73)
        Panel1.Controls.Add(TextBox57)
        Panel1.Controls.Add(TextBox69)
        Panel1.Controls.Add(Label72)
        Panel1.Controls.Add(TextBox68)
        Panel1.Controls.Add(Label57)
        Panel1.Controls.Add(Label71)
        Panel1.Controls.Add(Label58)
        Panel1.Controls.Add(TextBox67)
        Panel1.Controls.Add(TextBox58)
        Panel1.Controls.Add(TextBox59)
        Panel1.Controls.Add(TextBox66)
        Panel1.Controls.Add(TextBox60)
        Panel1.Controls.Add(Label59)
        Panel1.Controls.Add(TextBox65)
        Panel1.Controls.Add(TextBox61)
        Panel1.Controls.Add(Label67)
        Panel1.Controls.Add(CheckBox10)
        Panel1.Controls.Add(TextBox64)
        Panel1.Controls.Add(CheckBox16)
        Panel1.Controls.Add(Label65)
        Panel1.Controls.Add(CheckBox17)
        Panel1.Controls.Add(CheckBox40)
        Panel1.Controls.Add(CheckBox31)
        Panel1.Controls.Add(CheckBox39)
        Panel1.Controls.Add(Label60)
        Panel1.Controls.Add(CheckBox38)
        Panel1.Controls.Add(Label25)
        Panel1.Controls.Add(CheckBox37)
        Panel1.Controls.Add(CheckBox36)
        Panel1.Controls.Add(CheckBox35)
        Panel1.Controls.Add(TextBox62)
        Panel1.Controls.Add(CheckBox34)
        Panel1.Controls.Add(TextBox63)
        Panel1.Controls.Add(CheckBox33)
        Panel1.Controls.Add(CheckBox32)
        Panel1.Controls.Add(Label39)
        Panel1.Controls.Add(TextBox83)
        Panel1.Controls.Add(TextBox81)
        Panel1.Controls.Add(TextBox82)
        Panel1.Controls.Add(Label99)
        Panel1.Controls.Add(CheckBox21)
        Panel1.Controls.Add(Label84)
        Panel1.Controls.Add(Label83)
        Panel1.Controls.Add(Label42)
        Panel1.Controls.Add(Label82)
        Panel1.Controls.Add(CheckBox22)
        Panel1.Controls.Add(Label81)
        Panel1.Controls.Add(CheckBox23)
        Panel1.Controls.Add(TextBox78)
        Panel1.Controls.Add(CheckBox25)
        Panel1.Controls.Add(TextBox76)
        Panel1.Controls.Add(CheckBox26)
        Panel1.Controls.Add(TextBox75)
        Panel1.Controls.Add(CheckBox27)
        Panel1.Controls.Add(Label80)
        Panel1.Controls.Add(CheckBox28)
        Panel1.Controls.Add(CheckBox29)
        Panel1.Controls.Add(CheckBox30)
        Panel1.Controls.Add(Label22)
        Panel1.Controls.Add(Label98)
        Panel1.Controls.Add(TextBox85)
        Panel1.Controls.Add(TextBox13)
        Panel1.Controls.Add(CheckBox46)
        Panel1.Controls.Add(TextBox14)
        Panel1.Controls.Add(CheckBox45)
        Panel1.Controls.Add(TextBox15)
        Panel1.Controls.Add(TextBox16)
        Panel1.Controls.Add(TextBox17)
        Panel1.Controls.Add(TextBox18)
        Panel1.Controls.Add(TextBox19)
        Panel1.Controls.Add(Label24)
        Panel1.Controls.Add(Label26)
        Panel1.Controls.Add(TextBox26)
        Panel1.Controls.Add(TextBox25)
        Panel1.Controls.Add(Label97)
        Panel1.Controls.Add(TextBox24)
        Panel1.Controls.Add(TextBox23)
        Panel1.Controls.Add(TextBox22)
        Panel1.Controls.Add(TextBox21)
        Panel1.Controls.Add(TextBox20)
        Panel1.Controls.Add(TextBox33)
        Panel1.Controls.Add(TextBox32)
        Panel1.Controls.Add(TextBox31)
        Panel1.Controls.Add(TextBox30)
        Panel1.Controls.Add(TextBox29)
        Panel1.Controls.Add(TextBox28)
        Panel1.Controls.Add(Label7)
        Panel1.Controls.Add(TextBox40)
        Panel1.Controls.Add(TextBox39)
        Panel1.Controls.Add(TextBox38)
        Panel1.Controls.Add(TextBox37)
        Panel1.Controls.Add(TextBox36)
        Panel1.Controls.Add(TextBox35)
        Panel1.Controls.Add(CheckBox1)
        Panel1.Controls.Add(CheckBox5)
        Panel1.Controls.Add(CheckBox6)
        Panel1.Controls.Add(CheckBox7)
        Panel1.Controls.Add(TextBox41)
        Panel1.Controls.Add(CheckBox8)
        Panel1.Controls.Add(TextBox42)
        Panel1.Controls.Add(CheckBox11)
        Panel1.Controls.Add(CheckBox15)
        Panel1.Controls.Add(CheckBox12)
        Panel1.Controls.Add(Label28)
        Panel1.Controls.Add(Label29)
        Panel1.Controls.Add(Label30)
        Panel1.Controls.Add(Label44)
        Panel1.Controls.Add(TextBox47)
        Panel1.Controls.Add(Label43)
        Panel1.Controls.Add(TextBox46)
        Panel1.Controls.Add(TextBox45)
        Panel1.Controls.Add(TextBox44)
        Panel1.Controls.Add(TextBox43)
        Panel1.Controls.Add(CheckBox18)
        Panel1.Controls.Add(TextBox50)
        Panel1.Controls.Add(Label31)
        Panel1.Controls.Add(TextBox49)
        Panel1.Controls.Add(Label32)
        Panel1.Controls.Add(TextBox48)
        Panel1.Controls.Add(Label33)
        Panel1.Controls.Add(Label38)
        Panel1.Controls.Add(Label34)
        Panel1.Controls.Add(Label37)
        Panel1.Controls.Add(Label35)
        Panel1.Controls.Add(txtcomme)
        Panel1.Controls.Add(TextBox1)
        Panel1.Controls.Add(PictureBox1)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(CheckBox47)
        Panel1.Controls.Add(TextBox2)
        Panel1.Controls.Add(Label103)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(Label100)
        Panel1.Controls.Add(TextBox3)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(TextBox4)
        Panel1.Controls.Add(TextBox5)
        Panel1.Controls.Add(Label6)
        Panel1.Controls.Add(TextBox6)
        Panel1.Controls.Add(TextBox7)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(Label92)
        Panel1.Controls.Add(Label91)
        Panel1.Controls.Add(Label90)
        Panel1.Controls.Add(Label89)
        Panel1.Controls.Add(Label41)
        Panel1.Controls.Add(TextBox55)
        Panel1.Controls.Add(TextBox54)
        Panel1.Controls.Add(TextBox53)
        Panel1.Controls.Add(TextBox52)
        Panel1.Controls.Add(Label88)
        Panel1.Controls.Add(Label87)
        Panel1.Controls.Add(Label49)
        Panel1.Controls.Add(Label13)
        Panel1.Controls.Add(Label62)
        Panel1.Controls.Add(Label23)
        Panel1.Controls.Add(CheckBox2)
        Panel1.Controls.Add(CheckBox4)
        Panel1.Controls.Add(CheckBox3)
        Panel1.Controls.Add(Label21)
        Panel1.Controls.Add(GroupBox10)
        Panel1.Controls.Add(GroupBox13)
        Panel1.Controls.Add(GroupBox15)
        Panel1.Controls.Add(GroupBox6)
        Panel1.Controls.Add(ShapeContainer1)
        Panel1.Location = New Point(10, 27)
        Panel1.Margin = New Padding(1, 3, 1, 1)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(779, 1139)
        Panel1.TabIndex = 151
        ' 
        ' Label118
        ' 
        Label118.AutoSize = True
        Label118.ImeMode = ImeMode.NoControl
        Label118.Location = New Point(621, 115)
        Label118.Name = "Label118"
        Label118.Size = New Size(49, 13)
        Label118.TabIndex = 558
        Label118.Text = "Telefono"
        ' 
        ' TextBox94
        ' 
        TextBox94.Location = New Point(620, 131)
        TextBox94.Name = "TextBox94"
        TextBox94.Size = New Size(151, 20)
        TextBox94.TabIndex = 557
        TextBox94.Tag = "TELEPHONE"
        ' 
        ' PictureBox2
        ' 
        PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        PictureBox2.Location = New Point(5, 65)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(134, 84)
        PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox2.TabIndex = 556
        PictureBox2.TabStop = False
        ' 
        ' Label117
        ' 
        Label117.AutoSize = True
        Label117.ImeMode = ImeMode.NoControl
        Label117.Location = New Point(493, 88)
        Label117.Name = "Label117"
        Label117.Size = New Size(48, 13)
        Label117.TabIndex = 555
        Label117.Text = "Longitud"
        ' 
        ' TextBox87
        ' 
        TextBox87.Location = New Point(544, 85)
        TextBox87.Name = "TextBox87"
        TextBox87.Size = New Size(227, 20)
        TextBox87.TabIndex = 554
        TextBox87.Tag = "lonx_num"
        ' 
        ' Label93
        ' 
        Label93.AutoSize = True
        Label93.ImeMode = ImeMode.NoControl
        Label93.Location = New Point(494, 65)
        Label93.Name = "Label93"
        Label93.Size = New Size(39, 13)
        Label93.TabIndex = 553
        Label93.Text = "Latitud"
        ' 
        ' TextBox80
        ' 
        TextBox80.Location = New Point(545, 62)
        TextBox80.Name = "TextBox80"
        TextBox80.Size = New Size(227, 20)
        TextBox80.TabIndex = 552
        TextBox80.Tag = "laty_num"
        ' 
        ' CheckBox49
        ' 
        CheckBox49.BackColor = SystemColors.Control
        CheckBox49.ImeMode = ImeMode.NoControl
        CheckBox49.Location = New Point(655, 891)
        CheckBox49.Name = "CheckBox49"
        CheckBox49.Size = New Size(97, 22)
        CheckBox49.TabIndex = 551
        CheckBox49.Tag = "CREDIT_CARD_BANK"
        CheckBox49.Text = "Excelente"
        CheckBox49.UseVisualStyleBackColor = False
        ' 
        ' CheckBox50
        ' 
        CheckBox50.BackColor = SystemColors.Control
        CheckBox50.ImeMode = ImeMode.NoControl
        CheckBox50.Location = New Point(655, 935)
        CheckBox50.Name = "CheckBox50"
        CheckBox50.Size = New Size(70, 17)
        CheckBox50.TabIndex = 550
        CheckBox50.Tag = "CREDIT_CARD_BANK"
        CheckBox50.Text = "Malo"
        CheckBox50.UseVisualStyleBackColor = False
        ' 
        ' Label69
        ' 
        Label69.BackColor = Color.Gainsboro
        Label69.BorderStyle = BorderStyle.FixedSingle
        Label69.ImeMode = ImeMode.NoControl
        Label69.Location = New Point(622, 868)
        Label69.Name = "Label69"
        Label69.Size = New Size(148, 18)
        Label69.TabIndex = 549
        Label69.Text = "Condicion de Baños"
        Label69.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CheckBox51
        ' 
        CheckBox51.BackColor = SystemColors.Control
        CheckBox51.ImeMode = ImeMode.NoControl
        CheckBox51.Location = New Point(655, 915)
        CheckBox51.Name = "CheckBox51"
        CheckBox51.Size = New Size(83, 17)
        CheckBox51.TabIndex = 548
        CheckBox51.Tag = "CREDIT_CARD_BANK"
        CheckBox51.Text = "Promedio"
        CheckBox51.UseVisualStyleBackColor = False
        ' 
        ' CheckBox48
        ' 
        CheckBox48.BackColor = SystemColors.Control
        CheckBox48.ImeMode = ImeMode.NoControl
        CheckBox48.Location = New Point(649, 716)
        CheckBox48.Name = "CheckBox48"
        CheckBox48.Size = New Size(121, 17)
        CheckBox48.TabIndex = 547
        CheckBox48.Tag = "SERV_ATM"
        CheckBox48.Text = "Hotel"
        CheckBox48.UseVisualStyleBackColor = False
        ' 
        ' CheckBox44
        ' 
        CheckBox44.BackColor = SystemColors.Control
        CheckBox44.ImeMode = ImeMode.NoControl
        CheckBox44.Location = New Point(649, 737)
        CheckBox44.Name = "CheckBox44"
        CheckBox44.Size = New Size(121, 17)
        CheckBox44.TabIndex = 546
        CheckBox44.Tag = "SERV_ATM"
        CheckBox44.Text = "Cobro de Cheques"
        CheckBox44.UseVisualStyleBackColor = False
        ' 
        ' CheckBox43
        ' 
        CheckBox43.BackColor = SystemColors.Control
        CheckBox43.ImeMode = ImeMode.NoControl
        CheckBox43.Location = New Point(649, 693)
        CheckBox43.Name = "CheckBox43"
        CheckBox43.Size = New Size(121, 17)
        CheckBox43.TabIndex = 545
        CheckBox43.Tag = "SERV_ATM"
        CheckBox43.Text = "Parqueo Mulas"
        CheckBox43.UseVisualStyleBackColor = False
        ' 
        ' Label116
        ' 
        Label116.AutoSize = True
        Label116.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label116.ImeMode = ImeMode.NoControl
        Label116.Location = New Point(422, 506)
        Label116.Name = "Label116"
        Label116.Size = New Size(31, 9)
        Label116.TabIndex = 544
        Label116.Text = "Precios"
        Label116.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label115
        ' 
        Label115.AutoSize = True
        Label115.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label115.ImeMode = ImeMode.NoControl
        Label115.Location = New Point(499, 417)
        Label115.Name = "Label115"
        Label115.Size = New Size(31, 9)
        Label115.TabIndex = 543
        Label115.Text = "Precios"
        Label115.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label114
        ' 
        Label114.AutoSize = True
        Label114.Font = New Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label114.ImeMode = ImeMode.NoControl
        Label114.Location = New Point(421, 417)
        Label114.Name = "Label114"
        Label114.Size = New Size(31, 9)
        Label114.TabIndex = 542
        Label114.Text = "Precios"
        Label114.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label51
        ' 
        Label51.BackColor = Color.Gainsboro
        Label51.BorderStyle = BorderStyle.FixedSingle
        Label51.ImeMode = ImeMode.NoControl
        Label51.Location = New Point(8, 599)
        Label51.Name = "Label51"
        Label51.Size = New Size(310, 18)
        Label51.TabIndex = 218
        Label51.Text = "Tienda de Conveniencia"
        Label51.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' GroupBox16
        ' 
        GroupBox16.Controls.Add(RadioButtonDORVANEX53)
        GroupBox16.Controls.Add(RadioButtonDORVANEX81)
        GroupBox16.Controls.Add(RadioButtonDORVANEX82)
        GroupBox16.FlatStyle = FlatStyle.System
        GroupBox16.Location = New Point(521, 273)
        GroupBox16.Name = "GroupBox16"
        GroupBox16.Size = New Size(91, 72)
        GroupBox16.TabIndex = 559
        GroupBox16.TabStop = False
        ' 
        ' RadioButtonDORVANEX53
        ' 
        RadioButtonDORVANEX53.AutoSize = True
        RadioButtonDORVANEX53.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX53.Location = New Point(6, 52)
        RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        RadioButtonDORVANEX53.Size = New Size(49, 17)
        RadioButtonDORVANEX53.TabIndex = 480
        RadioButtonDORVANEX53.TabStop = True
        RadioButtonDORVANEX53.Tag = "3"
        RadioButtonDORVANEX53.Text = "MPD"
        RadioButtonDORVANEX53.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX81
        ' 
        RadioButtonDORVANEX81.AutoSize = True
        RadioButtonDORVANEX81.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX81.Location = New Point(6, 33)
        RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        RadioButtonDORVANEX81.Size = New Size(78, 17)
        RadioButtonDORVANEX81.TabIndex = 479
        RadioButtonDORVANEX81.TabStop = True
        RadioButtonDORVANEX81.Tag = "2"
        RadioButtonDORVANEX81.Text = "Electronico"
        RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        ' 
        ' RadioButtonDORVANEX82
        ' 
        RadioButtonDORVANEX82.AutoSize = True
        RadioButtonDORVANEX82.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX82.Location = New Point(7, 14)
        RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        RadioButtonDORVANEX82.Size = New Size(72, 17)
        RadioButtonDORVANEX82.TabIndex = 478
        RadioButtonDORVANEX82.TabStop = True
        RadioButtonDORVANEX82.Tag = "1"
        RadioButtonDORVANEX82.Text = "Mecanico"
        RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        ' 
        ' frmOnePAGERprint2
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        AutoScroll = True
        BackColor = SystemColors.Control
        ClientSize = New Size(816, 742)
        Controls.Add(MenuStrip1)
        Controls.Add(Panel1)
        Name = "frmOnePAGERprint2"
        Text = "Ficha Técnica"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        gbTipoOperacion.ResumeLayout(False)
        gbTipoOperacion.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        GroupBox11.ResumeLayout(False)
        GroupBox11.PerformLayout()
        GroupBox12.ResumeLayout(False)
        GroupBox12.PerformLayout()
        GroupBox14.ResumeLayout(False)
        GroupBox14.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
