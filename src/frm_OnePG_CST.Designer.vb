Partial Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OnePG_CST))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.butTcClear = New System.Windows.Forms.Button()
        Me.chbP3_offr_ans = New System.Windows.Forms.CheckBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.txtOverrideAreaScore3 = New System.Windows.Forms.TextBox()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX10 = New ZALLALIA.ComboDORVANEX()
        Me.cboCSTBrand = New System.Windows.Forms.ComboBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.combobcg4 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX27 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.combobcg13 = New ZALLALIA.ComboDORVANEX()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.combobcg12 = New ZALLALIA.ComboDORVANEX()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.combobcg11 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.combobcg9 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg8 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg7 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.combobcg6 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.combobcg5 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg3 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg2 = New ZALLALIA.ComboDORVANEX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.combobcg1 = New ZALLALIA.ComboDORVANEX()
        Me.Outlet_ID = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.combobcg19 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX28 = New ZALLALIA.ComboDORVANEX()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX29 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX26 = New ZALLALIA.ComboDORVANEX()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX25 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg16 = New ZALLALIA.ComboDORVANEX()
        Me.combobcg17 = New ZALLALIA.ComboDORVANEX()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.combobcg18 = New ZALLALIA.ComboDORVANEX()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.combobcg20 = New ZALLALIA.ComboDORVANEX()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Tipo_Tactica = New System.Windows.Forms.ToolStripComboBox()
        Me.Create_Alter_Tac = New System.Windows.Forms.ToolStripButton()
        Me.cbo_Templates = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_Next = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Prev = New System.Windows.Forms.ToolStripButton()
        Me.TA_REPORT = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.butTcClear)
        Me.Panel1.Controls.Add(Me.chbP3_offr_ans)
        Me.Panel1.Controls.Add(Me.Label113)
        Me.Panel1.Controls.Add(Me.TextBox92)
        Me.Panel1.Controls.Add(Me.txtOverrideAreaScore3)
        Me.Panel1.Controls.Add(Me.TextBox94)
        Me.Panel1.Controls.Add(Me.TextBox95)
        Me.Panel1.Controls.Add(Me.Label110)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label108)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX10)
        Me.Panel1.Controls.Add(Me.cboCSTBrand)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.CheckBox21)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.combobcg4)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX27)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.combobcg13)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.combobcg12)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.combobcg11)
        Me.Panel1.Controls.Add(Me.TextBox79)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.Label109)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.combobcg9)
        Me.Panel1.Controls.Add(Me.combobcg8)
        Me.Panel1.Controls.Add(Me.combobcg7)
        Me.Panel1.Controls.Add(Me.TextBox89)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TextBox88)
        Me.Panel1.Controls.Add(Me.combobcg6)
        Me.Panel1.Controls.Add(Me.TextBox87)
        Me.Panel1.Controls.Add(Me.combobcg5)
        Me.Panel1.Controls.Add(Me.combobcg3)
        Me.Panel1.Controls.Add(Me.combobcg2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.combobcg1)
        Me.Panel1.Controls.Add(Me.Outlet_ID)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label103)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.CheckBox47)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.CheckBox52)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.TextBox86)
        Me.Panel1.Controls.Add(Me.TextBox27)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.TextBox34)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.TextBox56)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.TextBox57)
        Me.Panel1.Controls.Add(Me.combobcg19)
        Me.Panel1.Controls.Add(Me.CheckBox51)
        Me.Panel1.Controls.Add(Me.CheckBox50)
        Me.Panel1.Controls.Add(Me.CheckBox49)
        Me.Panel1.Controls.Add(Me.Label125)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX28)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX29)
        Me.Panel1.Controls.Add(Me.CheckBox20)
        Me.Panel1.Controls.Add(Me.CheckBox24)
        Me.Panel1.Controls.Add(Me.CheckBox43)
        Me.Panel1.Controls.Add(Me.CheckBox44)
        Me.Panel1.Controls.Add(Me.Label75)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX26)
        Me.Panel1.Controls.Add(Me.CheckBox19)
        Me.Panel1.Controls.Add(Me.ComboDORVANEX25)
        Me.Panel1.Controls.Add(Me.combobcg16)
        Me.Panel1.Controls.Add(Me.combobcg17)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.combobcg18)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.combobcg20)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label71)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.TextBox67)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.TextBox55)
        Me.Panel1.Controls.Add(Me.TextBox77)
        Me.Panel1.Location = New System.Drawing.Point(1, 36)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 556)
        Me.Panel1.TabIndex = 152
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(21, 97)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 23)
        Me.Button4.TabIndex = 100611
        Me.Button4.Text = "C-St. Template"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'butTcClear
        '
        Me.butTcClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTcClear.Location = New System.Drawing.Point(164, 99)
        Me.butTcClear.Name = "butTcClear"
        Me.butTcClear.Size = New System.Drawing.Size(113, 23)
        Me.butTcClear.TabIndex = 100610
        Me.butTcClear.Text = "Clear C-St. data"
        Me.ToolTip1.SetToolTip(Me.butTcClear, "Clear all system items")
        Me.butTcClear.UseVisualStyleBackColor = True
        '
        'chbP3_offr_ans
        '
        Me.chbP3_offr_ans.AutoSize = True
        Me.chbP3_offr_ans.BackColor = System.Drawing.Color.Transparent
        Me.chbP3_offr_ans.Location = New System.Drawing.Point(43, 259)
        Me.chbP3_offr_ans.Name = "chbP3_offr_ans"
        Me.chbP3_offr_ans.Size = New System.Drawing.Size(73, 17)
        Me.chbP3_offr_ans.TabIndex = 100609
        Me.chbP3_offr_ans.Tag = "P3_OFFR_ANS"
        Me.chbP3_offr_ans.Text = "Operando"
        Me.chbP3_offr_ans.UseVisualStyleBackColor = False
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(319, 254)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(70, 18)
        Me.Label113.TabIndex = 100608
        Me.Label113.Text = "Overrides"
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.Color.DimGray
        Me.TextBox92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox92.Location = New System.Drawing.Point(520, 254)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(36, 20)
        Me.TextBox92.TabIndex = 100607
        Me.TextBox92.Tag = "#P3_O_OVRD"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverrideAreaScore3
        '
        Me.txtOverrideAreaScore3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideAreaScore3.Location = New System.Drawing.Point(478, 254)
        Me.txtOverrideAreaScore3.Name = "txtOverrideAreaScore3"
        Me.txtOverrideAreaScore3.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore3.TabIndex = 100606
        Me.txtOverrideAreaScore3.Tag = "#P3_A_OVRD"
        Me.txtOverrideAreaScore3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.Color.Tomato
        Me.TextBox94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.Location = New System.Drawing.Point(436, 254)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(36, 20)
        Me.TextBox94.TabIndex = 100605
        Me.TextBox94.Tag = "#P3_GM_OVRD"
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.Color.Tomato
        Me.TextBox95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.Location = New System.Drawing.Point(394, 254)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 100604
        Me.TextBox95.Tag = "#P3_PM_OVRD"
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(524, 236)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(37, 18)
        Me.Label110.TabIndex = 100603
        Me.Label110.Text = "Oper."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(479, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 18)
        Me.Label7.TabIndex = 100602
        Me.Label7.Text = "Area"
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(439, 236)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(38, 18)
        Me.Label108.TabIndex = 100601
        Me.Label108.Text = "G. M."
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(398, 236)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(35, 13)
        Me.Label95.TabIndex = 100600
        Me.Label95.Text = "P. M."
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(499, 478)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox10.TabIndex = 100599
        Me.CheckBox10.Tag = "CST_LOCAL_FOOD"
        Me.CheckBox10.Text = "Comida local"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(643, 478)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox8.TabIndex = 100598
        Me.CheckBox8.Tag = "CST_OTHER"
        Me.CheckBox8.Text = "Others"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(643, 375)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox7.TabIndex = 100597
        Me.CheckBox7.Tag = "CST_OTHER_NON_FOOD"
        Me.CheckBox7.Text = "Others"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(643, 353)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox6.TabIndex = 100596
        Me.CheckBox6.Tag = "CST_HOT_DRINKS"
        Me.CheckBox6.Text = "Bebidas calientes"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(308, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(160, 22)
        Me.Label1.TabIndex = 100595
        Me.Label1.Text = "Competitive Interaction Curve"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(474, 209)
        Me.ComboDORVANEX10.LookUp = "CI_CURVE"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(135, 21)
        Me.ComboDORVANEX10.TabIndex = 100594
        Me.ComboDORVANEX10.Tag = "P3_CI_CURVE"
        '
        'cboCSTBrand
        '
        Me.cboCSTBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCSTBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSTBrand.FormattingEnabled = True
        Me.cboCSTBrand.Location = New System.Drawing.Point(92, 308)
        Me.cboCSTBrand.Name = "cboCSTBrand"
        Me.cboCSTBrand.Size = New System.Drawing.Size(127, 21)
        Me.cboCSTBrand.TabIndex = 100593
        Me.cboCSTBrand.Tag = "%P3_BR_NAME"
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(643, 330)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox23.TabIndex = 100592
        Me.CheckBox23.Tag = "SERV_ATM"
        Me.CheckBox23.Text = "Cajero Automatico"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(627, 258)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(144, 21)
        Me.CheckBox21.TabIndex = 100590
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Targetas Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(361, 375)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox5.TabIndex = 100589
        Me.CheckBox5.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox5.Text = "Liquor & Wine"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(499, 375)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox1.TabIndex = 100588
        Me.CheckBox1.Tag = "CST_UTILITY_PAYMENT"
        Me.CheckBox1.Text = "Pago de Cuentas"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(71, 14)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(374, 20)
        Me.TextBox7.TabIndex = 100587
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(18, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 100586
        Me.Label8.Text = "Nombre"
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(409, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 11)
        Me.Label17.TabIndex = 100552
        Me.Label17.Text = "DSL"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(312, 115)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 11)
        Me.Label16.TabIndex = 100551
        Me.Label16.Text = "GAS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(361, 115)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 11)
        Me.Label18.TabIndex = 100553
        Me.Label18.Text = "GNV"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox11.Location = New System.Drawing.Point(359, 155)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(43, 20)
        Me.TextBox11.TabIndex = 100550
        Me.TextBox11.Tag = "#CNG_ADDR2_TRAFF"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(453, 113)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 15)
        Me.Label20.TabIndex = 100555
        Me.Label20.Text = "Separador"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox12.Location = New System.Drawing.Point(359, 130)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(42, 20)
        Me.TextBox12.TabIndex = 100549
        Me.TextBox12.Tag = "#CNG_ADDR1_TRAFF"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Gainsboro
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(310, 101)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(148, 14)
        Me.Label56.TabIndex = 100554
        Me.Label56.Text = "Promedio Flujo V. Diario (000) "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox9.Location = New System.Drawing.Point(405, 155)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(43, 20)
        Me.TextBox9.TabIndex = 100548
        Me.TextBox9.Tag = "#DSL_ADR2_AADT_TRAFF"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(532, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 100556
        Me.Label21.Text = "# Carriles"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg4
        '
        Me.combobcg4.FormattingEnabled = True
        Me.combobcg4.ItemHeight = 13
        Me.combobcg4.Location = New System.Drawing.Point(657, 71)
        Me.combobcg4.LookUp = "HYPERMARKET_TYPE"
        Me.combobcg4.Name = "combobcg4"
        Me.combobcg4.Size = New System.Drawing.Size(111, 21)
        Me.combobcg4.TabIndex = 100527
        Me.combobcg4.Tag = "HYPERMARKET_TYPE"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox10.Location = New System.Drawing.Point(405, 131)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(42, 20)
        Me.TextBox10.TabIndex = 100547
        Me.TextBox10.Tag = "#DSL_ADR1_AADT_TRAFF"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(309, 183)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label63.Size = New System.Drawing.Size(106, 21)
        Me.Label63.TabIndex = 100583
        Me.Label63.Text = "Area Manager"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(583, 160)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 100557
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX27
        '
        Me.ComboDORVANEX27.FormattingEnabled = True
        Me.ComboDORVANEX27.ItemHeight = 13
        Me.ComboDORVANEX27.Location = New System.Drawing.Point(435, 183)
        Me.ComboDORVANEX27.LookUp = "JEFE_ZONA"
        Me.ComboDORVANEX27.Name = "ComboDORVANEX27"
        Me.ComboDORVANEX27.Size = New System.Drawing.Size(174, 21)
        Me.ComboDORVANEX27.TabIndex = 100582
        Me.ComboDORVANEX27.Tag = "JEFE_ZONA_ID"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox8.Location = New System.Drawing.Point(313, 155)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(43, 20)
        Me.TextBox8.TabIndex = 100546
        Me.TextBox8.Tag = "#ADDRESS2_TRAFFIC"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(583, 131)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 100558
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(615, 129)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 100545
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles P"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'combobcg13
        '
        Me.combobcg13.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg13.FormattingEnabled = True
        Me.combobcg13.Location = New System.Drawing.Point(695, 155)
        Me.combobcg13.LookUp = "NEAR_FAR_CORNER"
        Me.combobcg13.Name = "combobcg13"
        Me.combobcg13.Size = New System.Drawing.Size(71, 21)
        Me.combobcg13.TabIndex = 100559
        Me.combobcg13.Tag = "NEAR_FAR_CORNER"
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(627, 213)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 18)
        Me.Label46.TabIndex = 100561
        Me.Label46.Text = "Frente"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg12
        '
        Me.combobcg12.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg12.FormattingEnabled = True
        Me.combobcg12.Location = New System.Drawing.Point(456, 129)
        Me.combobcg12.LookUp = "ADDRESS_BARRIER"
        Me.combobcg12.Name = "combobcg12"
        Me.combobcg12.Size = New System.Drawing.Size(73, 21)
        Me.combobcg12.TabIndex = 100544
        Me.combobcg12.Tag = "ADDRESS1_BARRIER"
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(701, 214)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(67, 18)
        Me.Label47.TabIndex = 100562
        Me.Label47.Text = "Fondo"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg11
        '
        Me.combobcg11.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg11.FormattingEnabled = True
        Me.combobcg11.Location = New System.Drawing.Point(456, 155)
        Me.combobcg11.LookUp = "ADDRESS_BARRIER"
        Me.combobcg11.Name = "combobcg11"
        Me.combobcg11.Size = New System.Drawing.Size(73, 21)
        Me.combobcg11.TabIndex = 100543
        Me.combobcg11.Tag = "ADDRESS2_BARRIER"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(71, 44)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(376, 20)
        Me.TextBox79.TabIndex = 100579
        Me.TextBox79.Tag = "ADDRESS"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Gainsboro
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(41, 187)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(250, 18)
        Me.Label62.TabIndex = 100563
        Me.Label62.Text = "Evaluaciones de la Tienda"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(13, 49)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(52, 13)
        Me.Label109.TabIndex = 100578
        Me.Label109.Text = "Direccion"
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(128, 209)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 21)
        Me.Label13.TabIndex = 100542
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(211, 209)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 21)
        Me.Label49.TabIndex = 100541
        Me.Label49.Text = "Apariencia"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(41, 209)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(82, 21)
        Me.Label88.TabIndex = 100565
        Me.Label88.Text = "Accesibilidad"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.DORVANEX_transp
        Me.PictureBox2.Location = New System.Drawing.Point(670, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(104, 51)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 100577
        Me.PictureBox2.TabStop = False
        '
        'combobcg9
        '
        Me.combobcg9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg9.FormattingEnabled = True
        Me.combobcg9.Location = New System.Drawing.Point(41, 232)
        Me.combobcg9.LookUp = "Evaluacion"
        Me.combobcg9.Name = "combobcg9"
        Me.combobcg9.Size = New System.Drawing.Size(82, 21)
        Me.combobcg9.TabIndex = 100539
        Me.combobcg9.Tag = "ACCESSIBILITY_RATING"
        '
        'combobcg8
        '
        Me.combobcg8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg8.FormattingEnabled = True
        Me.combobcg8.Location = New System.Drawing.Point(128, 232)
        Me.combobcg8.LookUp = "Evaluacion"
        Me.combobcg8.Name = "combobcg8"
        Me.combobcg8.Size = New System.Drawing.Size(82, 21)
        Me.combobcg8.TabIndex = 100538
        Me.combobcg8.Tag = "VISIBILITY_RATING"
        '
        'combobcg7
        '
        Me.combobcg7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg7.FormattingEnabled = True
        Me.combobcg7.Location = New System.Drawing.Point(211, 232)
        Me.combobcg7.LookUp = "Evaluacion"
        Me.combobcg7.Name = "combobcg7"
        Me.combobcg7.Size = New System.Drawing.Size(82, 21)
        Me.combobcg7.TabIndex = 100537
        Me.combobcg7.Tag = "APPEARANCE_RATING"
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(137, 98)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(87, 20)
        Me.TextBox89.TabIndex = 100568
        Me.TextBox89.Tag = "#OUTL_ID"
        Me.TextBox89.Visible = False
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(394, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(71, 21)
        Me.Label10.TabIndex = 100536
        Me.Label10.Text = "Accesos"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(85, 99)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(37, 20)
        Me.TextBox88.TabIndex = 100567
        Me.TextBox88.Tag = "#LONX_NUM"
        Me.TextBox88.Visible = False
        '
        'combobcg6
        '
        Me.combobcg6.FormattingEnabled = True
        Me.combobcg6.ItemHeight = 13
        Me.combobcg6.Location = New System.Drawing.Point(94, 71)
        Me.combobcg6.LookUp = "TYPE_LOCATION"
        Me.combobcg6.Name = "combobcg6"
        Me.combobcg6.Size = New System.Drawing.Size(106, 21)
        Me.combobcg6.TabIndex = 100525
        Me.combobcg6.Tag = "TYPE_LOCATION"
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(21, 99)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(51, 20)
        Me.TextBox87.TabIndex = 100566
        Me.TextBox87.Tag = "#LATY_NUM"
        Me.TextBox87.Visible = False
        '
        'combobcg5
        '
        Me.combobcg5.FormattingEnabled = True
        Me.combobcg5.ItemHeight = 13
        Me.combobcg5.Location = New System.Drawing.Point(465, 71)
        Me.combobcg5.LookUp = "SITE_LOCATION"
        Me.combobcg5.Name = "combobcg5"
        Me.combobcg5.Size = New System.Drawing.Size(106, 21)
        Me.combobcg5.TabIndex = 100524
        Me.combobcg5.Tag = "SITE_LOCATION"
        '
        'combobcg3
        '
        Me.combobcg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg3.FormattingEnabled = True
        Me.combobcg3.Location = New System.Drawing.Point(627, 234)
        Me.combobcg3.LookUp = "LOT"
        Me.combobcg3.Name = "combobcg3"
        Me.combobcg3.Size = New System.Drawing.Size(70, 21)
        Me.combobcg3.TabIndex = 100528
        Me.combobcg3.Tag = "LOTFRONT"
        '
        'combobcg2
        '
        Me.combobcg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg2.FormattingEnabled = True
        Me.combobcg2.Location = New System.Drawing.Point(699, 235)
        Me.combobcg2.LookUp = "LOT"
        Me.combobcg2.Name = "combobcg2"
        Me.combobcg2.Size = New System.Drawing.Size(70, 21)
        Me.combobcg2.TabIndex = 100530
        Me.combobcg2.Tag = "LOTDEPTH"
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(210, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 21)
        Me.Label9.TabIndex = 100535
        Me.Label9.Text = "Tipo Operación"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg1
        '
        Me.combobcg1.FormattingEnabled = True
        Me.combobcg1.ItemHeight = 13
        Me.combobcg1.Location = New System.Drawing.Point(296, 71)
        Me.combobcg1.LookUp = "TYPE_OF_OPERATION"
        Me.combobcg1.Name = "combobcg1"
        Me.combobcg1.Size = New System.Drawing.Size(87, 21)
        Me.combobcg1.TabIndex = 100523
        Me.combobcg1.Tag = "TYPE_OF_OPERATION"
        '
        'Outlet_ID
        '
        Me.Outlet_ID.BackColor = System.Drawing.Color.LightGreen
        Me.Outlet_ID.Location = New System.Drawing.Point(313, 129)
        Me.Outlet_ID.Name = "Outlet_ID"
        Me.Outlet_ID.Size = New System.Drawing.Size(42, 20)
        Me.Outlet_ID.TabIndex = 100533
        Me.Outlet_ID.Tag = "#ADDRESS1_TRAFFIC"
        Me.Outlet_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox6.Location = New System.Drawing.Point(537, 155)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 20)
        Me.TextBox6.TabIndex = 100532
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label94
        '
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(578, 71)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(81, 21)
        Me.Label94.TabIndex = 100570
        Me.Label94.Text = "T. Hiper"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(627, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 18)
        Me.Label6.TabIndex = 100531
        Me.Label6.Text = "Tamaño del Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox5.Location = New System.Drawing.Point(537, 129)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(33, 20)
        Me.TextBox5.TabIndex = 100529
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 100526
        Me.Label5.Text = "T Ubicación"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(500, 44)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(156, 20)
        Me.TextBox4.TabIndex = 100521
        Me.TextBox4.Tag = "SUBURB"
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(454, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 19)
        Me.Label4.TabIndex = 100522
        Me.Label4.Text = "Barrio"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(74, 157)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 20)
        Me.TextBox3.TabIndex = 100520
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 100534
        Me.Label3.Text = "C. Secund."
        '
        'Label103
        '
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(622, 112)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(69, 17)
        Me.Label103.TabIndex = 100573
        Me.Label103.Text = "Acceso a:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(74, 127)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(233, 20)
        Me.TextBox2.TabIndex = 100519
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(615, 157)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox47.TabIndex = 100574
        Me.CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        Me.CheckBox47.Text = "3ra Calle"
        Me.CheckBox47.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 100518
        Me.Label2.Text = "C .Principal"
        '
        'Label104
        '
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(695, 133)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 20)
        Me.Label104.TabIndex = 100575
        Me.Label104.Text = "Esquina:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(573, 97)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 100576
        Me.PictureBox1.TabStop = False
        '
        'CheckBox52
        '
        Me.CheckBox52.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(499, 352)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox52.TabIndex = 100517
        Me.CheckBox52.Tag = "CST_LOTO"
        Me.CheckBox52.Text = "Billetes lotería"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(225, 421)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(76, 18)
        Me.Label66.TabIndex = 100516
        Me.Label66.Text = "Sillas"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Location = New System.Drawing.Point(309, 419)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 100515
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(309, 335)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(30, 20)
        Me.TextBox27.TabIndex = 100506
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(225, 334)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(76, 20)
        Me.Label50.TabIndex = 100507
        Me.Label50.Text = "Parking"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Location = New System.Drawing.Point(309, 363)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 100508
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(225, 363)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(76, 20)
        Me.Label52.TabIndex = 100509
        Me.Label52.Text = "Ptas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Location = New System.Drawing.Point(309, 391)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 20)
        Me.TextBox56.TabIndex = 100510
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(225, 392)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 20)
        Me.Label53.TabIndex = 100511
        Me.Label53.Text = "Registradoras"
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(225, 448)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 18)
        Me.Label55.TabIndex = 100512
        Me.Label55.Text = "Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Location = New System.Drawing.Point(309, 447)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(30, 20)
        Me.TextBox57.TabIndex = 100513
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'combobcg19
        '
        Me.combobcg19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg19.FormattingEnabled = True
        Me.combobcg19.Location = New System.Drawing.Point(250, 473)
        Me.combobcg19.LookUp = "GONDOLAS_SIZE"
        Me.combobcg19.Name = "combobcg19"
        Me.combobcg19.Size = New System.Drawing.Size(89, 21)
        Me.combobcg19.TabIndex = 100514
        Me.combobcg19.Tag = "CST_GONDOLAS_SIZE"
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(643, 432)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox51.TabIndex = 100505
        Me.CheckBox51.Tag = "CST_SANDWICH"
        Me.CheckBox51.Text = "Sandwhiches/Subs"
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(499, 410)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox50.TabIndex = 100504
        Me.CheckBox50.Tag = "CST_PIZZA"
        Me.CheckBox50.Text = "Pizza     "
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(499, 456)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox49.TabIndex = 100503
        Me.CheckBox49.Tag = "CST_HOT_DOGS"
        Me.CheckBox49.Text = "Perros Caliente  "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(4, 477)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(80, 18)
        Me.Label125.TabIndex = 100502
        Me.Label125.Text = "Promociones"
        '
        'ComboDORVANEX28
        '
        Me.ComboDORVANEX28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX28.FormattingEnabled = True
        Me.ComboDORVANEX28.Location = New System.Drawing.Point(92, 477)
        Me.ComboDORVANEX28.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX28.Name = "ComboDORVANEX28"
        Me.ComboDORVANEX28.Size = New System.Drawing.Size(127, 21)
        Me.ComboDORVANEX28.TabIndex = 100501
        Me.ComboDORVANEX28.Tag = "CST_PROMOTION_RATE"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(4, 454)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(80, 18)
        Me.Label64.TabIndex = 100500
        Me.Label64.Text = "Café"
        '
        'ComboDORVANEX29
        '
        Me.ComboDORVANEX29.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX29.FormattingEnabled = True
        Me.ComboDORVANEX29.Location = New System.Drawing.Point(92, 454)
        Me.ComboDORVANEX29.LookUp = "COFFEE"
        Me.ComboDORVANEX29.Name = "ComboDORVANEX29"
        Me.ComboDORVANEX29.Size = New System.Drawing.Size(127, 21)
        Me.ComboDORVANEX29.TabIndex = 100499
        Me.ComboDORVANEX29.Tag = "CST_COFFEE"
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(499, 433)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox20.TabIndex = 100498
        Me.CheckBox20.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox20.Text = "Pollo "
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(361, 353)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox24.TabIndex = 100497
        Me.CheckBox24.Tag = "CST_BEER"
        Me.CheckBox24.Text = "Cervezas"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(499, 330)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox43.TabIndex = 100496
        Me.CheckBox43.Tag = "CST_BAKERY"
        Me.CheckBox43.Text = "Panaderia"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(643, 409)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox44.TabIndex = 100495
        Me.CheckBox44.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox44.Text = "Comidas Saludable"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(4, 432)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 18)
        Me.Label75.TabIndex = 100494
        Me.Label75.Text = "Variedad SKUs"
        '
        'ComboDORVANEX26
        '
        Me.ComboDORVANEX26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX26.FormattingEnabled = True
        Me.ComboDORVANEX26.Location = New System.Drawing.Point(92, 432)
        Me.ComboDORVANEX26.LookUp = "Evaluacion"
        Me.ComboDORVANEX26.Name = "ComboDORVANEX26"
        Me.ComboDORVANEX26.Size = New System.Drawing.Size(127, 21)
        Me.ComboDORVANEX26.TabIndex = 100493
        Me.ComboDORVANEX26.Tag = "CST_MERCH_RATE"
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(361, 331)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox19.TabIndex = 100492
        Me.CheckBox19.Tag = "CST_CIGARRETES"
        Me.CheckBox19.Text = "Cigarrillos"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX25
        '
        Me.ComboDORVANEX25.BackColor = System.Drawing.Color.Orange
        Me.ComboDORVANEX25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX25.FormattingEnabled = True
        Me.ComboDORVANEX25.Location = New System.Drawing.Point(92, 408)
        Me.ComboDORVANEX25.LookUp = "CST_PRICE"
        Me.ComboDORVANEX25.Name = "ComboDORVANEX25"
        Me.ComboDORVANEX25.Size = New System.Drawing.Size(127, 21)
        Me.ComboDORVANEX25.TabIndex = 100491
        Me.ComboDORVANEX25.Tag = "CST_PRICE_RATE"
        '
        'combobcg16
        '
        Me.combobcg16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.combobcg16.FormattingEnabled = True
        Me.combobcg16.Location = New System.Drawing.Point(547, 15)
        Me.combobcg16.LookUp = "STORE_TYPE"
        Me.combobcg16.Name = "combobcg16"
        Me.combobcg16.Size = New System.Drawing.Size(117, 21)
        Me.combobcg16.TabIndex = 100471
        Me.combobcg16.Tag = "CST_STORE_TYPE"
        '
        'combobcg17
        '
        Me.combobcg17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combobcg17.FormattingEnabled = True
        Me.combobcg17.Location = New System.Drawing.Point(92, 334)
        Me.combobcg17.LookUp = "SELLING_AREA"
        Me.combobcg17.Name = "combobcg17"
        Me.combobcg17.Size = New System.Drawing.Size(127, 21)
        Me.combobcg17.TabIndex = 100472
        Me.combobcg17.Tag = "CST_SELLING_AREA"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(3, 309)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 100473
        Me.Label11.Text = "Marca"
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(451, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 18)
        Me.Label19.TabIndex = 100474
        Me.Label19.Text = "Tipo Tienda"
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(4, 334)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 18)
        Me.Label48.TabIndex = 100475
        Me.Label48.Text = "Area"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(359, 307)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(409, 18)
        Me.Label85.TabIndex = 100487
        Me.Label85.Text = "Productos y Servicios Ofrecidos"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(3, 282)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(771, 18)
        Me.Label51.TabIndex = 100476
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'combobcg18
        '
        Me.combobcg18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combobcg18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combobcg18.FormattingEnabled = True
        Me.combobcg18.Location = New System.Drawing.Point(92, 357)
        Me.combobcg18.LookUp = "Evaluacion"
        Me.combobcg18.Name = "combobcg18"
        Me.combobcg18.Size = New System.Drawing.Size(127, 21)
        Me.combobcg18.TabIndex = 100477
        Me.combobcg18.Tag = "CST_INSIDE_APPEARANCE"
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(4, 357)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 18)
        Me.Label54.TabIndex = 100478
        Me.Label54.Text = "Apariencia"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(643, 455)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox9.TabIndex = 100479
        Me.CheckBox9.Tag = "CST_BURGERS"
        Me.CheckBox9.Text = "Hamburguesas      "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(359, 408)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox13.TabIndex = 100480
        Me.CheckBox13.Tag = "CST_FF_MODULE"
        Me.CheckBox13.Text = "Modulo Comid Ráp."
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(359, 430)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(131, 22)
        Me.CheckBox14.TabIndex = 100481
        Me.CheckBox14.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox14.Text = "Prepadaras on Site"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'combobcg20
        '
        Me.combobcg20.BackColor = System.Drawing.Color.LightGreen
        Me.combobcg20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combobcg20.FormattingEnabled = True
        Me.combobcg20.Location = New System.Drawing.Point(92, 384)
        Me.combobcg20.LookUp = "Pedestrian_RATE"
        Me.combobcg20.Name = "combobcg20"
        Me.combobcg20.Size = New System.Drawing.Size(127, 21)
        Me.combobcg20.TabIndex = 100482
        Me.combobcg20.Tag = "CST_PED_RATE"
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(4, 384)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 18)
        Me.Label57.TabIndex = 100483
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(134, 258)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(71, 18)
        Me.Label71.TabIndex = 100486
        Me.Label71.Text = "$/Mensuales"
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(4, 408)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 18)
        Me.Label58.TabIndex = 100484
        Me.Label58.Text = "Precios"
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox67.Location = New System.Drawing.Point(213, 256)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(80, 20)
        Me.TextBox67.TabIndex = 100485
        Me.TextBox67.Tag = "#P3_VOL"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(225, 308)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(76, 18)
        Me.Label92.TabIndex = 100490
        Me.Label92.Text = "Horas T-C"
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Location = New System.Drawing.Point(307, 307)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(32, 20)
        Me.TextBox55.TabIndex = 100489
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(-2, 505)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(771, 48)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "Comments"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.ToolStripButton3, Me.FileToolStripMenuItem, Me.ToolStripButton1, Me.Tipo_Tactica, Me.Create_Alter_Tac, Me.cbo_Templates, Me.TS_btn_Next, Me.TS_btn_Prev, Me.TA_REPORT})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 1)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 31)
        Me.MenuStrip1.TabIndex = 100588
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.Color.Transparent
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(24, 24)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Save data"
        Me.Save.Visible = False
        '
        'ErrorCheck
        '
        Me.ErrorCheck.BackColor = System.Drawing.Color.Transparent
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(24, 24)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton3.Text = "Show photo"
        Me.ToolStripButton3.ToolTipText = "Fotos"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 27)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Visible = False
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "Save as template"
        Me.ToolStripButton1.ToolTipText = "Create Template"
        Me.ToolStripButton1.Visible = False
        '
        'Tipo_Tactica
        '
        Me.Tipo_Tactica.Name = "Tipo_Tactica"
        Me.Tipo_Tactica.Size = New System.Drawing.Size(121, 27)
        Me.Tipo_Tactica.Tag = "TAC_TYPE"
        Me.Tipo_Tactica.ToolTipText = "Selecionar táctica"
        '
        'Create_Alter_Tac
        '
        Me.Create_Alter_Tac.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Create_Alter_Tac.Image = CType(resources.GetObject("Create_Alter_Tac.Image"), System.Drawing.Image)
        Me.Create_Alter_Tac.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Create_Alter_Tac.Name = "Create_Alter_Tac"
        Me.Create_Alter_Tac.Size = New System.Drawing.Size(24, 24)
        Me.Create_Alter_Tac.Text = "Create Tactic"
        Me.Create_Alter_Tac.ToolTipText = "Create Tactic"
        Me.Create_Alter_Tac.Visible = False
        '
        'cbo_Templates
        '
        Me.cbo_Templates.Name = "cbo_Templates"
        Me.cbo_Templates.Size = New System.Drawing.Size(121, 27)
        Me.cbo_Templates.ToolTipText = "Choose Template"
        Me.cbo_Templates.Visible = False
        '
        'TS_btn_Next
        '
        Me.TS_btn_Next.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Next.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Next.Image = My.Resources.Resources.sign_right_icon
        Me.TS_btn_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Next.Name = "TS_btn_Next"
        Me.TS_btn_Next.Size = New System.Drawing.Size(24, 24)
        Me.TS_btn_Next.Text = "Guardar"
        Me.TS_btn_Next.ToolTipText = "Grabar"
        '
        'TS_btn_Prev
        '
        Me.TS_btn_Prev.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Prev.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_btn_Prev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Prev.Image = My.Resources.Resources.sign_left_icon
        Me.TS_btn_Prev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Prev.Name = "TS_btn_Prev"
        Me.TS_btn_Prev.Size = New System.Drawing.Size(24, 24)
        Me.TS_btn_Prev.Text = "Guardar"
        Me.TS_btn_Prev.ToolTipText = "Grabar"
        '
        'TA_REPORT
        '
        Me.TA_REPORT.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TA_REPORT.BackColor = System.Drawing.Color.Transparent
        Me.TA_REPORT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TA_REPORT.Image = CType(resources.GetObject("TA_REPORT.Image"), System.Drawing.Image)
        Me.TA_REPORT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TA_REPORT.Name = "TA_REPORT"
        Me.TA_REPORT.Size = New System.Drawing.Size(24, 24)
        Me.TA_REPORT.Text = "ToolStripButton3"
        Me.TA_REPORT.ToolTipText = "TA Inform"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(-6, 587)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(798, 79)
        Me.DataGridView1.TabIndex = 429
        '
        'frm_OnePG_CST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.Navy
        Me.CaptionBarHeight = 28
        Me.CaptionFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        Me.CaptionVerticalAlignment = Syncfusion.Windows.Forms.VerticalAlignment.Top
        Me.ClientSize = New System.Drawing.Size(797, 688)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_OnePG_CST"
        Me.Text = "Convenience Store Data"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
