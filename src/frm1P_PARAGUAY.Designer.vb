Imports System.Windows.Forms
Imports Microsoft.VisualBasic.PowerPacks
Partial Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSelected_TS_MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllEmptyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintBlankFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX43 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX27 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX28 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX29 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX33 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX34 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX35 As RadioButtonDORVANEX
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX54 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX55 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX56 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX57 As RadioButtonDORVANEX
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX79 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX72 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX80 As RadioButtonDORVANEX
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX73 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX74 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX75 As RadioButtonDORVANEX
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX7 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX3 As RadioButtonDORVANEX
    Friend WithEvents gbTipoOperacion As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX8 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX9 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX10 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX11 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX12 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX13 As RadioButtonDORVANEX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX1 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX19 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX20 As RadioButtonDORVANEX
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX30 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX31 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX32 As RadioButtonDORVANEX
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX62 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX63 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX64 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX65 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX66 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX67 As RadioButtonDORVANEX
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX68 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX69 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX70 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX71 As RadioButtonDORVANEX
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX77 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX76 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX78 As RadioButtonDORVANEX
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX42 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX36 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX37 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX38 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX39 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX40 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX41 As RadioButtonDORVANEX
    Friend WithEvents lblLayout3 As System.Windows.Forms.Label
    Friend WithEvents lblLayout2 As System.Windows.Forms.Label
    Friend WithEvents lblLayout1 As System.Windows.Forms.Label
    Friend WithEvents lblLayout0 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX2 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX4 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX5 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX14 As RadioButtonDORVANEX
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX53 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX81 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX82 As RadioButtonDORVANEX
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog2 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog2 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents aaaaaaaaaaaa As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX47 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX48 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX49 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX50 As RadioButtonDORVANEX
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1P_Paraguay))
        PrintDialog1 = New PrintDialog()
        PageSetupDialog1 = New PageSetupDialog()
        PrintPreviewDialog1 = New PrintPreviewDialog()
        PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        MenuStrip1 = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        PrintToolStripMenuItem = New ToolStripMenuItem()
        PrintPreviewToolStripMenuItem = New ToolStripMenuItem()
        PageSetupToolStripMenuItem = New ToolStripMenuItem()
        PPControlToolStripMenuItem = New ToolStripMenuItem()
        CopyClipboardToolStripMenuItem = New ToolStripMenuItem()
        PrintAllToolStripMenuItem = New ToolStripMenuItem()
        PrintSelected_TS_MenuItem = New ToolStripMenuItem()
        PrintAllEmptyToolStripMenuItem = New ToolStripMenuItem()
        PrintBlankFormToolStripMenuItem = New ToolStripMenuItem()
        ToolTip1 = New ToolTip(components)
        Label73 = New Label()
        ShapeContainer1 = New ShapeContainer()
        RectangleShape9 = New RectangleShape()
        RectangleShape1 = New RectangleShape()
        RectangleShape5 = New RectangleShape()
        RectangleShape6 = New RectangleShape()
        RectangleShape7 = New RectangleShape()
        RectangleShape4 = New RectangleShape()
        RectangleShape3 = New RectangleShape()
        RectangleShape2 = New RectangleShape()
        GroupBox6 = New GroupBox()
        RadioButtonDORVANEX43 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX27 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX28 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX29 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX33 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX34 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX35 = New RadioButtonDORVANEX(components)
        GroupBox8 = New GroupBox()
        RadioButtonDORVANEX54 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX55 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX56 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX57 = New RadioButtonDORVANEX(components)
        GroupBox15 = New GroupBox()
        RadioButtonDORVANEX79 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX72 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX80 = New RadioButtonDORVANEX(components)
        GroupBox13 = New GroupBox()
        RadioButtonDORVANEX73 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX74 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX75 = New RadioButtonDORVANEX(components)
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
        TextBox55 = New TextBox()
        Label92 = New Label()
        Label8 = New Label()
        TextBox7 = New TextBox()
        TextBox6 = New TextBox()
        Label6 = New Label()
        TextBox5 = New TextBox()
        TextBox3 = New TextBox()
        Label3 = New Label()
        Label103 = New Label()
        TextBox2 = New TextBox()
        Label2 = New Label()
        Label1 = New Label()
        PictureBox1 = New PictureBox()
        TextBox1 = New TextBox()
        Label37 = New Label()
        TextBox48 = New TextBox()
        TextBox49 = New TextBox()
        Label31 = New Label()
        TextBox50 = New TextBox()
        Label43 = New Label()
        Label44 = New Label()
        Label30 = New Label()
        Label29 = New Label()
        Label28 = New Label()
        CheckBox15 = New CheckBox()
        TextBox42 = New TextBox()
        TextBox41 = New TextBox()
        CheckBox7 = New CheckBox()
        CheckBox5 = New CheckBox()
        CheckBox1 = New CheckBox()
        TextBox28 = New TextBox()
        TextBox29 = New TextBox()
        TextBox30 = New TextBox()
        TextBox31 = New TextBox()
        TextBox32 = New TextBox()
        TextBox33 = New TextBox()
        Label26 = New Label()
        Label24 = New Label()
        TextBox19 = New TextBox()
        TextBox18 = New TextBox()
        TextBox17 = New TextBox()
        TextBox16 = New TextBox()
        TextBox15 = New TextBox()
        CheckBox45 = New CheckBox()
        TextBox14 = New TextBox()
        TextBox13 = New TextBox()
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
        Label45 = New Label()
        Label84 = New Label()
        CheckBox21 = New CheckBox()
        Label40 = New Label()
        TextBox83 = New TextBox()
        TextBox51 = New TextBox()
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
        Label52 = New Label()
        Label77 = New Label()
        TextBox34 = New TextBox()
        Label79 = New Label()
        Label50 = New Label()
        Label85 = New Label()
        TextBox27 = New TextBox()
        TextBox84 = New TextBox()
        TextBox86 = New TextBox()
        Label66 = New Label()
        Label11 = New Label()
        Label61 = New Label()
        PrintPreviewControl1 = New PrintPreviewControl()
        TextBox73 = New TextBox()
        Label27 = New Label()
        Label36 = New Label()
        CheckBox41 = New CheckBox()
        CheckBox42 = New CheckBox()
        Label68 = New Label()
        Label109 = New Label()
        TextBox79 = New TextBox()
        GroupBox1 = New GroupBox()
        RadioButtonDORVANEX7 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX6 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX3 = New RadioButtonDORVANEX(components)
        gbTipoOperacion = New GroupBox()
        RadioButtonDORVANEX8 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX9 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX10 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX11 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX12 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX13 = New RadioButtonDORVANEX(components)
        GroupBox3 = New GroupBox()
        RadioButtonDORVANEX1 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX19 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX20 = New RadioButtonDORVANEX(components)
        GroupBox5 = New GroupBox()
        RadioButtonDORVANEX30 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX31 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX32 = New RadioButtonDORVANEX(components)
        TextBox88 = New TextBox()
        TextBox89 = New TextBox()
        TextBox91 = New TextBox()
        TextBox92 = New TextBox()
        Label9 = New Label()
        TextBox9 = New TextBox()
        TextBox8 = New TextBox()
        Label102 = New Label()
        GroupBox11 = New GroupBox()
        RadioButtonDORVANEX62 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX63 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX64 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX65 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX66 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX67 = New RadioButtonDORVANEX(components)
        GroupBox12 = New GroupBox()
        RadioButtonDORVANEX68 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX69 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX70 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX71 = New RadioButtonDORVANEX(components)
        GroupBox14 = New GroupBox()
        RadioButtonDORVANEX77 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX76 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX78 = New RadioButtonDORVANEX(components)
        Label5 = New Label()
        TextBox10 = New TextBox()
        Label18 = New Label()
        Label17 = New Label()
        Label46 = New Label()
        Label16 = New Label()
        Label47 = New Label()
        Label10 = New Label()
        Label56 = New Label()
        Label20 = New Label()
        GroupBox7 = New GroupBox()
        RadioButtonDORVANEX42 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX36 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX37 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX38 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX39 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX40 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX41 = New RadioButtonDORVANEX(components)
        lblLayout3 = New Label()
        lblLayout2 = New Label()
        lblLayout1 = New Label()
        lblLayout0 = New Label()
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
        Label111 = New Label()
        Label112 = New Label()
        Label113 = New Label()
        Panel1 = New Panel()
        CheckBox11 = New CheckBox()
        TextBox43 = New TextBox()
        TextBox4 = New TextBox()
        TextBox11 = New TextBox()
        TextBox12 = New TextBox()
        Label4 = New Label()
        Panel3 = New Panel()
        TextBox74 = New TextBox()
        TextBox77 = New TextBox()
        TextBox80 = New TextBox()
        TextBox81 = New TextBox()
        TextBox82 = New TextBox()
        TextBox72 = New TextBox()
        Label122 = New Label()
        TextBox59 = New TextBox()
        TextBox66 = New TextBox()
        Label121 = New Label()
        Label120 = New Label()
        GroupBox2 = New GroupBox()
        RadioButtonDORVANEX2 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX4 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX5 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX14 = New RadioButtonDORVANEX(components)
        Label117 = New Label()
        Label108 = New Label()
        TextBox47 = New TextBox()
        TextBox40 = New TextBox()
        Label34 = New Label()
        CheckBox6 = New CheckBox()
        Label19 = New Label()
        TextBox44 = New TextBox()
        Panel2 = New Panel()
        Label63 = New Label()
        Label123 = New Label()
        Label119 = New Label()
        Label118 = New Label()
        Label100 = New Label()
        Label99 = New Label()
        Label93 = New Label()
        Label78 = New Label()
        Label64 = New Label()
        Label70 = New Label()
        Label14 = New Label()
        Label15 = New Label()
        PictureBox3 = New PictureBox()
        Label38 = New Label()
        Label41 = New Label()
        Label90 = New Label()
        Label91 = New Label()
        TextBox52 = New TextBox()
        TextBox53 = New TextBox()
        Label89 = New Label()
        TextBox54 = New TextBox()
        CheckBox19 = New CheckBox()
        GroupBox16 = New GroupBox()
        RadioButtonDORVANEX53 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX81 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX82 = New RadioButtonDORVANEX(components)
        PictureBox2 = New PictureBox()
        Label116 = New Label()
        Label115 = New Label()
        Label114 = New Label()
        Label51 = New Label()
        PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        PrintDialog2 = New PrintDialog()
        PageSetupDialog2 = New PageSetupDialog()
        PrintPreviewDialog2 = New PrintPreviewDialog()
        TextBox20 = New TextBox()
        TextBox26 = New TextBox()
        TextBox25 = New TextBox()
        TextBox24 = New TextBox()
        TextBox23 = New TextBox()
        TextBox22 = New TextBox()
        CheckBox8 = New CheckBox()
        Label32 = New Label()
        aaaaaaaaaaaa = New Label()
        ShapeContainer2 = New ShapeContainer()
        ShapeContainer3 = New ShapeContainer()
        Label33 = New Label()
        TextBox21 = New TextBox()
        GroupBox9 = New GroupBox()
        RadioButtonDORVANEX47 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX48 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX49 = New RadioButtonDORVANEX(components)
        RadioButtonDORVANEX50 = New RadioButtonDORVANEX(components)
        Label110 = New Label()
        ShapeContainer4 = New ShapeContainer()
        TextBox35 = New TextBox()
        TextBox36 = New TextBox()
        TextBox37 = New TextBox()
        TextBox38 = New TextBox()
        TextBox39 = New TextBox()
        MenuStrip1.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox8.SuspendLayout()
        GroupBox15.SuspendLayout()
        GroupBox13.SuspendLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        gbTipoOperacion.SuspendLayout()
        GroupBox3.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox11.SuspendLayout()
        GroupBox12.SuspendLayout()
        GroupBox14.SuspendLayout()
        GroupBox7.SuspendLayout()
        Panel1.SuspendLayout()
        GroupBox2.SuspendLayout()
        Panel2.SuspendLayout()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox16.SuspendLayout()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Enabled = True
        PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        PrintPreviewDialog1.Visible = False
        '
        'MenuStrip1
        '
        MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem})
        MenuStrip1.Location = New System.Drawing.Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New System.Drawing.Size(795, 24)
        MenuStrip1.TabIndex = 424
        MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PrintToolStripMenuItem, PrintPreviewToolStripMenuItem, PageSetupToolStripMenuItem, PPControlToolStripMenuItem, CopyClipboardToolStripMenuItem, PrintAllToolStripMenuItem, PrintSelected_TS_MenuItem, PrintAllEmptyToolStripMenuItem, PrintBlankFormToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        PrintToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        PageSetupToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        PPControlToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PPControlToolStripMenuItem.Text = "PPControl"
        PPControlToolStripMenuItem.Visible = False
        '
        'CopyClipboardToolStripMenuItem
        '
        CopyClipboardToolStripMenuItem.Name = "CopyClipboardToolStripMenuItem"
        CopyClipboardToolStripMenuItem.ShortcutKeys = CType((Keys.C Or Keys.Control), Keys)
        CopyClipboardToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        CopyClipboardToolStripMenuItem.Text = "Copy Clipboard"
        '
        'PrintAllToolStripMenuItem
        '
        PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        PrintAllToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PrintAllToolStripMenuItem.Text = "Print All "
        '
        'PrintSelected_TS_MenuItem
        '
        PrintSelected_TS_MenuItem.Name = "PrintSelected_TS_MenuItem"
        PrintSelected_TS_MenuItem.Size = New System.Drawing.Size(199, 22)
        PrintSelected_TS_MenuItem.Text = "Print Selected"
        '
        'PrintAllEmptyToolStripMenuItem
        '
        PrintAllEmptyToolStripMenuItem.Name = "PrintAllEmptyToolStripMenuItem"
        PrintAllEmptyToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PrintAllEmptyToolStripMenuItem.Text = "Print All empty"
        '
        'PrintBlankFormToolStripMenuItem
        '
        PrintBlankFormToolStripMenuItem.Name = "PrintBlankFormToolStripMenuItem"
        PrintBlankFormToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        PrintBlankFormToolStripMenuItem.Text = "Print Blank Form"
        '
        'Label73
        '
        Label73.BorderStyle = BorderStyle.FixedSingle
        Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label73.Location = New System.Drawing.Point(330, 698)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(68, 18)
        Label73.TabIndex = 339
        Label73.Text = "#Lav/Mes"
        ToolTip1.SetToolTip(Label73, "# Lavados Mensuales")
        '
        'ShapeContainer1
        '
        ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer1.Name = "ShapeContainer1"
        ShapeContainer1.Size = New System.Drawing.Size(779, 961)
        ShapeContainer1.TabIndex = 531
        ShapeContainer1.TabStop = False
        '
        'RectangleShape9
        '
        RectangleShape9.Location = New System.Drawing.Point(620, 449)
        RectangleShape9.Name = "RectangleShape9"
        RectangleShape9.Size = New System.Drawing.Size(148, 107)
        '
        'RectangleShape1
        '
        RectangleShape1.Location = New System.Drawing.Point(6, 569)
        RectangleShape1.Name = "RectangleShape1"
        RectangleShape1.Size = New System.Drawing.Size(311, 303)
        '
        'RectangleShape5
        '
        RectangleShape5.Location = New System.Drawing.Point(620, 288)
        RectangleShape5.Name = "RectangleShape5"
        RectangleShape5.Size = New System.Drawing.Size(148, 161)
        '
        'RectangleShape6
        '
        RectangleShape6.Location = New System.Drawing.Point(5, 480)
        RectangleShape6.Name = "RectangleShape6"
        RectangleShape6.Size = New System.Drawing.Size(459, 83)
        '
        'RectangleShape7
        '
        RectangleShape7.Location = New System.Drawing.Point(4, 388)
        RectangleShape7.Name = "RectangleShape7"
        RectangleShape7.Size = New System.Drawing.Size(535, 92)
        '
        'RectangleShape4
        '
        RectangleShape4.Location = New System.Drawing.Point(615, 568)
        RectangleShape4.Name = "RectangleShape4"
        RectangleShape4.Size = New System.Drawing.Size(156, 254)
        '
        'RectangleShape3
        '
        RectangleShape3.Location = New System.Drawing.Point(485, 569)
        RectangleShape3.Name = "RectangleShape3"
        RectangleShape3.Size = New System.Drawing.Size(126, 304)
        '
        'RectangleShape2
        '
        RectangleShape2.Location = New System.Drawing.Point(323, 568)
        RectangleShape2.Name = "RectangleShape2"
        RectangleShape2.Size = New System.Drawing.Size(156, 303)
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(RadioButtonDORVANEX43)
        GroupBox6.Controls.Add(RadioButtonDORVANEX27)
        GroupBox6.Controls.Add(RadioButtonDORVANEX28)
        GroupBox6.Controls.Add(RadioButtonDORVANEX29)
        GroupBox6.Controls.Add(RadioButtonDORVANEX33)
        GroupBox6.Controls.Add(RadioButtonDORVANEX34)
        GroupBox6.Controls.Add(RadioButtonDORVANEX35)
        GroupBox6.Location = New System.Drawing.Point(626, 324)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(33, 141)
        GroupBox6.TabIndex = 523
        GroupBox6.TabStop = False
        '
        'RadioButtonDORVANEX43
        '
        RadioButtonDORVANEX43.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX43.Location = New System.Drawing.Point(9, 120)
        RadioButtonDORVANEX43.Name = "RadioButtonDORVANEX43"
        RadioButtonDORVANEX43.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX43.TabIndex = 484
        RadioButtonDORVANEX43.Tag = "6"
        RadioButtonDORVANEX43.Text = " "
        RadioButtonDORVANEX43.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX27
        '
        RadioButtonDORVANEX27.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX27.Location = New System.Drawing.Point(9, 103)
        RadioButtonDORVANEX27.Name = "RadioButtonDORVANEX27"
        RadioButtonDORVANEX27.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX27.TabIndex = 483
        RadioButtonDORVANEX27.TabStop = True
        RadioButtonDORVANEX27.Tag = "5"
        RadioButtonDORVANEX27.Text = " "
        RadioButtonDORVANEX27.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX28
        '
        RadioButtonDORVANEX28.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX28.Location = New System.Drawing.Point(9, 84)
        RadioButtonDORVANEX28.Name = "RadioButtonDORVANEX28"
        RadioButtonDORVANEX28.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX28.TabIndex = 482
        RadioButtonDORVANEX28.TabStop = True
        RadioButtonDORVANEX28.Tag = "4"
        RadioButtonDORVANEX28.Text = " "
        RadioButtonDORVANEX28.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX29
        '
        RadioButtonDORVANEX29.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX29.Location = New System.Drawing.Point(9, 65)
        RadioButtonDORVANEX29.Name = "RadioButtonDORVANEX29"
        RadioButtonDORVANEX29.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX29.TabIndex = 481
        RadioButtonDORVANEX29.TabStop = True
        RadioButtonDORVANEX29.Tag = "3"
        RadioButtonDORVANEX29.Text = " "
        RadioButtonDORVANEX29.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX33
        '
        RadioButtonDORVANEX33.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX33.Location = New System.Drawing.Point(9, 46)
        RadioButtonDORVANEX33.Name = "RadioButtonDORVANEX33"
        RadioButtonDORVANEX33.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX33.TabIndex = 480
        RadioButtonDORVANEX33.TabStop = True
        RadioButtonDORVANEX33.Tag = "2"
        RadioButtonDORVANEX33.Text = " "
        RadioButtonDORVANEX33.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX34
        '
        RadioButtonDORVANEX34.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX34.Location = New System.Drawing.Point(9, 27)
        RadioButtonDORVANEX34.Name = "RadioButtonDORVANEX34"
        RadioButtonDORVANEX34.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX34.TabIndex = 479
        RadioButtonDORVANEX34.TabStop = True
        RadioButtonDORVANEX34.Tag = "1"
        RadioButtonDORVANEX34.Text = " "
        RadioButtonDORVANEX34.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX35
        '
        RadioButtonDORVANEX35.BCGfield = "LOTFRONT"
        RadioButtonDORVANEX35.Location = New System.Drawing.Point(9, 8)
        RadioButtonDORVANEX35.Name = "RadioButtonDORVANEX35"
        RadioButtonDORVANEX35.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX35.TabIndex = 478
        RadioButtonDORVANEX35.TabStop = True
        RadioButtonDORVANEX35.Tag = "0"
        RadioButtonDORVANEX35.Text = " "
        RadioButtonDORVANEX35.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        GroupBox8.Controls.Add(RadioButtonDORVANEX54)
        GroupBox8.Controls.Add(RadioButtonDORVANEX55)
        GroupBox8.Controls.Add(RadioButtonDORVANEX56)
        GroupBox8.Controls.Add(RadioButtonDORVANEX57)
        GroupBox8.Location = New System.Drawing.Point(627, 496)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(27, 91)
        GroupBox8.TabIndex = 505
        GroupBox8.TabStop = False
        '
        'RadioButtonDORVANEX54
        '
        RadioButtonDORVANEX54.AutoSize = True
        RadioButtonDORVANEX54.BCGfield = "FORECOURT_LAYOUT"
        RadioButtonDORVANEX54.Location = New System.Drawing.Point(7, 69)
        RadioButtonDORVANEX54.Name = "RadioButtonDORVANEX54"
        RadioButtonDORVANEX54.Size = New System.Drawing.Size(14, 13)
        RadioButtonDORVANEX54.TabIndex = 481
        RadioButtonDORVANEX54.TabStop = True
        RadioButtonDORVANEX54.Tag = "3"
        RadioButtonDORVANEX54.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX55
        '
        RadioButtonDORVANEX55.AutoSize = True
        RadioButtonDORVANEX55.BCGfield = "FORECOURT_LAYOUT"
        RadioButtonDORVANEX55.Location = New System.Drawing.Point(6, 50)
        RadioButtonDORVANEX55.Name = "RadioButtonDORVANEX55"
        RadioButtonDORVANEX55.Size = New System.Drawing.Size(14, 13)
        RadioButtonDORVANEX55.TabIndex = 480
        RadioButtonDORVANEX55.TabStop = True
        RadioButtonDORVANEX55.Tag = "2"
        RadioButtonDORVANEX55.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX56
        '
        RadioButtonDORVANEX56.AutoSize = True
        RadioButtonDORVANEX56.BCGfield = "FORECOURT_LAYOUT"
        RadioButtonDORVANEX56.Location = New System.Drawing.Point(6, 31)
        RadioButtonDORVANEX56.Name = "RadioButtonDORVANEX56"
        RadioButtonDORVANEX56.Size = New System.Drawing.Size(14, 13)
        RadioButtonDORVANEX56.TabIndex = 479
        RadioButtonDORVANEX56.TabStop = True
        RadioButtonDORVANEX56.Tag = "1"
        RadioButtonDORVANEX56.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX57
        '
        RadioButtonDORVANEX57.AutoSize = True
        RadioButtonDORVANEX57.BCGfield = "FORECOURT_LAYOUT"
        RadioButtonDORVANEX57.Location = New System.Drawing.Point(6, 12)
        RadioButtonDORVANEX57.Name = "RadioButtonDORVANEX57"
        RadioButtonDORVANEX57.Size = New System.Drawing.Size(14, 13)
        RadioButtonDORVANEX57.TabIndex = 478
        RadioButtonDORVANEX57.TabStop = True
        RadioButtonDORVANEX57.Tag = "0"
        RadioButtonDORVANEX57.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        GroupBox15.Controls.Add(RadioButtonDORVANEX79)
        GroupBox15.Controls.Add(RadioButtonDORVANEX72)
        GroupBox15.Controls.Add(RadioButtonDORVANEX80)
        GroupBox15.Location = New System.Drawing.Point(308, 263)
        GroupBox15.Name = "GroupBox15"
        GroupBox15.Size = New System.Drawing.Size(145, 36)
        GroupBox15.TabIndex = 492
        GroupBox15.TabStop = False
        '
        'RadioButtonDORVANEX79
        '
        RadioButtonDORVANEX79.AutoSize = True
        RadioButtonDORVANEX79.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX79.Location = New System.Drawing.Point(95, 11)
        RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        RadioButtonDORVANEX79.Size = New System.Drawing.Size(49, 17)
        RadioButtonDORVANEX79.TabIndex = 479
        RadioButtonDORVANEX79.TabStop = True
        RadioButtonDORVANEX79.Tag = "1"
        RadioButtonDORVANEX79.Text = "Total"
        RadioButtonDORVANEX79.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX72
        '
        RadioButtonDORVANEX72.AutoSize = True
        RadioButtonDORVANEX72.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX72.Location = New System.Drawing.Point(41, 11)
        RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        RadioButtonDORVANEX72.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX72.TabIndex = 480
        RadioButtonDORVANEX72.TabStop = True
        RadioButtonDORVANEX72.Tag = "2"
        RadioButtonDORVANEX72.Text = "Parcial"
        RadioButtonDORVANEX72.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX80
        '
        RadioButtonDORVANEX80.AutoSize = True
        RadioButtonDORVANEX80.BCGfield = "ADDRESS2_BARRIER"
        RadioButtonDORVANEX80.Location = New System.Drawing.Point(3, 11)
        RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        RadioButtonDORVANEX80.Size = New System.Drawing.Size(40, 17)
        RadioButtonDORVANEX80.TabIndex = 478
        RadioButtonDORVANEX80.TabStop = True
        RadioButtonDORVANEX80.Tag = "0"
        RadioButtonDORVANEX80.Text = "Sin"
        RadioButtonDORVANEX80.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        GroupBox13.Controls.Add(RadioButtonDORVANEX73)
        GroupBox13.Controls.Add(RadioButtonDORVANEX74)
        GroupBox13.Controls.Add(RadioButtonDORVANEX75)
        GroupBox13.Location = New System.Drawing.Point(391, 609)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New System.Drawing.Size(83, 60)
        GroupBox13.TabIndex = 491
        GroupBox13.TabStop = False
        '
        'RadioButtonDORVANEX73
        '
        RadioButtonDORVANEX73.AutoSize = True
        RadioButtonDORVANEX73.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX73.Location = New System.Drawing.Point(5, 44)
        RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        RadioButtonDORVANEX73.Size = New System.Drawing.Size(78, 17)
        RadioButtonDORVANEX73.TabIndex = 480
        RadioButtonDORVANEX73.TabStop = True
        RadioButtonDORVANEX73.Tag = "2"
        RadioButtonDORVANEX73.Text = "Automatico"
        RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX74
        '
        RadioButtonDORVANEX74.AutoSize = True
        RadioButtonDORVANEX74.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX74.Location = New System.Drawing.Point(5, 26)
        RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        RadioButtonDORVANEX74.Size = New System.Drawing.Size(60, 17)
        RadioButtonDORVANEX74.TabIndex = 479
        RadioButtonDORVANEX74.TabStop = True
        RadioButtonDORVANEX74.Tag = "1"
        RadioButtonDORVANEX74.Text = "Manual"
        RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX75
        '
        RadioButtonDORVANEX75.AutoSize = True
        RadioButtonDORVANEX75.BCGfield = "WSH_FAC_TYPE"
        RadioButtonDORVANEX75.Location = New System.Drawing.Point(5, 8)
        RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        RadioButtonDORVANEX75.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX75.TabIndex = 478
        RadioButtonDORVANEX75.TabStop = True
        RadioButtonDORVANEX75.Tag = "0"
        RadioButtonDORVANEX75.Text = "<N/A>"
        RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label21.Location = New System.Drawing.Point(442, 205)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(47, 34)
        Label21.TabIndex = 274
        Label21.Text = "# Carriles"
        Label21.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox3
        '
        CheckBox3.AutoSize = True
        CheckBox3.BackColor = SystemColors.Control
        CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox3.Location = New System.Drawing.Point(495, 276)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New System.Drawing.Size(15, 14)
        CheckBox3.TabIndex = 278
        CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        CheckBox3.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        CheckBox4.AutoSize = True
        CheckBox4.BackColor = SystemColors.Control
        CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox4.Location = New System.Drawing.Point(495, 245)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New System.Drawing.Size(15, 14)
        CheckBox4.TabIndex = 281
        CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        CheckBox4.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        CheckBox2.BackColor = Color.Transparent
        CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox2.Location = New System.Drawing.Point(607, 238)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New System.Drawing.Size(77, 30)
        CheckBox2.TabIndex = 247
        CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        CheckBox2.Text = "2 Calles Principales"
        CheckBox2.TextImageRelation = TextImageRelation.ImageAboveText
        CheckBox2.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Label23.BorderStyle = BorderStyle.FixedSingle
        Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label23.Location = New System.Drawing.Point(6, 371)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(75, 21)
        Label23.TabIndex = 288
        Label23.Text = "Evaluaciones"
        Label23.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Label62.BackColor = Color.Gainsboro
        Label62.BorderStyle = BorderStyle.FixedSingle
        Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label62.Location = New System.Drawing.Point(87, 309)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(330, 18)
        Label62.TabIndex = 297
        Label62.Text = "Evaluaciones de la Estación"
        Label62.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.BorderStyle = BorderStyle.FixedSingle
        Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label13.Location = New System.Drawing.Point(259, 351)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(47, 21)
        Label13.TabIndex = 234
        Label13.Text = "Visib."
        Label13.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Label49.BorderStyle = BorderStyle.FixedSingle
        Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label49.Location = New System.Drawing.Point(308, 351)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(51, 21)
        Label49.TabIndex = 229
        Label49.Text = "Apar. Liq"
        Label49.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Label87.BorderStyle = BorderStyle.FixedSingle
        Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label87.Location = New System.Drawing.Point(143, 351)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(57, 21)
        Label87.TabIndex = 303
        Label87.Text = "Acc Dsl"
        Label87.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Label88.BorderStyle = BorderStyle.FixedSingle
        Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label88.Location = New System.Drawing.Point(86, 351)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(57, 21)
        Label88.TabIndex = 304
        Label88.Text = "Acc Gas"
        Label88.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        TextBox55.BackColor = SystemColors.ControlLightLight
        TextBox55.Location = New System.Drawing.Point(34, 655)
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New System.Drawing.Size(32, 20)
        TextBox55.TabIndex = 394
        TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        '
        'Label92
        '
        Label92.BorderStyle = BorderStyle.FixedSingle
        Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label92.Location = New System.Drawing.Point(12, 633)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(74, 18)
        Label92.TabIndex = 404
        Label92.Text = "Horas Tienda"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label8.Location = New System.Drawing.Point(16, 63)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(69, 13)
        Label8.TabIndex = 171
        Label8.Text = "Nombre EDS"
        '
        'TextBox7
        '
        TextBox7.Location = New System.Drawing.Point(91, 60)
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New System.Drawing.Size(183, 20)
        TextBox7.TabIndex = 172
        TextBox7.Tag = "OUTL_NAME"
        '
        'TextBox6
        '
        TextBox6.BackColor = SystemColors.ControlLightLight
        TextBox6.Location = New System.Drawing.Point(456, 273)
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New System.Drawing.Size(26, 20)
        TextBox6.TabIndex = 193
        TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        TextBox6.TextAlign = HorizontalAlignment.Center
        '
        'Label6
        '
        Label6.BackColor = Color.Gainsboro
        Label6.BorderStyle = BorderStyle.FixedSingle
        Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label6.Location = New System.Drawing.Point(623, 290)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(147, 18)
        Label6.TabIndex = 191
        Label6.Text = "Tamaño del Terreno"
        Label6.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        TextBox5.BackColor = SystemColors.ControlLightLight
        TextBox5.Location = New System.Drawing.Point(456, 242)
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New System.Drawing.Size(25, 20)
        TextBox5.TabIndex = 188
        TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        TextBox5.TextAlign = HorizontalAlignment.Center
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(80, 272)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(225, 20)
        TextBox3.TabIndex = 176
        TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label3.Location = New System.Drawing.Point(2, 276)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(74, 13)
        Label3.TabIndex = 200
        Label3.Text = "C. Secundaria"
        '
        'Label103
        '
        Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label103.Location = New System.Drawing.Point(609, 220)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(69, 17)
        Label103.TabIndex = 418
        Label103.Text = "Acceso a:"
        Label103.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox2
        '
        TextBox2.Location = New System.Drawing.Point(80, 243)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(226, 20)
        TextBox2.TabIndex = 173
        TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label2.Location = New System.Drawing.Point(6, 248)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(73, 13)
        Label2.TabIndex = 170
        Label2.Text = "Calle Principal"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label1.Location = New System.Drawing.Point(38, 87)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 13)
        Label1.TabIndex = 165
        Label1.Text = "Bandera"
        '
        'PictureBox1
        '
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        PictureBox1.Location = New System.Drawing.Point(483, 211)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(36, 31)
        PictureBox1.TabIndex = 421
        PictureBox1.TabStop = False
        '
        'TextBox1
        '
        TextBox1.BackColor = SystemColors.ControlLightLight
        TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        TextBox1.Location = New System.Drawing.Point(90, 84)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New System.Drawing.Size(184, 20)
        TextBox1.TabIndex = 167
        TextBox1.Tag = "P1_BR_NAME"
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label37.Location = New System.Drawing.Point(16, 524)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(44, 20)
        Label37.TabIndex = 314
        Label37.Text = "Diesel"
        Label37.TextAlign = ContentAlignment.MiddleLeft
        Label37.UseCompatibleTextRendering = True
        '
        'TextBox48
        '
        TextBox48.BackColor = SystemColors.ControlLightLight
        TextBox48.Location = New System.Drawing.Point(282, 448)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New System.Drawing.Size(32, 20)
        TextBox48.TabIndex = 318
        TextBox48.Tag = "#GAS_OCT1_SFP"
        TextBox48.TextAlign = HorizontalAlignment.Center
        '
        'TextBox49
        '
        TextBox49.BackColor = SystemColors.ControlLightLight
        TextBox49.Location = New System.Drawing.Point(361, 448)
        TextBox49.Name = "TextBox49"
        TextBox49.Size = New System.Drawing.Size(32, 20)
        TextBox49.TabIndex = 320
        TextBox49.Tag = "#GAS_OCT2_SFP"
        TextBox49.TextAlign = HorizontalAlignment.Center
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label31.Location = New System.Drawing.Point(9, 480)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(70, 16)
        Label31.TabIndex = 302
        Label31.Text = "Gasolina"
        Label31.TextAlign = ContentAlignment.MiddleLeft
        '
        'TextBox50
        '
        TextBox50.BackColor = SystemColors.ControlLightLight
        TextBox50.Location = New System.Drawing.Point(442, 449)
        TextBox50.Name = "TextBox50"
        TextBox50.Size = New System.Drawing.Size(32, 20)
        TextBox50.TabIndex = 323
        TextBox50.Tag = "#GAS_OCT3_SFP"
        TextBox50.TextAlign = HorizontalAlignment.Center
        TextBox50.Visible = False
        '
        'Label43
        '
        Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label43.Location = New System.Drawing.Point(171, 455)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(52, 20)
        Label43.TabIndex = 346
        Label43.Text = "Techo"
        Label43.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label44.Location = New System.Drawing.Point(222, 455)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(52, 20)
        Label44.TabIndex = 348
        Label44.Text = "S/Techo"
        Label44.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label30.Location = New System.Drawing.Point(362, 434)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(31, 13)
        Label30.TabIndex = 276
        Label30.Text = "Extra"
        Label30.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label29.Location = New System.Drawing.Point(447, 435)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(19, 13)
        Label29.TabIndex = 273
        Label29.Text = "95"
        Label29.TextAlign = ContentAlignment.MiddleCenter
        Label29.Visible = False
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label28.Location = New System.Drawing.Point(280, 434)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(49, 13)
        Label28.TabIndex = 269
        Label28.Text = "Corriente"
        Label28.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox15
        '
        CheckBox15.AutoSize = True
        CheckBox15.BackColor = SystemColors.Control
        CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox15.Location = New System.Drawing.Point(481, 484)
        CheckBox15.Name = "CheckBox15"
        CheckBox15.Size = New System.Drawing.Size(15, 14)
        CheckBox15.TabIndex = 259
        CheckBox15.Tag = "GAS_ATTD_OCT3_POSTED"
        CheckBox15.UseVisualStyleBackColor = False
        CheckBox15.Visible = False
        '
        'TextBox42
        '
        TextBox42.BackColor = SystemColors.ControlLightLight
        TextBox42.Location = New System.Drawing.Point(282, 506)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New System.Drawing.Size(32, 20)
        TextBox42.TabIndex = 365
        TextBox42.Tag = "#DSL_GRD1_SFP"
        TextBox42.TextAlign = HorizontalAlignment.Center
        '
        'TextBox41
        '
        TextBox41.BackColor = SystemColors.ControlLightLight
        TextBox41.Location = New System.Drawing.Point(363, 506)
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New System.Drawing.Size(32, 20)
        TextBox41.TabIndex = 366
        TextBox41.Tag = "#DSL_GRD2_SFP"
        TextBox41.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox7
        '
        CheckBox7.AutoSize = True
        CheckBox7.BackColor = SystemColors.Control
        CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox7.Location = New System.Drawing.Point(328, 531)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New System.Drawing.Size(15, 14)
        CheckBox7.TabIndex = 246
        CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        CheckBox5.AutoSize = True
        CheckBox5.BackColor = SystemColors.Control
        CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox5.Location = New System.Drawing.Point(403, 483)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New System.Drawing.Size(15, 14)
        CheckBox5.TabIndex = 241
        CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        CheckBox1.AutoSize = True
        CheckBox1.BackColor = SystemColors.Control
        CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox1.Location = New System.Drawing.Point(329, 483)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New System.Drawing.Size(15, 14)
        CheckBox1.TabIndex = 237
        CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        CheckBox1.UseVisualStyleBackColor = False
        '
        'TextBox28
        '
        TextBox28.BackColor = Color.WhiteSmoke
        TextBox28.Location = New System.Drawing.Point(349, 528)
        TextBox28.Name = "TextBox28"
        TextBox28.Size = New System.Drawing.Size(45, 20)
        TextBox28.TabIndex = 216
        TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        '
        'TextBox29
        '
        TextBox29.BackColor = Color.WhiteSmoke
        TextBox29.Location = New System.Drawing.Point(277, 528)
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New System.Drawing.Size(45, 20)
        TextBox29.TabIndex = 213
        TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        '
        'TextBox30
        '
        TextBox30.BackColor = SystemColors.ControlLightLight
        TextBox30.Location = New System.Drawing.Point(133, 528)
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New System.Drawing.Size(32, 20)
        TextBox30.TabIndex = 211
        TextBox30.Tag = "#DSL_ATTD_NOZ"
        TextBox30.TextAlign = HorizontalAlignment.Center
        '
        'TextBox31
        '
        TextBox31.BackColor = SystemColors.ControlLightLight
        TextBox31.Location = New System.Drawing.Point(234, 527)
        TextBox31.Name = "TextBox31"
        TextBox31.Size = New System.Drawing.Size(32, 20)
        TextBox31.TabIndex = 209
        TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        TextBox31.TextAlign = HorizontalAlignment.Center
        '
        'TextBox32
        '
        TextBox32.BackColor = SystemColors.ControlLightLight
        TextBox32.Location = New System.Drawing.Point(187, 528)
        TextBox32.Name = "TextBox32"
        TextBox32.Size = New System.Drawing.Size(32, 20)
        TextBox32.TabIndex = 206
        TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        TextBox32.TextAlign = HorizontalAlignment.Center
        '
        'TextBox33
        '
        TextBox33.BackColor = SystemColors.ControlLightLight
        TextBox33.Location = New System.Drawing.Point(81, 528)
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New System.Drawing.Size(32, 20)
        TextBox33.TabIndex = 204
        TextBox33.Tag = "#DSL_ATTD_PUMPS"
        TextBox33.TextAlign = HorizontalAlignment.Center
        '
        'Label26
        '
        Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label26.Location = New System.Drawing.Point(121, 455)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(50, 20)
        Label26.TabIndex = 189
        Label26.Text = "Manguer"
        Label26.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label24.Location = New System.Drawing.Point(69, 455)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(53, 20)
        Label24.TabIndex = 183
        Label24.Text = "Surtidor"
        Label24.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox19
        '
        TextBox19.BackColor = Color.WhiteSmoke
        TextBox19.Location = New System.Drawing.Point(428, 481)
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New System.Drawing.Size(45, 20)
        TextBox19.TabIndex = 180
        TextBox19.Tag = "#GAS_ATTD_GRD3_PRICE"
        TextBox19.Visible = False
        '
        'TextBox18
        '
        TextBox18.BackColor = Color.WhiteSmoke
        TextBox18.Location = New System.Drawing.Point(350, 480)
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New System.Drawing.Size(45, 20)
        TextBox18.TabIndex = 177
        TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        '
        'TextBox17
        '
        TextBox17.BackColor = Color.WhiteSmoke
        TextBox17.Location = New System.Drawing.Point(278, 480)
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New System.Drawing.Size(45, 20)
        TextBox17.TabIndex = 175
        TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        '
        'TextBox16
        '
        TextBox16.BackColor = SystemColors.ControlLightLight
        TextBox16.Location = New System.Drawing.Point(130, 480)
        TextBox16.Name = "TextBox16"
        TextBox16.Size = New System.Drawing.Size(32, 20)
        TextBox16.TabIndex = 174
        TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        TextBox16.TextAlign = HorizontalAlignment.Center
        '
        'TextBox15
        '
        TextBox15.BackColor = SystemColors.ControlLightLight
        TextBox15.Location = New System.Drawing.Point(231, 479)
        TextBox15.Name = "TextBox15"
        TextBox15.Size = New System.Drawing.Size(30, 20)
        TextBox15.TabIndex = 169
        TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        TextBox15.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox45
        '
        CheckBox45.AutoSize = True
        CheckBox45.BackColor = SystemColors.Control
        CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox45.Location = New System.Drawing.Point(402, 531)
        CheckBox45.Name = "CheckBox45"
        CheckBox45.Size = New System.Drawing.Size(15, 14)
        CheckBox45.TabIndex = 402
        CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        CheckBox45.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        TextBox14.BackColor = SystemColors.ControlLightLight
        TextBox14.Location = New System.Drawing.Point(184, 480)
        TextBox14.Name = "TextBox14"
        TextBox14.Size = New System.Drawing.Size(32, 20)
        TextBox14.TabIndex = 168
        TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        TextBox14.TextAlign = HorizontalAlignment.Center
        '
        'TextBox13
        '
        TextBox13.BackColor = SystemColors.ControlLightLight
        TextBox13.Location = New System.Drawing.Point(78, 480)
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New System.Drawing.Size(32, 20)
        TextBox13.TabIndex = 166
        TextBox13.Tag = "#GAS_ATTD_PUMPS"
        TextBox13.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox30
        '
        CheckBox30.BackColor = Color.Transparent
        CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox30.Location = New System.Drawing.Point(625, 699)
        CheckBox30.Name = "CheckBox30"
        CheckBox30.Size = New System.Drawing.Size(81, 20)
        CheckBox30.TabIndex = 375
        CheckBox30.Tag = "SERV_RESTAURANT"
        CheckBox30.Text = "Restaurante"
        CheckBox30.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        CheckBox29.BackColor = Color.Transparent
        CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox29.Location = New System.Drawing.Point(625, 719)
        CheckBox29.Name = "CheckBox29"
        CheckBox29.Size = New System.Drawing.Size(79, 20)
        CheckBox29.TabIndex = 374
        CheckBox29.Tag = "SERV_LUNCH_BAR"
        CheckBox29.Text = "Café/Bar"
        CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        CheckBox28.BackColor = Color.Transparent
        CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox28.Location = New System.Drawing.Point(713, 734)
        CheckBox28.Name = "CheckBox28"
        CheckBox28.Size = New System.Drawing.Size(56, 20)
        CheckBox28.TabIndex = 373
        CheckBox28.Tag = "SERV_HOTEL"
        CheckBox28.Text = "Hotel"
        CheckBox28.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Label80.BackColor = Color.Gainsboro
        Label80.BorderStyle = BorderStyle.FixedSingle
        Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label80.Location = New System.Drawing.Point(624, 590)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(155, 18)
        Label80.TabIndex = 377
        Label80.Text = "Ventas a Crédito"
        Label80.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox27
        '
        CheckBox27.BackColor = Color.Transparent
        CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox27.Location = New System.Drawing.Point(625, 739)
        CheckBox27.Name = "CheckBox27"
        CheckBox27.Size = New System.Drawing.Size(84, 17)
        CheckBox27.TabIndex = 372
        CheckBox27.Tag = "SERV_TIRE_REPAIR"
        CheckBox27.Text = "Rep Llantas"
        CheckBox27.UseVisualStyleBackColor = False
        '
        'TextBox75
        '
        TextBox75.BackColor = SystemColors.ControlLightLight
        TextBox75.Location = New System.Drawing.Point(677, 627)
        TextBox75.Name = "TextBox75"
        TextBox75.Size = New System.Drawing.Size(37, 20)
        TextBox75.TabIndex = 378
        TextBox75.Tag = "#GAS_CREDIT_PCT"
        TextBox75.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox26
        '
        CheckBox26.BackColor = Color.Transparent
        CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox26.Location = New System.Drawing.Point(625, 759)
        CheckBox26.Name = "CheckBox26"
        CheckBox26.Size = New System.Drawing.Size(85, 17)
        CheckBox26.TabIndex = 371
        CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        CheckBox26.Text = "C.A. Camión"
        CheckBox26.UseVisualStyleBackColor = False
        '
        'TextBox76
        '
        TextBox76.BackColor = SystemColors.ControlLightLight
        TextBox76.Location = New System.Drawing.Point(718, 627)
        TextBox76.Name = "TextBox76"
        TextBox76.Size = New System.Drawing.Size(37, 20)
        TextBox76.TabIndex = 379
        TextBox76.Tag = "#GAS_CREDIT_DAYS"
        TextBox76.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox25
        '
        CheckBox25.BackColor = Color.Transparent
        CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox25.Location = New System.Drawing.Point(713, 754)
        CheckBox25.Name = "CheckBox25"
        CheckBox25.Size = New System.Drawing.Size(59, 17)
        CheckBox25.TabIndex = 370
        CheckBox25.Tag = "SERV_OTHER"
        CheckBox25.Text = "Otro"
        CheckBox25.UseVisualStyleBackColor = False
        '
        'TextBox78
        '
        TextBox78.BackColor = SystemColors.ControlLightLight
        TextBox78.Location = New System.Drawing.Point(677, 648)
        TextBox78.Name = "TextBox78"
        TextBox78.Size = New System.Drawing.Size(37, 20)
        TextBox78.TabIndex = 380
        TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        TextBox78.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox23
        '
        CheckBox23.BackColor = Color.Transparent
        CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox23.Location = New System.Drawing.Point(713, 699)
        CheckBox23.Name = "CheckBox23"
        CheckBox23.Size = New System.Drawing.Size(59, 17)
        CheckBox23.TabIndex = 369
        CheckBox23.Tag = "SERV_ATM"
        CheckBox23.Text = "ATM"
        CheckBox23.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Label81.BorderStyle = BorderStyle.FixedSingle
        Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label81.Location = New System.Drawing.Point(677, 611)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(37, 15)
        Label81.TabIndex = 382
        Label81.Text = "%"
        Label81.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox22
        '
        CheckBox22.BackColor = Color.Transparent
        CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox22.Location = New System.Drawing.Point(713, 714)
        CheckBox22.Name = "CheckBox22"
        CheckBox22.Size = New System.Drawing.Size(59, 20)
        CheckBox22.TabIndex = 368
        CheckBox22.Tag = "SERV_KIOSK"
        CheckBox22.Text = "Kiosko  "
        CheckBox22.UseVisualStyleBackColor = False
        '
        'Label82
        '
        Label82.BorderStyle = BorderStyle.FixedSingle
        Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label82.Location = New System.Drawing.Point(718, 611)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(37, 15)
        Label82.TabIndex = 383
        Label82.Text = "Dias"
        Label82.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Label42.BackColor = Color.Gainsboro
        Label42.BorderStyle = BorderStyle.FixedSingle
        Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label42.Location = New System.Drawing.Point(625, 675)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(152, 18)
        Label42.TabIndex = 367
        Label42.Text = "Otros Servicios"
        Label42.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Label83.BorderStyle = BorderStyle.FixedSingle
        Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label83.Location = New System.Drawing.Point(634, 628)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(37, 16)
        Label83.TabIndex = 384
        Label83.Text = "GAS"
        Label83.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Label45.BackColor = Color.Gainsboro
        Label45.BorderStyle = BorderStyle.FixedSingle
        Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label45.Location = New System.Drawing.Point(580, 506)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(43, 43)
        Label45.TabIndex = 360
        Label45.Text = "Carriles de Paso"
        Label45.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Label84.BorderStyle = BorderStyle.FixedSingle
        Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label84.Location = New System.Drawing.Point(634, 650)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(37, 16)
        Label84.TabIndex = 385
        Label84.Text = "DSL"
        Label84.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        CheckBox21.BackColor = Color.Transparent
        CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox21.Location = New System.Drawing.Point(632, 818)
        CheckBox21.Name = "CheckBox21"
        CheckBox21.Size = New System.Drawing.Size(69, 17)
        CheckBox21.TabIndex = 354
        CheckBox21.Tag = "CREDIT_CARD_BANK"
        CheckBox21.Text = "Crédito"
        CheckBox21.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Label40.BackColor = Color.Gainsboro
        Label40.BorderStyle = BorderStyle.FixedSingle
        Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label40.Location = New System.Drawing.Point(628, 466)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(139, 16)
        Label40.TabIndex = 345
        Label40.Text = "Disposición de Islas"
        Label40.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox83
        '
        TextBox83.BackColor = SystemColors.ControlLightLight
        TextBox83.Location = New System.Drawing.Point(718, 649)
        TextBox83.Name = "TextBox83"
        TextBox83.Size = New System.Drawing.Size(37, 20)
        TextBox83.TabIndex = 381
        TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        TextBox83.TextAlign = HorizontalAlignment.Center
        '
        'TextBox51
        '
        TextBox51.BackColor = SystemColors.ControlLightLight
        TextBox51.Location = New System.Drawing.Point(587, 554)
        TextBox51.Name = "TextBox51"
        TextBox51.Size = New System.Drawing.Size(25, 20)
        TextBox51.TabIndex = 328
        TextBox51.Tag = "#BYPASS_LANES"
        TextBox51.TextAlign = HorizontalAlignment.Center
        '
        'Label39
        '
        Label39.BackColor = Color.Gainsboro
        Label39.BorderStyle = BorderStyle.FixedSingle
        Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label39.Location = New System.Drawing.Point(468, 504)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(106, 19)
        Label39.TabIndex = 344
        Label39.Text = "Tipo Surtidor"
        Label39.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox32
        '
        CheckBox32.BackColor = Color.Transparent
        CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox32.Location = New System.Drawing.Point(510, 831)
        CheckBox32.Name = "CheckBox32"
        CheckBox32.Size = New System.Drawing.Size(75, 23)
        CheckBox32.TabIndex = 307
        CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        CheckBox32.Text = "Desayuno"
        CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        CheckBox33.BackColor = Color.Transparent
        CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox33.Location = New System.Drawing.Point(510, 853)
        CheckBox33.Name = "CheckBox33"
        CheckBox33.Size = New System.Drawing.Size(69, 17)
        CheckBox33.TabIndex = 309
        CheckBox33.Tag = "QSR_LUNCH_SERVED"
        CheckBox33.Text = "Almuerzo"
        CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        TextBox63.Location = New System.Drawing.Point(488, 660)
        TextBox63.Name = "TextBox63"
        TextBox63.Size = New System.Drawing.Size(120, 20)
        TextBox63.TabIndex = 305
        TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        CheckBox34.BackColor = Color.Transparent
        CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox34.Location = New System.Drawing.Point(510, 873)
        CheckBox34.Name = "CheckBox34"
        CheckBox34.Size = New System.Drawing.Size(51, 17)
        CheckBox34.TabIndex = 312
        CheckBox34.Tag = "QSR_DINNER_SERVED"
        CheckBox34.Text = "Cena      "
        CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        TextBox62.Location = New System.Drawing.Point(488, 635)
        TextBox62.Name = "TextBox62"
        TextBox62.Size = New System.Drawing.Size(122, 20)
        TextBox62.TabIndex = 301
        TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        CheckBox35.AutoSize = True
        CheckBox35.BackColor = Color.Transparent
        CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox35.Location = New System.Drawing.Point(488, 753)
        CheckBox35.Name = "CheckBox35"
        CheckBox35.Size = New System.Drawing.Size(66, 17)
        CheckBox35.TabIndex = 313
        CheckBox35.Tag = "QSR_DONUTS"
        CheckBox35.Text = "Donuts  "
        CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        CheckBox36.AutoSize = True
        CheckBox36.BackColor = Color.Transparent
        CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox36.Location = New System.Drawing.Point(488, 772)
        CheckBox36.Name = "CheckBox36"
        CheckBox36.Size = New System.Drawing.Size(63, 17)
        CheckBox36.TabIndex = 315
        CheckBox36.Tag = "QSR_HAMBURGER"
        CheckBox36.Text = "Hambu."
        CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox37
        '
        CheckBox37.BackColor = Color.Transparent
        CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox37.Location = New System.Drawing.Point(488, 791)
        CheckBox37.Name = "CheckBox37"
        CheckBox37.Size = New System.Drawing.Size(76, 22)
        CheckBox37.TabIndex = 317
        CheckBox37.Tag = "QSR_SANDWICH"
        CheckBox37.Text = "Sandwich"
        CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Label25.BackColor = Color.Gainsboro
        Label25.BorderStyle = BorderStyle.FixedSingle
        Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label25.Location = New System.Drawing.Point(488, 588)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(125, 18)
        Label25.TabIndex = 296
        Label25.Text = "Cadena(s) de C. Ráp."
        Label25.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        CheckBox38.AutoSize = True
        CheckBox38.BackColor = Color.Transparent
        CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox38.Location = New System.Drawing.Point(558, 756)
        CheckBox38.Name = "CheckBox38"
        CheckBox38.Size = New System.Drawing.Size(52, 17)
        CheckBox38.TabIndex = 319
        CheckBox38.Tag = "QSR_CHICKEN"
        CheckBox38.Text = "Pollo "
        CheckBox38.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Label60.BorderStyle = BorderStyle.FixedSingle
        Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label60.Location = New System.Drawing.Point(330, 675)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(66, 18)
        Label60.TabIndex = 292
        Label60.Text = "Garajes"
        '
        'CheckBox39
        '
        CheckBox39.AutoSize = True
        CheckBox39.BackColor = Color.Transparent
        CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox39.Location = New System.Drawing.Point(558, 773)
        CheckBox39.Name = "CheckBox39"
        CheckBox39.Size = New System.Drawing.Size(51, 17)
        CheckBox39.TabIndex = 321
        CheckBox39.Tag = "QSR_PIZZA"
        CheckBox39.Text = "Pizza"
        CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        CheckBox31.BackColor = Color.Transparent
        CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox31.Location = New System.Drawing.Point(346, 722)
        CheckBox31.Name = "CheckBox31"
        CheckBox31.Size = New System.Drawing.Size(78, 16)
        CheckBox31.TabIndex = 290
        CheckBox31.Tag = "WSH_BY_HAND"
        CheckBox31.Text = "Manual"
        CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        CheckBox40.BackColor = Color.Transparent
        CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox40.Location = New System.Drawing.Point(558, 791)
        CheckBox40.Name = "CheckBox40"
        CheckBox40.Size = New System.Drawing.Size(49, 17)
        CheckBox40.TabIndex = 322
        CheckBox40.Tag = "QSR_OTHER"
        CheckBox40.Text = "Otro "
        CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        CheckBox17.AutoSize = True
        CheckBox17.BackColor = Color.Transparent
        CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox17.Location = New System.Drawing.Point(346, 761)
        CheckBox17.Name = "CheckBox17"
        CheckBox17.Size = New System.Drawing.Size(79, 17)
        CheckBox17.TabIndex = 286
        CheckBox17.Tag = "WSH_BRUSH"
        CheckBox17.Text = "Automático"
        CheckBox17.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Label65.BorderStyle = BorderStyle.FixedSingle
        Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label65.Location = New System.Drawing.Point(488, 732)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(123, 18)
        Label65.TabIndex = 324
        Label65.Text = "Tipo de Comidas"
        '
        'CheckBox16
        '
        CheckBox16.AutoSize = True
        CheckBox16.BackColor = Color.Transparent
        CheckBox16.CausesValidation = False
        CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox16.Location = New System.Drawing.Point(346, 742)
        CheckBox16.Name = "CheckBox16"
        CheckBox16.Size = New System.Drawing.Size(119, 17)
        CheckBox16.TabIndex = 284
        CheckBox16.Tag = "WSH_DRYER"
        CheckBox16.Text = "Secado Automatico"
        CheckBox16.UseVisualStyleBackColor = False
        '
        'TextBox64
        '
        TextBox64.BackColor = SystemColors.ControlLightLight
        TextBox64.Location = New System.Drawing.Point(558, 709)
        TextBox64.Name = "TextBox64"
        TextBox64.Size = New System.Drawing.Size(48, 20)
        TextBox64.TabIndex = 325
        TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'CheckBox10
        '
        CheckBox10.BackColor = Color.Transparent
        CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox10.Location = New System.Drawing.Point(346, 776)
        CheckBox10.Name = "CheckBox10"
        CheckBox10.Size = New System.Drawing.Size(103, 24)
        CheckBox10.TabIndex = 282
        CheckBox10.Tag = "WSH_TRUCKS"
        CheckBox10.Text = "Camiones"
        CheckBox10.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Label67.BorderStyle = BorderStyle.FixedSingle
        Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label67.Location = New System.Drawing.Point(488, 709)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(67, 20)
        Label67.TabIndex = 327
        Label67.Text = "# Sillas"
        '
        'TextBox61
        '
        TextBox61.BackColor = SystemColors.ControlLightLight
        TextBox61.Location = New System.Drawing.Point(407, 673)
        TextBox61.Name = "TextBox61"
        TextBox61.Size = New System.Drawing.Size(42, 20)
        TextBox61.TabIndex = 279
        TextBox61.Tag = "#WSH_BAYS"
        '
        'TextBox65
        '
        TextBox65.Location = New System.Drawing.Point(144, 395)
        TextBox65.Name = "TextBox65"
        TextBox65.Size = New System.Drawing.Size(56, 20)
        TextBox65.TabIndex = 330
        TextBox65.Tag = "#P2_VOL"
        TextBox65.TextAlign = HorizontalAlignment.Center
        '
        'Label59
        '
        Label59.BackColor = Color.Gainsboro
        Label59.BorderStyle = BorderStyle.FixedSingle
        Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label59.Location = New System.Drawing.Point(326, 588)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(156, 18)
        Label59.TabIndex = 272
        Label59.Text = "Car Wash"
        Label59.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox60
        '
        TextBox60.BackColor = SystemColors.ControlLightLight
        TextBox60.Location = New System.Drawing.Point(84, 782)
        TextBox60.Name = "TextBox60"
        TextBox60.Size = New System.Drawing.Size(25, 20)
        TextBox60.TabIndex = 270
        TextBox60.Tag = "#CST_PRICE_RATE"
        TextBox60.TextAlign = HorizontalAlignment.Center
        '
        'TextBox58
        '
        TextBox58.BackColor = SystemColors.ControlLightLight
        TextBox58.Location = New System.Drawing.Point(83, 806)
        TextBox58.Name = "TextBox58"
        TextBox58.Size = New System.Drawing.Size(25, 20)
        TextBox58.TabIndex = 263
        TextBox58.Tag = "#CST_MERCH_RATE"
        TextBox58.TextAlign = HorizontalAlignment.Center
        '
        'TextBox67
        '
        TextBox67.BackColor = SystemColors.ControlLightLight
        TextBox67.Location = New System.Drawing.Point(265, 609)
        TextBox67.Name = "TextBox67"
        TextBox67.Size = New System.Drawing.Size(53, 20)
        TextBox67.TabIndex = 334
        TextBox67.Tag = "#P3_VOL"
        '
        'Label58
        '
        Label58.BackColor = Color.LightYellow
        Label58.BorderStyle = BorderStyle.FixedSingle
        Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label58.Location = New System.Drawing.Point(17, 784)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(62, 18)
        Label58.TabIndex = 262
        Label58.Text = "Precios"
        '
        'Label71
        '
        Label71.BorderStyle = BorderStyle.FixedSingle
        Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label71.Location = New System.Drawing.Point(190, 610)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(73, 18)
        Label71.TabIndex = 335
        Label71.Text = "Ventas K$/M"
        '
        'Label57
        '
        Label57.BackColor = Color.LightYellow
        Label57.BorderStyle = BorderStyle.FixedSingle
        Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label57.Location = New System.Drawing.Point(17, 761)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(62, 18)
        Label57.TabIndex = 260
        Label57.Text = "Peatones"
        '
        'TextBox68
        '
        TextBox68.BackColor = SystemColors.ControlLightLight
        TextBox68.Location = New System.Drawing.Point(557, 683)
        TextBox68.Name = "TextBox68"
        TextBox68.Size = New System.Drawing.Size(49, 20)
        TextBox68.TabIndex = 336
        TextBox68.Tag = "#QSR_SALES"
        '
        'Label72
        '
        Label72.BorderStyle = BorderStyle.FixedSingle
        Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label72.Location = New System.Drawing.Point(488, 683)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(67, 18)
        Label72.TabIndex = 337
        Label72.Tag = " "
        Label72.Text = "Ventas/Mes"
        '
        'TextBox69
        '
        TextBox69.BackColor = SystemColors.ControlLightLight
        TextBox69.Location = New System.Drawing.Point(407, 697)
        TextBox69.Name = "TextBox69"
        TextBox69.Size = New System.Drawing.Size(44, 20)
        TextBox69.TabIndex = 338
        TextBox69.Tag = "#WSH_VOL"
        '
        'TextBox57
        '
        TextBox57.BackColor = SystemColors.ControlLightLight
        TextBox57.Location = New System.Drawing.Point(128, 872)
        TextBox57.Name = "TextBox57"
        TextBox57.Size = New System.Drawing.Size(30, 20)
        TextBox57.TabIndex = 252
        TextBox57.Tag = "#CST_GONDOLAS"
        TextBox57.TextAlign = HorizontalAlignment.Center
        '
        'Label55
        '
        Label55.BorderStyle = BorderStyle.FixedSingle
        Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label55.Location = New System.Drawing.Point(14, 872)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(104, 18)
        Label55.TabIndex = 248
        Label55.Text = "# Gondolas"
        '
        'TextBox70
        '
        TextBox70.BackColor = SystemColors.ControlLightLight
        TextBox70.Location = New System.Drawing.Point(426, 860)
        TextBox70.Name = "TextBox70"
        TextBox70.Size = New System.Drawing.Size(31, 20)
        TextBox70.TabIndex = 340
        TextBox70.Tag = "#OIL_CHANGE_VOL"
        '
        'CheckBox14
        '
        CheckBox14.BackColor = Color.Transparent
        CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox14.Location = New System.Drawing.Point(90, 692)
        CheckBox14.Name = "CheckBox14"
        CheckBox14.Size = New System.Drawing.Size(105, 17)
        CheckBox14.TabIndex = 245
        CheckBox14.Tag = "CST_HOT_DRINKS"
        CheckBox14.Text = "Bebidas Caliente"
        CheckBox14.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Label74.BorderStyle = BorderStyle.FixedSingle
        Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label74.Location = New System.Drawing.Point(336, 860)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(83, 18)
        Label74.TabIndex = 341
        Label74.Text = "#Cambios/Mes"
        '
        'CheckBox13
        '
        CheckBox13.BackColor = Color.Transparent
        CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox13.Location = New System.Drawing.Point(90, 671)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New System.Drawing.Size(105, 17)
        CheckBox13.TabIndex = 242
        CheckBox13.Tag = "CST_FF_MODULE"
        CheckBox13.Text = "Comidas Ráp."
        CheckBox13.UseVisualStyleBackColor = False
        '
        'TextBox71
        '
        TextBox71.Location = New System.Drawing.Point(86, 395)
        TextBox71.Name = "TextBox71"
        TextBox71.Size = New System.Drawing.Size(57, 20)
        TextBox71.TabIndex = 342
        TextBox71.Tag = "#P1_VOL"
        TextBox71.TextAlign = HorizontalAlignment.Center
        '
        'CheckBox9
        '
        CheckBox9.BackColor = Color.Transparent
        CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox9.Location = New System.Drawing.Point(90, 652)
        CheckBox9.Name = "CheckBox9"
        CheckBox9.Size = New System.Drawing.Size(105, 17)
        CheckBox9.TabIndex = 239
        CheckBox9.Tag = "CST_WINE_LIQUOR"
        CheckBox9.Text = "Licor / Vino        "
        CheckBox9.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Label54.BackColor = Color.LightYellow
        Label54.BorderStyle = BorderStyle.FixedSingle
        Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label54.Location = New System.Drawing.Point(17, 736)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(62, 18)
        Label54.TabIndex = 235
        Label54.Text = "Apariencia"
        '
        'Label53
        '
        Label53.BorderStyle = BorderStyle.FixedSingle
        Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label53.Location = New System.Drawing.Point(9, 686)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(74, 18)
        Label53.TabIndex = 231
        Label53.Text = "Registradoras"
        '
        'TextBox56
        '
        TextBox56.BackColor = SystemColors.ControlLightLight
        TextBox56.Location = New System.Drawing.Point(34, 708)
        TextBox56.Name = "TextBox56"
        TextBox56.Size = New System.Drawing.Size(30, 20)
        TextBox56.TabIndex = 228
        TextBox56.Tag = "#NO_OF_REGISTERS"
        TextBox56.TextAlign = HorizontalAlignment.Center
        '
        'Label52
        '
        Label52.BorderStyle = BorderStyle.FixedSingle
        Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label52.Location = New System.Drawing.Point(14, 827)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(105, 20)
        Label52.TabIndex = 225
        Label52.Text = "# Puertas Neveras"
        '
        'Label77
        '
        Label77.BorderStyle = BorderStyle.FixedSingle
        Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label77.Location = New System.Drawing.Point(339, 831)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(78, 18)
        Label77.TabIndex = 349
        Label77.Text = "# Garajes"
        '
        'TextBox34
        '
        TextBox34.BackColor = SystemColors.ControlLightLight
        TextBox34.Location = New System.Drawing.Point(128, 827)
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New System.Drawing.Size(30, 20)
        TextBox34.TabIndex = 222
        TextBox34.Tag = "#CST_COOLER_DOORS"
        TextBox34.TextAlign = HorizontalAlignment.Center
        '
        'Label79
        '
        Label79.BackColor = Color.Gainsboro
        Label79.BorderStyle = BorderStyle.FixedSingle
        Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label79.Location = New System.Drawing.Point(330, 805)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(149, 18)
        Label79.TabIndex = 352
        Label79.Text = "Cambios Aceite"
        Label79.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Label50.BorderStyle = BorderStyle.FixedSingle
        Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label50.Location = New System.Drawing.Point(14, 850)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(104, 18)
        Label50.TabIndex = 215
        Label50.Text = "# Estacionamientos"
        '
        'Label85
        '
        Label85.BorderStyle = BorderStyle.FixedSingle
        Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label85.Location = New System.Drawing.Point(88, 632)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(109, 18)
        Label85.TabIndex = 355
        Label85.Text = "Productos vendidos"
        Label85.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox27
        '
        TextBox27.BackColor = SystemColors.ControlLightLight
        TextBox27.Location = New System.Drawing.Point(128, 850)
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New System.Drawing.Size(30, 20)
        TextBox27.TabIndex = 212
        TextBox27.Tag = "#CST_DED_PARK_SPACES"
        TextBox27.TextAlign = HorizontalAlignment.Center
        '
        'TextBox84
        '
        TextBox84.BackColor = SystemColors.ControlLightLight
        TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        TextBox84.Location = New System.Drawing.Point(67, 610)
        TextBox84.Name = "TextBox84"
        TextBox84.Size = New System.Drawing.Size(124, 20)
        TextBox84.TabIndex = 356
        TextBox84.Tag = "P3_BR_NAME"
        '
        'TextBox86
        '
        TextBox86.BackColor = SystemColors.ControlLightLight
        TextBox86.Location = New System.Drawing.Point(251, 808)
        TextBox86.Name = "TextBox86"
        TextBox86.Size = New System.Drawing.Size(30, 20)
        TextBox86.TabIndex = 357
        TextBox86.Tag = "#CST_SEATS"
        TextBox86.TextAlign = HorizontalAlignment.Center
        '
        'Label66
        '
        Label66.BorderStyle = BorderStyle.FixedSingle
        Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label66.Location = New System.Drawing.Point(235, 784)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(66, 20)
        Label66.TabIndex = 359
        Label66.Text = "# Sillas"
        Label66.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BorderStyle = BorderStyle.FixedSingle
        Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label11.Location = New System.Drawing.Point(12, 609)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(53, 18)
        Label11.TabIndex = 207
        Label11.Text = "Marca"
        '
        'Label61
        '
        Label61.BorderStyle = BorderStyle.FixedSingle
        Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label61.Location = New System.Drawing.Point(330, 627)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(52, 18)
        Label61.TabIndex = 293
        Label61.Text = "Tipo"
        '
        'PrintPreviewControl1
        '
        PrintPreviewControl1.AutoZoom = False
        PrintPreviewControl1.Document = PrintDocument1
        PrintPreviewControl1.Location = New System.Drawing.Point(9, 316)
        PrintPreviewControl1.Name = "PrintPreviewControl1"
        PrintPreviewControl1.Size = New System.Drawing.Size(60, 43)
        PrintPreviewControl1.TabIndex = 424
        PrintPreviewControl1.Visible = False
        PrintPreviewControl1.Zoom = 0.02181818181818182R
        '
        'TextBox73
        '
        TextBox73.BackColor = SystemColors.ControlLightLight
        TextBox73.Location = New System.Drawing.Point(426, 828)
        TextBox73.Name = "TextBox73"
        TextBox73.Size = New System.Drawing.Size(30, 20)
        TextBox73.TabIndex = 429
        TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        TextBox73.TextAlign = HorizontalAlignment.Center
        '
        'Label27
        '
        Label27.BorderStyle = BorderStyle.FixedSingle
        Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label27.Location = New System.Drawing.Point(5, 394)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(75, 21)
        Label27.TabIndex = 433
        Label27.Text = "Vol (KG/M):"
        Label27.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Label36.BackColor = Color.Gainsboro
        Label36.BorderStyle = BorderStyle.FixedSingle
        Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label36.Location = New System.Drawing.Point(624, 797)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(142, 18)
        Label36.TabIndex = 434
        Label36.Text = "Acepta Tarjetas"
        Label36.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox41
        '
        CheckBox41.BackColor = Color.Transparent
        CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox41.Location = New System.Drawing.Point(707, 820)
        CheckBox41.Name = "CheckBox41"
        CheckBox41.Size = New System.Drawing.Size(59, 17)
        CheckBox41.TabIndex = 435
        CheckBox41.Tag = "PMT_FLEETS"
        CheckBox41.Text = "Flotas"
        CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        CheckBox42.BackColor = Color.Transparent
        CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox42.Location = New System.Drawing.Point(660, 834)
        CheckBox42.Name = "CheckBox42"
        CheckBox42.Size = New System.Drawing.Size(69, 22)
        CheckBox42.TabIndex = 436
        CheckBox42.Tag = "PMT_LOYALTY"
        CheckBox42.Text = "Fidelidad"
        CheckBox42.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Label68.BackColor = Color.LightYellow
        Label68.BorderStyle = BorderStyle.FixedSingle
        Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label68.Location = New System.Drawing.Point(17, 806)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(59, 18)
        Label68.TabIndex = 439
        Label68.Text = "Variedad"
        '
        'Label109
        '
        Label109.AutoSize = True
        Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label109.Location = New System.Drawing.Point(10, 218)
        Label109.Name = "Label109"
        Label109.Size = New System.Drawing.Size(52, 13)
        Label109.TabIndex = 474
        Label109.Text = "Dirección"
        '
        'TextBox79
        '
        TextBox79.Location = New System.Drawing.Point(67, 215)
        TextBox79.Name = "TextBox79"
        TextBox79.Size = New System.Drawing.Size(281, 20)
        TextBox79.TabIndex = 475
        TextBox79.Tag = "ADDRESS"
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(RadioButtonDORVANEX7)
        GroupBox1.Controls.Add(RadioButtonDORVANEX6)
        GroupBox1.Controls.Add(RadioButtonDORVANEX3)
        GroupBox1.Location = New System.Drawing.Point(688, 211)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(84, 78)
        GroupBox1.TabIndex = 479
        GroupBox1.TabStop = False
        GroupBox1.Text = "T Ubicación"
        '
        'RadioButtonDORVANEX7
        '
        RadioButtonDORVANEX7.AutoSize = True
        RadioButtonDORVANEX7.BCGfield = "TYPE_LOCATION"
        RadioButtonDORVANEX7.Location = New System.Drawing.Point(6, 58)
        RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        RadioButtonDORVANEX7.Size = New System.Drawing.Size(68, 17)
        RadioButtonDORVANEX7.TabIndex = 484
        RadioButtonDORVANEX7.TabStop = True
        RadioButtonDORVANEX7.Tag = "6"
        RadioButtonDORVANEX7.Text = "Carretera"
        RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX6
        '
        RadioButtonDORVANEX6.AutoSize = True
        RadioButtonDORVANEX6.BCGfield = "TYPE_LOCATION"
        RadioButtonDORVANEX6.Location = New System.Drawing.Point(6, 37)
        RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        RadioButtonDORVANEX6.Size = New System.Drawing.Size(74, 17)
        RadioButtonDORVANEX6.TabIndex = 483
        RadioButtonDORVANEX6.TabStop = True
        RadioButtonDORVANEX6.Tag = "5"
        RadioButtonDORVANEX6.Text = "HiperMerc"
        RadioButtonDORVANEX6.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX3
        '
        RadioButtonDORVANEX3.AutoSize = True
        RadioButtonDORVANEX3.BCGfield = "TYPE_LOCATION"
        RadioButtonDORVANEX3.Location = New System.Drawing.Point(6, 17)
        RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        RadioButtonDORVANEX3.Size = New System.Drawing.Size(73, 17)
        RadioButtonDORVANEX3.TabIndex = 480
        RadioButtonDORVANEX3.TabStop = True
        RadioButtonDORVANEX3.Tag = "2"
        RadioButtonDORVANEX3.Text = "C. Urbana"
        RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'gbTipoOperacion
        '
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX8)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX9)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX10)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX11)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX12)
        gbTipoOperacion.Controls.Add(RadioButtonDORVANEX13)
        gbTipoOperacion.Location = New System.Drawing.Point(424, 341)
        gbTipoOperacion.Name = "gbTipoOperacion"
        gbTipoOperacion.Size = New System.Drawing.Size(198, 60)
        gbTipoOperacion.TabIndex = 485
        gbTipoOperacion.TabStop = False
        gbTipoOperacion.Text = "Tipo de Operación"
        '
        'RadioButtonDORVANEX8
        '
        RadioButtonDORVANEX8.AutoSize = True
        RadioButtonDORVANEX8.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX8.Location = New System.Drawing.Point(131, 39)
        RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        RadioButtonDORVANEX8.Size = New System.Drawing.Size(63, 17)
        RadioButtonDORVANEX8.TabIndex = 484
        RadioButtonDORVANEX8.TabStop = True
        RadioButtonDORVANEX8.Tag = "6"
        RadioButtonDORVANEX8.Text = "U Const"
        RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX9
        '
        RadioButtonDORVANEX9.AutoSize = True
        RadioButtonDORVANEX9.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX9.Location = New System.Drawing.Point(129, 18)
        RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        RadioButtonDORVANEX9.Size = New System.Drawing.Size(68, 17)
        RadioButtonDORVANEX9.TabIndex = 483
        RadioButtonDORVANEX9.TabStop = True
        RadioButtonDORVANEX9.Tag = "5"
        RadioButtonDORVANEX9.Text = "CLOSED"
        RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX10
        '
        RadioButtonDORVANEX10.AutoSize = True
        RadioButtonDORVANEX10.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX10.Location = New System.Drawing.Point(68, 39)
        RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        RadioButtonDORVANEX10.Size = New System.Drawing.Size(63, 17)
        RadioButtonDORVANEX10.TabIndex = 482
        RadioButtonDORVANEX10.TabStop = True
        RadioButtonDORVANEX10.Tag = "4"
        RadioButtonDORVANEX10.Text = "OTHER"
        RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX11
        '
        RadioButtonDORVANEX11.AutoSize = True
        RadioButtonDORVANEX11.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX11.Location = New System.Drawing.Point(68, 18)
        RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        RadioButtonDORVANEX11.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX11.TabIndex = 481
        RadioButtonDORVANEX11.TabStop = True
        RadioButtonDORVANEX11.Tag = "3"
        RadioButtonDORVANEX11.Text = "DODO"
        RadioButtonDORVANEX11.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX12
        '
        RadioButtonDORVANEX12.AutoSize = True
        RadioButtonDORVANEX12.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX12.Location = New System.Drawing.Point(6, 39)
        RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        RadioButtonDORVANEX12.Size = New System.Drawing.Size(55, 17)
        RadioButtonDORVANEX12.TabIndex = 480
        RadioButtonDORVANEX12.TabStop = True
        RadioButtonDORVANEX12.Tag = "2"
        RadioButtonDORVANEX12.Text = "COCO"
        RadioButtonDORVANEX12.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX13
        '
        RadioButtonDORVANEX13.AutoSize = True
        RadioButtonDORVANEX13.BCGfield = "TYPE_OF_OPERATION"
        RadioButtonDORVANEX13.Location = New System.Drawing.Point(6, 18)
        RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        RadioButtonDORVANEX13.Size = New System.Drawing.Size(56, 17)
        RadioButtonDORVANEX13.TabIndex = 479
        RadioButtonDORVANEX13.TabStop = True
        RadioButtonDORVANEX13.Tag = "1"
        RadioButtonDORVANEX13.Text = "CODO"
        RadioButtonDORVANEX13.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(RadioButtonDORVANEX1)
        GroupBox3.Controls.Add(RadioButtonDORVANEX19)
        GroupBox3.Controls.Add(RadioButtonDORVANEX20)
        GroupBox3.Location = New System.Drawing.Point(519, 220)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(85, 82)
        GroupBox3.TabIndex = 486
        GroupBox3.TabStop = False
        GroupBox3.Text = "Accesos por:"
        '
        'RadioButtonDORVANEX1
        '
        RadioButtonDORVANEX1.AutoSize = True
        RadioButtonDORVANEX1.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX1.Location = New System.Drawing.Point(6, 60)
        RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        RadioButtonDORVANEX1.Size = New System.Drawing.Size(62, 17)
        RadioButtonDORVANEX1.TabIndex = 481
        RadioButtonDORVANEX1.TabStop = True
        RadioButtonDORVANEX1.Tag = "3"
        RadioButtonDORVANEX1.Text = "3 Calles"
        RadioButtonDORVANEX1.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX19
        '
        RadioButtonDORVANEX19.AutoSize = True
        RadioButtonDORVANEX19.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX19.Location = New System.Drawing.Point(6, 43)
        RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        RadioButtonDORVANEX19.Size = New System.Drawing.Size(62, 17)
        RadioButtonDORVANEX19.TabIndex = 480
        RadioButtonDORVANEX19.TabStop = True
        RadioButtonDORVANEX19.Tag = "2"
        RadioButtonDORVANEX19.Text = "2 Calles"
        RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX20
        '
        RadioButtonDORVANEX20.AutoSize = True
        RadioButtonDORVANEX20.BCGfield = "SITE_LOCATION"
        RadioButtonDORVANEX20.Location = New System.Drawing.Point(6, 22)
        RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        RadioButtonDORVANEX20.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX20.TabIndex = 479
        RadioButtonDORVANEX20.TabStop = True
        RadioButtonDORVANEX20.Tag = "1"
        RadioButtonDORVANEX20.Text = "1 Calle"
        RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        GroupBox5.BackColor = Color.White
        GroupBox5.BackgroundImageLayout = ImageLayout.None
        GroupBox5.Controls.Add(RadioButtonDORVANEX30)
        GroupBox5.Controls.Add(RadioButtonDORVANEX31)
        GroupBox5.Controls.Add(RadioButtonDORVANEX32)
        GroupBox5.Location = New System.Drawing.Point(425, 305)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(198, 38)
        GroupBox5.TabIndex = 488
        GroupBox5.TabStop = False
        GroupBox5.Text = "Con respecto al semáforo"
        '
        'RadioButtonDORVANEX30
        '
        RadioButtonDORVANEX30.AutoSize = True
        RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX30.Location = New System.Drawing.Point(102, 14)
        RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        RadioButtonDORVANEX30.Size = New System.Drawing.Size(67, 17)
        RadioButtonDORVANEX30.TabIndex = 480
        RadioButtonDORVANEX30.TabStop = True
        RadioButtonDORVANEX30.Tag = "2"
        RadioButtonDORVANEX30.Text = "Despues"
        RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        RadioButtonDORVANEX31.AutoSize = True
        RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX31.Location = New System.Drawing.Point(51, 14)
        RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        RadioButtonDORVANEX31.Size = New System.Drawing.Size(52, 17)
        RadioButtonDORVANEX31.TabIndex = 479
        RadioButtonDORVANEX31.TabStop = True
        RadioButtonDORVANEX31.Tag = "1"
        RadioButtonDORVANEX31.Text = "Antes"
        RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        RadioButtonDORVANEX32.AutoSize = True
        RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        RadioButtonDORVANEX32.Location = New System.Drawing.Point(7, 14)
        RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        RadioButtonDORVANEX32.Size = New System.Drawing.Size(45, 17)
        RadioButtonDORVANEX32.TabIndex = 478
        RadioButtonDORVANEX32.TabStop = True
        RadioButtonDORVANEX32.Tag = "0"
        RadioButtonDORVANEX32.Text = "N/A"
        RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'TextBox88
        '
        TextBox88.BackColor = SystemColors.ControlLightLight
        TextBox88.Location = New System.Drawing.Point(85, 373)
        TextBox88.Name = "TextBox88"
        TextBox88.Size = New System.Drawing.Size(58, 20)
        TextBox88.TabIndex = 491
        TextBox88.Tag = "#ACCESSIBILITY_RATING"
        TextBox88.TextAlign = HorizontalAlignment.Center
        '
        'TextBox89
        '
        TextBox89.BackColor = SystemColors.ControlLightLight
        TextBox89.Location = New System.Drawing.Point(144, 373)
        TextBox89.Name = "TextBox89"
        TextBox89.Size = New System.Drawing.Size(56, 20)
        TextBox89.TabIndex = 492
        TextBox89.Tag = "#DSL_ACCESS_RATE"
        TextBox89.TextAlign = HorizontalAlignment.Center
        '
        'TextBox91
        '
        TextBox91.BackColor = SystemColors.ControlLightLight
        TextBox91.Location = New System.Drawing.Point(259, 373)
        TextBox91.Name = "TextBox91"
        TextBox91.Size = New System.Drawing.Size(48, 20)
        TextBox91.TabIndex = 494
        TextBox91.Tag = "#VISIBILITY_RATING"
        TextBox91.TextAlign = HorizontalAlignment.Center
        '
        'TextBox92
        '
        TextBox92.BackColor = SystemColors.ControlLightLight
        TextBox92.Location = New System.Drawing.Point(310, 373)
        TextBox92.Name = "TextBox92"
        TextBox92.Size = New System.Drawing.Size(49, 20)
        TextBox92.TabIndex = 495
        TextBox92.Tag = "#APPEARANCE_RATING"
        TextBox92.TextAlign = HorizontalAlignment.Center
        '
        'Label9
        '
        Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label9.Location = New System.Drawing.Point(87, 328)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(299, 22)
        Label9.TabIndex = 497
        Label9.Text = "1 Inferior /2 Debajo Prom /3 Prom /4 Mejor Prom / 5 Superior"
        Label9.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        TextBox9.Location = New System.Drawing.Point(84, 759)
        TextBox9.Name = "TextBox9"
        TextBox9.Size = New System.Drawing.Size(25, 20)
        TextBox9.TabIndex = 514
        TextBox9.Tag = "#CST_PED_RATE"
        TextBox9.TextAlign = HorizontalAlignment.Center
        '
        'TextBox8
        '
        TextBox8.Location = New System.Drawing.Point(84, 735)
        TextBox8.Name = "TextBox8"
        TextBox8.Size = New System.Drawing.Size(25, 20)
        TextBox8.TabIndex = 515
        TextBox8.Tag = "#CST_INSIDE_APPEARANCE"
        TextBox8.TextAlign = HorizontalAlignment.Center
        '
        'Label102
        '
        Label102.BackColor = Color.LightYellow
        Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label102.Location = New System.Drawing.Point(131, 736)
        Label102.Name = "Label102"
        Label102.Size = New System.Drawing.Size(78, 79)
        Label102.TabIndex = 516
        Label102.Text = "0 <N/A>" & vbCrLf & "1 Inferior" & vbCrLf & "2 Debajo Prom" & vbCrLf & "3 Promedio " & vbCrLf & "4 Mejor Prom" & vbCrLf & "5 Superior"
        Label102.TextAlign = ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        GroupBox11.Controls.Add(RadioButtonDORVANEX62)
        GroupBox11.Controls.Add(RadioButtonDORVANEX63)
        GroupBox11.Controls.Add(RadioButtonDORVANEX64)
        GroupBox11.Controls.Add(RadioButtonDORVANEX65)
        GroupBox11.Controls.Add(RadioButtonDORVANEX66)
        GroupBox11.Controls.Add(RadioButtonDORVANEX67)
        GroupBox11.FlatStyle = FlatStyle.Popup
        GroupBox11.Location = New System.Drawing.Point(230, 634)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New System.Drawing.Size(86, 147)
        GroupBox11.TabIndex = 517
        GroupBox11.TabStop = False
        GroupBox11.Text = "Area M2"
        '
        'RadioButtonDORVANEX62
        '
        RadioButtonDORVANEX62.AutoSize = True
        RadioButtonDORVANEX62.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX62.Location = New System.Drawing.Point(12, 116)
        RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        RadioButtonDORVANEX62.Size = New System.Drawing.Size(52, 17)
        RadioButtonDORVANEX62.TabIndex = 483
        RadioButtonDORVANEX62.TabStop = True
        RadioButtonDORVANEX62.Tag = "5"
        RadioButtonDORVANEX62.Text = "> 160"
        RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX63
        '
        RadioButtonDORVANEX63.AutoSize = True
        RadioButtonDORVANEX63.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX63.Location = New System.Drawing.Point(12, 96)
        RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        RadioButtonDORVANEX63.Size = New System.Drawing.Size(64, 17)
        RadioButtonDORVANEX63.TabIndex = 482
        RadioButtonDORVANEX63.TabStop = True
        RadioButtonDORVANEX63.Tag = "4"
        RadioButtonDORVANEX63.Text = "121-160"
        RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX64
        '
        RadioButtonDORVANEX64.AutoSize = True
        RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX64.Location = New System.Drawing.Point(12, 76)
        RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        RadioButtonDORVANEX64.Size = New System.Drawing.Size(58, 17)
        RadioButtonDORVANEX64.TabIndex = 481
        RadioButtonDORVANEX64.TabStop = True
        RadioButtonDORVANEX64.Tag = "3"
        RadioButtonDORVANEX64.Text = "81-120"
        RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        RadioButtonDORVANEX65.AutoSize = True
        RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX65.Location = New System.Drawing.Point(12, 56)
        RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        RadioButtonDORVANEX65.Size = New System.Drawing.Size(52, 17)
        RadioButtonDORVANEX65.TabIndex = 480
        RadioButtonDORVANEX65.TabStop = True
        RadioButtonDORVANEX65.Tag = "2"
        RadioButtonDORVANEX65.Text = "41-80"
        RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX66
        '
        RadioButtonDORVANEX66.AutoSize = True
        RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX66.Location = New System.Drawing.Point(12, 36)
        RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        RadioButtonDORVANEX66.Size = New System.Drawing.Size(46, 17)
        RadioButtonDORVANEX66.TabIndex = 479
        RadioButtonDORVANEX66.TabStop = True
        RadioButtonDORVANEX66.Tag = "1"
        RadioButtonDORVANEX66.Text = "< 40"
        RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX67
        '
        RadioButtonDORVANEX67.AutoSize = True
        RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        RadioButtonDORVANEX67.Location = New System.Drawing.Point(12, 16)
        RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        RadioButtonDORVANEX67.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX67.TabIndex = 478
        RadioButtonDORVANEX67.TabStop = True
        RadioButtonDORVANEX67.Tag = "0"
        RadioButtonDORVANEX67.Text = "<N/A>"
        RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        GroupBox12.Controls.Add(RadioButtonDORVANEX68)
        GroupBox12.Controls.Add(RadioButtonDORVANEX69)
        GroupBox12.Controls.Add(RadioButtonDORVANEX70)
        GroupBox12.Controls.Add(RadioButtonDORVANEX71)
        GroupBox12.Location = New System.Drawing.Point(169, 833)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New System.Drawing.Size(145, 57)
        GroupBox12.TabIndex = 490
        GroupBox12.TabStop = False
        GroupBox12.Text = "Tamaño Gondolas"
        '
        'RadioButtonDORVANEX68
        '
        RadioButtonDORVANEX68.AutoSize = True
        RadioButtonDORVANEX68.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX68.Location = New System.Drawing.Point(73, 33)
        RadioButtonDORVANEX68.Name = "RadioButtonDORVANEX68"
        RadioButtonDORVANEX68.Size = New System.Drawing.Size(60, 17)
        RadioButtonDORVANEX68.TabIndex = 481
        RadioButtonDORVANEX68.TabStop = True
        RadioButtonDORVANEX68.Tag = "3"
        RadioButtonDORVANEX68.Text = "Grande"
        RadioButtonDORVANEX68.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX69
        '
        RadioButtonDORVANEX69.AutoSize = True
        RadioButtonDORVANEX69.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX69.Location = New System.Drawing.Point(72, 15)
        RadioButtonDORVANEX69.Name = "RadioButtonDORVANEX69"
        RadioButtonDORVANEX69.Size = New System.Drawing.Size(66, 17)
        RadioButtonDORVANEX69.TabIndex = 480
        RadioButtonDORVANEX69.TabStop = True
        RadioButtonDORVANEX69.Tag = "2"
        RadioButtonDORVANEX69.Text = "Mediana"
        RadioButtonDORVANEX69.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX70
        '
        RadioButtonDORVANEX70.AutoSize = True
        RadioButtonDORVANEX70.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX70.Location = New System.Drawing.Point(5, 33)
        RadioButtonDORVANEX70.Name = "RadioButtonDORVANEX70"
        RadioButtonDORVANEX70.Size = New System.Drawing.Size(68, 17)
        RadioButtonDORVANEX70.TabIndex = 479
        RadioButtonDORVANEX70.TabStop = True
        RadioButtonDORVANEX70.Tag = "1"
        RadioButtonDORVANEX70.Text = "Pequeña"
        RadioButtonDORVANEX70.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX71
        '
        RadioButtonDORVANEX71.AutoSize = True
        RadioButtonDORVANEX71.BCGfield = "CST_GONDOLAS_SIZE"
        RadioButtonDORVANEX71.Location = New System.Drawing.Point(5, 15)
        RadioButtonDORVANEX71.Name = "RadioButtonDORVANEX71"
        RadioButtonDORVANEX71.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX71.TabIndex = 478
        RadioButtonDORVANEX71.TabStop = True
        RadioButtonDORVANEX71.Tag = "0"
        RadioButtonDORVANEX71.Text = "<N/A>"
        RadioButtonDORVANEX71.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        GroupBox14.Controls.Add(RadioButtonDORVANEX77)
        GroupBox14.Controls.Add(RadioButtonDORVANEX76)
        GroupBox14.Controls.Add(RadioButtonDORVANEX78)
        GroupBox14.Location = New System.Drawing.Point(308, 234)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(145, 32)
        GroupBox14.TabIndex = 491
        GroupBox14.TabStop = False
        '
        'RadioButtonDORVANEX77
        '
        RadioButtonDORVANEX77.AutoSize = True
        RadioButtonDORVANEX77.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX77.Location = New System.Drawing.Point(95, 10)
        RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        RadioButtonDORVANEX77.Size = New System.Drawing.Size(49, 17)
        RadioButtonDORVANEX77.TabIndex = 479
        RadioButtonDORVANEX77.TabStop = True
        RadioButtonDORVANEX77.Tag = "1"
        RadioButtonDORVANEX77.Text = "Total"
        RadioButtonDORVANEX77.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX76
        '
        RadioButtonDORVANEX76.AutoSize = True
        RadioButtonDORVANEX76.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX76.Location = New System.Drawing.Point(40, 10)
        RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        RadioButtonDORVANEX76.Size = New System.Drawing.Size(57, 17)
        RadioButtonDORVANEX76.TabIndex = 480
        RadioButtonDORVANEX76.TabStop = True
        RadioButtonDORVANEX76.Tag = "2"
        RadioButtonDORVANEX76.Text = "Parcial"
        RadioButtonDORVANEX76.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX78
        '
        RadioButtonDORVANEX78.AutoSize = True
        RadioButtonDORVANEX78.BCGfield = "ADDRESS1_BARRIER"
        RadioButtonDORVANEX78.Location = New System.Drawing.Point(2, 10)
        RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        RadioButtonDORVANEX78.Size = New System.Drawing.Size(40, 17)
        RadioButtonDORVANEX78.TabIndex = 478
        RadioButtonDORVANEX78.TabStop = True
        RadioButtonDORVANEX78.Tag = "0"
        RadioButtonDORVANEX78.Text = "Sin"
        RadioButtonDORVANEX78.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label5.Location = New System.Drawing.Point(7, 12)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(18, 13)
        Label5.TabIndex = 518
        Label5.Text = "ID"
        '
        'TextBox10
        '
        TextBox10.Location = New System.Drawing.Point(25, 8)
        TextBox10.Name = "TextBox10"
        TextBox10.Size = New System.Drawing.Size(54, 20)
        TextBox10.TabIndex = 519
        TextBox10.Tag = "OUTL_ID"
        TextBox10.TextAlign = HorizontalAlignment.Center
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label18.Location = New System.Drawing.Point(666, 387)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(43, 13)
        Label18.TabIndex = 501
        Label18.Text = "31-40M"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label17.Location = New System.Drawing.Point(666, 369)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(43, 13)
        Label17.TabIndex = 500
        Label17.Text = "21-30M"
        '
        'Label46
        '
        Label46.AutoSize = True
        Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label46.Location = New System.Drawing.Point(666, 407)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(43, 13)
        Label46.TabIndex = 502
        Label46.Text = "41-60M"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label16.Location = New System.Drawing.Point(669, 349)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(37, 13)
        Label16.TabIndex = 499
        Label16.Text = "< 20M"
        '
        'Label47
        '
        Label47.AutoSize = True
        Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label47.Location = New System.Drawing.Point(663, 426)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(49, 13)
        Label47.TabIndex = 503
        Label47.Text = "61-100M"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label10.Location = New System.Drawing.Point(668, 330)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(39, 13)
        Label10.TabIndex = 498
        Label10.Text = "<N/A>"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label56.Location = New System.Drawing.Point(666, 444)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(43, 13)
        Label56.TabIndex = 504
        Label56.Text = "> 100M"
        '
        'Label20
        '
        Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label20.Location = New System.Drawing.Point(333, 222)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(88, 15)
        Label20.TabIndex = 271
        Label20.Text = "Separador"
        Label20.TextAlign = ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(RadioButtonDORVANEX42)
        GroupBox7.Controls.Add(RadioButtonDORVANEX36)
        GroupBox7.Controls.Add(RadioButtonDORVANEX37)
        GroupBox7.Controls.Add(RadioButtonDORVANEX38)
        GroupBox7.Controls.Add(RadioButtonDORVANEX39)
        GroupBox7.Controls.Add(RadioButtonDORVANEX40)
        GroupBox7.Controls.Add(RadioButtonDORVANEX41)
        GroupBox7.Location = New System.Drawing.Point(716, 324)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(40, 139)
        GroupBox7.TabIndex = 489
        GroupBox7.TabStop = False
        '
        'RadioButtonDORVANEX42
        '
        RadioButtonDORVANEX42.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX42.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX42.Location = New System.Drawing.Point(7, 120)
        RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        RadioButtonDORVANEX42.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX42.TabIndex = 484
        RadioButtonDORVANEX42.TabStop = True
        RadioButtonDORVANEX42.Tag = "6"
        RadioButtonDORVANEX42.Text = "  "
        RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX36
        '
        RadioButtonDORVANEX36.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX36.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX36.Location = New System.Drawing.Point(7, 103)
        RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        RadioButtonDORVANEX36.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX36.TabIndex = 483
        RadioButtonDORVANEX36.TabStop = True
        RadioButtonDORVANEX36.Tag = "5"
        RadioButtonDORVANEX36.Text = "  "
        RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX37
        '
        RadioButtonDORVANEX37.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX37.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX37.Location = New System.Drawing.Point(7, 84)
        RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        RadioButtonDORVANEX37.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX37.TabIndex = 482
        RadioButtonDORVANEX37.TabStop = True
        RadioButtonDORVANEX37.Tag = "4"
        RadioButtonDORVANEX37.Text = "  "
        RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX38
        '
        RadioButtonDORVANEX38.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX38.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX38.Location = New System.Drawing.Point(7, 65)
        RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        RadioButtonDORVANEX38.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX38.TabIndex = 481
        RadioButtonDORVANEX38.TabStop = True
        RadioButtonDORVANEX38.Tag = "3"
        RadioButtonDORVANEX38.Text = "  "
        RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX39
        '
        RadioButtonDORVANEX39.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX39.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX39.Location = New System.Drawing.Point(7, 46)
        RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        RadioButtonDORVANEX39.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX39.TabIndex = 480
        RadioButtonDORVANEX39.TabStop = True
        RadioButtonDORVANEX39.Tag = "2"
        RadioButtonDORVANEX39.Text = "  "
        RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX40
        '
        RadioButtonDORVANEX40.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX40.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX40.Location = New System.Drawing.Point(7, 27)
        RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        RadioButtonDORVANEX40.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX40.TabIndex = 479
        RadioButtonDORVANEX40.TabStop = True
        RadioButtonDORVANEX40.Tag = "1"
        RadioButtonDORVANEX40.Text = "  "
        RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX41
        '
        RadioButtonDORVANEX41.BCGfield = "LOTDEPTH"
        RadioButtonDORVANEX41.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX41.Location = New System.Drawing.Point(7, 8)
        RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        RadioButtonDORVANEX41.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX41.TabIndex = 478
        RadioButtonDORVANEX41.TabStop = True
        RadioButtonDORVANEX41.Tag = "0"
        RadioButtonDORVANEX41.Text = "  "
        RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        '
        'lblLayout3
        '
        lblLayout3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblLayout3.Location = New System.Drawing.Point(657, 565)
        lblLayout3.Name = "lblLayout3"
        lblLayout3.Size = New System.Drawing.Size(67, 13)
        lblLayout3.TabIndex = 510
        lblLayout3.Tag = "3"
        lblLayout3.Text = "Peaje"
        lblLayout3.TextAlign = ContentAlignment.TopCenter
        '
        'lblLayout2
        '
        lblLayout2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblLayout2.Location = New System.Drawing.Point(657, 546)
        lblLayout2.Name = "lblLayout2"
        lblLayout2.Size = New System.Drawing.Size(67, 13)
        lblLayout2.TabIndex = 509
        lblLayout2.Tag = "2"
        lblLayout2.Text = "Four Square"
        lblLayout2.TextAlign = ContentAlignment.TopCenter
        '
        'lblLayout1
        '
        lblLayout1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblLayout1.Location = New System.Drawing.Point(657, 527)
        lblLayout1.Name = "lblLayout1"
        lblLayout1.Size = New System.Drawing.Size(57, 13)
        lblLayout1.TabIndex = 508
        lblLayout1.Tag = "1"
        lblLayout1.Text = "Otro"
        lblLayout1.TextAlign = ContentAlignment.TopCenter
        '
        'lblLayout0
        '
        lblLayout0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblLayout0.Location = New System.Drawing.Point(657, 508)
        lblLayout0.Name = "lblLayout0"
        lblLayout0.Size = New System.Drawing.Size(57, 13)
        lblLayout0.TabIndex = 507
        lblLayout0.Tag = "0"
        lblLayout0.Text = "<N/A>"
        lblLayout0.TextAlign = ContentAlignment.TopCenter
        '
        'Label75
        '
        Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label75.Location = New System.Drawing.Point(630, 309)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(42, 13)
        Label75.TabIndex = 525
        Label75.Text = "Frente"
        '
        'Label86
        '
        Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label86.Location = New System.Drawing.Point(717, 311)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(39, 13)
        Label86.TabIndex = 526
        Label86.Text = "Fondo"
        '
        'Label94
        '
        Label94.BorderStyle = BorderStyle.FixedSingle
        Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label94.Location = New System.Drawing.Point(488, 813)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(123, 18)
        Label94.TabIndex = 528
        Label94.Text = "Comidas Servidas"
        '
        'Label95
        '
        Label95.BorderStyle = BorderStyle.FixedSingle
        Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label95.Location = New System.Drawing.Point(179, 442)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(94, 15)
        Label95.TabIndex = 529
        Label95.Text = "P.S.A."
        Label95.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label96.Location = New System.Drawing.Point(280, 404)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(196, 29)
        Label96.TabIndex = 530
        Label96.Text = "Posiciones Simultanea Abast.  y Precios"
        Label96.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.BackColor = Color.Transparent
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label12.Location = New System.Drawing.Point(496, 481)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(43, 22)
        Label12.TabIndex = 530
        Label12.Text = "<-Anuncia"
        Label12.TextAlign = ContentAlignment.MiddleCenter
        Label12.Visible = False
        '
        'Label101
        '
        Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label101.Location = New System.Drawing.Point(418, 527)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(43, 22)
        Label101.TabIndex = 532
        Label101.Text = "<-Anuncia"
        Label101.TextAlign = ContentAlignment.MiddleCenter
        Label101.Visible = False
        '
        'Label104
        '
        Label104.AutoSize = True
        Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label104.Location = New System.Drawing.Point(285, 469)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(31, 9)
        Label104.TabIndex = 533
        Label104.Text = "Precios"
        Label104.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Label105.BorderStyle = BorderStyle.FixedSingle
        Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label105.Location = New System.Drawing.Point(489, 612)
        Label105.Name = "Label105"
        Label105.Size = New System.Drawing.Size(120, 18)
        Label105.TabIndex = 534
        Label105.Tag = " "
        Label105.Text = "Nombre de cadenas:"
        '
        'Label106
        '
        Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label106.Location = New System.Drawing.Point(396, 448)
        Label106.Name = "Label106"
        Label106.Size = New System.Drawing.Size(43, 22)
        Label106.TabIndex = 535
        Label106.Text = "<-P.S.A.->"
        Label106.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label107.Location = New System.Drawing.Point(316, 447)
        Label107.Name = "Label107"
        Label107.Size = New System.Drawing.Size(42, 22)
        Label107.TabIndex = 536
        Label107.Text = "<-P.S.A.->"
        Label107.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label111
        '
        Label111.AutoSize = True
        Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label111.Location = New System.Drawing.Point(283, 551)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(31, 9)
        Label111.TabIndex = 539
        Label111.Text = "Precios"
        Label111.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label112.Location = New System.Drawing.Point(320, 503)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(43, 22)
        Label112.TabIndex = 540
        Label112.Text = "<-P.S.A.->"
        Label112.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label113
        '
        Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label113.Location = New System.Drawing.Point(81, 6)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(191, 24)
        Label113.TabIndex = 541
        Label113.Text = "Ficha Tecnica EDS"
        '
        'Panel1
        '
        Panel1.BackColor = Color.White
        Panel1.Controls.Add(CheckBox11)
        Panel1.Controls.Add(TextBox43)
        Panel1.Controls.Add(TextBox4)
        Panel1.Controls.Add(TextBox11)
        Panel1.Controls.Add(TextBox12)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(Panel3)
        Panel1.Controls.Add(TextBox74)
        Panel1.Controls.Add(TextBox77)
        Panel1.Controls.Add(TextBox80)
        Panel1.Controls.Add(TextBox81)
        Panel1.Controls.Add(TextBox82)
        Panel1.Controls.Add(TextBox72)
        Panel1.Controls.Add(Label122)
        Panel1.Controls.Add(TextBox59)
        Panel1.Controls.Add(TextBox66)
        Panel1.Controls.Add(Label121)
        Panel1.Controls.Add(Label120)
        Panel1.Controls.Add(GroupBox2)
        Panel1.Controls.Add(Label117)
        Panel1.Controls.Add(Label108)
        Panel1.Controls.Add(TextBox47)
        Panel1.Controls.Add(TextBox40)
        Panel1.Controls.Add(Label34)
        Panel1.Controls.Add(CheckBox6)
        Panel1.Controls.Add(Label19)
        Panel1.Controls.Add(Label65)
        Panel1.Controls.Add(Label94)
        Panel1.Controls.Add(GroupBox5)
        Panel1.Controls.Add(Label75)
        Panel1.Controls.Add(Label86)
        Panel1.Controls.Add(Label39)
        Panel1.Controls.Add(TextBox28)
        Panel1.Controls.Add(PictureBox1)
        Panel1.Controls.Add(TextBox79)
        Panel1.Controls.Add(TextBox44)
        Panel1.Controls.Add(Panel2)
        Panel1.Controls.Add(Label64)
        Panel1.Controls.Add(Label70)
        Panel1.Controls.Add(Label14)
        Panel1.Controls.Add(Label15)
        Panel1.Controls.Add(PictureBox3)
        Panel1.Controls.Add(Label38)
        Panel1.Controls.Add(Label41)
        Panel1.Controls.Add(Label90)
        Panel1.Controls.Add(Label91)
        Panel1.Controls.Add(TextBox52)
        Panel1.Controls.Add(TextBox53)
        Panel1.Controls.Add(Label89)
        Panel1.Controls.Add(TextBox54)
        Panel1.Controls.Add(CheckBox19)
        Panel1.Controls.Add(GroupBox16)
        Panel1.Controls.Add(PictureBox2)
        Panel1.Controls.Add(Label116)
        Panel1.Controls.Add(Label115)
        Panel1.Controls.Add(Label114)
        Panel1.Controls.Add(Label113)
        Panel1.Controls.Add(Label112)
        Panel1.Controls.Add(Label111)
        Panel1.Controls.Add(Label107)
        Panel1.Controls.Add(Label106)
        Panel1.Controls.Add(Label105)
        Panel1.Controls.Add(Label104)
        Panel1.Controls.Add(Label101)
        Panel1.Controls.Add(Label12)
        Panel1.Controls.Add(Label96)
        Panel1.Controls.Add(Label95)
        Panel1.Controls.Add(lblLayout0)
        Panel1.Controls.Add(lblLayout1)
        Panel1.Controls.Add(lblLayout2)
        Panel1.Controls.Add(lblLayout3)
        Panel1.Controls.Add(GroupBox7)
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(Label56)
        Panel1.Controls.Add(Label10)
        Panel1.Controls.Add(Label47)
        Panel1.Controls.Add(Label16)
        Panel1.Controls.Add(Label46)
        Panel1.Controls.Add(Label17)
        Panel1.Controls.Add(Label18)
        Panel1.Controls.Add(TextBox10)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(GroupBox14)
        Panel1.Controls.Add(GroupBox12)
        Panel1.Controls.Add(GroupBox11)
        Panel1.Controls.Add(Label102)
        Panel1.Controls.Add(TextBox8)
        Panel1.Controls.Add(TextBox9)
        Panel1.Controls.Add(Label9)
        Panel1.Controls.Add(TextBox92)
        Panel1.Controls.Add(TextBox91)
        Panel1.Controls.Add(TextBox89)
        Panel1.Controls.Add(TextBox88)
        Panel1.Controls.Add(GroupBox3)
        Panel1.Controls.Add(gbTipoOperacion)
        Panel1.Controls.Add(GroupBox1)
        Panel1.Controls.Add(Label109)
        Panel1.Controls.Add(Label68)
        Panel1.Controls.Add(CheckBox42)
        Panel1.Controls.Add(CheckBox41)
        Panel1.Controls.Add(Label36)
        Panel1.Controls.Add(Label27)
        Panel1.Controls.Add(TextBox73)
        Panel1.Controls.Add(PrintPreviewControl1)
        Panel1.Controls.Add(Label61)
        Panel1.Controls.Add(Label11)
        Panel1.Controls.Add(Label66)
        Panel1.Controls.Add(TextBox86)
        Panel1.Controls.Add(TextBox84)
        Panel1.Controls.Add(TextBox27)
        Panel1.Controls.Add(Label85)
        Panel1.Controls.Add(Label50)
        Panel1.Controls.Add(Label79)
        Panel1.Controls.Add(Label51)
        Panel1.Controls.Add(TextBox34)
        Panel1.Controls.Add(Label77)
        Panel1.Controls.Add(Label52)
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
        Panel1.Controls.Add(TextBox60)
        Panel1.Controls.Add(Label59)
        Panel1.Controls.Add(TextBox65)
        Panel1.Controls.Add(TextBox61)
        Panel1.Controls.Add(Label67)
        Panel1.Controls.Add(CheckBox10)
        Panel1.Controls.Add(TextBox64)
        Panel1.Controls.Add(CheckBox16)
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
        Panel1.Controls.Add(TextBox51)
        Panel1.Controls.Add(TextBox83)
        Panel1.Controls.Add(Label40)
        Panel1.Controls.Add(CheckBox21)
        Panel1.Controls.Add(Label84)
        Panel1.Controls.Add(Label45)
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
        Panel1.Controls.Add(TextBox13)
        Panel1.Controls.Add(TextBox14)
        Panel1.Controls.Add(CheckBox45)
        Panel1.Controls.Add(TextBox15)
        Panel1.Controls.Add(TextBox16)
        Panel1.Controls.Add(TextBox17)
        Panel1.Controls.Add(TextBox18)
        Panel1.Controls.Add(TextBox19)
        Panel1.Controls.Add(Label24)
        Panel1.Controls.Add(Label26)
        Panel1.Controls.Add(TextBox33)
        Panel1.Controls.Add(TextBox32)
        Panel1.Controls.Add(TextBox31)
        Panel1.Controls.Add(TextBox30)
        Panel1.Controls.Add(TextBox29)
        Panel1.Controls.Add(CheckBox1)
        Panel1.Controls.Add(CheckBox5)
        Panel1.Controls.Add(CheckBox7)
        Panel1.Controls.Add(TextBox41)
        Panel1.Controls.Add(TextBox42)
        Panel1.Controls.Add(CheckBox15)
        Panel1.Controls.Add(Label28)
        Panel1.Controls.Add(Label29)
        Panel1.Controls.Add(Label30)
        Panel1.Controls.Add(Label44)
        Panel1.Controls.Add(Label43)
        Panel1.Controls.Add(TextBox50)
        Panel1.Controls.Add(Label31)
        Panel1.Controls.Add(TextBox49)
        Panel1.Controls.Add(TextBox48)
        Panel1.Controls.Add(Label37)
        Panel1.Controls.Add(TextBox1)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(TextBox2)
        Panel1.Controls.Add(Label103)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(TextBox3)
        Panel1.Controls.Add(TextBox5)
        Panel1.Controls.Add(Label6)
        Panel1.Controls.Add(TextBox6)
        Panel1.Controls.Add(TextBox7)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(Label92)
        Panel1.Controls.Add(TextBox55)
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
        Panel1.Controls.Add(GroupBox13)
        Panel1.Controls.Add(GroupBox15)
        Panel1.Controls.Add(GroupBox8)
        Panel1.Controls.Add(GroupBox6)
        Panel1.Controls.Add(ShapeContainer1)
        Panel1.Location = New System.Drawing.Point(10, 27)
        Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(779, 961)
        Panel1.TabIndex = 151
        '
        'CheckBox11
        '
        CheckBox11.BackColor = Color.Transparent
        CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox11.Location = New System.Drawing.Point(624, 775)
        CheckBox11.Name = "CheckBox11"
        CheckBox11.Size = New System.Drawing.Size(85, 20)
        CheckBox11.TabIndex = 610
        CheckBox11.Tag = "SERV_PARQUEO_MULAS"
        CheckBox11.Text = "Parq. Mulas "
        CheckBox11.UseVisualStyleBackColor = False
        '
        'TextBox43
        '
        TextBox43.Location = New System.Drawing.Point(14, 893)
        TextBox43.Multiline = True
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New System.Drawing.Size(762, 68)
        TextBox43.TabIndex = 609
        TextBox43.Tag = "COMMENTS"
        '
        'TextBox4
        '
        TextBox4.Location = New System.Drawing.Point(201, 417)
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New System.Drawing.Size(56, 20)
        TextBox4.TabIndex = 608
        TextBox4.Tag = "#P4_VOL_CAPTIVE"
        TextBox4.TextAlign = HorizontalAlignment.Center
        '
        'TextBox11
        '
        TextBox11.Location = New System.Drawing.Point(86, 417)
        TextBox11.Name = "TextBox11"
        TextBox11.Size = New System.Drawing.Size(57, 20)
        TextBox11.TabIndex = 607
        TextBox11.Tag = "#P1_VOL_CAPTIVE"
        TextBox11.TextAlign = HorizontalAlignment.Center
        '
        'TextBox12
        '
        TextBox12.Location = New System.Drawing.Point(144, 417)
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New System.Drawing.Size(56, 20)
        TextBox12.TabIndex = 606
        TextBox12.Tag = "#P2_VOL_CAPTIVE"
        TextBox12.TextAlign = HorizontalAlignment.Center
        '
        'Label4
        '
        Label4.BorderStyle = BorderStyle.FixedSingle
        Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label4.Location = New System.Drawing.Point(5, 418)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(75, 21)
        Label4.TabIndex = 605
        Label4.Text = "CAUTIVO:"
        Label4.TextAlign = ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Panel3.Location = New System.Drawing.Point(282, 4)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(204, 198)
        Panel3.TabIndex = 604
        '
        'TextBox74
        '
        TextBox74.BackColor = SystemColors.ControlLightLight
        TextBox74.Location = New System.Drawing.Point(81, 563)
        TextBox74.Name = "TextBox74"
        TextBox74.Size = New System.Drawing.Size(32, 20)
        TextBox74.TabIndex = 599
        TextBox74.Tag = "#CNG_PUMPS"
        TextBox74.TextAlign = HorizontalAlignment.Center
        '
        'TextBox77
        '
        TextBox77.BackColor = SystemColors.ControlLightLight
        TextBox77.Location = New System.Drawing.Point(187, 563)
        TextBox77.Name = "TextBox77"
        TextBox77.Size = New System.Drawing.Size(32, 20)
        TextBox77.TabIndex = 600
        TextBox77.Tag = "#CNG_CANOPY_SFP"
        TextBox77.TextAlign = HorizontalAlignment.Center
        '
        'TextBox80
        '
        TextBox80.BackColor = SystemColors.ControlLightLight
        TextBox80.Location = New System.Drawing.Point(234, 563)
        TextBox80.Name = "TextBox80"
        TextBox80.Size = New System.Drawing.Size(32, 20)
        TextBox80.TabIndex = 601
        TextBox80.Tag = "#CNG_NO_CANOPY_SFP"
        TextBox80.TextAlign = HorizontalAlignment.Center
        '
        'TextBox81
        '
        TextBox81.BackColor = SystemColors.ControlLightLight
        TextBox81.Location = New System.Drawing.Point(133, 563)
        TextBox81.Name = "TextBox81"
        TextBox81.Size = New System.Drawing.Size(32, 20)
        TextBox81.TabIndex = 602
        TextBox81.Tag = "#CNG_NOZ"
        TextBox81.TextAlign = HorizontalAlignment.Center
        '
        'TextBox82
        '
        TextBox82.BackColor = Color.WhiteSmoke
        TextBox82.Location = New System.Drawing.Point(277, 565)
        TextBox82.Name = "TextBox82"
        TextBox82.Size = New System.Drawing.Size(45, 20)
        TextBox82.TabIndex = 603
        TextBox82.Tag = "#CNG_PRICE"
        '
        'TextBox72
        '
        TextBox72.BackColor = SystemColors.ControlLightLight
        TextBox72.Location = New System.Drawing.Point(362, 373)
        TextBox72.Name = "TextBox72"
        TextBox72.Size = New System.Drawing.Size(57, 20)
        TextBox72.TabIndex = 598
        TextBox72.Tag = "#GNV_APPEARANCE"
        TextBox72.TextAlign = HorizontalAlignment.Center
        '
        'Label122
        '
        Label122.BorderStyle = BorderStyle.FixedSingle
        Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label122.Location = New System.Drawing.Point(361, 351)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(58, 21)
        Label122.TabIndex = 597
        Label122.Text = "Apar.GNV"
        Label122.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox59
        '
        TextBox59.BackColor = SystemColors.ControlLightLight
        TextBox59.Location = New System.Drawing.Point(201, 373)
        TextBox59.Name = "TextBox59"
        TextBox59.Size = New System.Drawing.Size(56, 20)
        TextBox59.TabIndex = 596
        TextBox59.Tag = "#GNV_Accesibilidad"
        TextBox59.TextAlign = HorizontalAlignment.Center
        '
        'TextBox66
        '
        TextBox66.Location = New System.Drawing.Point(201, 395)
        TextBox66.Name = "TextBox66"
        TextBox66.Size = New System.Drawing.Size(56, 20)
        TextBox66.TabIndex = 595
        TextBox66.Tag = "#P4_VOL"
        TextBox66.TextAlign = HorizontalAlignment.Center
        '
        'Label121
        '
        Label121.BorderStyle = BorderStyle.FixedSingle
        Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label121.Location = New System.Drawing.Point(201, 351)
        Label121.Name = "Label121"
        Label121.Size = New System.Drawing.Size(56, 21)
        Label121.TabIndex = 594
        Label121.Text = "Acc GNV"
        Label121.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label120
        '
        Label120.AutoSize = True
        Label120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label120.Location = New System.Drawing.Point(627, 485)
        Label120.Name = "Label120"
        Label120.Size = New System.Drawing.Size(46, 13)
        Label120.TabIndex = 593
        Label120.Text = "Liquidos"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(RadioButtonDORVANEX2)
        GroupBox2.Controls.Add(RadioButtonDORVANEX4)
        GroupBox2.Controls.Add(RadioButtonDORVANEX5)
        GroupBox2.Controls.Add(RadioButtonDORVANEX14)
        GroupBox2.Location = New System.Drawing.Point(730, 497)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(32, 89)
        GroupBox2.TabIndex = 591
        GroupBox2.TabStop = False
        '
        'RadioButtonDORVANEX2
        '
        RadioButtonDORVANEX2.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX2.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX2.Location = New System.Drawing.Point(3, 65)
        RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        RadioButtonDORVANEX2.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX2.TabIndex = 481
        RadioButtonDORVANEX2.TabStop = True
        RadioButtonDORVANEX2.Tag = "3"
        RadioButtonDORVANEX2.Text = " "
        RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        RadioButtonDORVANEX4.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX4.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX4.Location = New System.Drawing.Point(3, 46)
        RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        RadioButtonDORVANEX4.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX4.TabIndex = 480
        RadioButtonDORVANEX4.TabStop = True
        RadioButtonDORVANEX4.Tag = "2"
        RadioButtonDORVANEX4.Text = " "
        RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX5
        '
        RadioButtonDORVANEX5.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX5.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX5.Location = New System.Drawing.Point(3, 27)
        RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        RadioButtonDORVANEX5.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX5.TabIndex = 479
        RadioButtonDORVANEX5.TabStop = True
        RadioButtonDORVANEX5.Tag = "1"
        RadioButtonDORVANEX5.Text = " "
        RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX14
        '
        RadioButtonDORVANEX14.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX14.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX14.Location = New System.Drawing.Point(3, 8)
        RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        RadioButtonDORVANEX14.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX14.TabIndex = 478
        RadioButtonDORVANEX14.TabStop = True
        RadioButtonDORVANEX14.Tag = "0"
        RadioButtonDORVANEX14.Text = " "
        RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Label117.AutoSize = True
        Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label117.Location = New System.Drawing.Point(724, 485)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(30, 13)
        Label117.TabIndex = 592
        Label117.Text = "GNV"
        '
        'Label108
        '
        Label108.AutoSize = True
        Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label108.Location = New System.Drawing.Point(388, 553)
        Label108.Name = "Label108"
        Label108.Size = New System.Drawing.Size(47, 13)
        Label108.TabIndex = 590
        Label108.Text = "Bandera"
        '
        'TextBox47
        '
        TextBox47.BackColor = SystemColors.ControlLightLight
        TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        TextBox47.Location = New System.Drawing.Point(350, 566)
        TextBox47.Name = "TextBox47"
        TextBox47.Size = New System.Drawing.Size(106, 20)
        TextBox47.TabIndex = 589
        TextBox47.Tag = "P4_BR_NAME"
        '
        'TextBox40
        '
        TextBox40.Location = New System.Drawing.Point(703, 863)
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New System.Drawing.Size(25, 20)
        TextBox40.TabIndex = 588
        TextBox40.Tag = "#restrooms"
        TextBox40.TextAlign = HorizontalAlignment.Center
        '
        'Label34
        '
        Label34.BackColor = Color.LightYellow
        Label34.BorderStyle = BorderStyle.FixedSingle
        Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label34.Location = New System.Drawing.Point(636, 864)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(62, 18)
        Label34.TabIndex = 587
        Label34.Text = "Baños"
        '
        'CheckBox6
        '
        CheckBox6.AutoSize = True
        CheckBox6.BackColor = SystemColors.Control
        CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox6.Location = New System.Drawing.Point(328, 569)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New System.Drawing.Size(15, 14)
        CheckBox6.TabIndex = 584
        CheckBox6.Tag = "CNG_PRICE_POST"
        CheckBox6.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label19.Location = New System.Drawing.Point(10, 564)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(64, 20)
        Label19.TabIndex = 585
        Label19.Text = "GNV"
        Label19.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox44
        '
        TextBox44.Location = New System.Drawing.Point(91, 35)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New System.Drawing.Size(183, 20)
        TextBox44.TabIndex = 564
        TextBox44.Tag = ""
        '
        'Panel2
        '
        Panel2.Controls.Add(Label63)
        Panel2.Controls.Add(Label123)
        Panel2.Controls.Add(Label119)
        Panel2.Controls.Add(Label118)
        Panel2.Controls.Add(Label100)
        Panel2.Controls.Add(Label99)
        Panel2.Controls.Add(Label93)
        Panel2.Controls.Add(Label78)
        Panel2.Location = New System.Drawing.Point(6, 107)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(271, 97)
        Panel2.TabIndex = 578
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label63.Location = New System.Drawing.Point(139, 9)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(105, 13)
        Label63.TabIndex = 585
        Label63.Tag = "Encuestador"
        Label63.Text = "Fecha ____/______"
        '
        'Label123
        '
        Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label123.Location = New System.Drawing.Point(139, 72)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(115, 13)
        Label123.TabIndex = 584
        Label123.Text = "Taxis:      _________"
        '
        'Label119
        '
        Label119.AutoSize = True
        Label119.BackColor = Color.Beige
        Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label119.Location = New System.Drawing.Point(8, 4)
        Label119.Name = "Label119"
        Label119.Size = New System.Drawing.Size(97, 13)
        Label119.TabIndex = 583
        Label119.Text = "Conteos de Tráfico"
        '
        'Label118
        '
        Label118.AutoSize = True
        Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label118.Location = New System.Drawing.Point(139, 29)
        Label118.Name = "Label118"
        Label118.Size = New System.Drawing.Size(105, 13)
        Label118.TabIndex = 582
        Label118.Text = "Fin:          ____:____"
        '
        'Label100
        '
        Label100.AutoSize = True
        Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label100.Location = New System.Drawing.Point(3, 29)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(110, 13)
        Label100.TabIndex = 581
        Label100.Text = "Comienzo: ____:____"
        '
        'Label99
        '
        Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label99.Location = New System.Drawing.Point(3, 72)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(115, 13)
        Label99.TabIndex = 580
        Label99.Text = "Camiones:  _______ __  "
        '
        'Label93
        '
        Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label93.Location = New System.Drawing.Point(139, 50)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(118, 13)
        Label93.TabIndex = 579
        Label93.Text = "PICKUP: _________"
        '
        'Label78
        '
        Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label78.Location = New System.Drawing.Point(3, 50)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(124, 13)
        Label78.TabIndex = 578
        Label78.Text = "Livianos:      ________"
        '
        'Label64
        '
        Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label64.Location = New System.Drawing.Point(225, 502)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(52, 20)
        Label64.TabIndex = 570
        Label64.Text = "S/Techo"
        Label64.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label70.Location = New System.Drawing.Point(180, 502)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(52, 20)
        Label70.TabIndex = 569
        Label70.Text = "Techo"
        Label70.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label14.Location = New System.Drawing.Point(75, 502)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(53, 20)
        Label14.TabIndex = 567
        Label14.Text = "Surtidor"
        Label14.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label15.Location = New System.Drawing.Point(127, 502)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 20)
        Label15.TabIndex = 568
        Label15.Text = "Manguer"
        Label15.TextAlign = ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        PictureBox3.Location = New System.Drawing.Point(488, 3)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(285, 196)
        PictureBox3.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 559
        PictureBox3.TabStop = False
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label38.Location = New System.Drawing.Point(7, 35)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(84, 13)
        Label38.TabIndex = 565
        Label38.Text = "N. Encuestador:"
        '
        'Label41
        '
        Label41.BackColor = Color.Gainsboro
        Label41.BorderStyle = BorderStyle.FixedSingle
        Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label41.Location = New System.Drawing.Point(551, 405)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(68, 23)
        Label41.TabIndex = 435
        Label41.Text = "Horas Oper."
        Label41.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Label90.BorderStyle = BorderStyle.FixedSingle
        Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label90.Location = New System.Drawing.Point(551, 455)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(32, 21)
        Label90.TabIndex = 437
        Label90.Text = "Sab"
        '
        'Label91
        '
        Label91.BorderStyle = BorderStyle.FixedSingle
        Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label91.Location = New System.Drawing.Point(551, 477)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(32, 21)
        Label91.TabIndex = 438
        Label91.Text = "Dom"
        '
        'TextBox52
        '
        TextBox52.BackColor = SystemColors.ControlLightLight
        TextBox52.Location = New System.Drawing.Point(585, 432)
        TextBox52.Name = "TextBox52"
        TextBox52.Size = New System.Drawing.Size(32, 20)
        TextBox52.TabIndex = 432
        TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        '
        'TextBox53
        '
        TextBox53.BackColor = SystemColors.ControlLightLight
        TextBox53.Location = New System.Drawing.Point(585, 455)
        TextBox53.Name = "TextBox53"
        TextBox53.Size = New System.Drawing.Size(32, 20)
        TextBox53.TabIndex = 433
        TextBox53.Tag = "#HOURS_OPEN_SAT"
        '
        'Label89
        '
        Label89.BorderStyle = BorderStyle.FixedSingle
        Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label89.Location = New System.Drawing.Point(551, 432)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(32, 21)
        Label89.TabIndex = 436
        Label89.Text = "L-V"
        '
        'TextBox54
        '
        TextBox54.BackColor = SystemColors.ControlLightLight
        TextBox54.Location = New System.Drawing.Point(585, 477)
        TextBox54.Name = "TextBox54"
        TextBox54.Size = New System.Drawing.Size(32, 20)
        TextBox54.TabIndex = 434
        TextBox54.Tag = "#HOURS_OPEN_SUN"
        '
        'CheckBox19
        '
        CheckBox19.BackColor = Color.Transparent
        CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox19.Location = New System.Drawing.Point(90, 712)
        CheckBox19.Name = "CheckBox19"
        CheckBox19.Size = New System.Drawing.Size(105, 17)
        CheckBox19.TabIndex = 558
        CheckBox19.Tag = "CST_CIGARRETES"
        CheckBox19.Text = "Cigarrillos"
        CheckBox19.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        GroupBox16.Controls.Add(RadioButtonDORVANEX53)
        GroupBox16.Controls.Add(RadioButtonDORVANEX81)
        GroupBox16.Controls.Add(RadioButtonDORVANEX82)
        GroupBox16.FlatStyle = FlatStyle.System
        GroupBox16.Location = New System.Drawing.Point(470, 518)
        GroupBox16.Name = "GroupBox16"
        GroupBox16.Size = New System.Drawing.Size(104, 67)
        GroupBox16.TabIndex = 489
        GroupBox16.TabStop = False
        '
        'RadioButtonDORVANEX53
        '
        RadioButtonDORVANEX53.AutoSize = True
        RadioButtonDORVANEX53.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX53.Location = New System.Drawing.Point(8, 45)
        RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        RadioButtonDORVANEX53.Size = New System.Drawing.Size(49, 17)
        RadioButtonDORVANEX53.TabIndex = 480
        RadioButtonDORVANEX53.TabStop = True
        RadioButtonDORVANEX53.Tag = "3"
        RadioButtonDORVANEX53.Text = "MPD"
        RadioButtonDORVANEX53.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX81
        '
        RadioButtonDORVANEX81.AutoSize = True
        RadioButtonDORVANEX81.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX81.Location = New System.Drawing.Point(8, 26)
        RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        RadioButtonDORVANEX81.Size = New System.Drawing.Size(78, 17)
        RadioButtonDORVANEX81.TabIndex = 479
        RadioButtonDORVANEX81.TabStop = True
        RadioButtonDORVANEX81.Tag = "2"
        RadioButtonDORVANEX81.Text = "Electronico"
        RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX82
        '
        RadioButtonDORVANEX82.AutoSize = True
        RadioButtonDORVANEX82.BCGfield = "TYPE_OF_PUMP"
        RadioButtonDORVANEX82.Location = New System.Drawing.Point(9, 7)
        RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        RadioButtonDORVANEX82.Size = New System.Drawing.Size(72, 17)
        RadioButtonDORVANEX82.TabIndex = 478
        RadioButtonDORVANEX82.TabStop = True
        RadioButtonDORVANEX82.Tag = "1"
        RadioButtonDORVANEX82.Text = "Mecánico"
        RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        PictureBox2.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        PictureBox2.Image = My.Resources.Resources.DORVANEX
        PictureBox2.Location = New System.Drawing.Point(6, 305)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(76, 63)
        PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox2.TabIndex = 557
        PictureBox2.TabStop = False
        PictureBox2.WaitOnLoad = True
        '
        'Label116
        '
        Label116.AutoSize = True
        Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label116.Location = New System.Drawing.Point(360, 550)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(31, 9)
        Label116.TabIndex = 544
        Label116.Text = "Precios"
        Label116.TextAlign = ContentAlignment.MiddleCenter
        Label116.Visible = False
        '
        'Label115
        '
        Label115.AutoSize = True
        Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label115.Location = New System.Drawing.Point(442, 469)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(31, 9)
        Label115.TabIndex = 543
        Label115.Text = "Precios"
        Label115.TextAlign = ContentAlignment.MiddleCenter
        Label115.Visible = False
        '
        'Label114
        '
        Label114.AutoSize = True
        Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label114.Location = New System.Drawing.Point(357, 469)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(31, 9)
        Label114.TabIndex = 542
        Label114.Text = "Precios"
        Label114.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Label51.BackColor = Color.Gainsboro
        Label51.BorderStyle = BorderStyle.FixedSingle
        Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label51.Location = New System.Drawing.Point(9, 588)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(310, 18)
        Label51.TabIndex = 218
        Label51.Text = "Tienda de Conveniencia"
        Label51.TextAlign = ContentAlignment.MiddleCenter
        '
        'PrintDialog2
        '
        PrintDialog2.UseEXDialog = True
        '
        'PrintPreviewDialog2
        '
        PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        PrintPreviewDialog2.Document = PrintDocument1
        PrintPreviewDialog2.Enabled = True
        PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        PrintPreviewDialog2.Name = "PrintPreviewDialog1"
        PrintPreviewDialog2.Visible = False
        '
        'TextBox20
        '
        TextBox20.BackColor = SystemColors.ControlLightLight
        TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        TextBox20.Location = New System.Drawing.Point(153, 715)
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New System.Drawing.Size(128, 22)
        TextBox20.TabIndex = 425
        TextBox20.Tag = "P4_BR_NAME"
        '
        'TextBox26
        '
        TextBox26.BackColor = SystemColors.ControlLightLight
        TextBox26.Location = New System.Drawing.Point(76, 681)
        TextBox26.Name = "TextBox26"
        TextBox26.Size = New System.Drawing.Size(32, 20)
        TextBox26.TabIndex = 192
        TextBox26.Tag = "#P5_Pumps"
        TextBox26.TextAlign = HorizontalAlignment.Center
        '
        'TextBox25
        '
        TextBox25.BackColor = SystemColors.ControlLight
        TextBox25.Location = New System.Drawing.Point(162, 681)
        TextBox25.Name = "TextBox25"
        TextBox25.Size = New System.Drawing.Size(32, 20)
        TextBox25.TabIndex = 194
        TextBox25.Tag = "#P5_SFP_CANOPY"
        TextBox25.TextAlign = HorizontalAlignment.Center
        '
        'TextBox24
        '
        TextBox24.BackColor = SystemColors.ControlLight
        TextBox24.Location = New System.Drawing.Point(209, 680)
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New System.Drawing.Size(32, 20)
        TextBox24.TabIndex = 196
        TextBox24.Tag = "#P5_SFP_NO_CANOPY"
        TextBox24.TextAlign = HorizontalAlignment.Center
        '
        'TextBox23
        '
        TextBox23.BackColor = SystemColors.ControlLightLight
        TextBox23.Location = New System.Drawing.Point(116, 681)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New System.Drawing.Size(32, 20)
        TextBox23.TabIndex = 197
        TextBox23.Tag = "#P5_Nozzles"
        TextBox23.TextAlign = HorizontalAlignment.Center
        '
        'TextBox22
        '
        TextBox22.BackColor = SystemColors.InactiveCaption
        TextBox22.Location = New System.Drawing.Point(252, 681)
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New System.Drawing.Size(45, 20)
        TextBox22.TabIndex = 198
        TextBox22.Tag = "#P5_PRICE"
        '
        'CheckBox8
        '
        CheckBox8.AutoSize = True
        CheckBox8.BackColor = SystemColors.Control
        CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox8.Location = New System.Drawing.Point(303, 687)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New System.Drawing.Size(15, 14)
        CheckBox8.TabIndex = 249
        CheckBox8.Tag = "P5_PRICE_POST"
        CheckBox8.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label32.Location = New System.Drawing.Point(28, 679)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(38, 20)
        Label32.TabIndex = 306
        Label32.Text = "GLP"
        Label32.TextAlign = ContentAlignment.MiddleCenter
        '
        'aaaaaaaaaaaa
        '
        aaaaaaaaaaaa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        aaaaaaaaaaaa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        aaaaaaaaaaaa.Location = New System.Drawing.Point(18, 717)
        aaaaaaaaaaaa.Name = "aaaaaaaaaaaa"
        aaaaaaaaaaaa.Size = New System.Drawing.Size(129, 20)
        aaaaaaaaaaaa.TabIndex = 316
        aaaaaaaaaaaa.Text = "Marca GLP"
        aaaaaaaaaaaa.TextAlign = ContentAlignment.MiddleCenter
        '
        'ShapeContainer2
        '
        ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer2.Name = "ShapeContainer2"
        ShapeContainer2.Size = New System.Drawing.Size(774, 1140)
        ShapeContainer2.TabIndex = 531
        ShapeContainer2.TabStop = False
        '
        'ShapeContainer3
        '
        ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer3.Name = "ShapeContainer3"
        ShapeContainer1.Shapes.AddRange(New Shape() {RectangleShape5, RectangleShape6, RectangleShape7, RectangleShape4, RectangleShape3, RectangleShape2})
        ShapeContainer3.Size = New System.Drawing.Size(774, 1140)
        ShapeContainer3.TabIndex = 531
        ShapeContainer3.TabStop = False
        '
        'Label33
        '
        Label33.BackColor = Color.LightYellow
        Label33.BorderStyle = BorderStyle.FixedSingle
        Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label33.Location = New System.Drawing.Point(16, 788)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(59, 18)
        Label33.TabIndex = 439
        Label33.Text = "Variedad"
        '
        'TextBox21
        '
        TextBox21.BackColor = SystemColors.ControlLightLight
        TextBox21.Location = New System.Drawing.Point(82, 788)
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New System.Drawing.Size(25, 20)
        TextBox21.TabIndex = 263
        TextBox21.Tag = "#CST_MERCH_RATE"
        TextBox21.TextAlign = HorizontalAlignment.Center
        '
        'GroupBox9
        '
        GroupBox9.Controls.Add(RadioButtonDORVANEX47)
        GroupBox9.Controls.Add(RadioButtonDORVANEX48)
        GroupBox9.Controls.Add(RadioButtonDORVANEX49)
        GroupBox9.Controls.Add(RadioButtonDORVANEX50)
        GroupBox9.Location = New System.Drawing.Point(730, 518)
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New System.Drawing.Size(32, 89)
        GroupBox9.TabIndex = 506
        GroupBox9.TabStop = False
        '
        'RadioButtonDORVANEX47
        '
        RadioButtonDORVANEX47.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX47.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX47.Location = New System.Drawing.Point(3, 65)
        RadioButtonDORVANEX47.Name = "RadioButtonDORVANEX47"
        RadioButtonDORVANEX47.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX47.TabIndex = 481
        RadioButtonDORVANEX47.TabStop = True
        RadioButtonDORVANEX47.Tag = "3"
        RadioButtonDORVANEX47.Text = " "
        RadioButtonDORVANEX47.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX48
        '
        RadioButtonDORVANEX48.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX48.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX48.Location = New System.Drawing.Point(3, 46)
        RadioButtonDORVANEX48.Name = "RadioButtonDORVANEX48"
        RadioButtonDORVANEX48.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX48.TabIndex = 480
        RadioButtonDORVANEX48.TabStop = True
        RadioButtonDORVANEX48.Tag = "2"
        RadioButtonDORVANEX48.Text = " "
        RadioButtonDORVANEX48.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX49
        '
        RadioButtonDORVANEX49.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX49.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX49.Location = New System.Drawing.Point(3, 27)
        RadioButtonDORVANEX49.Name = "RadioButtonDORVANEX49"
        RadioButtonDORVANEX49.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX49.TabIndex = 479
        RadioButtonDORVANEX49.TabStop = True
        RadioButtonDORVANEX49.Tag = "1"
        RadioButtonDORVANEX49.Text = " "
        RadioButtonDORVANEX49.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX50
        '
        RadioButtonDORVANEX50.BCGfield = "Disposicion_Islas_GNV"
        RadioButtonDORVANEX50.CheckAlign = ContentAlignment.MiddleRight
        RadioButtonDORVANEX50.Location = New System.Drawing.Point(3, 8)
        RadioButtonDORVANEX50.Name = "RadioButtonDORVANEX50"
        RadioButtonDORVANEX50.Size = New System.Drawing.Size(20, 17)
        RadioButtonDORVANEX50.TabIndex = 478
        RadioButtonDORVANEX50.TabStop = True
        RadioButtonDORVANEX50.Tag = "0"
        RadioButtonDORVANEX50.Text = " "
        RadioButtonDORVANEX50.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Label110.AutoSize = True
        Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label110.Location = New System.Drawing.Point(721, 508)
        Label110.Name = "Label110"
        Label110.Size = New System.Drawing.Size(30, 13)
        Label110.TabIndex = 527
        Label110.Text = "GNV"
        '
        'ShapeContainer4
        '
        ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer4.Name = "ShapeContainer1"
        ShapeContainer1.Shapes.AddRange(New Shape() {RectangleShape9, RectangleShape1})
        ShapeContainer4.Size = New System.Drawing.Size(780, 661)
        ShapeContainer4.TabIndex = 531
        ShapeContainer4.TabStop = False
        '
        'TextBox35
        '
        TextBox35.BackColor = SystemColors.ControlLightLight
        TextBox35.Location = New System.Drawing.Point(135, 570)
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New System.Drawing.Size(32, 20)
        TextBox35.TabIndex = 277
        TextBox35.Tag = "#CNG_PUMPS"
        TextBox35.TextAlign = HorizontalAlignment.Center
        '
        'TextBox36
        '
        TextBox36.BackColor = SystemColors.ControlLightLight
        TextBox36.Location = New System.Drawing.Point(241, 570)
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New System.Drawing.Size(32, 20)
        TextBox36.TabIndex = 280
        TextBox36.Tag = "#CNG_CANOPY_SFP"
        TextBox36.TextAlign = HorizontalAlignment.Center
        '
        'TextBox37
        '
        TextBox37.BackColor = SystemColors.ControlLightLight
        TextBox37.Location = New System.Drawing.Point(288, 570)
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New System.Drawing.Size(32, 20)
        TextBox37.TabIndex = 283
        TextBox37.Tag = "#CNG_NO_CANOPY_SFP"
        TextBox37.TextAlign = HorizontalAlignment.Center
        '
        'TextBox38
        '
        TextBox38.BackColor = SystemColors.ControlLightLight
        TextBox38.Location = New System.Drawing.Point(187, 570)
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New System.Drawing.Size(32, 20)
        TextBox38.TabIndex = 285
        TextBox38.Tag = "#CNG_NOZ"
        TextBox38.TextAlign = HorizontalAlignment.Center
        '
        'TextBox39
        '
        TextBox39.BackColor = Color.WhiteSmoke
        TextBox39.Location = New System.Drawing.Point(344, 570)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New System.Drawing.Size(45, 20)
        TextBox39.TabIndex = 289
        TextBox39.Tag = "#CNG_PRICE"
        '
        'frm1P_Paraguay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = Color.White
        Me.ClientSize = New System.Drawing.Size(812, 822)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(MenuStrip1)
        Me.Name = "frm1P_Paraguay"
        Me.Text = "Ficha Técnica"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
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
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        GroupBox2.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
