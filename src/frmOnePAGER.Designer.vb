Partial Class frmOnePAGER
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnePAGER))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX28 = New ZALLALIA.ComboDORVANEX()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX29 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.combobcg4 = New ZALLALIA.ComboDORVANEX()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX27 = New ZALLALIA.ComboDORVANEX()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX26 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX25 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX24 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX15 = New ZALLALIA.ComboDORVANEX()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Form_Header = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.combobcg16 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.combobcg17 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.combobcg18 = New ZALLALIA.ComboDORVANEX()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.combobcg19 = New ZALLALIA.ComboDORVANEX()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.combobcg20 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.combobcg21 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.combobcg14 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg23 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.combobcg22 = New ZALLALIA.ComboDORVANEX()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Outlet_ID = New System.Windows.Forms.TextBox()
        Me.combobcg1 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.combobcg2 = New ZALLALIA.ComboDORVANEX()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.combobcg3 = New ZALLALIA.ComboDORVANEX()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.combobcg5 = New ZALLALIA.ComboDORVANEX()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.combobcg6 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.combobcg7 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.combobcg8 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.combobcg9 = New ZALLALIA.ComboDORVANEX()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.combobcg10 = New ZALLALIA.ComboDORVANEX()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.combobcg11 = New ZALLALIA.ComboDORVANEX()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.combobcg12 = New ZALLALIA.ComboDORVANEX()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.combobcg13 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlankROToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.CheckBox51)
        Me.Panel1.Controls.Add(Me.CheckBox50)
        Me.Panel1.Controls.Add(Me.CheckBox49)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.CheckBox48)
        Me.Panel1.Controls.Add(Me.Label125)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX28)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX29)
        Me.Panel1.Controls.Add(Me.CheckBox20)
        Me.Panel1.Controls.Add(Me.CheckBox24)
        Me.Panel1.Controls.Add(Me.CheckBox43)
        Me.Panel1.Controls.Add(Me.CheckBox44)
        Me.Panel1.Controls.Add(Me.combobcg4)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX27)
        Me.Panel1.Controls.Add(Me.Label75)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX26)
        Me.Panel1.Controls.Add(Me.CheckBox58)
        Me.Panel1.Controls.Add(Me.CheckBox19)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX25)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX24)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX15)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.TextBox79)
        Me.Panel1.Controls.Add(Me.Label109)
        Me.Panel1.Controls.Add(Me.CheckBox42)
        Me.Panel1.Controls.Add(Me.CheckBox41)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Form_Header)
        Me.Panel1.Controls.Add(Me.TextBox73)
        Me.Panel1.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel1.Controls.Add(Me.TextBox90)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.TextBox89)
        Me.Panel1.Controls.Add(Me.combobcg16)
        Me.Panel1.Controls.Add(Me.TextBox88)
        Me.Panel1.Controls.Add(Me.combobcg17)
        Me.Panel1.Controls.Add(Me.TextBox87)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TextBox86)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.TextBox84)
        Me.Panel1.Controls.Add(Me.TextBox27)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label79)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.TextBox34)
        Me.Panel1.Controls.Add(Me.Label77)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.TextBox56)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.combobcg18)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.TextBox71)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.TextBox70)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Label73)
        Me.Panel1.Controls.Add(Me.TextBox57)
        Me.Panel1.Controls.Add(Me.TextBox69)
        Me.Panel1.Controls.Add(Me.combobcg19)
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.combobcg20)
        Me.Panel1.Controls.Add(Me.TextBox68)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label71)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.TextBox67)
        Me.Panel1.Controls.Add(Me.TextBox66)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.TextBox65)
        Me.Panel1.Controls.Add(Me.combobcg21)
        Me.Panel1.Controls.Add(Me.TextBox61)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.TextBox64)
        Me.Panel1.Controls.Add(Me.CheckBox16)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.CheckBox17)
        Me.Panel1.Controls.Add(Me.CheckBox40)
        Me.Panel1.Controls.Add(Me.CheckBox31)
        Me.Panel1.Controls.Add(Me.CheckBox39)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.CheckBox38)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.CheckBox37)
        Me.Panel1.Controls.Add(Me.CheckBox36)
        Me.Panel1.Controls.Add(Me.CheckBox35)
        Me.Panel1.Controls.Add(Me.TextBox62)
        Me.Panel1.Controls.Add(Me.CheckBox34)
        Me.Panel1.Controls.Add(Me.TextBox63)
        Me.Panel1.Controls.Add(Me.CheckBox33)
        Me.Panel1.Controls.Add(Me.CheckBox32)
        Me.Panel1.Controls.Add(Me.Label102)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label101)
        Me.Panel1.Controls.Add(Me.combobcg14)
        Me.Panel1.Controls.Add(Me.combobcg23)
        Me.Panel1.Controls.Add(Me.TextBox51)
        Me.Panel1.Controls.Add(Me.TextBox83)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.TextBox81)
        Me.Panel1.Controls.Add(Me.TextBox82)
        Me.Panel1.Controls.Add(Me.Label99)
        Me.Panel1.Controls.Add(Me.CheckBox21)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label83)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.CheckBox22)
        Me.Panel1.Controls.Add(Me.Label81)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.TextBox78)
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.TextBox76)
        Me.Panel1.Controls.Add(Me.CheckBox26)
        Me.Panel1.Controls.Add(Me.TextBox75)
        Me.Panel1.Controls.Add(Me.CheckBox27)
        Me.Panel1.Controls.Add(Me.Label80)
        Me.Panel1.Controls.Add(Me.CheckBox28)
        Me.Panel1.Controls.Add(Me.CheckBox29)
        Me.Panel1.Controls.Add(Me.CheckBox30)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Controls.Add(Me.TextBox85)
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
        Me.Panel1.Controls.Add(Me.Label97)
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
        Me.Panel1.Controls.Add(Me.TextBox28)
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
        Me.Panel1.Controls.Add(Me.TextBox47)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.TextBox46)
        Me.Panel1.Controls.Add(Me.TextBox45)
        Me.Panel1.Controls.Add(Me.TextBox44)
        Me.Panel1.Controls.Add(Me.TextBox43)
        Me.Panel1.Controls.Add(Me.CheckBox18)
        Me.Panel1.Controls.Add(Me.TextBox50)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBox49)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.TextBox48)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.TextBox77)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CheckBox47)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label103)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label100)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.combobcg22)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.Outlet_ID)
        Me.Panel1.Controls.Add(Me.combobcg1)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.combobcg2)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.combobcg3)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.combobcg5)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.combobcg6)
        Me.Panel1.Controls.Add(Me.TextBox55)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TextBox54)
        Me.Panel1.Controls.Add(Me.combobcg7)
        Me.Panel1.Controls.Add(Me.TextBox53)
        Me.Panel1.Controls.Add(Me.combobcg8)
        Me.Panel1.Controls.Add(Me.TextBox52)
        Me.Panel1.Controls.Add(Me.combobcg9)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.combobcg10)
        Me.Panel1.Controls.Add(Me.Label87)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.combobcg11)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.combobcg12)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.combobcg13)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(-1, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(765, 842)
        Me.Panel1.TabIndex = 151
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(217, 680)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox51.TabIndex = 100192
        Me.CheckBox51.Tag = "CST_SANDWICH"
        Me.CheckBox51.Text = "Sandwhich"
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(219, 642)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox50.TabIndex = 100191
        Me.CheckBox50.Tag = "CST_PIZZA"
        Me.CheckBox50.Text = "Pizza     "
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(219, 623)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox49.TabIndex = 100190
        Me.CheckBox49.Tag = "CST_HOT_DOGS"
        Me.CheckBox49.Text = "Perros Caliente  "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Gainsboro
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(3, 265)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(612, 18)
        Me.Label68.TabIndex = 100189
        Me.Label68.Text = "Forecourt"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(647, 772)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox48.TabIndex = 100188
        Me.CheckBox48.Tag = "SERV_OTHER"
        Me.CheckBox48.Text = "Otros"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(2, 718)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(80, 18)
        Me.Label125.TabIndex = 100187
        Me.Label125.Text = "Promociones"
        '
        'ComboDORVANEX28
        '
        Me.ComboDORVANEX28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX28.FormattingEnabled = True
        Me.ComboDORVANEX28.Location = New System.Drawing.Point(90, 718)
        Me.ComboDORVANEX28.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX28.Name = "ComboDORVANEX28"
        Me.ComboDORVANEX28.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX28.TabIndex = 100186
        Me.ComboDORVANEX28.Tag = "CST_PROMOTION_RATE"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(2, 694)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(80, 18)
        Me.Label64.TabIndex = 100185
        Me.Label64.Text = "Café"
        '
        'ComboDORVANEX29
        '
        Me.ComboDORVANEX29.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX29.FormattingEnabled = True
        Me.ComboDORVANEX29.Location = New System.Drawing.Point(90, 694)
        Me.ComboDORVANEX29.LookUp = "COFFEE"
        Me.ComboDORVANEX29.Name = "ComboDORVANEX29"
        Me.ComboDORVANEX29.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX29.TabIndex = 100184
        Me.ComboDORVANEX29.Tag = "CST_COFFEE"
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(219, 661)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox20.TabIndex = 100181
        Me.CheckBox20.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox20.Text = "Pollo "
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(219, 547)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox24.TabIndex = 100180
        Me.CheckBox24.Tag = "CST_BEER"
        Me.CheckBox24.Text = "Cervezas"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(219, 585)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox43.TabIndex = 100179
        Me.CheckBox43.Tag = "CST_BAKERY"
        Me.CheckBox43.Text = "Panaderia"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(219, 566)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox44.TabIndex = 100178
        Me.CheckBox44.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox44.Text = "Comidas Saludable"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'combobcg4
        '
        Me.combobcg4.FormattingEnabled = True
        Me.combobcg4.ItemHeight = 13
        Me.combobcg4.Location = New System.Drawing.Point(652, 60)
        Me.combobcg4.LookUp = "HYPERMARKET_TYPE"
        Me.combobcg4.Name = "combobcg4"
        Me.combobcg4.Size = New System.Drawing.Size(111, 21)
        Me.combobcg4.TabIndex = 186
        Me.combobcg4.Tag = "HYPERMARKET_TYPE"
        '
        'Label63
        '
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(605, 84)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label63.Size = New System.Drawing.Size(44, 21)
        Me.Label63.TabIndex = 504
        Me.Label63.Text = "TM"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboDORVANEX27
        '
        Me.ComboDORVANEX27.FormattingEnabled = True
        Me.ComboDORVANEX27.ItemHeight = 13
        Me.ComboDORVANEX27.Location = New System.Drawing.Point(652, 83)
        Me.ComboDORVANEX27.LookUp = "JEFE_ZONA"
        Me.ComboDORVANEX27.Name = "ComboDORVANEX27"
        Me.ComboDORVANEX27.Size = New System.Drawing.Size(112, 21)
        Me.ComboDORVANEX27.TabIndex = 503
        Me.ComboDORVANEX27.Tag = "JEFE_ZONA_ID"
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(2, 672)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 18)
        Me.Label75.TabIndex = 501
        Me.Label75.Text = "Variedad SKUs"
        '
        'ComboDORVANEX26
        '
        Me.ComboDORVANEX26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX26.FormattingEnabled = True
        Me.ComboDORVANEX26.Location = New System.Drawing.Point(90, 672)
        Me.ComboDORVANEX26.LookUp = "Evaluacion"
        Me.ComboDORVANEX26.Name = "ComboDORVANEX26"
        Me.ComboDORVANEX26.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX26.TabIndex = 500
        Me.ComboDORVANEX26.Tag = "CST_MERCH_RATE"
        '
        'CheckBox58
        '
        Me.CheckBox58.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(647, 754)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox58.TabIndex = 482
        Me.CheckBox58.Tag = "SERV_PARQUEO_MULAS"
        Me.CheckBox58.Text = "Parqueo Mulas"
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(219, 528)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox19.TabIndex = 480
        Me.CheckBox19.Tag = "CST_CIGARRETES"
        Me.CheckBox19.Text = "Cigarrillos"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX25
        '
        Me.ComboDORVANEX25.BackColor = System.Drawing.Color.Orange
        Me.ComboDORVANEX25.FormattingEnabled = True
        Me.ComboDORVANEX25.Location = New System.Drawing.Point(90, 648)
        Me.ComboDORVANEX25.LookUp = "CST_PRICE"
        Me.ComboDORVANEX25.Name = "ComboDORVANEX25"
        Me.ComboDORVANEX25.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX25.TabIndex = 479
        Me.ComboDORVANEX25.Tag = "CST_PRICE_RATE"
        '
        'ComboDORVANEX24
        '
        Me.ComboDORVANEX24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX24.FormattingEnabled = True
        Me.ComboDORVANEX24.Location = New System.Drawing.Point(621, 353)
        Me.ComboDORVANEX24.LookUp = "TYPE_PUMP"
        Me.ComboDORVANEX24.Name = "ComboDORVANEX24"
        Me.ComboDORVANEX24.Size = New System.Drawing.Size(142, 21)
        Me.ComboDORVANEX24.TabIndex = 478
        Me.ComboDORVANEX24.Tag = "TYPE_OF_PUMP"
        '
        'ComboDORVANEX15
        '
        Me.ComboDORVANEX15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX15.FormattingEnabled = True
        Me.ComboDORVANEX15.Location = New System.Drawing.Point(495, 217)
        Me.ComboDORVANEX15.LookUp = "Evaluacion"
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15"
        Me.ComboDORVANEX15.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX15.TabIndex = 476
        Me.ComboDORVANEX15.Tag = "GNV_APPEARANCE"
        '
        'Label70
        '
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(495, 194)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(82, 21)
        Me.Label70.TabIndex = 477
        Me.Label70.Text = "Aparien. GNV"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(68, 90)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(233, 20)
        Me.TextBox79.TabIndex = 475
        Me.TextBox79.Tag = "ADDRESS"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(10, 95)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(52, 13)
        Me.Label109.TabIndex = 474
        Me.Label109.Text = "Direccion"
        '
        'CheckBox42
        '
        Me.CheckBox42.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(574, 766)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(65, 19)
        Me.CheckBox42.TabIndex = 436
        Me.CheckBox42.Tag = "PMT_LOYALTY"
        Me.CheckBox42.Text = "Lealtad"
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(504, 766)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(65, 19)
        Me.CheckBox41.TabIndex = 435
        Me.CheckBox41.Tag = "PMT_FLEETS"
        Me.CheckBox41.Text = "Flotas"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(354, 766)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 18)
        Me.Label36.TabIndex = 434
        Me.Label36.Text = "Tarjetas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(3, 241)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 21)
        Me.Label27.TabIndex = 433
        Me.Label27.Text = "Vol (KG/M):"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.DORVANEX_transp
        Me.PictureBox2.Location = New System.Drawing.Point(655, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(104, 51)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 432
        Me.PictureBox2.TabStop = False
        '
        'Form_Header
        '
        Me.Form_Header.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Form_Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Form_Header.Location = New System.Drawing.Point(0, 8)
        Me.Form_Header.Name = "Form_Header"
        Me.Form_Header.Size = New System.Drawing.Size(673, 19)
        Me.Form_Header.TabIndex = 431
        Me.Form_Header.Text = "Atributos de la Estación"
        Me.Form_Header.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox73.Location = New System.Drawing.Point(458, 697)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(30, 20)
        Me.TextBox73.TabIndex = 429
        Me.TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Document = Me.PrintDocument1
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(538, 240)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(78, 43)
        Me.PrintPreviewControl1.TabIndex = 424
        Me.PrintPreviewControl1.Visible = False
        Me.PrintPreviewControl1.Zoom = 0.02181818181818182R
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(146, 87)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(93, 20)
        Me.TextBox90.TabIndex = 364
        Me.TextBox90.Tag = "P2_BR_NAME"
        Me.TextBox90.Visible = False
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(361, 503)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(52, 18)
        Me.Label61.TabIndex = 293
        Me.Label61.Text = "Tipo"
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(109, 86)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(87, 20)
        Me.TextBox89.TabIndex = 363
        Me.TextBox89.Tag = "#OUTL_ID"
        Me.TextBox89.Visible = False
        '
        'combobcg16
        '
        Me.combobcg16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.combobcg16.FormattingEnabled = True
        Me.combobcg16.Location = New System.Drawing.Point(90, 552)
        Me.combobcg16.LookUp = "STORE_TYPE"
        Me.combobcg16.Name = "combobcg16"
        Me.combobcg16.Size = New System.Drawing.Size(117, 21)
        Me.combobcg16.TabIndex = 201
        Me.combobcg16.Tag = "CST_STORE_TYPE"
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(64, 86)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(106, 20)
        Me.TextBox88.TabIndex = 362
        Me.TextBox88.Tag = "#LONX_NUM"
        Me.TextBox88.Visible = False
        '
        'combobcg17
        '
        Me.combobcg17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg17.FormattingEnabled = True
        Me.combobcg17.Location = New System.Drawing.Point(90, 600)
        Me.combobcg17.LookUp = "SELLING_AREA"
        Me.combobcg17.Name = "combobcg17"
        Me.combobcg17.Size = New System.Drawing.Size(117, 21)
        Me.combobcg17.TabIndex = 205
        Me.combobcg17.Tag = "CST_SELLING_AREA"
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(16, 88)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(97, 20)
        Me.TextBox87.TabIndex = 361
        Me.TextBox87.Tag = "#LATY_NUM"
        Me.TextBox87.Visible = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(2, 500)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(239, 770)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(76, 18)
        Me.Label66.TabIndex = 359
        Me.Label66.Text = "Sillas"
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(2, 552)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 18)
        Me.Label19.TabIndex = 208
        Me.Label19.Text = "Tipo Tienda"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Location = New System.Drawing.Point(318, 769)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 357
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(2, 600)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 18)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "Area"
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.Color.Tomato
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.Location = New System.Drawing.Point(86, 500)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(124, 20)
        Me.TextBox84.TabIndex = 356
        Me.TextBox84.Tag = "P3_BR_NAME"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(85, 746)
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
        Me.Label85.Location = New System.Drawing.Point(218, 500)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(129, 18)
        Me.Label85.TabIndex = 355
        Me.Label85.Text = "Productos Ofrecidos"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(1, 746)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 20)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "Parking"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Gainsboro
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(362, 675)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(129, 18)
        Me.Label79.TabIndex = 352
        Me.Label79.Text = "Cambio Aceites"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(2, 476)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(347, 18)
        Me.Label51.TabIndex = 218
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Location = New System.Drawing.Point(205, 746)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 222
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(368, 700)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(77, 18)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "# Garages"
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(121, 746)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 20)
        Me.Label52.TabIndex = 225
        Me.Label52.Text = "Ptas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Location = New System.Drawing.Point(318, 745)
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
        Me.Label53.Location = New System.Drawing.Point(239, 746)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 20)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "Registradoras"
        '
        'combobcg18
        '
        Me.combobcg18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg18.FormattingEnabled = True
        Me.combobcg18.Location = New System.Drawing.Point(90, 576)
        Me.combobcg18.LookUp = "Evaluacion"
        Me.combobcg18.Name = "combobcg18"
        Me.combobcg18.Size = New System.Drawing.Size(117, 21)
        Me.combobcg18.TabIndex = 233
        Me.combobcg18.Tag = "CST_INSIDE_APPEARANCE"
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(2, 576)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 18)
        Me.Label54.TabIndex = 235
        Me.Label54.Text = "Apariencia"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(219, 604)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox9.TabIndex = 239
        Me.CheckBox9.Tag = "CST_BURGERS"
        Me.CheckBox9.Text = "Hamburguesas      "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(80, 241)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(75, 20)
        Me.TextBox71.TabIndex = 342
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(217, 699)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox13.TabIndex = 242
        Me.CheckBox13.Tag = "CST_FF_MODULE"
        Me.CheckBox13.Text = "Modulo Comid Ráp."
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(368, 724)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(74, 18)
        Me.Label74.TabIndex = 341
        Me.Label74.Text = "#CA/M"
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(218, 718)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox14.TabIndex = 245
        Me.CheckBox14.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox14.Text = "Prepadaras on Site"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox70.Location = New System.Drawing.Point(458, 724)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(31, 20)
        Me.TextBox70.TabIndex = 340
        Me.TextBox70.Tag = "#OIL_CHANGE_VOL"
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(1, 770)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(80, 18)
        Me.Label55.TabIndex = 248
        Me.Label55.Text = "Gondolas"
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(361, 552)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(50, 18)
        Me.Label73.TabIndex = 339
        Me.Label73.Text = "#L/M"
        Me.ToolTip1.SetToolTip(Me.Label73, "# Lavados Mensuales")
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Location = New System.Drawing.Point(85, 770)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(30, 20)
        Me.TextBox57.TabIndex = 252
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox69.Location = New System.Drawing.Point(421, 551)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(50, 20)
        Me.TextBox69.TabIndex = 338
        Me.TextBox69.Tag = "#WSH_VOL"
        '
        'combobcg19
        '
        Me.combobcg19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg19.FormattingEnabled = True
        Me.combobcg19.Location = New System.Drawing.Point(122, 767)
        Me.combobcg19.LookUp = "GONDOLAS_SIZE"
        Me.combobcg19.Name = "combobcg19"
        Me.combobcg19.Size = New System.Drawing.Size(85, 21)
        Me.combobcg19.TabIndex = 253
        Me.combobcg19.Tag = "CST_GONDOLAS_SIZE"
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(506, 552)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(32, 18)
        Me.Label72.TabIndex = 337
        Me.Label72.Tag = " "
        Me.Label72.Text = "$/M"
        '
        'combobcg20
        '
        Me.combobcg20.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg20.FormattingEnabled = True
        Me.combobcg20.Location = New System.Drawing.Point(90, 624)
        Me.combobcg20.LookUp = "Evaluacion"
        Me.combobcg20.Name = "combobcg20"
        Me.combobcg20.Size = New System.Drawing.Size(117, 21)
        Me.combobcg20.TabIndex = 257
        Me.combobcg20.Tag = "CST_PED_RATE"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(555, 552)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(54, 20)
        Me.TextBox68.TabIndex = 336
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(2, 624)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 18)
        Me.Label57.TabIndex = 260
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(107, 527)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(37, 18)
        Me.Label71.TabIndex = 335
        Me.Label71.Text = "$/M"
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(2, 648)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 18)
        Me.Label58.TabIndex = 262
        Me.Label58.Text = "Precios"
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox67.Location = New System.Drawing.Point(150, 527)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(57, 20)
        Me.TextBox67.TabIndex = 334
        Me.TextBox67.Tag = "#P3_VOL"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(235, 241)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(74, 20)
        Me.TextBox66.TabIndex = 332
        Me.TextBox66.Tag = "#P4_VOL"
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Gainsboro
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(362, 476)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(137, 18)
        Me.Label59.TabIndex = 272
        Me.Label59.Text = "Car Wash"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(157, 241)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(72, 20)
        Me.TextBox65.TabIndex = 330
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'combobcg21
        '
        Me.combobcg21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg21.FormattingEnabled = True
        Me.combobcg21.Location = New System.Drawing.Point(420, 503)
        Me.combobcg21.LookUp = "WSH_FAC_TYPE"
        Me.combobcg21.Name = "combobcg21"
        Me.combobcg21.Size = New System.Drawing.Size(81, 21)
        Me.combobcg21.TabIndex = 275
        Me.combobcg21.Tag = "WSH_FAC_TYPE"
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox61.Location = New System.Drawing.Point(420, 527)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(28, 20)
        Me.TextBox61.TabIndex = 279
        Me.TextBox61.Tag = "#WSH_BAYS"
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(506, 578)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 20)
        Me.Label67.TabIndex = 327
        Me.Label67.Text = "# Sillas"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(363, 646)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox10.TabIndex = 282
        Me.CheckBox10.Tag = "WSH_TRUCKS"
        Me.CheckBox10.Text = "Camiones"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(555, 578)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(53, 20)
        Me.TextBox64.TabIndex = 325
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'CheckBox16
        '
        Me.CheckBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox16.CausesValidation = False
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(363, 600)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox16.TabIndex = 284
        Me.CheckBox16.Tag = "WSH_DRYER"
        Me.CheckBox16.Text = "Secado Auto"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(504, 603)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(130, 18)
        Me.Label65.TabIndex = 324
        Me.Label65.Text = "Tipo de Comidas"
        '
        'CheckBox17
        '
        Me.CheckBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(363, 623)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox17.TabIndex = 286
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Automát."
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(576, 668)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox40.TabIndex = 322
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(363, 579)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox31.TabIndex = 290
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "Manual"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox39
        '
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(576, 643)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox39.TabIndex = 321
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(361, 529)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(52, 18)
        Me.Label60.TabIndex = 292
        Me.Label60.Text = "Garajes"
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(576, 624)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox38.TabIndex = 319
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gainsboro
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(506, 476)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 18)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Cadena(s) de QSR"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(502, 670)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox37.TabIndex = 317
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(502, 647)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox36.TabIndex = 315
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(502, 624)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox35.TabIndex = 313
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(506, 503)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(127, 20)
        Me.TextBox62.TabIndex = 301
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(509, 737)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox34.TabIndex = 312
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(506, 526)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(127, 20)
        Me.TextBox63.TabIndex = 305
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(509, 714)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox33.TabIndex = 309
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(509, 693)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox32.TabIndex = 307
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'Label102
        '
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(618, 424)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(55, 20)
        Me.Label102.TabIndex = 400
        Me.Label102.Text = "Liquidos"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.GhostWhite
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(621, 335)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(142, 16)
        Me.Label39.TabIndex = 344
        Me.Label39.Text = "Tipo Surtidor"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(618, 448)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(55, 20)
        Me.Label101.TabIndex = 398
        Me.Label101.Text = "GNV"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg14
        '
        Me.combobcg14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg14.FormattingEnabled = True
        Me.combobcg14.Location = New System.Drawing.Point(675, 424)
        Me.combobcg14.LookUp = "FORECOURT_LAYOUT"
        Me.combobcg14.Name = "combobcg14"
        Me.combobcg14.Size = New System.Drawing.Size(86, 21)
        Me.combobcg14.TabIndex = 326
        Me.combobcg14.Tag = "FORECOURT_LAYOUT"
        '
        'combobcg23
        '
        Me.combobcg23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg23.FormattingEnabled = True
        Me.combobcg23.Location = New System.Drawing.Point(676, 447)
        Me.combobcg23.LookUp = "Disposicion_Islas1"
        Me.combobcg23.Name = "combobcg23"
        Me.combobcg23.Size = New System.Drawing.Size(86, 21)
        Me.combobcg23.TabIndex = 396
        Me.combobcg23.Tag = "Disposicion_Islas_GNV"
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox51.Location = New System.Drawing.Point(721, 377)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(39, 20)
        Me.TextBox51.TabIndex = 328
        Me.TextBox51.Tag = "#BYPASS_LANES"
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox83.Location = New System.Drawing.Point(722, 536)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(37, 20)
        Me.TextBox83.TabIndex = 381
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.GhostWhite
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(619, 404)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(142, 16)
        Me.Label40.TabIndex = 345
        Me.Label40.Text = "Disposición de Islas"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox81
        '
        Me.TextBox81.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox81.Location = New System.Drawing.Point(722, 556)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(37, 20)
        Me.TextBox81.TabIndex = 393
        Me.TextBox81.Tag = "#GNV_CREDITO_DIAS"
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox82
        '
        Me.TextBox82.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox82.Location = New System.Drawing.Point(681, 556)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(37, 20)
        Me.TextBox82.TabIndex = 391
        Me.TextBox82.Tag = "#GNV_CREDITO_PERCENT"
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label99
        '
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(638, 558)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(37, 16)
        Me.Label99.TabIndex = 390
        Me.Label99.Text = "GNV"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(431, 766)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(65, 19)
        Me.CheckBox21.TabIndex = 354
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Label84
        '
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(638, 537)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(37, 16)
        Me.Label84.TabIndex = 385
        Me.Label84.Text = "DSL"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.GhostWhite
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(621, 379)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 16)
        Me.Label45.TabIndex = 360
        Me.Label45.Text = "Carriles de Paso"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(638, 515)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(37, 16)
        Me.Label83.TabIndex = 384
        Me.Label83.Text = "GAS"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Gainsboro
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(637, 578)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(122, 18)
        Me.Label42.TabIndex = 367
        Me.Label42.Text = "Otros Servicios"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(722, 498)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 15)
        Me.Label82.TabIndex = 383
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox22
        '
        Me.CheckBox22.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(647, 618)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox22.TabIndex = 368
        Me.CheckBox22.Tag = "SERV_KIOSK"
        Me.CheckBox22.Text = "Kiosko  "
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(681, 498)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 15)
        Me.Label81.TabIndex = 382
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(647, 694)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox23.TabIndex = 369
        Me.CheckBox23.Tag = "SERV_ATM"
        Me.CheckBox23.Text = "ATM"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox78.Location = New System.Drawing.Point(681, 535)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(37, 20)
        Me.TextBox78.TabIndex = 380
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox25
        '
        Me.CheckBox25.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(647, 675)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox25.TabIndex = 370
        Me.CheckBox25.Tag = "SERV_FARMACY"
        Me.CheckBox25.Text = "Farmacia"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox76.Location = New System.Drawing.Point(722, 514)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(37, 20)
        Me.TextBox76.TabIndex = 379
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(647, 734)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox26.TabIndex = 371
        Me.CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        Me.CheckBox26.Text = "C. A. Mulas"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox75.Location = New System.Drawing.Point(681, 514)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(37, 20)
        Me.TextBox75.TabIndex = 378
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox27
        '
        Me.CheckBox27.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(647, 714)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox27.TabIndex = 372
        Me.CheckBox27.Tag = "SERV_TIRE_REPAIR"
        Me.CheckBox27.Text = "R. Llantas"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Gainsboro
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(637, 476)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(122, 18)
        Me.Label80.TabIndex = 377
        Me.Label80.Text = "Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox28
        '
        Me.CheckBox28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(647, 637)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox28.TabIndex = 373
        Me.CheckBox28.Tag = "SERV_TBA"
        Me.CheckBox28.Text = "TBA"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(647, 656)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox29.TabIndex = 374
        Me.CheckBox29.Tag = "SERV_LUNCH_BAR"
        Me.CheckBox29.Text = "Café/Bar"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(647, 599)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(103, 16)
        Me.CheckBox30.TabIndex = 375
        Me.CheckBox30.Tag = "SERV_RESTAURANT"
        Me.CheckBox30.Text = "Restaurante"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(425, 451)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 20)
        Me.Label22.TabIndex = 407
        Me.Label22.Text = "Marca GNV"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(18, 295)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 20)
        Me.Label98.TabIndex = 388
        Me.Label98.Text = "Producto"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.Color.Tomato
        Me.TextBox85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox85.Location = New System.Drawing.Point(504, 451)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(100, 20)
        Me.TextBox85.TabIndex = 406
        Me.TextBox85.Tag = "P4_BR_NAME"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox13.Location = New System.Drawing.Point(138, 322)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 20)
        Me.TextBox13.TabIndex = 166
        Me.TextBox13.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox46.Location = New System.Drawing.Point(470, 425)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox46.TabIndex = 403
        Me.CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox14.Location = New System.Drawing.Point(244, 322)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 20)
        Me.TextBox14.TabIndex = 168
        Me.TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox45.Location = New System.Drawing.Point(470, 399)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox45.TabIndex = 402
        Me.CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox15.Location = New System.Drawing.Point(291, 321)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(30, 20)
        Me.TextBox15.TabIndex = 169
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox16.Location = New System.Drawing.Point(190, 322)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 20)
        Me.TextBox16.TabIndex = 174
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.Orange
        Me.TextBox17.Location = New System.Drawing.Point(347, 322)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(45, 20)
        Me.TextBox17.TabIndex = 175
        Me.TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.Orange
        Me.TextBox18.Location = New System.Drawing.Point(419, 322)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(45, 20)
        Me.TextBox18.TabIndex = 177
        Me.TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.Orange
        Me.TextBox19.Location = New System.Drawing.Point(497, 323)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(45, 20)
        Me.TextBox19.TabIndex = 180
        Me.TextBox19.Tag = "#GAS_ATTD_GRD3_PRICE"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(129, 295)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 20)
        Me.Label24.TabIndex = 183
        Me.Label24.Text = "Surtidor"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(181, 295)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 20)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Manguer"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox26.Location = New System.Drawing.Point(138, 348)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(32, 20)
        Me.TextBox26.TabIndex = 192
        Me.TextBox26.Tag = "#GAS_SELF_PUMPS"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox25.Location = New System.Drawing.Point(244, 348)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 20)
        Me.TextBox25.TabIndex = 194
        Me.TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label97
        '
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(74, 295)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(54, 20)
        Me.Label97.TabIndex = 386
        Me.Label97.Text = "Servicio"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox24.Location = New System.Drawing.Point(291, 347)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 20)
        Me.TextBox24.TabIndex = 196
        Me.TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox23.Location = New System.Drawing.Point(190, 348)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 20)
        Me.TextBox23.TabIndex = 197
        Me.TextBox23.Tag = "#GAS_SELF_NOZZLES"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.Orange
        Me.TextBox22.Location = New System.Drawing.Point(347, 348)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(45, 20)
        Me.TextBox22.TabIndex = 198
        Me.TextBox22.Tag = "#GAS_SELF_GRD1_PRICE"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.Orange
        Me.TextBox21.Location = New System.Drawing.Point(419, 348)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(45, 20)
        Me.TextBox21.TabIndex = 199
        Me.TextBox21.Tag = "#GAS_SELF_GRD2_PRICE"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.Orange
        Me.TextBox20.Location = New System.Drawing.Point(497, 349)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(45, 20)
        Me.TextBox20.TabIndex = 203
        Me.TextBox20.Tag = "#GAS_SELF_GRD3_PRICE"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox33.Location = New System.Drawing.Point(138, 397)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 20)
        Me.TextBox33.TabIndex = 204
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.Location = New System.Drawing.Point(244, 397)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 20)
        Me.TextBox32.TabIndex = 206
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox31.Location = New System.Drawing.Point(291, 396)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 20)
        Me.TextBox31.TabIndex = 209
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox30.Location = New System.Drawing.Point(190, 397)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 20)
        Me.TextBox30.TabIndex = 211
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.Orange
        Me.TextBox29.Location = New System.Drawing.Point(347, 397)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 20)
        Me.TextBox29.TabIndex = 213
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.Orange
        Me.TextBox28.Location = New System.Drawing.Point(419, 397)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 20)
        Me.TextBox28.TabIndex = 216
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(92, 323)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 20)
        Me.Label7.TabIndex = 376
        Me.Label7.Text = "Atend"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox40.Location = New System.Drawing.Point(138, 423)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 20)
        Me.TextBox40.TabIndex = 219
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox39.Location = New System.Drawing.Point(244, 423)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 20)
        Me.TextBox39.TabIndex = 221
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox38.Location = New System.Drawing.Point(291, 422)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 20)
        Me.TextBox38.TabIndex = 226
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox37.Location = New System.Drawing.Point(190, 423)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 20)
        Me.TextBox37.TabIndex = 227
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.Orange
        Me.TextBox36.Location = New System.Drawing.Point(347, 423)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 20)
        Me.TextBox36.TabIndex = 230
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.Orange
        Me.TextBox35.Location = New System.Drawing.Point(419, 423)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(45, 20)
        Me.TextBox35.TabIndex = 232
        Me.TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(398, 325)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(474, 325)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 241
        Me.CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(398, 426)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 244
        Me.CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(398, 400)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 246
        Me.CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox41.Location = New System.Drawing.Point(425, 374)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 20)
        Me.TextBox41.TabIndex = 366
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(398, 354)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 249
        Me.CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox42.Location = New System.Drawing.Point(352, 374)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 20)
        Me.TextBox42.TabIndex = 365
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(474, 354)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 256
        Me.CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(550, 323)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 259
        Me.CheckBox15.Tag = "GAS_ATTD_OCT3_POSTED"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(550, 355)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 267
        Me.CheckBox12.Tag = "GAS_SELF_OCT3_POST"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(340, 279)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 20)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = "Corriente"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(477, 279)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 20)
        Me.Label29.TabIndex = 273
        Me.Label29.Text = "N/A"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(402, 279)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 20)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "Extra"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(282, 299)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, 17)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "S/Techo"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox47.Location = New System.Drawing.Point(138, 451)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(32, 20)
        Me.TextBox47.TabIndex = 277
        Me.TextBox47.Tag = "#CNG_PUMPS"
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(231, 295)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 20)
        Me.Label43.TabIndex = 346
        Me.Label43.Text = "Techo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox46.Location = New System.Drawing.Point(244, 451)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(32, 20)
        Me.TextBox46.TabIndex = 280
        Me.TextBox46.Tag = "#CNG_CANOPY_SFP"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox45.Location = New System.Drawing.Point(291, 451)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(32, 20)
        Me.TextBox45.TabIndex = 283
        Me.TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox44.Location = New System.Drawing.Point(190, 451)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(32, 20)
        Me.TextBox44.TabIndex = 285
        Me.TextBox44.Tag = "#CNG_NOZ"
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.Orange
        Me.TextBox43.Location = New System.Drawing.Point(347, 451)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(45, 20)
        Me.TextBox43.TabIndex = 289
        Me.TextBox43.Tag = "#CNG_PRICE"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(398, 454)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 295
        Me.CheckBox18.Tag = "CNG_PRICE_POST"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox50.Location = New System.Drawing.Point(503, 300)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(32, 20)
        Me.TextBox50.TabIndex = 323
        Me.TextBox50.Tag = "#GAS_OCT3_SFP"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(8, 342)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 20)
        Me.Label31.TabIndex = 302
        Me.Label31.Text = "GASOLINA"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox49.Location = New System.Drawing.Point(425, 299)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 20)
        Me.TextBox49.TabIndex = 320
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(92, 348)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 20)
        Me.Label32.TabIndex = 306
        Me.Label32.Text = "Self"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox48.Location = New System.Drawing.Point(352, 299)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 20)
        Me.TextBox48.TabIndex = 318
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(92, 399)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 20)
        Me.Label33.TabIndex = 308
        Me.Label33.Text = "Atend"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(25, 451)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 20)
        Me.Label38.TabIndex = 316
        Me.Label38.Text = "GNV"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(92, 426)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 20)
        Me.Label34.TabIndex = 310
        Me.Label34.Text = "Self"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(23, 416)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(52, 26)
        Me.Label37.TabIndex = 314
        Me.Label37.Text = "DIESEL"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(94, 451)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 20)
        Me.Label35.TabIndex = 311
        Me.Label35.Text = "Atend"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(5, 793)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(752, 35)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "Comments"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Tomato
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(89, 31)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(105, 20)
        Me.TextBox1.TabIndex = 167
        Me.TextBox1.Tag = "P1_BR_NAME"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(568, 86)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 421
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Marca Gasolina"
        '
        'Label104
        '
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(690, 122)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 20)
        Me.Label104.TabIndex = 420
        Me.Label104.Text = "Esquina:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(7, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "C .Principal"
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(610, 146)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox47.TabIndex = 419
        Me.CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        Me.CheckBox47.Text = "3ra Calle"
        Me.CheckBox47.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(69, 116)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(233, 20)
        Me.TextBox2.TabIndex = 173
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'Label103
        '
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(617, 101)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(69, 17)
        Me.Label103.TabIndex = 418
        Me.Label103.Text = "Acceso a:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(7, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "C. Secund."
        '
        'Label100
        '
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(246, 194)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 21)
        Me.Label100.TabIndex = 417
        Me.Label100.Text = "GNV"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(69, 146)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 20)
        Me.TextBox3.TabIndex = 176
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'combobcg22
        '
        Me.combobcg22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg22.FormattingEnabled = True
        Me.combobcg22.Location = New System.Drawing.Point(246, 217)
        Me.combobcg22.LookUp = "Evaluacion"
        Me.combobcg22.Name = "combobcg22"
        Me.combobcg22.Size = New System.Drawing.Size(82, 21)
        Me.combobcg22.TabIndex = 416
        Me.combobcg22.Tag = "GNV_Accesibilidad"
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(447, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 19)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "Barrio"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(493, 31)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(156, 20)
        Me.TextBox4.TabIndex = 178
        Me.TextBox4.Tag = "SUBURB"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(7, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 185
        Me.Label5.Text = "T Ubicación"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox5.Location = New System.Drawing.Point(532, 118)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(33, 20)
        Me.TextBox5.TabIndex = 188
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(621, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 18)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Tamaño del Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(573, 60)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(81, 21)
        Me.Label94.TabIndex = 411
        Me.Label94.Text = "T. Hiper"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox6.Location = New System.Drawing.Point(532, 144)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 20)
        Me.TextBox6.TabIndex = 193
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Outlet_ID
        '
        Me.Outlet_ID.BackColor = System.Drawing.Color.LightGreen
        Me.Outlet_ID.Location = New System.Drawing.Point(308, 118)
        Me.Outlet_ID.Name = "Outlet_ID"
        Me.Outlet_ID.Size = New System.Drawing.Size(42, 20)
        Me.Outlet_ID.TabIndex = 195
        Me.Outlet_ID.Tag = "#ADDRESS1_TRAFFIC"
        Me.Outlet_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'combobcg1
        '
        Me.combobcg1.FormattingEnabled = True
        Me.combobcg1.ItemHeight = 13
        Me.combobcg1.Location = New System.Drawing.Point(291, 60)
        Me.combobcg1.LookUp = "TYPE_OF_OPERATION"
        Me.combobcg1.Name = "combobcg1"
        Me.combobcg1.Size = New System.Drawing.Size(87, 21)
        Me.combobcg1.TabIndex = 181
        Me.combobcg1.Tag = "TYPE_OF_OPERATION"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(245, 31)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(194, 20)
        Me.TextBox7.TabIndex = 172
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(202, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 171
        Me.Label8.Text = "Nombre"
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(205, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 21)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "Tipo Operación"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(2, 527)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(59, 18)
        Me.Label92.TabIndex = 404
        Me.Label92.Text = "Horas T-C"
        '
        'combobcg2
        '
        Me.combobcg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg2.FormattingEnabled = True
        Me.combobcg2.Location = New System.Drawing.Point(693, 218)
        Me.combobcg2.LookUp = "LOT"
        Me.combobcg2.Name = "combobcg2"
        Me.combobcg2.Size = New System.Drawing.Size(70, 21)
        Me.combobcg2.TabIndex = 190
        Me.combobcg2.Tag = "LOTDEPTH"
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(649, 311)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(39, 18)
        Me.Label91.TabIndex = 401
        Me.Label91.Text = "Dom"
        '
        'combobcg3
        '
        Me.combobcg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg3.FormattingEnabled = True
        Me.combobcg3.Location = New System.Drawing.Point(621, 215)
        Me.combobcg3.LookUp = "LOT"
        Me.combobcg3.Name = "combobcg3"
        Me.combobcg3.Size = New System.Drawing.Size(70, 21)
        Me.combobcg3.TabIndex = 187
        Me.combobcg3.Tag = "LOTFRONT"
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(649, 289)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(39, 18)
        Me.Label90.TabIndex = 399
        Me.Label90.Text = "Sab"
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(649, 267)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(39, 18)
        Me.Label89.TabIndex = 397
        Me.Label89.Text = "L-V"
        '
        'combobcg5
        '
        Me.combobcg5.FormattingEnabled = True
        Me.combobcg5.ItemHeight = 13
        Me.combobcg5.Location = New System.Drawing.Point(460, 60)
        Me.combobcg5.LookUp = "SITE_LOCATION"
        Me.combobcg5.Name = "combobcg5"
        Me.combobcg5.Size = New System.Drawing.Size(106, 21)
        Me.combobcg5.TabIndex = 182
        Me.combobcg5.Tag = "SITE_LOCATION"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Gainsboro
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(622, 246)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(139, 18)
        Me.Label41.TabIndex = 395
        Me.Label41.Text = "Horas de Operación"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg6
        '
        Me.combobcg6.FormattingEnabled = True
        Me.combobcg6.ItemHeight = 13
        Me.combobcg6.Location = New System.Drawing.Point(89, 60)
        Me.combobcg6.LookUp = "TYPE_LOCATION"
        Me.combobcg6.Name = "combobcg6"
        Me.combobcg6.Size = New System.Drawing.Size(106, 21)
        Me.combobcg6.TabIndex = 184
        Me.combobcg6.Tag = "TYPE_LOCATION"
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Location = New System.Drawing.Point(66, 526)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(32, 20)
        Me.TextBox55.TabIndex = 394
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(389, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(71, 21)
        Me.Label10.TabIndex = 214
        Me.Label10.Text = "Accesos"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox54.Location = New System.Drawing.Point(698, 310)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(32, 20)
        Me.TextBox54.TabIndex = 392
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        '
        'combobcg7
        '
        Me.combobcg7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg7.FormattingEnabled = True
        Me.combobcg7.Location = New System.Drawing.Point(412, 217)
        Me.combobcg7.LookUp = "Evaluacion"
        Me.combobcg7.Name = "combobcg7"
        Me.combobcg7.Size = New System.Drawing.Size(82, 21)
        Me.combobcg7.TabIndex = 217
        Me.combobcg7.Tag = "APPEARANCE_RATING"
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox53.Location = New System.Drawing.Point(698, 288)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(32, 20)
        Me.TextBox53.TabIndex = 389
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        '
        'combobcg8
        '
        Me.combobcg8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg8.FormattingEnabled = True
        Me.combobcg8.Location = New System.Drawing.Point(329, 217)
        Me.combobcg8.LookUp = "Evaluacion"
        Me.combobcg8.Name = "combobcg8"
        Me.combobcg8.Size = New System.Drawing.Size(82, 21)
        Me.combobcg8.TabIndex = 220
        Me.combobcg8.Tag = "VISIBILITY_RATING"
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox52.Location = New System.Drawing.Point(698, 266)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(32, 20)
        Me.TextBox52.TabIndex = 387
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        '
        'combobcg9
        '
        Me.combobcg9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg9.FormattingEnabled = True
        Me.combobcg9.Location = New System.Drawing.Point(80, 217)
        Me.combobcg9.LookUp = "Evaluacion"
        Me.combobcg9.Name = "combobcg9"
        Me.combobcg9.Size = New System.Drawing.Size(82, 21)
        Me.combobcg9.TabIndex = 223
        Me.combobcg9.Tag = "ACCESSIBILITY_RATING"
        '
        'Label88
        '
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(80, 194)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(82, 21)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "GASOLINA"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg10
        '
        Me.combobcg10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg10.FormattingEnabled = True
        Me.combobcg10.Location = New System.Drawing.Point(163, 217)
        Me.combobcg10.LookUp = "Evaluacion"
        Me.combobcg10.Name = "combobcg10"
        Me.combobcg10.Size = New System.Drawing.Size(82, 21)
        Me.combobcg10.TabIndex = 224
        Me.combobcg10.Tag = "DSL_ACCESS_RATE"
        '
        'Label87
        '
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(163, 194)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(82, 21)
        Me.Label87.TabIndex = 303
        Me.Label87.Text = "DIESEL"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(412, 194)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 21)
        Me.Label49.TabIndex = 229
        Me.Label49.Text = "Apariencia"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(329, 194)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 21)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Gainsboro
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(80, 172)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(497, 18)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg11
        '
        Me.combobcg11.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg11.FormattingEnabled = True
        Me.combobcg11.Location = New System.Drawing.Point(451, 144)
        Me.combobcg11.LookUp = "ADDRESS_BARRIER"
        Me.combobcg11.Name = "combobcg11"
        Me.combobcg11.Size = New System.Drawing.Size(73, 21)
        Me.combobcg11.TabIndex = 236
        Me.combobcg11.Tag = "ADDRESS2_BARRIER"
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(695, 197)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(67, 18)
        Me.Label47.TabIndex = 294
        Me.Label47.Text = "Fondo"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg12
        '
        Me.combobcg12.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg12.FormattingEnabled = True
        Me.combobcg12.Location = New System.Drawing.Point(451, 118)
        Me.combobcg12.LookUp = "ADDRESS_BARRIER"
        Me.combobcg12.Name = "combobcg12"
        Me.combobcg12.Size = New System.Drawing.Size(73, 21)
        Me.combobcg12.TabIndex = 238
        Me.combobcg12.Tag = "ADDRESS1_BARRIER"
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(621, 194)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 18)
        Me.Label46.TabIndex = 291
        Me.Label46.Text = "Frente"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(3, 216)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "Evaluaciones"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg13
        '
        Me.combobcg13.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg13.FormattingEnabled = True
        Me.combobcg13.Location = New System.Drawing.Point(690, 144)
        Me.combobcg13.LookUp = "NEAR_FAR_CORNER"
        Me.combobcg13.Name = "combobcg13"
        Me.combobcg13.Size = New System.Drawing.Size(71, 21)
        Me.combobcg13.TabIndex = 287
        Me.combobcg13.Tag = "NEAR_FAR_CORNER"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(610, 118)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 247
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles P"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(578, 120)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 281
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox8.Location = New System.Drawing.Point(308, 144)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(43, 20)
        Me.TextBox8.TabIndex = 250
        Me.TextBox8.Tag = "#ADDRESS2_TRAFFIC"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(578, 149)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 278
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox10.Location = New System.Drawing.Point(400, 120)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(42, 20)
        Me.TextBox10.TabIndex = 251
        Me.TextBox10.Tag = "#DSL_ADR1_AADT_TRAFF"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(527, 89)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 274
        Me.Label21.Text = "# Carriles"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox9.Location = New System.Drawing.Point(400, 144)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(43, 20)
        Me.TextBox9.TabIndex = 254
        Me.TextBox9.Tag = "#DSL_ADR2_AADT_TRAFF"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Gainsboro
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(305, 90)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(148, 14)
        Me.Label56.TabIndex = 268
        Me.Label56.Text = "Promedio Flujo V. Diario (000) "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox12.Location = New System.Drawing.Point(354, 119)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(42, 20)
        Me.TextBox12.TabIndex = 255
        Me.TextBox12.Tag = "#CNG_ADDR1_TRAFF"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(448, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 15)
        Me.Label20.TabIndex = 271
        Me.Label20.Text = "Separador"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox11.Location = New System.Drawing.Point(354, 144)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(43, 20)
        Me.TextBox11.TabIndex = 258
        Me.TextBox11.Tag = "#CNG_ADDR2_TRAFF"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(356, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 11)
        Me.Label18.TabIndex = 265
        Me.Label18.Text = "GNV"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(307, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 11)
        Me.Label16.TabIndex = 261
        Me.Label16.Text = "GAS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(404, 105)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 11)
        Me.Label17.TabIndex = 264
        Me.Label17.Text = "DSL"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.Location = New System.Drawing.Point(62, 380)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 73)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "{"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label14.Location = New System.Drawing.Point(62, 303)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 88)
        Me.Label14.TabIndex = 426
        Me.Label14.Text = "{"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(763, 24)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.BlankROToolStripMenuItem})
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
        Me.PrintAllToolStripMenuItem.Text = "Print All"
        '
        'BlankROToolStripMenuItem
        '
        Me.BlankROToolStripMenuItem.Name = "BlankROToolStripMenuItem"
        Me.BlankROToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.BlankROToolStripMenuItem.Text = "Blank RO"
        '
        'frmOnePAGER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(30, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(763, 853)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmOnePAGER"
        Me.Text = "RO Form"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
