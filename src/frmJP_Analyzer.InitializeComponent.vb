' Laid out like its sibling designers (frmJP_Survey, frmGasLatNew2planner): every control the
' form declares, on the parents its code walks, with the Tags, lookups and captions of the JP store attributes.
Partial Class frmJP_Analyzer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX24 = New ComboDORVANEX()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX23 = New ComboDORVANEX()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX22 = New ComboDORVANEX()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX15 = New ComboDORVANEX()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ComboBox37 = New ComboDORVANEX()
        Me.ComboBox38 = New ComboDORVANEX()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.ComboBox35 = New ComboDORVANEX()
        Me.ComboBox36 = New ComboDORVANEX()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.ComboBox33 = New ComboDORVANEX()
        Me.ComboBox34 = New ComboDORVANEX()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.ComboBox31 = New ComboDORVANEX()
        Me.ComboBox32 = New ComboDORVANEX()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.ComboBox30 = New ComboDORVANEX()
        Me.ComboBox29 = New ComboDORVANEX()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX21 = New ComboDORVANEX()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TS_BTN_MAP = New System.Windows.Forms.ToolStripButton()
        Me.ComboDORVANEX19 = New ComboDORVANEX()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.chbLicenseRice = New System.Windows.Forms.CheckBox()
        Me.lblLicenseRice = New System.Windows.Forms.Label()
        Me.ComboDORVANEX25 = New ComboDORVANEX()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.TSB_TEMPLATE = New System.Windows.Forms.ToolStripButton()
        Me.cbo_Templates = New System.Windows.Forms.ToolStripComboBox()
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
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.butDORVANEXPrevious = New System.Windows.Forms.Button()
        Me.butDORVANEXNext = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboEX_KANJI_BRAND = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New ComboDORVANEX()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New ComboDORVANEX()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New ComboDORVANEX()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStoreNAme = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboBox10 = New ComboDORVANEX()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New ComboDORVANEX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New ComboDORVANEX()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New ComboDORVANEX()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New ComboDORVANEX()
        Me.ComboBox3 = New ComboDORVANEX()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New ComboDORVANEX()
        Me.ComboBox11 = New ComboDORVANEX()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX2 = New ComboDORVANEX()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New ComboDORVANEX()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX5 = New ComboDORVANEX()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New ComboDORVANEX()
        Me.ComboBox19 = New ComboDORVANEX()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New ComboDORVANEX()
        Me.ComboBox17 = New ComboDORVANEX()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX3 = New ComboDORVANEX()
        Me.ComboDORVANEX4 = New ComboDORVANEX()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.txtVol = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX13 = New ComboDORVANEX()
        Me.ComboDORVANEX12 = New ComboDORVANEX()
        Me.ComboDORVANEX11 = New ComboDORVANEX()
        Me.ComboDORVANEX10 = New ComboDORVANEX()
        Me.ComboDORVANEX9 = New ComboDORVANEX()
        Me.ComboDORVANEX8 = New ComboDORVANEX()
        Me.ComboDORVANEX7 = New ComboDORVANEX()
        Me.ComboDORVANEX6 = New ComboDORVANEX()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboDORVANEX14 = New ComboDORVANEX()
        Me.ComboDORVANEX1 = New ComboDORVANEX()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX16 = New ComboDORVANEX()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX17 = New ComboDORVANEX()
        Me.ComboDORVANEX18 = New ComboDORVANEX()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        ' Strips, menus and the error grid.
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem" : Me.FileToolStripMenuItem.Text = "File"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem" : Me.PrintToolStripMenuItem.Text = "Print"
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem" : Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem" : Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem" : Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.Save.Name = "Save" : Me.Save.Text = "Save" : Me.Save.ToolTipText = "Save data"
        Me.ErrorCheck.Name = "ErrorCheck" : Me.ErrorCheck.Text = "Check Errors" : Me.ErrorCheck.ToolTipText = "Verify errors"
        Me.TS_BTN_MAP.Name = "TS_BTN_MAP" : Me.TS_BTN_MAP.Text = "Map" : Me.TS_BTN_MAP.ToolTipText = "Show the store on the map"
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "History" : Me.ToolStripButton1.ToolTipText = "Compare with history"
        Me.TSB_TEMPLATE.Name = "TSB_TEMPLATE" : Me.TSB_TEMPLATE.Text = "Save as Template" : Me.TSB_TEMPLATE.ToolTipText = "Create Template"
        Me.cbo_Templates.Name = "cbo_Templates" : Me.cbo_Templates.ToolTipText = "Choose Template" : Me.cbo_Templates.DropDownStyle = ComboBoxStyle.DropDownList
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.FileToolStripMenuItem, Me.Save, Me.ErrorCheck, Me.TS_BTN_MAP, Me.ToolStripButton1, Me.TSB_TEMPLATE, Me.cbo_Templates})
        Me.PrintDialog1.Document = Me.PrintDocument1 : Me.PrintPreviewDialog1.Document = Me.PrintDocument1 : Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.DataGridView1.Name = "DataGridView1" : Me.DataGridView1.Dock = DockStyle.Bottom : Me.DataGridView1.Height = 95 : Me.DataGridView1.AllowUserToAddRows = False : Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True : Me.DataGridView1.RowHeadersVisible = False : Me.DataGridView1.ColumnHeadersVisible = False : Me.DataGridView1.BackgroundColor = Color.WhiteSmoke
        Me.TabControl1.Name = "TabControl1" : Me.TabControl1.Dock = DockStyle.Fill
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "Location-Parking" : Me.TabPage1.AutoScroll = True : Me.TabPage1.BackColor = Color.WhiteSmoke
        Me.TabPage2.Name = "TabPage2" : Me.TabPage2.Text = "Hours-Fac.-Price-Traffic" : Me.TabPage2.AutoScroll = True : Me.TabPage2.BackColor = Color.WhiteSmoke
        Me.TabPage3.Name = "TabPage3" : Me.TabPage3.Text = "Display Size-Ratings" : Me.TabPage3.AutoScroll = True : Me.TabPage3.BackColor = Color.WhiteSmoke
        Me.TabControl1.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
        ' The attribute pages: each group box holds a label and its field per row; Tag names the column (# number, plain text), LookUp the LK group.
        Me.GroupBox1.Name = "GroupBox1" : Me.GroupBox1.Location = New Point(310, 394) : Me.GroupBox1.Size = New Size(300, 128) : Me.GroupBox1.Text = "" : Me.GroupBox1.TabIndex = 1
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.GroupBox6.Name = "GroupBox6" : Me.GroupBox6.Location = New Point(310, 308) : Me.GroupBox6.Size = New Size(300, 80) : Me.GroupBox6.Text = "" : Me.GroupBox6.TabIndex = 2
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Location = New Point(4, 548) : Me.GroupBox2.Size = New Size(300, 48) : Me.GroupBox2.Text = "2. Type Operation" : Me.GroupBox2.TabIndex = 3
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Location = New Point(310, 4) : Me.GroupBox5.Size = New Size(300, 96) : Me.GroupBox5.Text = "3. Street Type" : Me.GroupBox5.TabIndex = 4
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Location = New Point(310, 106) : Me.GroupBox3.Size = New Size(300, 48) : Me.GroupBox3.Text = "4. Type of Business" : Me.GroupBox3.TabIndex = 5
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.GroupBox11.Name = "GroupBox11" : Me.GroupBox11.Location = New Point(4, 4) : Me.GroupBox11.Size = New Size(300, 128) : Me.GroupBox11.Text = "" : Me.GroupBox11.TabIndex = 6
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.GroupBox15.Name = "GroupBox15" : Me.GroupBox15.Location = New Point(616, 466) : Me.GroupBox15.Size = New Size(300, 48) : Me.GroupBox15.Text = "20. Pedestrian Traffic" : Me.GroupBox15.TabIndex = 7
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.GroupBox7.Name = "GroupBox7" : Me.GroupBox7.Location = New Point(4, 138) : Me.GroupBox7.Size = New Size(300, 80) : Me.GroupBox7.Text = "" : Me.GroupBox7.TabIndex = 8
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.GroupBox8.Name = "GroupBox8" : Me.GroupBox8.Location = New Point(310, 4) : Me.GroupBox8.Size = New Size(300, 144) : Me.GroupBox8.Text = "Hot Chef" : Me.GroupBox8.TabIndex = 9
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.GroupBox12.Name = "GroupBox12" : Me.GroupBox12.Location = New Point(4, 4) : Me.GroupBox12.Size = New Size(300, 288) : Me.GroupBox12.Text = "23. Display Size" : Me.GroupBox12.TabIndex = 10
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.GroupBox9.Name = "GroupBox9" : Me.GroupBox9.Location = New Point(310, 246) : Me.GroupBox9.Size = New Size(300, 56) : Me.GroupBox9.Text = "" : Me.GroupBox9.TabIndex = 11
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.GroupBox14.Name = "GroupBox14" : Me.GroupBox14.Location = New Point(4, 414) : Me.GroupBox14.Size = New Size(300, 128) : Me.GroupBox14.Text = "" : Me.GroupBox14.TabIndex = 12
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.GroupBox10.Name = "GroupBox10" : Me.GroupBox10.Location = New Point(310, 528) : Me.GroupBox10.Size = New Size(300, 80) : Me.GroupBox10.Text = "" : Me.GroupBox10.TabIndex = 13
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Location = New Point(310, 160) : Me.GroupBox4.Size = New Size(300, 80) : Me.GroupBox4.Text = "" : Me.GroupBox4.TabIndex = 14
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.GroupBox16.Name = "GroupBox16" : Me.GroupBox16.Location = New Point(4, 224) : Me.GroupBox16.Size = New Size(300, 104) : Me.GroupBox16.Text = "" : Me.GroupBox16.TabIndex = 15
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.GroupBox20.Name = "GroupBox20" : Me.GroupBox20.Location = New Point(4, 334) : Me.GroupBox20.Size = New Size(300, 320) : Me.GroupBox20.Text = "" : Me.GroupBox20.TabIndex = 16
        Me.TabPage2.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Name = "GroupBox19" : Me.GroupBox19.Location = New Point(616, 4) : Me.GroupBox19.Size = New Size(300, 176) : Me.GroupBox19.Text = "" : Me.GroupBox19.TabIndex = 17
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Name = "GroupBox18" : Me.GroupBox18.Location = New Point(922, 4) : Me.GroupBox18.Size = New Size(300, 48) : Me.GroupBox18.Text = "Gondolas Height" : Me.GroupBox18.TabIndex = 18
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.GroupBox17.Name = "GroupBox17" : Me.GroupBox17.Location = New Point(616, 186) : Me.GroupBox17.Size = New Size(300, 152) : Me.GroupBox17.Text = "" : Me.GroupBox17.TabIndex = 19
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.Label138.Name = "Label138" : Me.Label138.Location = New Point(10, 22) : Me.Label138.Size = New Size(288, 18) : Me.Label138.TabIndex = 20 : Me.Label138.Text = "Store" : Me.Label138.Font = New Font(Me.Label138.Font, FontStyle.Bold)
        Me.TabPage1.Controls.Add(Me.Label138)
        Me.Label110.Name = "Label110" : Me.Label110.Location = New Point(10, 45) : Me.Label110.Size = New Size(140, 18) : Me.Label110.TabIndex = 21 : Me.Label110.Text = "Store ID" : Me.Label110.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.txtOUTL_ID.Name = "txtOUTL_ID" : Me.txtOUTL_ID.Location = New Point(154, 42) : Me.txtOUTL_ID.Size = New Size(70, 20) : Me.txtOUTL_ID.TabIndex = 22 : Me.txtOUTL_ID.Tag = "#OUTL_ID" : Me.txtOUTL_ID.TextAlign = HorizontalAlignment.Right
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.Label8.Name = "Label8" : Me.Label8.Location = New Point(10, 69) : Me.Label8.Size = New Size(140, 18) : Me.Label8.TabIndex = 23 : Me.Label8.Text = "Store Name" : Me.Label8.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.txtStoreNAme.Name = "txtStoreNAme" : Me.txtStoreNAme.Location = New Point(154, 66) : Me.txtStoreNAme.Size = New Size(144, 20) : Me.txtStoreNAme.TabIndex = 24 : Me.txtStoreNAme.Tag = "OUTL_NAME"
        Me.TabPage1.Controls.Add(Me.txtStoreNAme)
        Me.Label45.Name = "Label45" : Me.Label45.Location = New Point(10, 93) : Me.Label45.Size = New Size(140, 18) : Me.Label45.TabIndex = 25 : Me.Label45.Text = "CVS Brand" : Me.Label45.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.cboCVSBrand.Name = "cboCVSBrand" : Me.cboCVSBrand.Location = New Point(154, 90) : Me.cboCVSBrand.Size = New Size(144, 20) : Me.cboCVSBrand.TabIndex = 26 : Me.cboCVSBrand.Tag = "P1_BR_NAME"
        Me.TabPage1.Controls.Add(Me.cboCVSBrand)
        Me.Label14.Name = "Label14" : Me.Label14.Location = New Point(10, 117) : Me.Label14.Size = New Size(140, 18) : Me.Label14.TabIndex = 27 : Me.Label14.Text = "Japanese Brand" : Me.Label14.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND" : Me.cboEX_KANJI_BRAND.Location = New Point(154, 114) : Me.cboEX_KANJI_BRAND.Size = New Size(144, 20) : Me.cboEX_KANJI_BRAND.TabIndex = 28 : Me.cboEX_KANJI_BRAND.Tag = "EX_KANJI_BRAND"
        Me.TabPage1.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.Label109.Name = "Label109" : Me.Label109.Location = New Point(10, 141) : Me.Label109.Size = New Size(140, 18) : Me.Label109.TabIndex = 29 : Me.Label109.Text = "Address Kanji" : Me.Label109.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TextBox5.Name = "TextBox5" : Me.TextBox5.Location = New Point(154, 138) : Me.TextBox5.Size = New Size(144, 20) : Me.TextBox5.TabIndex = 30 : Me.TextBox5.Tag = "ADDRESS_1"
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.Label57.Name = "Label57" : Me.Label57.Location = New Point(10, 165) : Me.Label57.Size = New Size(140, 18) : Me.Label57.TabIndex = 31 : Me.Label57.Text = "Address Kanji 2" : Me.Label57.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TextBox1.Name = "TextBox1" : Me.TextBox1.Location = New Point(154, 162) : Me.TextBox1.Size = New Size(144, 20) : Me.TextBox1.TabIndex = 32 : Me.TextBox1.Tag = "ADDRESS_2"
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.Label61.Name = "Label61" : Me.Label61.Location = New Point(10, 189) : Me.Label61.Size = New Size(140, 18) : Me.Label61.TabIndex = 33 : Me.Label61.Text = "Address Kana" : Me.Label61.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TextBox4.Name = "TextBox4" : Me.TextBox4.Location = New Point(154, 186) : Me.TextBox4.Size = New Size(144, 20) : Me.TextBox4.TabIndex = 34 : Me.TextBox4.Tag = "ADDRESS_KANA_1"
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.Label89.Name = "Label89" : Me.Label89.Location = New Point(10, 213) : Me.Label89.Size = New Size(140, 18) : Me.Label89.TabIndex = 35 : Me.Label89.Text = "Address Kana 2" : Me.Label89.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label89)
        Me.TextBox3.Name = "TextBox3" : Me.TextBox3.Location = New Point(154, 210) : Me.TextBox3.Size = New Size(144, 20) : Me.TextBox3.TabIndex = 36 : Me.TextBox3.Tag = "ADDRESS_KANA_2"
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.Label79.Name = "Label79" : Me.Label79.Location = New Point(10, 237) : Me.Label79.Size = New Size(140, 18) : Me.Label79.TabIndex = 37 : Me.Label79.Text = "Latitude" : Me.Label79.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TextBox73.Name = "TextBox73" : Me.TextBox73.Location = New Point(154, 234) : Me.TextBox73.Size = New Size(70, 20) : Me.TextBox73.TabIndex = 38 : Me.TextBox73.Tag = "#LATY_NUM" : Me.TextBox73.TextAlign = HorizontalAlignment.Right
        Me.TabPage1.Controls.Add(Me.TextBox73)
        Me.Label3.Name = "Label3" : Me.Label3.Location = New Point(10, 261) : Me.Label3.Size = New Size(140, 18) : Me.Label3.TabIndex = 39 : Me.Label3.Text = "Longitude" : Me.Label3.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TextBox29.Name = "TextBox29" : Me.TextBox29.Location = New Point(154, 258) : Me.TextBox29.Size = New Size(70, 20) : Me.TextBox29.TabIndex = 40 : Me.TextBox29.Tag = "#LONX_NUM" : Me.TextBox29.TextAlign = HorizontalAlignment.Right
        Me.TabPage1.Controls.Add(Me.TextBox29)
        Me.Label16.Name = "Label16" : Me.Label16.Location = New Point(10, 285) : Me.Label16.Size = New Size(140, 18) : Me.Label16.TabIndex = 41 : Me.Label16.Text = "Region" : Me.Label16.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.ComboBox21.Name = "ComboBox21" : Me.ComboBox21.Location = New Point(154, 282) : Me.ComboBox21.Size = New Size(144, 20) : Me.ComboBox21.TabIndex = 42 : Me.ComboBox21.Tag = "REGION"
        Me.TabPage1.Controls.Add(Me.ComboBox21)
        Me.Label20.Name = "Label20" : Me.Label20.Location = New Point(10, 309) : Me.Label20.Size = New Size(140, 18) : Me.Label20.TabIndex = 43 : Me.Label20.Text = "Suburb" : Me.Label20.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.ComboBox22.Name = "ComboBox22" : Me.ComboBox22.Location = New Point(154, 306) : Me.ComboBox22.Size = New Size(144, 20) : Me.ComboBox22.TabIndex = 44 : Me.ComboBox22.Tag = "SUBURB"
        Me.TabPage1.Controls.Add(Me.ComboBox22)
        Me.Label93.Name = "Label93" : Me.Label93.Location = New Point(10, 333) : Me.Label93.Size = New Size(140, 18) : Me.Label93.TabIndex = 45 : Me.Label93.Text = "Client Store ID" : Me.Label93.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TextBox68.Name = "TextBox68" : Me.TextBox68.Location = New Point(154, 330) : Me.TextBox68.Size = New Size(70, 20) : Me.TextBox68.TabIndex = 46 : Me.TextBox68.Tag = "#CLNT_OUTL_ID" : Me.TextBox68.TextAlign = HorizontalAlignment.Right
        Me.TabPage1.Controls.Add(Me.TextBox68)
        Me.Label88.Name = "Label88" : Me.Label88.Location = New Point(10, 357) : Me.Label88.Size = New Size(140, 18) : Me.Label88.TabIndex = 47 : Me.Label88.Text = "Client Store" : Me.Label88.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.CheckBox17.Name = "CheckBox17" : Me.CheckBox17.Location = New Point(154, 356) : Me.CheckBox17.Size = New Size(18, 18) : Me.CheckBox17.TabIndex = 48 : Me.CheckBox17.Tag = "CLNT_OUTL_ANS" : Me.CheckBox17.Text = ""
        Me.TabPage1.Controls.Add(Me.CheckBox17)
        Me.Label111.Name = "Label111" : Me.Label111.Location = New Point(10, 381) : Me.Label111.Size = New Size(140, 18) : Me.Label111.TabIndex = 49 : Me.Label111.Text = "Shukei Code" : Me.Label111.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage1.Controls.Add(Me.Label111)
        Me.TextBox69.Name = "TextBox69" : Me.TextBox69.Location = New Point(154, 378) : Me.TextBox69.Size = New Size(70, 20) : Me.TextBox69.TabIndex = 50 : Me.TextBox69.Tag = "#SHUKEI_CODE" : Me.TextBox69.TextAlign = HorizontalAlignment.Right
        Me.TabPage1.Controls.Add(Me.TextBox69)
        Me.Label27.Name = "Label27" : Me.Label27.Location = New Point(6, 6) : Me.Label27.Size = New Size(288, 18) : Me.Label27.TabIndex = 51 : Me.Label27.Text = "1. New, Closed, Rehabed" : Me.Label27.Font = New Font(Me.Label27.Font, FontStyle.Bold)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.Label105.Name = "Label105" : Me.Label105.Location = New Point(6, 29) : Me.Label105.Size = New Size(140, 18) : Me.Label105.TabIndex = 52 : Me.Label105.Text = "Status" : Me.Label105.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox14.Controls.Add(Me.Label105)
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1" : Me.ComboDORVANEX1.Location = New Point(150, 26) : Me.ComboDORVANEX1.Size = New Size(144, 20) : Me.ComboDORVANEX1.TabIndex = 53 : Me.ComboDORVANEX1.Tag = "NEW_ALTER_CLOSE_LK" : Me.ComboDORVANEX1.LookUp = "NEW_ALTER_CLOSE" : Me.ComboDORVANEX1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox14.Controls.Add(Me.ComboDORVANEX1)
        Me.Label103.Name = "Label103" : Me.Label103.Location = New Point(6, 53) : Me.Label103.Size = New Size(140, 18) : Me.Label103.TabIndex = 54 : Me.Label103.Text = "Date Opened" : Me.Label103.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox14.Controls.Add(Me.Label103)
        Me.TextBox70.Name = "TextBox70" : Me.TextBox70.Location = New Point(150, 50) : Me.TextBox70.Size = New Size(144, 20) : Me.TextBox70.TabIndex = 55 : Me.TextBox70.Tag = "DATE_OPENED"
        Me.GroupBox14.Controls.Add(Me.TextBox70)
        Me.Label104.Name = "Label104" : Me.Label104.Location = New Point(6, 77) : Me.Label104.Size = New Size(140, 18) : Me.Label104.TabIndex = 56 : Me.Label104.Text = "Date Rehabed" : Me.Label104.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox14.Controls.Add(Me.Label104)
        Me.TextBox63.Name = "TextBox63" : Me.TextBox63.Location = New Point(150, 74) : Me.TextBox63.Size = New Size(144, 20) : Me.TextBox63.TabIndex = 57 : Me.TextBox63.Tag = "DATE_REHAB"
        Me.GroupBox14.Controls.Add(Me.TextBox63)
        Me.Label10.Name = "Label10" : Me.Label10.Location = New Point(6, 101) : Me.Label10.Size = New Size(140, 18) : Me.Label10.TabIndex = 58 : Me.Label10.Text = "Date Closed" : Me.Label10.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox14.Controls.Add(Me.Label10)
        Me.TextBox64.Name = "TextBox64" : Me.TextBox64.Location = New Point(150, 98) : Me.TextBox64.Size = New Size(144, 20) : Me.TextBox64.TabIndex = 59 : Me.TextBox64.Tag = "DATE_CLOSED"
        Me.GroupBox14.Controls.Add(Me.TextBox64)
        Me.Label46.Name = "Label46" : Me.Label46.Location = New Point(6, 21) : Me.Label46.Size = New Size(140, 18) : Me.Label46.TabIndex = 60 : Me.Label46.Text = "Operation" : Me.Label46.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.ComboDORVANEX24.Name = "ComboDORVANEX24" : Me.ComboDORVANEX24.Location = New Point(150, 18) : Me.ComboDORVANEX24.Size = New Size(144, 20) : Me.ComboDORVANEX24.TabIndex = 61 : Me.ComboDORVANEX24.Tag = "TYPE_OF_OPERATION" : Me.ComboDORVANEX24.LookUp = "TYPE_OF_OPERATION" : Me.ComboDORVANEX24.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX24)
        Me.Label13.Name = "Label13" : Me.Label13.Location = New Point(6, 21) : Me.Label13.Size = New Size(140, 18) : Me.Label13.TabIndex = 62 : Me.Label13.Text = "Street Type" : Me.Label13.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.ComboDORVANEX23.Name = "ComboDORVANEX23" : Me.ComboDORVANEX23.Location = New Point(150, 18) : Me.ComboDORVANEX23.Size = New Size(144, 20) : Me.ComboDORVANEX23.TabIndex = 63 : Me.ComboDORVANEX23.Tag = "STREET_TYPE_LK" : Me.ComboDORVANEX23.LookUp = "STREET_TYPE" : Me.ComboDORVANEX23.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboDORVANEX23)
        Me.Label9.Name = "Label9" : Me.Label9.Location = New Point(6, 45) : Me.Label9.Size = New Size(140, 18) : Me.Label9.TabIndex = 64 : Me.Label9.Text = "Front Street Traffic" : Me.Label9.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10" : Me.ComboDORVANEX10.Location = New Point(150, 42) : Me.ComboDORVANEX10.Size = New Size(144, 20) : Me.ComboDORVANEX10.TabIndex = 65 : Me.ComboDORVANEX10.Tag = "PRI_TRAF_LK" : Me.ComboDORVANEX10.LookUp = "TRAFFIC" : Me.ComboDORVANEX10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboDORVANEX10)
        Me.Label4.Name = "Label4" : Me.Label4.Location = New Point(6, 69) : Me.Label4.Size = New Size(140, 18) : Me.Label4.TabIndex = 66 : Me.Label4.Text = "Side Street Traffic" : Me.Label4.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9" : Me.ComboDORVANEX9.Location = New Point(150, 66) : Me.ComboDORVANEX9.Size = New Size(144, 20) : Me.ComboDORVANEX9.TabIndex = 67 : Me.ComboDORVANEX9.Tag = "SEC_TRAF_LK" : Me.ComboDORVANEX9.LookUp = "TRAFFIC" : Me.ComboDORVANEX9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboDORVANEX9)
        Me.Label22.Name = "Label22" : Me.Label22.Location = New Point(6, 21) : Me.Label22.Size = New Size(140, 18) : Me.Label22.TabIndex = 68 : Me.Label22.Text = "Business" : Me.Label22.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.ComboDORVANEX22.Name = "ComboDORVANEX22" : Me.ComboDORVANEX22.Location = New Point(150, 18) : Me.ComboDORVANEX22.Size = New Size(144, 20) : Me.ComboDORVANEX22.TabIndex = 69 : Me.ComboDORVANEX22.Tag = "TYPE_BUSINESS_LK" : Me.ComboDORVANEX22.LookUp = "TYPE_BUSINESS" : Me.ComboDORVANEX22.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox3.Controls.Add(Me.ComboDORVANEX22)
        Me.Label68.Name = "Label68" : Me.Label68.Location = New Point(6, 6) : Me.Label68.Size = New Size(288, 18) : Me.Label68.TabIndex = 70 : Me.Label68.Text = "5. Number of Lanes" : Me.Label68.Font = New Font(Me.Label68.Font, FontStyle.Bold)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.Label23.Name = "Label23" : Me.Label23.Location = New Point(6, 29) : Me.Label23.Size = New Size(140, 18) : Me.Label23.TabIndex = 71 : Me.Label23.Text = "Front" : Me.Label23.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15" : Me.ComboDORVANEX15.Location = New Point(150, 26) : Me.ComboDORVANEX15.Size = New Size(144, 20) : Me.ComboDORVANEX15.TabIndex = 72 : Me.ComboDORVANEX15.Tag = "FRONT_STREET_LANE_CNT" : Me.ComboDORVANEX15.LookUp = "LANES" : Me.ComboDORVANEX15.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX15)
        Me.Label5.Name = "Label5" : Me.Label5.Location = New Point(6, 53) : Me.Label5.Size = New Size(140, 18) : Me.Label5.TabIndex = 73 : Me.Label5.Text = "Side" : Me.Label5.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.ComboBox37.Name = "ComboBox37" : Me.ComboBox37.Location = New Point(150, 50) : Me.ComboBox37.Size = New Size(144, 20) : Me.ComboBox37.TabIndex = 74 : Me.ComboBox37.Tag = "SIDE_STREET_LANE_CNT" : Me.ComboBox37.LookUp = "LANES" : Me.ComboBox37.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox4.Controls.Add(Me.ComboBox37)
        Me.Label41.Name = "Label41" : Me.Label41.Location = New Point(6, 6) : Me.Label41.Size = New Size(288, 18) : Me.Label41.TabIndex = 75 : Me.Label41.Text = "6. Location" : Me.Label41.Font = New Font(Me.Label41.Font, FontStyle.Bold)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.Label19.Name = "Label19" : Me.Label19.Location = New Point(6, 29) : Me.Label19.Size = New Size(140, 18) : Me.Label19.TabIndex = 76 : Me.Label19.Text = "Location" : Me.Label19.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.ComboBox38.Name = "ComboBox38" : Me.ComboBox38.Location = New Point(150, 26) : Me.ComboBox38.Size = New Size(144, 20) : Me.ComboBox38.TabIndex = 77 : Me.ComboBox38.Tag = "LOCATION" : Me.ComboBox38.LookUp = "LOCATION" : Me.ComboBox38.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox9.Controls.Add(Me.ComboBox38)
        Me.Label6.Name = "Label6" : Me.Label6.Location = New Point(6, 6) : Me.Label6.Size = New Size(288, 18) : Me.Label6.TabIndex = 78 : Me.Label6.Text = "7. Lot Size" : Me.Label6.Font = New Font(Me.Label6.Font, FontStyle.Bold)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.Label75.Name = "Label75" : Me.Label75.Location = New Point(6, 29) : Me.Label75.Size = New Size(140, 18) : Me.Label75.TabIndex = 79 : Me.Label75.Text = "Front" : Me.Label75.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.ComboBox11.Name = "ComboBox11" : Me.ComboBox11.Location = New Point(150, 26) : Me.ComboBox11.Size = New Size(144, 20) : Me.ComboBox11.TabIndex = 80 : Me.ComboBox11.Tag = "LOT_FRONT_RANGE_LK" : Me.ComboBox11.LookUp = "LOT_RANGE" : Me.ComboBox11.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox6.Controls.Add(Me.ComboBox11)
        Me.Label2.Name = "Label2" : Me.Label2.Location = New Point(6, 53) : Me.Label2.Size = New Size(140, 18) : Me.Label2.TabIndex = 81 : Me.Label2.Text = "Depth" : Me.Label2.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.ComboBox35.Name = "ComboBox35" : Me.ComboBox35.Location = New Point(150, 50) : Me.ComboBox35.Size = New Size(144, 20) : Me.ComboBox35.TabIndex = 82 : Me.ComboBox35.Tag = "LOT_DEPTH_RANGE_LK" : Me.ComboBox35.LookUp = "LOT_RANGE" : Me.ComboBox35.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox6.Controls.Add(Me.ComboBox35)
        Me.Label69.Name = "Label69" : Me.Label69.Location = New Point(6, 6) : Me.Label69.Size = New Size(288, 18) : Me.Label69.TabIndex = 83 : Me.Label69.Text = "8. Parking Information" : Me.Label69.Font = New Font(Me.Label69.Font, FontStyle.Bold)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.Label76.Name = "Label76" : Me.Label76.Location = New Point(6, 29) : Me.Label76.Size = New Size(140, 18) : Me.Label76.TabIndex = 84 : Me.Label76.Text = "No. Entrances" : Me.Label76.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.TextBox43.Name = "TextBox43" : Me.TextBox43.Location = New Point(150, 26) : Me.TextBox43.Size = New Size(70, 20) : Me.TextBox43.TabIndex = 85 : Me.TextBox43.Tag = "#PARKING_ENTRANCES_CNT" : Me.TextBox43.TextAlign = HorizontalAlignment.Right
        Me.GroupBox1.Controls.Add(Me.TextBox43)
        Me.Label54.Name = "Label54" : Me.Label54.Location = New Point(6, 53) : Me.Label54.Size = New Size(140, 18) : Me.Label54.TabIndex = 86 : Me.Label54.Text = "No of Parking" : Me.Label54.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.TextBox42.Name = "TextBox42" : Me.TextBox42.Location = New Point(150, 50) : Me.TextBox42.Size = New Size(70, 20) : Me.TextBox42.TabIndex = 87 : Me.TextBox42.Tag = "#DEDICATED_PARKING_CNT" : Me.TextBox42.TextAlign = HorizontalAlignment.Right
        Me.GroupBox1.Controls.Add(Me.TextBox42)
        Me.Label39.Name = "Label39" : Me.Label39.Location = New Point(6, 77) : Me.Label39.Size = New Size(140, 18) : Me.Label39.TabIndex = 88 : Me.Label39.Text = "9. Parking Convenience" : Me.Label39.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.ComboBox36.Name = "ComboBox36" : Me.ComboBox36.Location = New Point(150, 74) : Me.ComboBox36.Size = New Size(144, 20) : Me.ComboBox36.TabIndex = 89 : Me.ComboBox36.Tag = "CURB_PARKING_RATE" : Me.ComboBox36.LookUp = "CURB_PARKING" : Me.ComboBox36.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox1.Controls.Add(Me.ComboBox36)
        Me.Label78.Name = "Label78" : Me.Label78.Location = New Point(6, 101) : Me.Label78.Size = New Size(140, 18) : Me.Label78.TabIndex = 90 : Me.Label78.Text = "10. On-St Parking" : Me.Label78.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label78)
        Me.ComboBox33.Name = "ComboBox33" : Me.ComboBox33.Location = New Point(150, 98) : Me.ComboBox33.Size = New Size(144, 20) : Me.ComboBox33.TabIndex = 91 : Me.ComboBox33.Tag = "PARKING_CONVENIENCE_RATE" : Me.ComboBox33.LookUp = "ON_STREET_PARKING" : Me.ComboBox33.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox1.Controls.Add(Me.ComboBox33)
        Me.Label44.Name = "Label44" : Me.Label44.Location = New Point(6, 6) : Me.Label44.Size = New Size(288, 18) : Me.Label44.TabIndex = 92 : Me.Label44.Text = "11. Entrance to Lot" : Me.Label44.Font = New Font(Me.Label44.Font, FontStyle.Bold)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.Label48.Name = "Label48" : Me.Label48.Location = New Point(6, 29) : Me.Label48.Size = New Size(140, 18) : Me.Label48.TabIndex = 93 : Me.Label48.Text = "Front" : Me.Label48.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox10.Controls.Add(Me.Label48)
        Me.ComboBox34.Name = "ComboBox34" : Me.ComboBox34.Location = New Point(150, 26) : Me.ComboBox34.Size = New Size(144, 20) : Me.ComboBox34.TabIndex = 94 : Me.ComboBox34.Tag = "PARKING_ACCESS_FRONT_CODE" : Me.ComboBox34.LookUp = "YES_NO" : Me.ComboBox34.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox10.Controls.Add(Me.ComboBox34)
        Me.Label70.Name = "Label70" : Me.Label70.Location = New Point(6, 53) : Me.Label70.Size = New Size(140, 18) : Me.Label70.TabIndex = 95 : Me.Label70.Text = "Side" : Me.Label70.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.ComboBox31.Name = "ComboBox31" : Me.ComboBox31.Location = New Point(150, 50) : Me.ComboBox31.Size = New Size(144, 20) : Me.ComboBox31.TabIndex = 96 : Me.ComboBox31.Tag = "PARKING_ACCESS_SIDE_CODE" : Me.ComboBox31.LookUp = "YES_NO" : Me.ComboBox31.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox10.Controls.Add(Me.ComboBox31)
        Me.Label34.Name = "Label34" : Me.Label34.Location = New Point(6, 6) : Me.Label34.Size = New Size(288, 18) : Me.Label34.TabIndex = 97 : Me.Label34.Text = "12. Hours Open" : Me.Label34.Font = New Font(Me.Label34.Font, FontStyle.Bold)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.Label33.Name = "Label33" : Me.Label33.Location = New Point(6, 29) : Me.Label33.Size = New Size(140, 18) : Me.Label33.TabIndex = 98 : Me.Label33.Text = "Mon - Fri" : Me.Label33.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.TextBox13.Name = "TextBox13" : Me.TextBox13.Location = New Point(150, 26) : Me.TextBox13.Size = New Size(70, 20) : Me.TextBox13.TabIndex = 99 : Me.TextBox13.Tag = "#MON_FRI_HOURS" : Me.TextBox13.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox13)
        Me.Label25.Name = "Label25" : Me.Label25.Location = New Point(6, 53) : Me.Label25.Size = New Size(140, 18) : Me.Label25.TabIndex = 100 : Me.Label25.Text = "Saturday" : Me.Label25.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.TextBox14.Name = "TextBox14" : Me.TextBox14.Location = New Point(150, 50) : Me.TextBox14.Size = New Size(70, 20) : Me.TextBox14.TabIndex = 101 : Me.TextBox14.Tag = "#SAT_HOURS" : Me.TextBox14.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox14)
        Me.Label11.Name = "Label11" : Me.Label11.Location = New Point(6, 77) : Me.Label11.Size = New Size(140, 18) : Me.Label11.TabIndex = 102 : Me.Label11.Text = "Sunday" : Me.Label11.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label11)
        Me.TextBox15.Name = "TextBox15" : Me.TextBox15.Location = New Point(150, 74) : Me.TextBox15.Size = New Size(70, 20) : Me.TextBox15.TabIndex = 103 : Me.TextBox15.Tag = "#SUN_HOURS" : Me.TextBox15.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox15)
        Me.Label12.Name = "Label12" : Me.Label12.Location = New Point(6, 101) : Me.Label12.Size = New Size(140, 18) : Me.Label12.TabIndex = 104 : Me.Label12.Text = "Day Closed" : Me.Label12.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label12)
        Me.ComboBox32.Name = "ComboBox32" : Me.ComboBox32.Location = New Point(150, 98) : Me.ComboBox32.Size = New Size(144, 20) : Me.ComboBox32.TabIndex = 105 : Me.ComboBox32.Tag = "DAY_CLOSED_PER_WEEK" : Me.ComboBox32.LookUp = "DAY_CLOSED" : Me.ComboBox32.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox11.Controls.Add(Me.ComboBox32)
        Me.Label53.Name = "Label53" : Me.Label53.Location = New Point(6, 6) : Me.Label53.Size = New Size(288, 18) : Me.Label53.TabIndex = 106 : Me.Label53.Text = "13. No. of Registers" : Me.Label53.Font = New Font(Me.Label53.Font, FontStyle.Bold)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.Label52.Name = "Label52" : Me.Label52.Location = New Point(6, 29) : Me.Label52.Size = New Size(140, 18) : Me.Label52.TabIndex = 107 : Me.Label52.Text = "Regular" : Me.Label52.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.TextBox18.Name = "TextBox18" : Me.TextBox18.Location = New Point(150, 26) : Me.TextBox18.Size = New Size(70, 20) : Me.TextBox18.TabIndex = 108 : Me.TextBox18.Tag = "#REGULAR_REGISTER_CNT" : Me.TextBox18.TextAlign = HorizontalAlignment.Right
        Me.GroupBox7.Controls.Add(Me.TextBox18)
        Me.Label51.Name = "Label51" : Me.Label51.Location = New Point(6, 53) : Me.Label51.Size = New Size(140, 18) : Me.Label51.TabIndex = 109 : Me.Label51.Text = "Express" : Me.Label51.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.TextBox17.Name = "TextBox17" : Me.TextBox17.Location = New Point(150, 50) : Me.TextBox17.Size = New Size(70, 20) : Me.TextBox17.TabIndex = 110 : Me.TextBox17.Tag = "#EXPRESS_REGISTER_CNT" : Me.TextBox17.TextAlign = HorizontalAlignment.Right
        Me.GroupBox7.Controls.Add(Me.TextBox17)
        Me.Label65.Name = "Label65" : Me.Label65.Location = New Point(6, 6) : Me.Label65.Size = New Size(288, 18) : Me.Label65.TabIndex = 111 : Me.Label65.Text = "14. Special Fixtures" : Me.Label65.Font = New Font(Me.Label65.Font, FontStyle.Bold)
        Me.GroupBox16.Controls.Add(Me.Label65)
        Me.Label63.Name = "Label63" : Me.Label63.Location = New Point(6, 29) : Me.Label63.Size = New Size(140, 18) : Me.Label63.TabIndex = 112 : Me.Label63.Text = "No. of Freezer Doors" : Me.Label63.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.TextBox31.Name = "TextBox31" : Me.TextBox31.Location = New Point(150, 26) : Me.TextBox31.Size = New Size(70, 20) : Me.TextBox31.TabIndex = 113 : Me.TextBox31.Tag = "#FREEZER_DOOR_CNT" : Me.TextBox31.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.TextBox31)
        Me.Label60.Name = "Label60" : Me.Label60.Location = New Point(6, 53) : Me.Label60.Size = New Size(140, 18) : Me.Label60.TabIndex = 114 : Me.Label60.Text = "No. of Cooler Doors" : Me.Label60.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.TextBox32.Name = "TextBox32" : Me.TextBox32.Location = New Point(150, 50) : Me.TextBox32.Size = New Size(70, 20) : Me.TextBox32.TabIndex = 115 : Me.TextBox32.Tag = "#REFRIGERATOR_DOOR_CNT" : Me.TextBox32.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.TextBox32)
        Me.Label59.Name = "Label59" : Me.Label59.Location = New Point(6, 77) : Me.Label59.Size = New Size(140, 18) : Me.Label59.TabIndex = 116 : Me.Label59.Text = "Open Case Width (m)" : Me.Label59.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label59)
        Me.TextBox40.Name = "TextBox40" : Me.TextBox40.Location = New Point(150, 74) : Me.TextBox40.Size = New Size(70, 20) : Me.TextBox40.TabIndex = 117 : Me.TextBox40.Tag = "#OPEN_CASE_WIDTH" : Me.TextBox40.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.TextBox40)
        Me.Label87.Name = "Label87" : Me.Label87.Location = New Point(6, 6) : Me.Label87.Size = New Size(288, 18) : Me.Label87.TabIndex = 118 : Me.Label87.Text = "15. Fast Food (CVS Only)" : Me.Label87.Font = New Font(Me.Label87.Font, FontStyle.Bold)
        Me.GroupBox20.Controls.Add(Me.Label87)
        Me.Label90.Name = "Label90" : Me.Label90.Location = New Point(6, 29) : Me.Label90.Size = New Size(140, 18) : Me.Label90.TabIndex = 119 : Me.Label90.Text = "Mushi-Manju" : Me.Label90.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label90)
        Me.CheckBox23.Name = "CheckBox23" : Me.CheckBox23.Location = New Point(150, 28) : Me.CheckBox23.Size = New Size(18, 18) : Me.CheckBox23.TabIndex = 120 : Me.CheckBox23.Tag = "FF_MUSHI_MANJU" : Me.CheckBox23.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox23)
        Me.Label92.Name = "Label92" : Me.Label92.Location = New Point(6, 53) : Me.Label92.Size = New Size(140, 18) : Me.Label92.TabIndex = 121 : Me.Label92.Text = "Oden" : Me.Label92.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label92)
        Me.CheckBox24.Name = "CheckBox24" : Me.CheckBox24.Location = New Point(150, 52) : Me.CheckBox24.Size = New Size(18, 18) : Me.CheckBox24.TabIndex = 122 : Me.CheckBox24.Tag = "FF_ODEN" : Me.CheckBox24.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox24)
        Me.Label94.Name = "Label94" : Me.Label94.Location = New Point(6, 77) : Me.Label94.Size = New Size(140, 18) : Me.Label94.TabIndex = 123 : Me.Label94.Text = "Fried Chicken, Fries" : Me.Label94.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label94)
        Me.CheckBox26.Name = "CheckBox26" : Me.CheckBox26.Location = New Point(150, 76) : Me.CheckBox26.Size = New Size(18, 18) : Me.CheckBox26.TabIndex = 124 : Me.CheckBox26.Tag = "FF_FRIED_CHICKEN" : Me.CheckBox26.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox26)
        Me.Label91.Name = "Label91" : Me.Label91.Location = New Point(6, 101) : Me.Label91.Size = New Size(140, 18) : Me.Label91.TabIndex = 125 : Me.Label91.Text = "Cooked Noodles" : Me.Label91.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label91)
        Me.CheckBox27.Name = "CheckBox27" : Me.CheckBox27.Location = New Point(150, 100) : Me.CheckBox27.Size = New Size(18, 18) : Me.CheckBox27.TabIndex = 126 : Me.CheckBox27.Tag = "FF_NOODLES" : Me.CheckBox27.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox27)
        Me.Label108.Name = "Label108" : Me.Label108.Location = New Point(6, 125) : Me.Label108.Size = New Size(140, 18) : Me.Label108.TabIndex = 127 : Me.Label108.Text = "Fresh Baked Bread" : Me.Label108.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label108)
        Me.CheckBox1.Name = "CheckBox1" : Me.CheckBox1.Location = New Point(150, 124) : Me.CheckBox1.Size = New Size(18, 18) : Me.CheckBox1.TabIndex = 128 : Me.CheckBox1.Tag = "fresh_baked_bread_OFFR" : Me.CheckBox1.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox1)
        Me.Label113.Name = "Label113" : Me.Label113.Location = New Point(6, 149) : Me.Label113.Size = New Size(140, 18) : Me.Label113.TabIndex = 129 : Me.Label113.Text = "Lunch box" : Me.Label113.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label113)
        Me.CheckBox2.Name = "CheckBox2" : Me.CheckBox2.Location = New Point(150, 148) : Me.CheckBox2.Size = New Size(18, 18) : Me.CheckBox2.TabIndex = 130 : Me.CheckBox2.Tag = "fresh_Lunch_box_OFFR" : Me.CheckBox2.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox2)
        Me.Label112.Name = "Label112" : Me.Label112.Location = New Point(6, 173) : Me.Label112.Size = New Size(140, 18) : Me.Label112.TabIndex = 131 : Me.Label112.Text = "Rice Ball" : Me.Label112.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label112)
        Me.CheckBox3.Name = "CheckBox3" : Me.CheckBox3.Location = New Point(150, 172) : Me.CheckBox3.Size = New Size(18, 18) : Me.CheckBox3.TabIndex = 132 : Me.CheckBox3.Tag = "fresh_rice_ball_OFFR" : Me.CheckBox3.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox3)
        Me.Label107.Name = "Label107" : Me.Label107.Location = New Point(6, 197) : Me.Label107.Size = New Size(140, 18) : Me.Label107.TabIndex = 133 : Me.Label107.Text = "Fresh Brewed Coffee" : Me.Label107.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.TextBox36.Name = "TextBox36" : Me.TextBox36.Location = New Point(150, 194) : Me.TextBox36.Size = New Size(70, 20) : Me.TextBox36.TabIndex = 134 : Me.TextBox36.Tag = "#FRESH_BREWED_COFFEE_OFFR" : Me.TextBox36.TextAlign = HorizontalAlignment.Right
        Me.GroupBox20.Controls.Add(Me.TextBox36)
        Me.Label31.Name = "Label31" : Me.Label31.Location = New Point(6, 221) : Me.Label31.Size = New Size(140, 18) : Me.Label31.TabIndex = 135 : Me.Label31.Text = "Inside Seats" : Me.Label31.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label31)
        Me.TextBox37.Name = "TextBox37" : Me.TextBox37.Location = New Point(150, 218) : Me.TextBox37.Size = New Size(70, 20) : Me.TextBox37.TabIndex = 136 : Me.TextBox37.Tag = "#EAT_IN_SEATS" : Me.TextBox37.TextAlign = HorizontalAlignment.Right
        Me.GroupBox20.Controls.Add(Me.TextBox37)
        Me.Label17.Name = "Label17" : Me.Label17.Location = New Point(6, 245) : Me.Label17.Size = New Size(140, 18) : Me.Label17.TabIndex = 137 : Me.Label17.Text = "Hamburger" : Me.Label17.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label17)
        Me.CheckBox29.Name = "CheckBox29" : Me.CheckBox29.Location = New Point(150, 244) : Me.CheckBox29.Size = New Size(18, 18) : Me.CheckBox29.TabIndex = 138 : Me.CheckBox29.Tag = "FF_HAMBURGER" : Me.CheckBox29.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox29)
        Me.Label18.Name = "Label18" : Me.Label18.Location = New Point(6, 269) : Me.Label18.Size = New Size(140, 18) : Me.Label18.TabIndex = 139 : Me.Label18.Text = "Other Fast Food" : Me.Label18.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label18)
        Me.CheckBox12.Name = "CheckBox12" : Me.CheckBox12.Location = New Point(150, 268) : Me.CheckBox12.Size = New Size(18, 18) : Me.CheckBox12.TabIndex = 140 : Me.CheckBox12.Tag = "FF_OTHER" : Me.CheckBox12.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox12)
        Me.Label7.Name = "Label7" : Me.Label7.Location = New Point(6, 293) : Me.Label7.Size = New Size(140, 18) : Me.Label7.TabIndex = 141 : Me.Label7.Text = "Hot Chef" : Me.Label7.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label7)
        Me.CheckBox34.Name = "CheckBox34" : Me.CheckBox34.Location = New Point(150, 292) : Me.CheckBox34.Size = New Size(18, 18) : Me.CheckBox34.TabIndex = 142 : Me.CheckBox34.Tag = "FF_HOTCHEF" : Me.CheckBox34.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox34)
        Me.Label50.Name = "Label50" : Me.Label50.Location = New Point(6, 21) : Me.Label50.Size = New Size(140, 18) : Me.Label50.TabIndex = 143 : Me.Label50.Text = "Hot Chef Type" : Me.Label50.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8" : Me.ComboDORVANEX8.Location = New Point(150, 18) : Me.ComboDORVANEX8.Size = New Size(144, 20) : Me.ComboDORVANEX8.TabIndex = 144 : Me.ComboDORVANEX8.Tag = "HOTCHEF_TYPE" : Me.ComboDORVANEX8.LookUp = "HOTCHEF_TYPE" : Me.ComboDORVANEX8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox8.Controls.Add(Me.ComboDORVANEX8)
        Me.Label136.Name = "Label136" : Me.Label136.Location = New Point(6, 45) : Me.Label136.Size = New Size(140, 18) : Me.Label136.TabIndex = 145 : Me.Label136.Text = "Hot Chef Width (m)" : Me.Label136.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label136)
        Me.txtVol.Name = "txtVol" : Me.txtVol.Location = New Point(150, 42) : Me.txtVol.Size = New Size(70, 20) : Me.txtVol.TabIndex = 146 : Me.txtVol.Tag = "#HOTCHEF_WIDTH" : Me.txtVol.TextAlign = HorizontalAlignment.Right
        Me.GroupBox8.Controls.Add(Me.txtVol)
        Me.Label135.Name = "Label135" : Me.Label135.Location = New Point(6, 69) : Me.Label135.Size = New Size(140, 18) : Me.Label135.TabIndex = 147 : Me.Label135.Text = "Hot Chef Sales" : Me.Label135.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label135)
        Me.TextBox9.Name = "TextBox9" : Me.TextBox9.Location = New Point(150, 66) : Me.TextBox9.Size = New Size(70, 20) : Me.TextBox9.TabIndex = 148 : Me.TextBox9.Tag = "#HOTCHEF_SALES" : Me.TextBox9.TextAlign = HorizontalAlignment.Right
        Me.GroupBox8.Controls.Add(Me.TextBox9)
        Me.Label64.Name = "Label64" : Me.Label64.Location = New Point(6, 93) : Me.Label64.Size = New Size(140, 18) : Me.Label64.TabIndex = 149 : Me.Label64.Text = "Hot Chef Eat-in" : Me.Label64.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.CheckBox25.Name = "CheckBox25" : Me.CheckBox25.Location = New Point(150, 92) : Me.CheckBox25.Size = New Size(18, 18) : Me.CheckBox25.TabIndex = 150 : Me.CheckBox25.Tag = "HOTCHEF_EAT_IN" : Me.CheckBox25.Text = ""
        Me.GroupBox8.Controls.Add(Me.CheckBox25)
        Me.Label29.Name = "Label29" : Me.Label29.Location = New Point(6, 117) : Me.Label29.Size = New Size(140, 18) : Me.Label29.TabIndex = 151 : Me.Label29.Text = "Hot Chef Bakery" : Me.Label29.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.CheckBox28.Name = "CheckBox28" : Me.CheckBox28.Location = New Point(150, 116) : Me.CheckBox28.Size = New Size(18, 18) : Me.CheckBox28.TabIndex = 152 : Me.CheckBox28.Tag = "HOTCHEF_BAKERY" : Me.CheckBox28.Text = ""
        Me.GroupBox8.Controls.Add(Me.CheckBox28)
        Me.Label124.Name = "Label124" : Me.Label124.Location = New Point(316, 160) : Me.Label124.Size = New Size(288, 18) : Me.Label124.TabIndex = 153 : Me.Label124.Text = "16. Products Offered" : Me.Label124.Font = New Font(Me.Label124.Font, FontStyle.Bold)
        Me.TabPage2.Controls.Add(Me.Label124)
        Me.Label123.Name = "Label123" : Me.Label123.Location = New Point(316, 183) : Me.Label123.Size = New Size(140, 18) : Me.Label123.TabIndex = 154 : Me.Label123.Text = "Raw Noodles" : Me.Label123.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label123)
        Me.CheckBox10.Name = "CheckBox10" : Me.CheckBox10.Location = New Point(460, 182) : Me.CheckBox10.Size = New Size(18, 18) : Me.CheckBox10.TabIndex = 155 : Me.CheckBox10.Tag = "RAW_NOODLES_OFFR" : Me.CheckBox10.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.Label122.Name = "Label122" : Me.Label122.Location = New Point(316, 207) : Me.Label122.Size = New Size(140, 18) : Me.Label122.TabIndex = 156 : Me.Label122.Text = "Ice" : Me.Label122.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label122)
        Me.CheckBox14.Name = "CheckBox14" : Me.CheckBox14.Location = New Point(460, 206) : Me.CheckBox14.Size = New Size(18, 18) : Me.CheckBox14.TabIndex = 157 : Me.CheckBox14.Tag = "ICE_OFFR" : Me.CheckBox14.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox14)
        Me.Label121.Name = "Label121" : Me.Label121.Location = New Point(316, 231) : Me.Label121.Size = New Size(140, 18) : Me.Label121.TabIndex = 158 : Me.Label121.Text = "Ice Cream" : Me.Label121.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label121)
        Me.CheckBox15.Name = "CheckBox15" : Me.CheckBox15.Location = New Point(460, 230) : Me.CheckBox15.Size = New Size(18, 18) : Me.CheckBox15.TabIndex = 159 : Me.CheckBox15.Tag = "ICECREAM_OFFR" : Me.CheckBox15.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox15)
        Me.Label120.Name = "Label120" : Me.Label120.Location = New Point(316, 255) : Me.Label120.Size = New Size(140, 18) : Me.Label120.TabIndex = 160 : Me.Label120.Text = "Beverages, Water" : Me.Label120.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label120)
        Me.CheckBox16.Name = "CheckBox16" : Me.CheckBox16.Location = New Point(460, 254) : Me.CheckBox16.Size = New Size(18, 18) : Me.CheckBox16.TabIndex = 161 : Me.CheckBox16.Tag = "BEVERAGES_OFFR" : Me.CheckBox16.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.Label118.Name = "Label118" : Me.Label118.Location = New Point(316, 279) : Me.Label118.Size = New Size(140, 18) : Me.Label118.TabIndex = 162 : Me.Label118.Text = "Sweets" : Me.Label118.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label118)
        Me.CheckBox18.Name = "CheckBox18" : Me.CheckBox18.Location = New Point(460, 278) : Me.CheckBox18.Size = New Size(18, 18) : Me.CheckBox18.TabIndex = 163 : Me.CheckBox18.Tag = "SWEETS_OFFR" : Me.CheckBox18.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox18)
        Me.Label119.Name = "Label119" : Me.Label119.Location = New Point(316, 303) : Me.Label119.Size = New Size(140, 18) : Me.Label119.TabIndex = 164 : Me.Label119.Text = "Spices" : Me.Label119.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label119)
        Me.CheckBox19.Name = "CheckBox19" : Me.CheckBox19.Location = New Point(460, 302) : Me.CheckBox19.Size = New Size(18, 18) : Me.CheckBox19.TabIndex = 165 : Me.CheckBox19.Tag = "SPICES_OFFR" : Me.CheckBox19.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox19)
        Me.Label116.Name = "Label116" : Me.Label116.Location = New Point(316, 327) : Me.Label116.Size = New Size(140, 18) : Me.Label116.TabIndex = 166 : Me.Label116.Text = "Seaweeds" : Me.Label116.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label116)
        Me.CheckBox20.Name = "CheckBox20" : Me.CheckBox20.Location = New Point(460, 326) : Me.CheckBox20.Size = New Size(18, 18) : Me.CheckBox20.TabIndex = 167 : Me.CheckBox20.Tag = "SEAWEEDS_OFFR" : Me.CheckBox20.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox20)
        Me.Label115.Name = "Label115" : Me.Label115.Location = New Point(316, 351) : Me.Label115.Size = New Size(140, 18) : Me.Label115.TabIndex = 168 : Me.Label115.Text = "Luxury Goods" : Me.Label115.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label115)
        Me.CheckBox21.Name = "CheckBox21" : Me.CheckBox21.Location = New Point(460, 350) : Me.CheckBox21.Size = New Size(18, 18) : Me.CheckBox21.TabIndex = 169 : Me.CheckBox21.Tag = "LUXURY_GOODS_OFFR" : Me.CheckBox21.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox21)
        Me.Label1.Name = "Label1" : Me.Label1.Location = New Point(316, 375) : Me.Label1.Size = New Size(140, 18) : Me.Label1.TabIndex = 170 : Me.Label1.Text = "Dairy Products" : Me.Label1.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.CheckBox6.Name = "CheckBox6" : Me.CheckBox6.Location = New Point(460, 374) : Me.CheckBox6.Size = New Size(18, 18) : Me.CheckBox6.TabIndex = 171 : Me.CheckBox6.Tag = "DAIRY_OFFR" : Me.CheckBox6.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox6)
        Me.Label114.Name = "Label114" : Me.Label114.Location = New Point(316, 399) : Me.Label114.Size = New Size(140, 18) : Me.Label114.TabIndex = 172 : Me.Label114.Text = "Miscellaneous" : Me.Label114.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label114)
        Me.CheckBox22.Name = "CheckBox22" : Me.CheckBox22.Location = New Point(460, 398) : Me.CheckBox22.Size = New Size(18, 18) : Me.CheckBox22.TabIndex = 173 : Me.CheckBox22.Tag = "MISC_GOODS_OFFR" : Me.CheckBox22.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox22)
        Me.Label77.Name = "Label77" : Me.Label77.Location = New Point(316, 423) : Me.Label77.Size = New Size(140, 18) : Me.Label77.TabIndex = 174 : Me.Label77.Text = "Tobacco" : Me.Label77.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.CheckBox35.Name = "CheckBox35" : Me.CheckBox35.Location = New Point(460, 422) : Me.CheckBox35.Size = New Size(18, 18) : Me.CheckBox35.TabIndex = 175 : Me.CheckBox35.Tag = "LICENSE_TOBACCO" : Me.CheckBox35.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox35)
        Me.Label74.Name = "Label74" : Me.Label74.Location = New Point(316, 447) : Me.Label74.Size = New Size(140, 18) : Me.Label74.TabIndex = 176 : Me.Label74.Text = "Liquor" : Me.Label74.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.CheckBox36.Name = "CheckBox36" : Me.CheckBox36.Location = New Point(460, 446) : Me.CheckBox36.Size = New Size(18, 18) : Me.CheckBox36.TabIndex = 177 : Me.CheckBox36.Tag = "LICENSE_LIQUOR" : Me.CheckBox36.Text = ""
        Me.TabPage2.Controls.Add(Me.CheckBox36)
        Me.lblLicenseRice.Name = "lblLicenseRice" : Me.lblLicenseRice.Location = New Point(316, 471) : Me.lblLicenseRice.Size = New Size(140, 18) : Me.lblLicenseRice.TabIndex = 178 : Me.lblLicenseRice.Text = "Rice" : Me.lblLicenseRice.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.lblLicenseRice)
        Me.chbLicenseRice.Name = "chbLicenseRice" : Me.chbLicenseRice.Location = New Point(460, 470) : Me.chbLicenseRice.Size = New Size(18, 18) : Me.chbLicenseRice.TabIndex = 179 : Me.chbLicenseRice.Tag = "LICENSE_RICE" : Me.chbLicenseRice.Text = ""
        Me.TabPage2.Controls.Add(Me.chbLicenseRice)
        Me.Label86.Name = "Label86" : Me.Label86.Location = New Point(6, 6) : Me.Label86.Size = New Size(288, 18) : Me.Label86.TabIndex = 180 : Me.Label86.Text = "17. Product Lowest Prices" : Me.Label86.Font = New Font(Me.Label86.Font, FontStyle.Bold)
        Me.GroupBox19.Controls.Add(Me.Label86)
        Me.Label84.Name = "Label84" : Me.Label84.Location = New Point(6, 29) : Me.Label84.Size = New Size(140, 18) : Me.Label84.TabIndex = 181 : Me.Label84.Text = "Egg" : Me.Label84.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label84)
        Me.TextBox38.Name = "TextBox38" : Me.TextBox38.Location = New Point(150, 26) : Me.TextBox38.Size = New Size(70, 20) : Me.TextBox38.TabIndex = 182 : Me.TextBox38.Tag = "#PRICE_EGG" : Me.TextBox38.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox38)
        Me.Label83.Name = "Label83" : Me.Label83.Location = New Point(6, 53) : Me.Label83.Size = New Size(140, 18) : Me.Label83.TabIndex = 183 : Me.Label83.Text = "Milk" : Me.Label83.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label83)
        Me.TextBox71.Name = "TextBox71" : Me.TextBox71.Location = New Point(150, 50) : Me.TextBox71.Size = New Size(70, 20) : Me.TextBox71.TabIndex = 184 : Me.TextBox71.Tag = "#PRICE_MILK" : Me.TextBox71.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox71)
        Me.Label81.Name = "Label81" : Me.Label81.Location = New Point(6, 77) : Me.Label81.Size = New Size(140, 18) : Me.Label81.TabIndex = 185 : Me.Label81.Text = "Sliced Bread" : Me.Label81.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label81)
        Me.TextBox57.Name = "TextBox57" : Me.TextBox57.Location = New Point(150, 74) : Me.TextBox57.Size = New Size(70, 20) : Me.TextBox57.TabIndex = 186 : Me.TextBox57.Tag = "#PRICE_BREAD" : Me.TextBox57.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox57)
        Me.Label80.Name = "Label80" : Me.Label80.Location = New Point(6, 101) : Me.Label80.Size = New Size(140, 18) : Me.Label80.TabIndex = 187 : Me.Label80.Text = "Rice - 10 Kil" : Me.Label80.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label80)
        Me.TextBox61.Name = "TextBox61" : Me.TextBox61.Location = New Point(150, 98) : Me.TextBox61.Size = New Size(70, 20) : Me.TextBox61.TabIndex = 188 : Me.TextBox61.Tag = "#PRICE_RICE" : Me.TextBox61.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox61)
        Me.Label15.Name = "Label15" : Me.Label15.Location = New Point(6, 125) : Me.Label15.Size = New Size(140, 18) : Me.Label15.TabIndex = 189 : Me.Label15.Text = "500ml Plastic Bottle Tea" : Me.Label15.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label15)
        Me.TextBox62.Name = "TextBox62" : Me.TextBox62.Location = New Point(150, 122) : Me.TextBox62.Size = New Size(70, 20) : Me.TextBox62.TabIndex = 190 : Me.TextBox62.Tag = "#PLASTIC_BOTTLE_TEA" : Me.TextBox62.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox62)
        Me.Label36.Name = "Label36" : Me.Label36.Location = New Point(6, 149) : Me.Label36.Size = New Size(140, 18) : Me.Label36.TabIndex = 191 : Me.Label36.Text = "Happo-shu" : Me.Label36.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label36)
        Me.TextBox16.Name = "TextBox16" : Me.TextBox16.Location = New Point(150, 146) : Me.TextBox16.Size = New Size(70, 20) : Me.TextBox16.TabIndex = 192 : Me.TextBox16.Tag = "#PRICE_HAPPO_SHU" : Me.TextBox16.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox16)
        Me.Label73.Name = "Label73" : Me.Label73.Location = New Point(6, 6) : Me.Label73.Size = New Size(288, 18) : Me.Label73.TabIndex = 193 : Me.Label73.Text = "18. Special Services" : Me.Label73.Font = New Font(Me.Label73.Font, FontStyle.Bold)
        Me.GroupBox17.Controls.Add(Me.Label73)
        Me.Label72.Name = "Label72" : Me.Label72.Location = New Point(6, 29) : Me.Label72.Size = New Size(140, 18) : Me.Label72.TabIndex = 194 : Me.Label72.Text = "Multimedia Station" : Me.Label72.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label72)
        Me.CheckBox30.Name = "CheckBox30" : Me.CheckBox30.Location = New Point(150, 28) : Me.CheckBox30.Size = New Size(18, 18) : Me.CheckBox30.TabIndex = 195 : Me.CheckBox30.Tag = "MULTIMEDIA_STATION_OFFR" : Me.CheckBox30.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox30)
        Me.Label71.Name = "Label71" : Me.Label71.Location = New Point(6, 53) : Me.Label71.Size = New Size(140, 18) : Me.Label71.TabIndex = 196 : Me.Label71.Text = "Utility Payment" : Me.Label71.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label71)
        Me.CheckBox31.Name = "CheckBox31" : Me.CheckBox31.Location = New Point(150, 52) : Me.CheckBox31.Size = New Size(18, 18) : Me.CheckBox31.TabIndex = 197 : Me.CheckBox31.Tag = "UTILITY_PMT_OFFR" : Me.CheckBox31.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox31)
        Me.Label67.Name = "Label67" : Me.Label67.Location = New Point(6, 77) : Me.Label67.Size = New Size(140, 18) : Me.Label67.TabIndex = 198 : Me.Label67.Text = "ATM" : Me.Label67.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label67)
        Me.CheckBox32.Name = "CheckBox32" : Me.CheckBox32.Location = New Point(150, 76) : Me.CheckBox32.Size = New Size(18, 18) : Me.CheckBox32.TabIndex = 199 : Me.CheckBox32.Tag = "ATM_OFFR" : Me.CheckBox32.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox32)
        Me.Label66.Name = "Label66" : Me.Label66.Location = New Point(6, 101) : Me.Label66.Size = New Size(140, 18) : Me.Label66.TabIndex = 200 : Me.Label66.Text = "Mailbox" : Me.Label66.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.CheckBox33.Name = "CheckBox33" : Me.CheckBox33.Location = New Point(150, 100) : Me.CheckBox33.Size = New Size(18, 18) : Me.CheckBox33.TabIndex = 201 : Me.CheckBox33.Tag = "MAILBOX_OFFR" : Me.CheckBox33.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox33)
        Me.Label106.Name = "Label106" : Me.Label106.Location = New Point(6, 125) : Me.Label106.Size = New Size(140, 18) : Me.Label106.TabIndex = 202 : Me.Label106.Text = "Service Ticket Sales" : Me.Label106.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label106)
        Me.CheckBox13.Name = "CheckBox13" : Me.CheckBox13.Location = New Point(150, 124) : Me.CheckBox13.Size = New Size(18, 18) : Me.CheckBox13.TabIndex = 203 : Me.CheckBox13.Tag = "service_ticket_sales" : Me.CheckBox13.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox13)
        Me.Label85.Name = "Label85" : Me.Label85.Location = New Point(622, 362) : Me.Label85.Size = New Size(288, 18) : Me.Label85.TabIndex = 204 : Me.Label85.Text = "19. Sales" : Me.Label85.Font = New Font(Me.Label85.Font, FontStyle.Bold)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.Label49.Name = "Label49" : Me.Label49.Location = New Point(622, 385) : Me.Label49.Size = New Size(140, 18) : Me.Label49.TabIndex = 205 : Me.Label49.Text = "Sales Area (sq m)" : Me.Label49.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TextBox30.Name = "TextBox30" : Me.TextBox30.Location = New Point(766, 382) : Me.TextBox30.Size = New Size(70, 20) : Me.TextBox30.TabIndex = 206 : Me.TextBox30.Tag = "#SALES_AREA_SIZE" : Me.TextBox30.TextAlign = HorizontalAlignment.Right
        Me.TabPage2.Controls.Add(Me.TextBox30)
        Me.Label30.Name = "Label30" : Me.Label30.Location = New Point(622, 409) : Me.Label30.Size = New Size(140, 18) : Me.Label30.TabIndex = 207 : Me.Label30.Text = "Sales" : Me.Label30.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TextBox6.Name = "TextBox6" : Me.TextBox6.Location = New Point(766, 406) : Me.TextBox6.Size = New Size(70, 20) : Me.TextBox6.TabIndex = 208 : Me.TextBox6.Tag = "#P1_VOL" : Me.TextBox6.TextAlign = HorizontalAlignment.Right
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.Label37.Name = "Label37" : Me.Label37.Location = New Point(622, 433) : Me.Label37.Size = New Size(140, 18) : Me.Label37.TabIndex = 209 : Me.Label37.Text = "Sales Last Year" : Me.Label37.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TextBox11.Name = "TextBox11" : Me.TextBox11.Location = New Point(766, 430) : Me.TextBox11.Size = New Size(70, 20) : Me.TextBox11.TabIndex = 210 : Me.TextBox11.Tag = "#SALES_LAST_YEAR" : Me.TextBox11.TextAlign = HorizontalAlignment.Right
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.Label28.Name = "Label28" : Me.Label28.Location = New Point(6, 21) : Me.Label28.Size = New Size(140, 18) : Me.Label28.TabIndex = 211 : Me.Label28.Text = "Pedestrians" : Me.Label28.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label28)
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17" : Me.ComboDORVANEX17.Location = New Point(150, 18) : Me.ComboDORVANEX17.Size = New Size(144, 20) : Me.ComboDORVANEX17.TabIndex = 212 : Me.ComboDORVANEX17.Tag = "PEDESTRIAN_TRAFFIC" : Me.ComboDORVANEX17.LookUp = "PEDESTRIAN_TRAFFIC" : Me.ComboDORVANEX17.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX17)
        Me.Label98.Name = "Label98" : Me.Label98.Location = New Point(622, 526) : Me.Label98.Size = New Size(288, 18) : Me.Label98.TabIndex = 213 : Me.Label98.Text = "21. Outlet Proximity To:" : Me.Label98.Font = New Font(Me.Label98.Font, FontStyle.Bold)
        Me.TabPage2.Controls.Add(Me.Label98)
        Me.Label99.Name = "Label99" : Me.Label99.Location = New Point(622, 549) : Me.Label99.Size = New Size(140, 18) : Me.Label99.TabIndex = 214 : Me.Label99.Text = "Subway / Jr / Private Rail" : Me.Label99.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.ComboBox30.Name = "ComboBox30" : Me.ComboBox30.Location = New Point(766, 546) : Me.ComboBox30.Size = New Size(144, 20) : Me.ComboBox30.TabIndex = 215 : Me.ComboBox30.Tag = "PROX_SUBWAY_RAIL_RATE" : Me.ComboBox30.LookUp = "PROXIMITY" : Me.ComboBox30.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage2.Controls.Add(Me.ComboBox30)
        Me.Label100.Name = "Label100" : Me.Label100.Location = New Point(622, 573) : Me.Label100.Size = New Size(140, 18) : Me.Label100.TabIndex = 216 : Me.Label100.Text = "School (not Elem / Mid)" : Me.Label100.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.ComboBox29.Name = "ComboBox29" : Me.ComboBox29.Location = New Point(766, 570) : Me.ComboBox29.Size = New Size(144, 20) : Me.ComboBox29.TabIndex = 217 : Me.ComboBox29.Tag = "PROXIMITY_SCHOOLS_RATE" : Me.ComboBox29.LookUp = "PROXIMITY" : Me.ComboBox29.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage2.Controls.Add(Me.ComboBox29)
        Me.Label96.Name = "Label96" : Me.Label96.Location = New Point(622, 597) : Me.Label96.Size = New Size(140, 18) : Me.Label96.TabIndex = 218 : Me.Label96.Text = "Major Parking Facility" : Me.Label96.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.ComboDORVANEX21.Name = "ComboDORVANEX21" : Me.ComboDORVANEX21.Location = New Point(766, 594) : Me.ComboDORVANEX21.Size = New Size(144, 20) : Me.ComboDORVANEX21.TabIndex = 219 : Me.ComboDORVANEX21.Tag = "PROXIMITY_MAJOR_PARKING_RATE" : Me.ComboDORVANEX21.LookUp = "PROXIMITY" : Me.ComboDORVANEX21.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX21)
        Me.Label97.Name = "Label97" : Me.Label97.Location = New Point(622, 621) : Me.Label97.Size = New Size(140, 18) : Me.Label97.TabIndex = 220 : Me.Label97.Text = "Other" : Me.Label97.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.ComboDORVANEX19.Name = "ComboDORVANEX19" : Me.ComboDORVANEX19.Location = New Point(766, 618) : Me.ComboDORVANEX19.Size = New Size(144, 20) : Me.ComboDORVANEX19.TabIndex = 221 : Me.ComboDORVANEX19.Tag = "PROXIMITY_OTHER_RATE" : Me.ComboDORVANEX19.LookUp = "PROXIMITY" : Me.ComboDORVANEX19.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX19)
        Me.Label32.Name = "Label32" : Me.Label32.Location = New Point(6, 21) : Me.Label32.Size = New Size(140, 18) : Me.Label32.TabIndex = 222 : Me.Label32.Text = "Height" : Me.Label32.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox18.Controls.Add(Me.Label32)
        Me.ComboDORVANEX25.Name = "ComboDORVANEX25" : Me.ComboDORVANEX25.Location = New Point(150, 18) : Me.ComboDORVANEX25.Size = New Size(144, 20) : Me.ComboDORVANEX25.TabIndex = 223 : Me.ComboDORVANEX25.Tag = "GONDOLA_HEIGHT" : Me.ComboDORVANEX25.LookUp = "GONDOLA_HEIGHT" : Me.ComboDORVANEX25.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX25)
        Me.Label128.Name = "Label128" : Me.Label128.Location = New Point(928, 64) : Me.Label128.Size = New Size(288, 18) : Me.Label128.TabIndex = 224 : Me.Label128.Text = "22. Survey" : Me.Label128.Font = New Font(Me.Label128.Font, FontStyle.Bold)
        Me.TabPage2.Controls.Add(Me.Label128)
        Me.Label82.Name = "Label82" : Me.Label82.Location = New Point(928, 87) : Me.Label82.Size = New Size(140, 18) : Me.Label82.TabIndex = 225 : Me.Label82.Text = "Surveyor" : Me.Label82.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TextBox26.Name = "TextBox26" : Me.TextBox26.Location = New Point(1072, 84) : Me.TextBox26.Size = New Size(144, 20) : Me.TextBox26.TabIndex = 226 : Me.TextBox26.Tag = "SURVEYOR"
        Me.TabPage2.Controls.Add(Me.TextBox26)
        Me.Label130.Name = "Label130" : Me.Label130.Location = New Point(928, 111) : Me.Label130.Size = New Size(140, 18) : Me.Label130.TabIndex = 227 : Me.Label130.Text = "Decay curve" : Me.Label130.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage2.Controls.Add(Me.Label130)
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3" : Me.ComboDORVANEX3.Location = New Point(1072, 108) : Me.ComboDORVANEX3.Size = New Size(144, 20) : Me.ComboDORVANEX3.TabIndex = 228 : Me.ComboDORVANEX3.Tag = "CI_CURVE" : Me.ComboDORVANEX3.LookUp = "CI_CURVE" : Me.ComboDORVANEX3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX3)
        Me.Label62.Name = "Label62" : Me.Label62.Location = New Point(6, 21) : Me.Label62.Size = New Size(140, 18) : Me.Label62.TabIndex = 229 : Me.Label62.Text = "Room Temp Liquors" : Me.Label62.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label62)
        Me.ComboBox2.Name = "ComboBox2" : Me.ComboBox2.Location = New Point(150, 18) : Me.ComboBox2.Size = New Size(144, 20) : Me.ComboBox2.TabIndex = 230 : Me.ComboBox2.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS" : Me.ComboBox2.LookUp = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS" : Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox2)
        Me.Label56.Name = "Label56" : Me.Label56.Location = New Point(6, 45) : Me.Label56.Size = New Size(140, 18) : Me.Label56.TabIndex = 231 : Me.Label56.Text = "Produce" : Me.Label56.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label56)
        Me.ComboBox6.Name = "ComboBox6" : Me.ComboBox6.Location = New Point(150, 42) : Me.ComboBox6.Size = New Size(144, 20) : Me.ComboBox6.TabIndex = 232 : Me.ComboBox6.Tag = "GONDOLA_SIZE_PRODUCE" : Me.ComboBox6.LookUp = "GONDOLA_SIZE_PRODUCE" : Me.ComboBox6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox6)
        Me.Label142.Name = "Label142" : Me.Label142.Location = New Point(6, 69) : Me.Label142.Size = New Size(140, 18) : Me.Label142.TabIndex = 233 : Me.Label142.Text = "Chilled Drinks" : Me.Label142.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label142)
        Me.ComboBox5.Name = "ComboBox5" : Me.ComboBox5.Location = New Point(150, 66) : Me.ComboBox5.Size = New Size(144, 20) : Me.ComboBox5.TabIndex = 234 : Me.ComboBox5.Tag = "GONDOLA_SIZE_CHILLED_BEVERAGES" : Me.ComboBox5.LookUp = "GONDOLA_SIZE_CHILLED_BEVERAGES" : Me.ComboBox5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox5)
        Me.Label58.Name = "Label58" : Me.Label58.Location = New Point(6, 93) : Me.Label58.Size = New Size(140, 18) : Me.Label58.TabIndex = 235 : Me.Label58.Text = "Bread" : Me.Label58.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label58)
        Me.ComboBox10.Name = "ComboBox10" : Me.ComboBox10.Location = New Point(150, 90) : Me.ComboBox10.Size = New Size(144, 20) : Me.ComboBox10.TabIndex = 236 : Me.ComboBox10.Tag = "GONDOLA_SIZE_BREAD" : Me.ComboBox10.LookUp = "GONDOLA_SIZE_BREAD" : Me.ComboBox10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox10)
        Me.Label26.Name = "Label26" : Me.Label26.Location = New Point(6, 117) : Me.Label26.Size = New Size(140, 18) : Me.Label26.TabIndex = 237 : Me.Label26.Text = "Fresh Fish" : Me.Label26.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.ComboBox9.Name = "ComboBox9" : Me.ComboBox9.Location = New Point(150, 114) : Me.ComboBox9.Size = New Size(144, 20) : Me.ComboBox9.TabIndex = 238 : Me.ComboBox9.Tag = "GONDOLA_SIZE_FRESH_FISH" : Me.ComboBox9.LookUp = "GONDOLA_SIZE_FRESH_FISH" : Me.ComboBox9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox9)
        Me.Label132.Name = "Label132" : Me.Label132.Location = New Point(6, 141) : Me.Label132.Size = New Size(140, 18) : Me.Label132.TabIndex = 239 : Me.Label132.Text = "Fresh Meat" : Me.Label132.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label132)
        Me.ComboBox8.Name = "ComboBox8" : Me.ComboBox8.Location = New Point(150, 138) : Me.ComboBox8.Size = New Size(144, 20) : Me.ComboBox8.TabIndex = 240 : Me.ComboBox8.Tag = "GONDOLA_SIZE_FRESH_MEAT" : Me.ComboBox8.LookUp = "GONDOLA_SIZE_FRESH_MEAT" : Me.ComboBox8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox8)
        Me.Label140.Name = "Label140" : Me.Label140.Location = New Point(6, 165) : Me.Label140.Size = New Size(140, 18) : Me.Label140.TabIndex = 241 : Me.Label140.Text = "Deli" : Me.Label140.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label140)
        Me.ComboBox7.Name = "ComboBox7" : Me.ComboBox7.Location = New Point(150, 162) : Me.ComboBox7.Size = New Size(144, 20) : Me.ComboBox7.TabIndex = 242 : Me.ComboBox7.Tag = "GONDOLA_SIZE_DELI" : Me.ComboBox7.LookUp = "GONDOLA_SIZE_DELI" : Me.ComboBox7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox7)
        Me.Label35.Name = "Label35" : Me.Label35.Location = New Point(6, 189) : Me.Label35.Size = New Size(140, 18) : Me.Label35.TabIndex = 243 : Me.Label35.Text = "Frozen Foods" : Me.Label35.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label35)
        Me.ComboBox4.Name = "ComboBox4" : Me.ComboBox4.Location = New Point(150, 186) : Me.ComboBox4.Size = New Size(144, 20) : Me.ComboBox4.TabIndex = 244 : Me.ComboBox4.Tag = "FROZEN_FOODS_DOORS" : Me.ComboBox4.LookUp = "FROZEN_FOODS_DOORS" : Me.ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox4)
        Me.Label43.Name = "Label43" : Me.Label43.Location = New Point(6, 213) : Me.Label43.Size = New Size(140, 18) : Me.Label43.TabIndex = 245 : Me.Label43.Text = "Cooked Noodles" : Me.Label43.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.ComboBox3.Name = "ComboBox3" : Me.ComboBox3.Location = New Point(150, 210) : Me.ComboBox3.Size = New Size(144, 20) : Me.ComboBox3.TabIndex = 246 : Me.ComboBox3.Tag = "GONDOLA_SIZE_COOKED_NOODLES" : Me.ComboBox3.LookUp = "GONDOLA_SIZE_COOKED_NOODLES" : Me.ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox3)
        Me.Label139.Name = "Label139" : Me.Label139.Location = New Point(6, 237) : Me.Label139.Size = New Size(140, 18) : Me.Label139.TabIndex = 247 : Me.Label139.Text = "Bento" : Me.Label139.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label139)
        Me.ComboBox15.Name = "ComboBox15" : Me.ComboBox15.Location = New Point(150, 234) : Me.ComboBox15.Size = New Size(144, 20) : Me.ComboBox15.TabIndex = 248 : Me.ComboBox15.Tag = "GONDOLA_SIZE_BENTO" : Me.ComboBox15.LookUp = "GONDOLA_SIZE_BENTO" : Me.ComboBox15.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox15)
        Me.Label133.Name = "Label133" : Me.Label133.Location = New Point(6, 261) : Me.Label133.Size = New Size(140, 18) : Me.Label133.TabIndex = 249 : Me.Label133.Text = "Dairy" : Me.Label133.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label133)
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7" : Me.ComboDORVANEX7.Location = New Point(150, 258) : Me.ComboDORVANEX7.Size = New Size(144, 20) : Me.ComboDORVANEX7.TabIndex = 250 : Me.ComboDORVANEX7.Tag = "GONDOLA_SIZE_DAIRY" : Me.ComboDORVANEX7.LookUp = "GONDOLA_SIZE_DAIRY" : Me.ComboDORVANEX7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX7)
        Me.Label38.Name = "Label38" : Me.Label38.Location = New Point(10, 316) : Me.Label38.Size = New Size(288, 18) : Me.Label38.TabIndex = 251 : Me.Label38.Text = "24. Store Ratings" : Me.Label38.Font = New Font(Me.Label38.Font, FontStyle.Bold)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.Label117.Name = "Label117" : Me.Label117.Location = New Point(10, 339) : Me.Label117.Size = New Size(140, 18) : Me.Label117.TabIndex = 252 : Me.Label117.Text = "Accessibility" : Me.Label117.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label117)
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2" : Me.ComboDORVANEX2.Location = New Point(154, 336) : Me.ComboDORVANEX2.Size = New Size(144, 20) : Me.ComboDORVANEX2.TabIndex = 253 : Me.ComboDORVANEX2.Tag = "ACC_RATE" : Me.ComboDORVANEX2.LookUp = "DORVANEX_RATING" : Me.ComboDORVANEX2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX2)
        Me.Label129.Name = "Label129" : Me.Label129.Location = New Point(10, 363) : Me.Label129.Size = New Size(140, 18) : Me.Label129.TabIndex = 254 : Me.Label129.Text = "Visibility" : Me.Label129.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label129)
        Me.ComboBox13.Name = "ComboBox13" : Me.ComboBox13.Location = New Point(154, 360) : Me.ComboBox13.Size = New Size(144, 20) : Me.ComboBox13.TabIndex = 255 : Me.ComboBox13.Tag = "VIS_RATE" : Me.ComboBox13.LookUp = "DORVANEX_RATING" : Me.ComboBox13.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboBox13)
        Me.Label125.Name = "Label125" : Me.Label125.Location = New Point(10, 387) : Me.Label125.Size = New Size(140, 18) : Me.Label125.TabIndex = 256 : Me.Label125.Text = "Building Appearance" : Me.Label125.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label125)
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5" : Me.ComboDORVANEX5.Location = New Point(154, 384) : Me.ComboDORVANEX5.Size = New Size(144, 20) : Me.ComboDORVANEX5.TabIndex = 257 : Me.ComboDORVANEX5.Tag = "BUILDING_APPEARANCE_RATE" : Me.ComboDORVANEX5.LookUp = "DORVANEX_RATING" : Me.ComboDORVANEX5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX5)
        Me.Label126.Name = "Label126" : Me.Label126.Location = New Point(10, 411) : Me.Label126.Size = New Size(140, 18) : Me.Label126.TabIndex = 258 : Me.Label126.Text = "Store Cleanness" : Me.Label126.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label126)
        Me.ComboBox18.Name = "ComboBox18" : Me.ComboBox18.Location = New Point(154, 408) : Me.ComboBox18.Size = New Size(144, 20) : Me.ComboBox18.TabIndex = 259 : Me.ComboBox18.Tag = "CLEANNESS_RATE" : Me.ComboBox18.LookUp = "RATING_3" : Me.ComboBox18.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboBox18)
        Me.Label127.Name = "Label127" : Me.Label127.Location = New Point(10, 435) : Me.Label127.Size = New Size(140, 18) : Me.Label127.TabIndex = 260 : Me.Label127.Text = "Apparatus" : Me.Label127.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label127)
        Me.ComboBox19.Name = "ComboBox19" : Me.ComboBox19.Location = New Point(154, 432) : Me.ComboBox19.Size = New Size(144, 20) : Me.ComboBox19.TabIndex = 261 : Me.ComboBox19.Tag = "APPARATUS_UTENSIL_RATE" : Me.ComboBox19.LookUp = "RATING_3" : Me.ComboBox19.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.Label131.Name = "Label131" : Me.Label131.Location = New Point(10, 459) : Me.Label131.Size = New Size(140, 18) : Me.Label131.TabIndex = 262 : Me.Label131.Text = "Clerk Service Rating" : Me.Label131.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label131)
        Me.ComboBox16.Name = "ComboBox16" : Me.ComboBox16.Location = New Point(154, 456) : Me.ComboBox16.Size = New Size(144, 20) : Me.ComboBox16.TabIndex = 263 : Me.ComboBox16.Tag = "CLERK_SERVICE_RATE" : Me.ComboBox16.LookUp = "RATING_3" : Me.ComboBox16.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboBox16)
        Me.Label101.Name = "Label101" : Me.Label101.Location = New Point(10, 483) : Me.Label101.Size = New Size(140, 18) : Me.Label101.TabIndex = 264 : Me.Label101.Text = "Price Card Display" : Me.Label101.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label101)
        Me.ComboBox17.Name = "ComboBox17" : Me.ComboBox17.Location = New Point(154, 480) : Me.ComboBox17.Size = New Size(144, 20) : Me.ComboBox17.TabIndex = 265 : Me.ComboBox17.Tag = "PRICE_CARD_DISPLAY_RATE" : Me.ComboBox17.LookUp = "RATING_3" : Me.ComboBox17.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboBox17)
        Me.Label102.Name = "Label102" : Me.Label102.Location = New Point(10, 507) : Me.Label102.Size = New Size(140, 18) : Me.Label102.TabIndex = 266 : Me.Label102.Text = "Neatness of Item" : Me.Label102.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4" : Me.ComboDORVANEX4.Location = New Point(154, 504) : Me.ComboDORVANEX4.Size = New Size(144, 20) : Me.ComboDORVANEX4.TabIndex = 267 : Me.ComboDORVANEX4.Tag = "NEATNESS_OF_ITEM_DISPLAY_RATE" : Me.ComboDORVANEX4.LookUp = "RATING_3" : Me.ComboDORVANEX4.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX4)
        Me.Label95.Name = "Label95" : Me.Label95.Location = New Point(10, 531) : Me.Label95.Size = New Size(140, 18) : Me.Label95.TabIndex = 268 : Me.Label95.Text = "Out of Stock" : Me.Label95.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label95)
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13" : Me.ComboDORVANEX13.Location = New Point(154, 528) : Me.ComboDORVANEX13.Size = New Size(144, 20) : Me.ComboDORVANEX13.TabIndex = 269 : Me.ComboDORVANEX13.Tag = "OUT_OF_STOCK_RATING" : Me.ComboDORVANEX13.LookUp = "RATING_3" : Me.ComboDORVANEX13.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX13)
        Me.Label21.Name = "Label21" : Me.Label21.Location = New Point(10, 555) : Me.Label21.Size = New Size(140, 18) : Me.Label21.TabIndex = 270 : Me.Label21.Text = "Inside Promotion" : Me.Label21.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12" : Me.ComboDORVANEX12.Location = New Point(154, 552) : Me.ComboDORVANEX12.Size = New Size(144, 20) : Me.ComboDORVANEX12.TabIndex = 271 : Me.ComboDORVANEX12.Tag = "INSIDE_PROMO_MERCH_RATE" : Me.ComboDORVANEX12.LookUp = "RATING_3" : Me.ComboDORVANEX12.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX12)
        Me.Label141.Name = "Label141" : Me.Label141.Location = New Point(10, 579) : Me.Label141.Size = New Size(140, 18) : Me.Label141.TabIndex = 272 : Me.Label141.Text = "Toilets Cleanness" : Me.Label141.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label141)
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11" : Me.ComboDORVANEX11.Location = New Point(154, 576) : Me.ComboDORVANEX11.Size = New Size(144, 20) : Me.ComboDORVANEX11.TabIndex = 273 : Me.ComboDORVANEX11.Tag = "TOILETS_CLEANNES_RATE" : Me.ComboDORVANEX11.LookUp = "RATING_3" : Me.ComboDORVANEX11.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX11)
        Me.Label55.Name = "Label55" : Me.Label55.Location = New Point(10, 603) : Me.Label55.Size = New Size(140, 18) : Me.Label55.TabIndex = 274 : Me.Label55.Text = "Bread Products" : Me.Label55.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6" : Me.ComboDORVANEX6.Location = New Point(154, 600) : Me.ComboDORVANEX6.Size = New Size(144, 20) : Me.ComboDORVANEX6.TabIndex = 275 : Me.ComboDORVANEX6.Tag = "BREAD_PRODUCTS_RATE" : Me.ComboDORVANEX6.LookUp = "RATING_3" : Me.ComboDORVANEX6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX6)
        Me.Label40.Name = "Label40" : Me.Label40.Location = New Point(316, 22) : Me.Label40.Size = New Size(288, 18) : Me.Label40.TabIndex = 276 : Me.Label40.Text = "C-Store Profile" : Me.Label40.Font = New Font(Me.Label40.Font, FontStyle.Bold)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.Label47.Name = "Label47" : Me.Label47.Location = New Point(316, 45) : Me.Label47.Size = New Size(140, 18) : Me.Label47.TabIndex = 277 : Me.Label47.Text = "C-Store Type" : Me.Label47.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14" : Me.ComboDORVANEX14.Location = New Point(460, 42) : Me.ComboDORVANEX14.Size = New Size(144, 20) : Me.ComboDORVANEX14.TabIndex = 278 : Me.ComboDORVANEX14.Tag = "CST_STORE_TYPE" : Me.ComboDORVANEX14.LookUp = "CST_STORE_TYPE" : Me.ComboDORVANEX14.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX14)
        Me.Label134.Name = "Label134" : Me.Label134.Location = New Point(316, 69) : Me.Label134.Size = New Size(140, 18) : Me.Label134.TabIndex = 279 : Me.Label134.Text = "Type of Location" : Me.Label134.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label134)
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16" : Me.ComboDORVANEX16.Location = New Point(460, 66) : Me.ComboDORVANEX16.Size = New Size(144, 20) : Me.ComboDORVANEX16.TabIndex = 280 : Me.ComboDORVANEX16.Tag = "TYPE_LOCATION" : Me.ComboDORVANEX16.LookUp = "TYPE_LOCATION" : Me.ComboDORVANEX16.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX16)
        Me.Label137.Name = "Label137" : Me.Label137.Location = New Point(316, 93) : Me.Label137.Size = New Size(140, 18) : Me.Label137.TabIndex = 281 : Me.Label137.Text = "Inside Appearance" : Me.Label137.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label137)
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18" : Me.ComboDORVANEX18.Location = New Point(460, 90) : Me.ComboDORVANEX18.Size = New Size(144, 20) : Me.ComboDORVANEX18.TabIndex = 282 : Me.ComboDORVANEX18.Tag = "CST_INSIDE_APPEARANCE" : Me.ComboDORVANEX18.LookUp = "CST_RATE" : Me.ComboDORVANEX18.DropDownStyle = ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX18)
        Me.Label42.Name = "Label42" : Me.Label42.Location = New Point(316, 144) : Me.Label42.Size = New Size(288, 18) : Me.Label42.TabIndex = 283 : Me.Label42.Text = "25. Comments" : Me.Label42.Font = New Font(Me.Label42.Font, FontStyle.Bold)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.Label24.Name = "Label24" : Me.Label24.Location = New Point(316, 167) : Me.Label24.Size = New Size(140, 18) : Me.Label24.TabIndex = 284 : Me.Label24.Text = "25. Comments" : Me.Label24.TextAlign = ContentAlignment.MiddleLeft
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TextBox2.Name = "TextBox2" : Me.TextBox2.Location = New Point(460, 164) : Me.TextBox2.Size = New Size(144, 20) : Me.TextBox2.TabIndex = 285 : Me.TextBox2.Tag = "COMMENT_TXT"
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious" : Me.butDORVANEXPrevious.Text = "Previous" : Me.butDORVANEXPrevious.Location = New Point(1068, 1) : Me.butDORVANEXPrevious.Size = New Size(80, 22) : Me.butDORVANEXPrevious.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.butDORVANEXNext.Name = "butDORVANEXNext" : Me.butDORVANEXNext.Text = "Next" : Me.butDORVANEXNext.Location = New Point(1152, 1) : Me.butDORVANEXNext.Size = New Size(80, 22) : Me.butDORVANEXNext.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New Size(1238, 805)
        Me.Name = "frmJP_Analyzer" : Me.Text = "Store Attributes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
