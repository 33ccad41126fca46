' Laid out like its sibling designers (frmJP_Survey, frmGasLatNew2planner): every control the
' form declares, on the parents its code walks, with the Tags, lookups and captions of the JP store attributes.
Partial Class frmOnePAGER_JP
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtBox_Comments = New System.Windows.Forms.TextBox()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBoxEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboDORVANEX1 = New ComboDORVANEX()
        Me.ComboDORVANEX15 = New ComboDORVANEX()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.cboEX_KANJI_BRAND = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New ComboDORVANEX()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New ComboDORVANEX()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New ComboDORVANEX()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtStore = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboBox10 = New ComboDORVANEX()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New ComboDORVANEX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX19 = New ComboDORVANEX()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New ComboDORVANEX()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New ComboDORVANEX()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New ComboDORVANEX()
        Me.ComboBox3 = New ComboDORVANEX()
        Me.Label23 = New System.Windows.Forms.Label()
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX2 = New ComboDORVANEX()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.ComboBox13 = New ComboDORVANEX()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX16 = New ComboDORVANEX()
        Me.Label67 = New System.Windows.Forms.Label()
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
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX21 = New ComboDORVANEX()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX13 = New ComboDORVANEX()
        Me.ComboDORVANEX12 = New ComboDORVANEX()
        Me.ComboDORVANEX11 = New ComboDORVANEX()
        Me.ComboDORVANEX10 = New ComboDORVANEX()
        Me.ComboDORVANEX9 = New ComboDORVANEX()
        Me.ComboDORVANEX8 = New ComboDORVANEX()
        Me.ComboDORVANEX7 = New ComboDORVANEX()
        Me.ComboDORVANEX6 = New ComboDORVANEX()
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
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX3 = New ComboDORVANEX()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CuadroDeTexto1 = New CuadroDeTexto()
        Me.CuadroDeTexto2 = New CuadroDeTexto()
        Me.CuadroDeTexto3 = New CuadroDeTexto()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TextBox17 = New CuadroDeTexto()
        Me.TextBox18 = New CuadroDeTexto()
        Me.CuadroDeTexto4 = New CuadroDeTexto()
        Me.CuadroDeTexto5 = New CuadroDeTexto()
        Me.CuadroDeTexto6 = New CuadroDeTexto()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.cboDates = New ComboDORVANEX()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CuadroDeTexto8 = New CuadroDeTexto()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX5 = New ComboDORVANEX()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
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
        Me.Label135 = New System.Windows.Forms.Label()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX18 = New ComboDORVANEX()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX17 = New ComboDORVANEX()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New ComboDORVANEX()
        Me.ComboBox19 = New ComboDORVANEX()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New ComboDORVANEX()
        Me.ComboBox17 = New ComboDORVANEX()
        Me.Label73 = New System.Windows.Forms.Label()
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
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        ' Strips, menus and the error grid.
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1" : Me.FileToolStripMenuItem1.Text = "Print"
        Me.PrintToolStripMenuItem1.Name = "PrintToolStripMenuItem1" : Me.PrintToolStripMenuItem1.Text = "Print Preview"
        Me.PageSetupToolStripMenuItem1.Name = "PageSetupToolStripMenuItem1" : Me.PageSetupToolStripMenuItem1.Text = "Page Setup"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1" : Me.ToolStripDropDownButton1.Text = "File"
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New ToolStripItem() {Me.FileToolStripMenuItem1, Me.PrintToolStripMenuItem1, Me.PageSetupToolStripMenuItem1})
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "Compare" : Me.ToolStripButton1.ToolTipText = "Compare with history"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2" : Me.ToolStripButton2.Text = "Copy" : Me.ToolStripButton2.ToolTipText = "Copy the page to the clipboard"
        Me.ToolStripComboBoxEx1.Name = "ToolStripComboBoxEx1" : Me.ToolStripComboBoxEx1.Visible = False
        Me.ToolStripButton3.Name = "ToolStripButton3" : Me.ToolStripButton3.Text = "Previous" : Me.ToolStripButton3.Visible = False
        Me.ToolStripButton4.Name = "ToolStripButton4" : Me.ToolStripButton4.Text = "Next" : Me.ToolStripButton4.Visible = False
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Items.AddRange(New ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripComboBoxEx1, Me.ToolStripButton3, Me.ToolStripButton4})
        Me.Panel1.Name = "Panel1" : Me.Panel1.Dock = DockStyle.Fill : Me.Panel1.AutoScroll = True : Me.Panel1.BackColor = Color.White
        Me.PrintDialog1.Document = Me.PrintDocument1 : Me.PrintPreviewDialog1.Document = Me.PrintDocument1 : Me.PageSetupDialog1.Document = Me.PrintDocument1
        ' The attribute pages: each group box holds a label and its field per row; Tag names the column (# number, plain text), LookUp the LK group.
        Me.GroupBox1.Name = "GroupBox1" : Me.GroupBox1.Location = New Point(4, 756) : Me.GroupBox1.Size = New Size(262, 110) : Me.GroupBox1.Text = "8. Parking Information" : Me.GroupBox1.TabIndex = 1
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.GroupBox6.Name = "GroupBox6" : Me.GroupBox6.Location = New Point(4, 682) : Me.GroupBox6.Size = New Size(262, 70) : Me.GroupBox6.Text = "" : Me.GroupBox6.TabIndex = 2
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Location = New Point(4, 368) : Me.GroupBox2.Size = New Size(262, 44) : Me.GroupBox2.Text = "2. Type Operation" : Me.GroupBox2.TabIndex = 3
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Location = New Point(4, 508) : Me.GroupBox3.Size = New Size(262, 44) : Me.GroupBox3.Text = "4. Type of Business" : Me.GroupBox3.TabIndex = 4
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.GroupBox11.Name = "GroupBox11" : Me.GroupBox11.Location = New Point(270, 4) : Me.GroupBox11.Size = New Size(262, 114) : Me.GroupBox11.Text = "" : Me.GroupBox11.TabIndex = 5
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.GroupBox15.Name = "GroupBox15" : Me.GroupBox15.Location = New Point(536, 188) : Me.GroupBox15.Size = New Size(262, 194) : Me.GroupBox15.Text = "20. Pedestrian Traffic" : Me.GroupBox15.TabIndex = 6
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.GroupBox20.Name = "GroupBox20" : Me.GroupBox20.Location = New Point(270, 292) : Me.GroupBox20.Size = New Size(262, 576) : Me.GroupBox20.Text = "" : Me.GroupBox20.TabIndex = 7
        Me.Panel1.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Name = "GroupBox19" : Me.GroupBox19.Location = New Point(270, 872) : Me.GroupBox19.Size = New Size(262, 114) : Me.GroupBox19.Text = "" : Me.GroupBox19.TabIndex = 8
        Me.Panel1.Controls.Add(Me.GroupBox19)
        Me.GroupBox17.Name = "GroupBox17" : Me.GroupBox17.Location = New Point(536, 4) : Me.GroupBox17.Size = New Size(262, 180) : Me.GroupBox17.Text = "" : Me.GroupBox17.TabIndex = 9
        Me.Panel1.Controls.Add(Me.GroupBox17)
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Location = New Point(4, 416) : Me.GroupBox5.Size = New Size(262, 88) : Me.GroupBox5.Text = "3. Street Type" : Me.GroupBox5.TabIndex = 10
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Location = New Point(4, 556) : Me.GroupBox4.Size = New Size(262, 70) : Me.GroupBox4.Text = "" : Me.GroupBox4.TabIndex = 11
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.GroupBox7.Name = "GroupBox7" : Me.GroupBox7.Location = New Point(4, 4) : Me.GroupBox7.Size = New Size(262, 308) : Me.GroupBox7.Text = "Store" : Me.GroupBox7.TabIndex = 12
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.GroupBox8.Name = "GroupBox8" : Me.GroupBox8.Location = New Point(270, 122) : Me.GroupBox8.Size = New Size(262, 70) : Me.GroupBox8.Text = "" : Me.GroupBox8.TabIndex = 13
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.GroupBox12.Name = "GroupBox12" : Me.GroupBox12.Location = New Point(536, 386) : Me.GroupBox12.Size = New Size(262, 506) : Me.GroupBox12.Text = "23. Display Size" : Me.GroupBox12.TabIndex = 14
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.GroupBox9.Name = "GroupBox9" : Me.GroupBox9.Location = New Point(4, 630) : Me.GroupBox9.Size = New Size(262, 48) : Me.GroupBox9.Text = "" : Me.GroupBox9.TabIndex = 15
        Me.Panel1.Controls.Add(Me.GroupBox9)
        Me.GroupBox14.Name = "GroupBox14" : Me.GroupBox14.Location = New Point(4, 316) : Me.GroupBox14.Size = New Size(262, 48) : Me.GroupBox14.Text = "" : Me.GroupBox14.TabIndex = 16
        Me.Panel1.Controls.Add(Me.GroupBox14)
        Me.GroupBox10.Name = "GroupBox10" : Me.GroupBox10.Location = New Point(4, 870) : Me.GroupBox10.Size = New Size(262, 70) : Me.GroupBox10.Text = "" : Me.GroupBox10.TabIndex = 17
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.GroupBox16.Name = "GroupBox16" : Me.GroupBox16.Location = New Point(270, 196) : Me.GroupBox16.Size = New Size(262, 92) : Me.GroupBox16.Text = "" : Me.GroupBox16.TabIndex = 18
        Me.Panel1.Controls.Add(Me.GroupBox16)
        Me.Label110.Name = "Label110" : Me.Label110.Location = New Point(6, 21) : Me.Label110.Size = New Size(118, 16) : Me.Label110.TabIndex = 19 : Me.Label110.Text = "Store ID" : Me.Label110.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label110)
        Me.txtStore.Name = "txtStore" : Me.txtStore.Location = New Point(126, 18) : Me.txtStore.Size = New Size(60, 18) : Me.txtStore.TabIndex = 20 : Me.txtStore.Tag = "#OUTL_ID" : Me.txtStore.TextAlign = HorizontalAlignment.Right
        Me.GroupBox7.Controls.Add(Me.txtStore)
        Me.Label8.Name = "Label8" : Me.Label8.Location = New Point(6, 43) : Me.Label8.Size = New Size(118, 16) : Me.Label8.TabIndex = 21 : Me.Label8.Text = "Store Name" : Me.Label8.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.TextBox8.Name = "TextBox8" : Me.TextBox8.Location = New Point(126, 40) : Me.TextBox8.Size = New Size(130, 18) : Me.TextBox8.TabIndex = 22 : Me.TextBox8.Tag = "OUTL_NAME"
        Me.GroupBox7.Controls.Add(Me.TextBox8)
        Me.Label20.Name = "Label20" : Me.Label20.Location = New Point(6, 65) : Me.Label20.Size = New Size(118, 16) : Me.Label20.TabIndex = 23 : Me.Label20.Text = "CVS Brand" : Me.Label20.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.cboCVSBrand.Name = "cboCVSBrand" : Me.cboCVSBrand.Location = New Point(126, 62) : Me.cboCVSBrand.Size = New Size(130, 18) : Me.cboCVSBrand.TabIndex = 24 : Me.cboCVSBrand.Tag = "P1_BR_NAME"
        Me.GroupBox7.Controls.Add(Me.cboCVSBrand)
        Me.Label14.Name = "Label14" : Me.Label14.Location = New Point(6, 87) : Me.Label14.Size = New Size(118, 16) : Me.Label14.TabIndex = 25 : Me.Label14.Text = "Japanese Brand" : Me.Label14.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND" : Me.cboEX_KANJI_BRAND.Location = New Point(126, 84) : Me.cboEX_KANJI_BRAND.Size = New Size(130, 18) : Me.cboEX_KANJI_BRAND.TabIndex = 26 : Me.cboEX_KANJI_BRAND.Tag = "EX_KANJI_BRAND"
        Me.GroupBox7.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.Label109.Name = "Label109" : Me.Label109.Location = New Point(6, 109) : Me.Label109.Size = New Size(118, 16) : Me.Label109.TabIndex = 27 : Me.Label109.Text = "Address Kanji" : Me.Label109.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label109)
        Me.TextBox5.Name = "TextBox5" : Me.TextBox5.Location = New Point(126, 106) : Me.TextBox5.Size = New Size(130, 18) : Me.TextBox5.TabIndex = 28 : Me.TextBox5.Tag = "ADDRESS_1"
        Me.GroupBox7.Controls.Add(Me.TextBox5)
        Me.Label10.Name = "Label10" : Me.Label10.Location = New Point(6, 131) : Me.Label10.Size = New Size(118, 16) : Me.Label10.TabIndex = 29 : Me.Label10.Text = "Address Kanji 2" : Me.Label10.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.TextBox1.Name = "TextBox1" : Me.TextBox1.Location = New Point(126, 128) : Me.TextBox1.Size = New Size(130, 18) : Me.TextBox1.TabIndex = 30 : Me.TextBox1.Tag = "ADDRESS_2"
        Me.GroupBox7.Controls.Add(Me.TextBox1)
        Me.Label46.Name = "Label46" : Me.Label46.Location = New Point(6, 153) : Me.Label46.Size = New Size(118, 16) : Me.Label46.TabIndex = 31 : Me.Label46.Text = "Address Kana" : Me.Label46.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.TextBox4.Name = "TextBox4" : Me.TextBox4.Location = New Point(126, 150) : Me.TextBox4.Size = New Size(130, 18) : Me.TextBox4.TabIndex = 32 : Me.TextBox4.Tag = "ADDRESS_KANA_1"
        Me.GroupBox7.Controls.Add(Me.TextBox4)
        Me.Label21.Name = "Label21" : Me.Label21.Location = New Point(6, 175) : Me.Label21.Size = New Size(118, 16) : Me.Label21.TabIndex = 33 : Me.Label21.Text = "Address Kana 2" : Me.Label21.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.TextBox3.Name = "TextBox3" : Me.TextBox3.Location = New Point(126, 172) : Me.TextBox3.Size = New Size(130, 18) : Me.TextBox3.TabIndex = 34 : Me.TextBox3.Tag = "ADDRESS_KANA_2"
        Me.GroupBox7.Controls.Add(Me.TextBox3)
        Me.Label9.Name = "Label9" : Me.Label9.Location = New Point(6, 197) : Me.Label9.Size = New Size(118, 16) : Me.Label9.TabIndex = 35 : Me.Label9.Text = "Latitude" : Me.Label9.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.TextBox7.Name = "TextBox7" : Me.TextBox7.Location = New Point(126, 194) : Me.TextBox7.Size = New Size(60, 18) : Me.TextBox7.TabIndex = 36 : Me.TextBox7.Tag = "#LATY_NUM" : Me.TextBox7.TextAlign = HorizontalAlignment.Right
        Me.GroupBox7.Controls.Add(Me.TextBox7)
        Me.Label4.Name = "Label4" : Me.Label4.Location = New Point(6, 219) : Me.Label4.Size = New Size(118, 16) : Me.Label4.TabIndex = 37 : Me.Label4.Text = "Longitude" : Me.Label4.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.TextBox9.Name = "TextBox9" : Me.TextBox9.Location = New Point(126, 216) : Me.TextBox9.Size = New Size(60, 18) : Me.TextBox9.TabIndex = 38 : Me.TextBox9.Tag = "#LONX_NUM" : Me.TextBox9.TextAlign = HorizontalAlignment.Right
        Me.GroupBox7.Controls.Add(Me.TextBox9)
        Me.Label22.Name = "Label22" : Me.Label22.Location = New Point(6, 241) : Me.Label22.Size = New Size(118, 16) : Me.Label22.TabIndex = 39 : Me.Label22.Text = "Region" : Me.Label22.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.ComboBox1.Name = "ComboBox1" : Me.ComboBox1.Location = New Point(126, 238) : Me.ComboBox1.Size = New Size(130, 18) : Me.ComboBox1.TabIndex = 40 : Me.ComboBox1.Tag = "REGION"
        Me.GroupBox7.Controls.Add(Me.ComboBox1)
        Me.Label19.Name = "Label19" : Me.Label19.Location = New Point(6, 263) : Me.Label19.Size = New Size(118, 16) : Me.Label19.TabIndex = 41 : Me.Label19.Text = "Client Store" : Me.Label19.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.CheckBox29.Name = "CheckBox29" : Me.CheckBox29.Location = New Point(126, 262) : Me.CheckBox29.Size = New Size(18, 18) : Me.CheckBox29.TabIndex = 42 : Me.CheckBox29.Tag = "CLNT_OUTL_ANS" : Me.CheckBox29.Text = ""
        Me.GroupBox7.Controls.Add(Me.CheckBox29)
        Me.Label82.Name = "Label82" : Me.Label82.Location = New Point(6, 285) : Me.Label82.Size = New Size(118, 16) : Me.Label82.TabIndex = 43 : Me.Label82.Text = "Compare with date" : Me.Label82.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.cboDates.Name = "cboDates" : Me.cboDates.Location = New Point(126, 282) : Me.cboDates.Size = New Size(130, 18) : Me.cboDates.TabIndex = 44 : Me.cboDates.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox7.Controls.Add(Me.cboDates)
        Me.Label27.Name = "Label27" : Me.Label27.Location = New Point(6, 4) : Me.Label27.Size = New Size(250, 16) : Me.Label27.TabIndex = 45 : Me.Label27.Text = "1. New, Closed, Rehabed" : Me.Label27.Font = New Font(Me.Label27.Font, FontStyle.Bold)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.Label12.Name = "Label12" : Me.Label12.Location = New Point(6, 25) : Me.Label12.Size = New Size(118, 16) : Me.Label12.TabIndex = 46 : Me.Label12.Text = "Status" : Me.Label12.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1" : Me.ComboDORVANEX1.Location = New Point(126, 22) : Me.ComboDORVANEX1.Size = New Size(130, 18) : Me.ComboDORVANEX1.TabIndex = 47 : Me.ComboDORVANEX1.Tag = "NEW_ALTER_CLOSE_LK" : Me.ComboDORVANEX1.LookUp = "NEW_ALTER_CLOSE" : Me.ComboDORVANEX1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox14.Controls.Add(Me.ComboDORVANEX1)
        Me.Label17.Name = "Label17" : Me.Label17.Location = New Point(6, 21) : Me.Label17.Size = New Size(118, 16) : Me.Label17.TabIndex = 48 : Me.Label17.Text = "Operation" : Me.Label17.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15" : Me.ComboDORVANEX15.Location = New Point(126, 18) : Me.ComboDORVANEX15.Size = New Size(130, 18) : Me.ComboDORVANEX15.TabIndex = 49 : Me.ComboDORVANEX15.Tag = "TYPE_OF_OPERATION" : Me.ComboDORVANEX15.LookUp = "TYPE_OF_OPERATION" : Me.ComboDORVANEX15.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX15)
        Me.Label18.Name = "Label18" : Me.Label18.Location = New Point(6, 21) : Me.Label18.Size = New Size(118, 16) : Me.Label18.TabIndex = 50 : Me.Label18.Text = "Street Type" : Me.Label18.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.ComboBox2.Name = "ComboBox2" : Me.ComboBox2.Location = New Point(126, 18) : Me.ComboBox2.Size = New Size(130, 18) : Me.ComboBox2.TabIndex = 51 : Me.ComboBox2.Tag = "STREET_TYPE_LK" : Me.ComboBox2.LookUp = "STREET_TYPE" : Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.Label50.Name = "Label50" : Me.Label50.Location = New Point(6, 43) : Me.Label50.Size = New Size(118, 16) : Me.Label50.TabIndex = 52 : Me.Label50.Text = "Front Street Traffic" : Me.Label50.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.ComboBox16.Name = "ComboBox16" : Me.ComboBox16.Location = New Point(126, 40) : Me.ComboBox16.Size = New Size(130, 18) : Me.ComboBox16.TabIndex = 53 : Me.ComboBox16.Tag = "PRI_TRAF_LK" : Me.ComboBox16.LookUp = "TRAFFIC" : Me.ComboBox16.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboBox16)
        Me.Label16.Name = "Label16" : Me.Label16.Location = New Point(6, 65) : Me.Label16.Size = New Size(118, 16) : Me.Label16.TabIndex = 54 : Me.Label16.Text = "Side Street Traffic" : Me.Label16.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.ComboBox17.Name = "ComboBox17" : Me.ComboBox17.Location = New Point(126, 62) : Me.ComboBox17.Size = New Size(130, 18) : Me.ComboBox17.TabIndex = 55 : Me.ComboBox17.Tag = "SEC_TRAF_LK" : Me.ComboBox17.LookUp = "TRAFFIC" : Me.ComboBox17.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox5.Controls.Add(Me.ComboBox17)
        Me.Label111.Name = "Label111" : Me.Label111.Location = New Point(6, 21) : Me.Label111.Size = New Size(118, 16) : Me.Label111.TabIndex = 56 : Me.Label111.Text = "Business" : Me.Label111.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox3.Controls.Add(Me.Label111)
        Me.ComboBox6.Name = "ComboBox6" : Me.ComboBox6.Location = New Point(126, 18) : Me.ComboBox6.Size = New Size(130, 18) : Me.ComboBox6.TabIndex = 57 : Me.ComboBox6.Tag = "TYPE_BUSINESS_LK" : Me.ComboBox6.LookUp = "TYPE_BUSINESS" : Me.ComboBox6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox3.Controls.Add(Me.ComboBox6)
        Me.Label68.Name = "Label68" : Me.Label68.Location = New Point(6, 4) : Me.Label68.Size = New Size(250, 16) : Me.Label68.TabIndex = 58 : Me.Label68.Text = "5. Number of Lanes" : Me.Label68.Font = New Font(Me.Label68.Font, FontStyle.Bold)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.Label23.Name = "Label23" : Me.Label23.Location = New Point(6, 25) : Me.Label23.Size = New Size(118, 16) : Me.Label23.TabIndex = 59 : Me.Label23.Text = "Front" : Me.Label23.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.ComboBox5.Name = "ComboBox5" : Me.ComboBox5.Location = New Point(126, 22) : Me.ComboBox5.Size = New Size(130, 18) : Me.ComboBox5.TabIndex = 60 : Me.ComboBox5.Tag = "FRONT_STREET_LANE_CNT" : Me.ComboBox5.LookUp = "LANES" : Me.ComboBox5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.Label5.Name = "Label5" : Me.Label5.Location = New Point(6, 47) : Me.Label5.Size = New Size(118, 16) : Me.Label5.TabIndex = 61 : Me.Label5.Text = "Side" : Me.Label5.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.ComboBox10.Name = "ComboBox10" : Me.ComboBox10.Location = New Point(126, 44) : Me.ComboBox10.Size = New Size(130, 18) : Me.ComboBox10.TabIndex = 62 : Me.ComboBox10.Tag = "SIDE_STREET_LANE_CNT" : Me.ComboBox10.LookUp = "LANES" : Me.ComboBox10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox4.Controls.Add(Me.ComboBox10)
        Me.Label41.Name = "Label41" : Me.Label41.Location = New Point(6, 4) : Me.Label41.Size = New Size(250, 16) : Me.Label41.TabIndex = 63 : Me.Label41.Text = "6. Location" : Me.Label41.Font = New Font(Me.Label41.Font, FontStyle.Bold)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.Label105.Name = "Label105" : Me.Label105.Location = New Point(6, 25) : Me.Label105.Size = New Size(118, 16) : Me.Label105.TabIndex = 64 : Me.Label105.Text = "Location" : Me.Label105.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox9.Controls.Add(Me.Label105)
        Me.ComboBox9.Name = "ComboBox9" : Me.ComboBox9.Location = New Point(126, 22) : Me.ComboBox9.Size = New Size(130, 18) : Me.ComboBox9.TabIndex = 65 : Me.ComboBox9.Tag = "LOCATION" : Me.ComboBox9.LookUp = "LOCATION" : Me.ComboBox9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox9.Controls.Add(Me.ComboBox9)
        Me.Label6.Name = "Label6" : Me.Label6.Location = New Point(6, 4) : Me.Label6.Size = New Size(250, 16) : Me.Label6.TabIndex = 66 : Me.Label6.Text = "7. Lot Size" : Me.Label6.Font = New Font(Me.Label6.Font, FontStyle.Bold)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.Label75.Name = "Label75" : Me.Label75.Location = New Point(6, 25) : Me.Label75.Size = New Size(118, 16) : Me.Label75.TabIndex = 67 : Me.Label75.Text = "Front" : Me.Label75.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.ComboDORVANEX19.Name = "ComboDORVANEX19" : Me.ComboDORVANEX19.Location = New Point(126, 22) : Me.ComboDORVANEX19.Size = New Size(130, 18) : Me.ComboDORVANEX19.TabIndex = 68 : Me.ComboDORVANEX19.Tag = "LOT_FRONT_RANGE_LK" : Me.ComboDORVANEX19.LookUp = "LOT_RANGE" : Me.ComboDORVANEX19.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox6.Controls.Add(Me.ComboDORVANEX19)
        Me.Label2.Name = "Label2" : Me.Label2.Location = New Point(6, 47) : Me.Label2.Size = New Size(118, 16) : Me.Label2.TabIndex = 69 : Me.Label2.Text = "Depth" : Me.Label2.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.ComboBox8.Name = "ComboBox8" : Me.ComboBox8.Location = New Point(126, 44) : Me.ComboBox8.Size = New Size(130, 18) : Me.ComboBox8.TabIndex = 70 : Me.ComboBox8.Tag = "LOT_DEPTH_RANGE_LK" : Me.ComboBox8.LookUp = "LOT_RANGE" : Me.ComboBox8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox6.Controls.Add(Me.ComboBox8)
        Me.Label76.Name = "Label76" : Me.Label76.Location = New Point(6, 21) : Me.Label76.Size = New Size(118, 16) : Me.Label76.TabIndex = 71 : Me.Label76.Text = "No. Entrances" : Me.Label76.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.TextBox43.Name = "TextBox43" : Me.TextBox43.Location = New Point(126, 18) : Me.TextBox43.Size = New Size(60, 18) : Me.TextBox43.TabIndex = 72 : Me.TextBox43.Tag = "#PARKING_ENTRANCES_CNT" : Me.TextBox43.TextAlign = HorizontalAlignment.Right
        Me.GroupBox1.Controls.Add(Me.TextBox43)
        Me.Label54.Name = "Label54" : Me.Label54.Location = New Point(6, 43) : Me.Label54.Size = New Size(118, 16) : Me.Label54.TabIndex = 73 : Me.Label54.Text = "No of Parking" : Me.Label54.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.TextBox42.Name = "TextBox42" : Me.TextBox42.Location = New Point(126, 40) : Me.TextBox42.Size = New Size(60, 18) : Me.TextBox42.TabIndex = 74 : Me.TextBox42.Tag = "#DEDICATED_PARKING_CNT" : Me.TextBox42.TextAlign = HorizontalAlignment.Right
        Me.GroupBox1.Controls.Add(Me.TextBox42)
        Me.Label39.Name = "Label39" : Me.Label39.Location = New Point(6, 65) : Me.Label39.Size = New Size(118, 16) : Me.Label39.TabIndex = 75 : Me.Label39.Text = "9. Parking Convenience" : Me.Label39.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.ComboBox7.Name = "ComboBox7" : Me.ComboBox7.Location = New Point(126, 62) : Me.ComboBox7.Size = New Size(130, 18) : Me.ComboBox7.TabIndex = 76 : Me.ComboBox7.Tag = "CURB_PARKING_RATE" : Me.ComboBox7.LookUp = "CURB_PARKING" : Me.ComboBox7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox1.Controls.Add(Me.ComboBox7)
        Me.Label78.Name = "Label78" : Me.Label78.Location = New Point(6, 87) : Me.Label78.Size = New Size(118, 16) : Me.Label78.TabIndex = 77 : Me.Label78.Text = "10. On-St Parking" : Me.Label78.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.Label78)
        Me.ComboBox4.Name = "ComboBox4" : Me.ComboBox4.Location = New Point(126, 84) : Me.ComboBox4.Size = New Size(130, 18) : Me.ComboBox4.TabIndex = 78 : Me.ComboBox4.Tag = "PARKING_CONVENIENCE_RATE" : Me.ComboBox4.LookUp = "ON_STREET_PARKING" : Me.ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.Label44.Name = "Label44" : Me.Label44.Location = New Point(6, 4) : Me.Label44.Size = New Size(250, 16) : Me.Label44.TabIndex = 79 : Me.Label44.Text = "11. Entrance to Lot" : Me.Label44.Font = New Font(Me.Label44.Font, FontStyle.Bold)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.Label48.Name = "Label48" : Me.Label48.Location = New Point(6, 25) : Me.Label48.Size = New Size(118, 16) : Me.Label48.TabIndex = 80 : Me.Label48.Text = "Front" : Me.Label48.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox10.Controls.Add(Me.Label48)
        Me.ComboBox3.Name = "ComboBox3" : Me.ComboBox3.Location = New Point(126, 22) : Me.ComboBox3.Size = New Size(130, 18) : Me.ComboBox3.TabIndex = 81 : Me.ComboBox3.Tag = "PARKING_ACCESS_FRONT_CODE" : Me.ComboBox3.LookUp = "YES_NO" : Me.ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox10.Controls.Add(Me.ComboBox3)
        Me.Label70.Name = "Label70" : Me.Label70.Location = New Point(6, 47) : Me.Label70.Size = New Size(118, 16) : Me.Label70.TabIndex = 82 : Me.Label70.Text = "Side" : Me.Label70.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.ComboBox15.Name = "ComboBox15" : Me.ComboBox15.Location = New Point(126, 44) : Me.ComboBox15.Size = New Size(130, 18) : Me.ComboBox15.TabIndex = 83 : Me.ComboBox15.Tag = "PARKING_ACCESS_SIDE_CODE" : Me.ComboBox15.LookUp = "YES_NO" : Me.ComboBox15.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox10.Controls.Add(Me.ComboBox15)
        Me.Label34.Name = "Label34" : Me.Label34.Location = New Point(6, 4) : Me.Label34.Size = New Size(250, 16) : Me.Label34.TabIndex = 84 : Me.Label34.Text = "12. Hours Open" : Me.Label34.Font = New Font(Me.Label34.Font, FontStyle.Bold)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.Label33.Name = "Label33" : Me.Label33.Location = New Point(6, 25) : Me.Label33.Size = New Size(118, 16) : Me.Label33.TabIndex = 85 : Me.Label33.Text = "Mon - Fri" : Me.Label33.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.TextBox40.Name = "TextBox40" : Me.TextBox40.Location = New Point(126, 22) : Me.TextBox40.Size = New Size(60, 18) : Me.TextBox40.TabIndex = 86 : Me.TextBox40.Tag = "#MON_FRI_HOURS" : Me.TextBox40.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox40)
        Me.Label25.Name = "Label25" : Me.Label25.Location = New Point(6, 47) : Me.Label25.Size = New Size(118, 16) : Me.Label25.TabIndex = 87 : Me.Label25.Text = "Saturday" : Me.Label25.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.TextBox36.Name = "TextBox36" : Me.TextBox36.Location = New Point(126, 44) : Me.TextBox36.Size = New Size(60, 18) : Me.TextBox36.TabIndex = 88 : Me.TextBox36.Tag = "#SAT_HOURS" : Me.TextBox36.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox36)
        Me.Label11.Name = "Label11" : Me.Label11.Location = New Point(6, 69) : Me.Label11.Size = New Size(118, 16) : Me.Label11.TabIndex = 89 : Me.Label11.Text = "Sunday" : Me.Label11.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label11)
        Me.TextBox37.Name = "TextBox37" : Me.TextBox37.Location = New Point(126, 66) : Me.TextBox37.Size = New Size(60, 18) : Me.TextBox37.TabIndex = 90 : Me.TextBox37.Tag = "#SUN_HOURS" : Me.TextBox37.TextAlign = HorizontalAlignment.Right
        Me.GroupBox11.Controls.Add(Me.TextBox37)
        Me.Label103.Name = "Label103" : Me.Label103.Location = New Point(6, 91) : Me.Label103.Size = New Size(118, 16) : Me.Label103.TabIndex = 91 : Me.Label103.Text = "Day Closed" : Me.Label103.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox11.Controls.Add(Me.Label103)
        Me.ComboBox11.Name = "ComboBox11" : Me.ComboBox11.Location = New Point(126, 88) : Me.ComboBox11.Size = New Size(130, 18) : Me.ComboBox11.TabIndex = 92 : Me.ComboBox11.Tag = "DAY_CLOSED_PER_WEEK" : Me.ComboBox11.LookUp = "DAY_CLOSED" : Me.ComboBox11.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox11.Controls.Add(Me.ComboBox11)
        Me.Label53.Name = "Label53" : Me.Label53.Location = New Point(6, 4) : Me.Label53.Size = New Size(250, 16) : Me.Label53.TabIndex = 93 : Me.Label53.Text = "13. No. of Registers" : Me.Label53.Font = New Font(Me.Label53.Font, FontStyle.Bold)
        Me.GroupBox8.Controls.Add(Me.Label53)
        Me.Label52.Name = "Label52" : Me.Label52.Location = New Point(6, 25) : Me.Label52.Size = New Size(118, 16) : Me.Label52.TabIndex = 94 : Me.Label52.Text = "Regular" : Me.Label52.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.TextBox18.Name = "TextBox18" : Me.TextBox18.Location = New Point(126, 22) : Me.TextBox18.Size = New Size(60, 18) : Me.TextBox18.TabIndex = 95 : Me.TextBox18.Tag = "#REGULAR_REGISTER_CNT" : Me.TextBox18.TextAlign = HorizontalAlignment.Right
        Me.GroupBox8.Controls.Add(Me.TextBox18)
        Me.Label51.Name = "Label51" : Me.Label51.Location = New Point(6, 47) : Me.Label51.Size = New Size(118, 16) : Me.Label51.TabIndex = 96 : Me.Label51.Text = "Express" : Me.Label51.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.TextBox17.Name = "TextBox17" : Me.TextBox17.Location = New Point(126, 44) : Me.TextBox17.Size = New Size(60, 18) : Me.TextBox17.TabIndex = 97 : Me.TextBox17.Tag = "#EXPRESS_REGISTER_CNT" : Me.TextBox17.TextAlign = HorizontalAlignment.Right
        Me.GroupBox8.Controls.Add(Me.TextBox17)
        Me.Label65.Name = "Label65" : Me.Label65.Location = New Point(6, 4) : Me.Label65.Size = New Size(250, 16) : Me.Label65.TabIndex = 98 : Me.Label65.Text = "14. Special Fixtures" : Me.Label65.Font = New Font(Me.Label65.Font, FontStyle.Bold)
        Me.GroupBox16.Controls.Add(Me.Label65)
        Me.Label63.Name = "Label63" : Me.Label63.Location = New Point(6, 25) : Me.Label63.Size = New Size(118, 16) : Me.Label63.TabIndex = 99 : Me.Label63.Text = "No. of Freezer Doors" : Me.Label63.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.CuadroDeTexto1.Name = "CuadroDeTexto1" : Me.CuadroDeTexto1.Location = New Point(126, 22) : Me.CuadroDeTexto1.Size = New Size(60, 18) : Me.CuadroDeTexto1.TabIndex = 100 : Me.CuadroDeTexto1.Tag = "#FREEZER_DOOR_CNT" : Me.CuadroDeTexto1.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto1)
        Me.Label60.Name = "Label60" : Me.Label60.Location = New Point(6, 47) : Me.Label60.Size = New Size(118, 16) : Me.Label60.TabIndex = 101 : Me.Label60.Text = "No. of Cooler Doors" : Me.Label60.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.CuadroDeTexto2.Name = "CuadroDeTexto2" : Me.CuadroDeTexto2.Location = New Point(126, 44) : Me.CuadroDeTexto2.Size = New Size(60, 18) : Me.CuadroDeTexto2.TabIndex = 102 : Me.CuadroDeTexto2.Tag = "#REFRIGERATOR_DOOR_CNT" : Me.CuadroDeTexto2.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto2)
        Me.Label59.Name = "Label59" : Me.Label59.Location = New Point(6, 69) : Me.Label59.Size = New Size(118, 16) : Me.Label59.TabIndex = 103 : Me.Label59.Text = "Open Case Width (m)" : Me.Label59.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox16.Controls.Add(Me.Label59)
        Me.CuadroDeTexto3.Name = "CuadroDeTexto3" : Me.CuadroDeTexto3.Location = New Point(126, 66) : Me.CuadroDeTexto3.Size = New Size(60, 18) : Me.CuadroDeTexto3.TabIndex = 104 : Me.CuadroDeTexto3.Tag = "#OPEN_CASE_WIDTH" : Me.CuadroDeTexto3.TextAlign = HorizontalAlignment.Right
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto3)
        Me.Label87.Name = "Label87" : Me.Label87.Location = New Point(6, 4) : Me.Label87.Size = New Size(250, 16) : Me.Label87.TabIndex = 105 : Me.Label87.Text = "15. Fast Food (CVS Only)" : Me.Label87.Font = New Font(Me.Label87.Font, FontStyle.Bold)
        Me.GroupBox20.Controls.Add(Me.Label87)
        Me.Label90.Name = "Label90" : Me.Label90.Location = New Point(6, 25) : Me.Label90.Size = New Size(118, 16) : Me.Label90.TabIndex = 106 : Me.Label90.Text = "Mushi-Manju" : Me.Label90.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label90)
        Me.CheckBox23.Name = "CheckBox23" : Me.CheckBox23.Location = New Point(126, 24) : Me.CheckBox23.Size = New Size(18, 18) : Me.CheckBox23.TabIndex = 107 : Me.CheckBox23.Tag = "FF_MUSHI_MANJU" : Me.CheckBox23.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox23)
        Me.Label92.Name = "Label92" : Me.Label92.Location = New Point(6, 47) : Me.Label92.Size = New Size(118, 16) : Me.Label92.TabIndex = 108 : Me.Label92.Text = "Oden" : Me.Label92.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label92)
        Me.CheckBox24.Name = "CheckBox24" : Me.CheckBox24.Location = New Point(126, 46) : Me.CheckBox24.Size = New Size(18, 18) : Me.CheckBox24.TabIndex = 109 : Me.CheckBox24.Tag = "FF_ODEN" : Me.CheckBox24.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox24)
        Me.Label94.Name = "Label94" : Me.Label94.Location = New Point(6, 69) : Me.Label94.Size = New Size(118, 16) : Me.Label94.TabIndex = 110 : Me.Label94.Text = "Fried Chicken, Fries" : Me.Label94.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label94)
        Me.CheckBox26.Name = "CheckBox26" : Me.CheckBox26.Location = New Point(126, 68) : Me.CheckBox26.Size = New Size(18, 18) : Me.CheckBox26.TabIndex = 111 : Me.CheckBox26.Tag = "FF_FRIED_CHICKEN" : Me.CheckBox26.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox26)
        Me.Label91.Name = "Label91" : Me.Label91.Location = New Point(6, 91) : Me.Label91.Size = New Size(118, 16) : Me.Label91.TabIndex = 112 : Me.Label91.Text = "Cooked Noodles" : Me.Label91.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label91)
        Me.CheckBox27.Name = "CheckBox27" : Me.CheckBox27.Location = New Point(126, 90) : Me.CheckBox27.Size = New Size(18, 18) : Me.CheckBox27.TabIndex = 113 : Me.CheckBox27.Tag = "FF_NOODLES" : Me.CheckBox27.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox27)
        Me.Label108.Name = "Label108" : Me.Label108.Location = New Point(6, 113) : Me.Label108.Size = New Size(118, 16) : Me.Label108.TabIndex = 114 : Me.Label108.Text = "Fresh Baked Bread" : Me.Label108.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label108)
        Me.CheckBox11.Name = "CheckBox11" : Me.CheckBox11.Location = New Point(126, 112) : Me.CheckBox11.Size = New Size(18, 18) : Me.CheckBox11.TabIndex = 115 : Me.CheckBox11.Tag = "fresh_baked_bread_OFFR" : Me.CheckBox11.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox11)
        Me.Label113.Name = "Label113" : Me.Label113.Location = New Point(6, 135) : Me.Label113.Size = New Size(118, 16) : Me.Label113.TabIndex = 116 : Me.Label113.Text = "Lunch box" : Me.Label113.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label113)
        Me.CheckBox7.Name = "CheckBox7" : Me.CheckBox7.Location = New Point(126, 134) : Me.CheckBox7.Size = New Size(18, 18) : Me.CheckBox7.TabIndex = 117 : Me.CheckBox7.Tag = "fresh_Lunch_box_OFFR" : Me.CheckBox7.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox7)
        Me.Label112.Name = "Label112" : Me.Label112.Location = New Point(6, 157) : Me.Label112.Size = New Size(118, 16) : Me.Label112.TabIndex = 118 : Me.Label112.Text = "Rice Ball" : Me.Label112.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label112)
        Me.CheckBox8.Name = "CheckBox8" : Me.CheckBox8.Location = New Point(126, 156) : Me.CheckBox8.Size = New Size(18, 18) : Me.CheckBox8.TabIndex = 119 : Me.CheckBox8.Tag = "fresh_rice_ball_OFFR" : Me.CheckBox8.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox8)
        Me.Label107.Name = "Label107" : Me.Label107.Location = New Point(6, 179) : Me.Label107.Size = New Size(118, 16) : Me.Label107.TabIndex = 120 : Me.Label107.Text = "Fresh Brewed Coffee" : Me.Label107.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.TextBox38.Name = "TextBox38" : Me.TextBox38.Location = New Point(126, 176) : Me.TextBox38.Size = New Size(60, 18) : Me.TextBox38.TabIndex = 121 : Me.TextBox38.Tag = "#FRESH_BREWED_COFFEE_OFFR" : Me.TextBox38.TextAlign = HorizontalAlignment.Right
        Me.GroupBox20.Controls.Add(Me.TextBox38)
        Me.Label31.Name = "Label31" : Me.Label31.Location = New Point(6, 201) : Me.Label31.Size = New Size(118, 16) : Me.Label31.TabIndex = 122 : Me.Label31.Text = "Inside Seats" : Me.Label31.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label31)
        Me.CuadroDeTexto8.Name = "CuadroDeTexto8" : Me.CuadroDeTexto8.Location = New Point(126, 198) : Me.CuadroDeTexto8.Size = New Size(60, 18) : Me.CuadroDeTexto8.TabIndex = 123 : Me.CuadroDeTexto8.Tag = "#EAT_IN_SEATS" : Me.CuadroDeTexto8.TextAlign = HorizontalAlignment.Right
        Me.GroupBox20.Controls.Add(Me.CuadroDeTexto8)
        Me.Label104.Name = "Label104" : Me.Label104.Location = New Point(6, 223) : Me.Label104.Size = New Size(118, 16) : Me.Label104.TabIndex = 124 : Me.Label104.Text = "Hamburger" : Me.Label104.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label104)
        Me.CheckBox34.Name = "CheckBox34" : Me.CheckBox34.Location = New Point(126, 222) : Me.CheckBox34.Size = New Size(18, 18) : Me.CheckBox34.TabIndex = 125 : Me.CheckBox34.Tag = "FF_HAMBURGER" : Me.CheckBox34.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox34)
        Me.Label136.Name = "Label136" : Me.Label136.Location = New Point(6, 245) : Me.Label136.Size = New Size(118, 16) : Me.Label136.TabIndex = 126 : Me.Label136.Text = "Other Fast Food" : Me.Label136.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label136)
        Me.CheckBox13.Name = "CheckBox13" : Me.CheckBox13.Location = New Point(126, 244) : Me.CheckBox13.Size = New Size(18, 18) : Me.CheckBox13.TabIndex = 127 : Me.CheckBox13.Tag = "FF_OTHER" : Me.CheckBox13.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox13)
        Me.Label101.Name = "Label101" : Me.Label101.Location = New Point(6, 267) : Me.Label101.Size = New Size(118, 16) : Me.Label101.TabIndex = 128 : Me.Label101.Text = "Hot Chef" : Me.Label101.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label101)
        Me.CheckBox17.Name = "CheckBox17" : Me.CheckBox17.Location = New Point(126, 266) : Me.CheckBox17.Size = New Size(18, 18) : Me.CheckBox17.TabIndex = 129 : Me.CheckBox17.Tag = "FF_HOTCHEF" : Me.CheckBox17.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox17)
        Me.Label102.Name = "Label102" : Me.Label102.Location = New Point(6, 289) : Me.Label102.Size = New Size(118, 16) : Me.Label102.TabIndex = 130 : Me.Label102.Text = "Raw Noodles" : Me.Label102.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label102)
        Me.CheckBox10.Name = "CheckBox10" : Me.CheckBox10.Location = New Point(126, 288) : Me.CheckBox10.Size = New Size(18, 18) : Me.CheckBox10.TabIndex = 131 : Me.CheckBox10.Tag = "RAW_NOODLES_OFFR" : Me.CheckBox10.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox10)
        Me.Label95.Name = "Label95" : Me.Label95.Location = New Point(6, 311) : Me.Label95.Size = New Size(118, 16) : Me.Label95.TabIndex = 132 : Me.Label95.Text = "Ice" : Me.Label95.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label95)
        Me.CheckBox14.Name = "CheckBox14" : Me.CheckBox14.Location = New Point(126, 310) : Me.CheckBox14.Size = New Size(18, 18) : Me.CheckBox14.TabIndex = 133 : Me.CheckBox14.Tag = "ICE_OFFR" : Me.CheckBox14.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox14)
        Me.Label13.Name = "Label13" : Me.Label13.Location = New Point(6, 333) : Me.Label13.Size = New Size(118, 16) : Me.Label13.TabIndex = 134 : Me.Label13.Text = "Ice Cream" : Me.Label13.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label13)
        Me.CheckBox15.Name = "CheckBox15" : Me.CheckBox15.Location = New Point(126, 332) : Me.CheckBox15.Size = New Size(18, 18) : Me.CheckBox15.TabIndex = 135 : Me.CheckBox15.Tag = "ICECREAM_OFFR" : Me.CheckBox15.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox15)
        Me.Label15.Name = "Label15" : Me.Label15.Location = New Point(6, 355) : Me.Label15.Size = New Size(118, 16) : Me.Label15.TabIndex = 136 : Me.Label15.Text = "Beverages, Water" : Me.Label15.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label15)
        Me.CheckBox16.Name = "CheckBox16" : Me.CheckBox16.Location = New Point(126, 354) : Me.CheckBox16.Size = New Size(18, 18) : Me.CheckBox16.TabIndex = 137 : Me.CheckBox16.Tag = "BEVERAGES_OFFR" : Me.CheckBox16.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox16)
        Me.Label118.Name = "Label118" : Me.Label118.Location = New Point(6, 377) : Me.Label118.Size = New Size(118, 16) : Me.Label118.TabIndex = 138 : Me.Label118.Text = "Sweets" : Me.Label118.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label118)
        Me.CheckBox18.Name = "CheckBox18" : Me.CheckBox18.Location = New Point(126, 376) : Me.CheckBox18.Size = New Size(18, 18) : Me.CheckBox18.TabIndex = 139 : Me.CheckBox18.Tag = "SWEETS_OFFR" : Me.CheckBox18.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox18)
        Me.Label7.Name = "Label7" : Me.Label7.Location = New Point(6, 399) : Me.Label7.Size = New Size(118, 16) : Me.Label7.TabIndex = 140 : Me.Label7.Text = "Spices" : Me.Label7.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label7)
        Me.CheckBox19.Name = "CheckBox19" : Me.CheckBox19.Location = New Point(126, 398) : Me.CheckBox19.Size = New Size(18, 18) : Me.CheckBox19.TabIndex = 141 : Me.CheckBox19.Tag = "SPICES_OFFR" : Me.CheckBox19.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox19)
        Me.Label79.Name = "Label79" : Me.Label79.Location = New Point(6, 421) : Me.Label79.Size = New Size(118, 16) : Me.Label79.TabIndex = 142 : Me.Label79.Text = "Seaweeds" : Me.Label79.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label79)
        Me.CheckBox20.Name = "CheckBox20" : Me.CheckBox20.Location = New Point(126, 420) : Me.CheckBox20.Size = New Size(18, 18) : Me.CheckBox20.TabIndex = 143 : Me.CheckBox20.Tag = "SEAWEEDS_OFFR" : Me.CheckBox20.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox20)
        Me.Label64.Name = "Label64" : Me.Label64.Location = New Point(6, 443) : Me.Label64.Size = New Size(118, 16) : Me.Label64.TabIndex = 144 : Me.Label64.Text = "Luxury Goods" : Me.Label64.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label64)
        Me.CheckBox21.Name = "CheckBox21" : Me.CheckBox21.Location = New Point(126, 442) : Me.CheckBox21.Size = New Size(18, 18) : Me.CheckBox21.TabIndex = 145 : Me.CheckBox21.Tag = "LUXURY_GOODS_OFFR" : Me.CheckBox21.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox21)
        Me.Label1.Name = "Label1" : Me.Label1.Location = New Point(6, 465) : Me.Label1.Size = New Size(118, 16) : Me.Label1.TabIndex = 146 : Me.Label1.Text = "Dairy Products" : Me.Label1.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label1)
        Me.CheckBox6.Name = "CheckBox6" : Me.CheckBox6.Location = New Point(126, 464) : Me.CheckBox6.Size = New Size(18, 18) : Me.CheckBox6.TabIndex = 147 : Me.CheckBox6.Tag = "DAIRY_OFFR" : Me.CheckBox6.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox6)
        Me.Label114.Name = "Label114" : Me.Label114.Location = New Point(6, 487) : Me.Label114.Size = New Size(118, 16) : Me.Label114.TabIndex = 148 : Me.Label114.Text = "Miscellaneous" : Me.Label114.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label114)
        Me.CheckBox22.Name = "CheckBox22" : Me.CheckBox22.Location = New Point(126, 486) : Me.CheckBox22.Size = New Size(18, 18) : Me.CheckBox22.TabIndex = 149 : Me.CheckBox22.Tag = "MISC_GOODS_OFFR" : Me.CheckBox22.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox22)
        Me.Label77.Name = "Label77" : Me.Label77.Location = New Point(6, 509) : Me.Label77.Size = New Size(118, 16) : Me.Label77.TabIndex = 150 : Me.Label77.Text = "Tobacco" : Me.Label77.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label77)
        Me.CheckBox35.Name = "CheckBox35" : Me.CheckBox35.Location = New Point(126, 508) : Me.CheckBox35.Size = New Size(18, 18) : Me.CheckBox35.TabIndex = 151 : Me.CheckBox35.Tag = "LICENSE_TOBACCO" : Me.CheckBox35.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox35)
        Me.Label74.Name = "Label74" : Me.Label74.Location = New Point(6, 531) : Me.Label74.Size = New Size(118, 16) : Me.Label74.TabIndex = 152 : Me.Label74.Text = "Liquor" : Me.Label74.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label74)
        Me.CheckBox36.Name = "CheckBox36" : Me.CheckBox36.Location = New Point(126, 530) : Me.CheckBox36.Size = New Size(18, 18) : Me.CheckBox36.TabIndex = 153 : Me.CheckBox36.Tag = "LICENSE_LIQUOR" : Me.CheckBox36.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox36)
        Me.Label29.Name = "Label29" : Me.Label29.Location = New Point(6, 553) : Me.Label29.Size = New Size(118, 16) : Me.Label29.TabIndex = 154 : Me.Label29.Text = "Rice" : Me.Label29.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox20.Controls.Add(Me.Label29)
        Me.CheckBox1.Name = "CheckBox1" : Me.CheckBox1.Location = New Point(126, 552) : Me.CheckBox1.Size = New Size(18, 18) : Me.CheckBox1.TabIndex = 155 : Me.CheckBox1.Tag = "LICENSE_RICE" : Me.CheckBox1.Text = ""
        Me.GroupBox20.Controls.Add(Me.CheckBox1)
        Me.Label86.Name = "Label86" : Me.Label86.Location = New Point(6, 4) : Me.Label86.Size = New Size(250, 16) : Me.Label86.TabIndex = 156 : Me.Label86.Text = "17. Product Lowest Prices" : Me.Label86.Font = New Font(Me.Label86.Font, FontStyle.Bold)
        Me.GroupBox19.Controls.Add(Me.Label86)
        Me.Label84.Name = "Label84" : Me.Label84.Location = New Point(6, 25) : Me.Label84.Size = New Size(118, 16) : Me.Label84.TabIndex = 157 : Me.Label84.Text = "Egg" : Me.Label84.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label84)
        Me.CuadroDeTexto6.Name = "CuadroDeTexto6" : Me.CuadroDeTexto6.Location = New Point(126, 22) : Me.CuadroDeTexto6.Size = New Size(60, 18) : Me.CuadroDeTexto6.TabIndex = 158 : Me.CuadroDeTexto6.Tag = "#PRICE_EGG" : Me.CuadroDeTexto6.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto6)
        Me.Label83.Name = "Label83" : Me.Label83.Location = New Point(6, 47) : Me.Label83.Size = New Size(118, 16) : Me.Label83.TabIndex = 159 : Me.Label83.Text = "Milk" : Me.Label83.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label83)
        Me.CuadroDeTexto5.Name = "CuadroDeTexto5" : Me.CuadroDeTexto5.Location = New Point(126, 44) : Me.CuadroDeTexto5.Size = New Size(60, 18) : Me.CuadroDeTexto5.TabIndex = 160 : Me.CuadroDeTexto5.Tag = "#PRICE_MILK" : Me.CuadroDeTexto5.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto5)
        Me.Label81.Name = "Label81" : Me.Label81.Location = New Point(6, 69) : Me.Label81.Size = New Size(118, 16) : Me.Label81.TabIndex = 161 : Me.Label81.Text = "Sliced Bread" : Me.Label81.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label81)
        Me.CuadroDeTexto4.Name = "CuadroDeTexto4" : Me.CuadroDeTexto4.Location = New Point(126, 66) : Me.CuadroDeTexto4.Size = New Size(60, 18) : Me.CuadroDeTexto4.TabIndex = 162 : Me.CuadroDeTexto4.Tag = "#PRICE_BREAD" : Me.CuadroDeTexto4.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto4)
        Me.Label80.Name = "Label80" : Me.Label80.Location = New Point(6, 91) : Me.Label80.Size = New Size(118, 16) : Me.Label80.TabIndex = 163 : Me.Label80.Text = "Rice - 10 Kil" : Me.Label80.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox19.Controls.Add(Me.Label80)
        Me.TextBox16.Name = "TextBox16" : Me.TextBox16.Location = New Point(126, 88) : Me.TextBox16.Size = New Size(60, 18) : Me.TextBox16.TabIndex = 164 : Me.TextBox16.Tag = "#PRICE_RICE" : Me.TextBox16.TextAlign = HorizontalAlignment.Right
        Me.GroupBox19.Controls.Add(Me.TextBox16)
        Me.Label73.Name = "Label73" : Me.Label73.Location = New Point(6, 4) : Me.Label73.Size = New Size(250, 16) : Me.Label73.TabIndex = 165 : Me.Label73.Text = "18. Special Services" : Me.Label73.Font = New Font(Me.Label73.Font, FontStyle.Bold)
        Me.GroupBox17.Controls.Add(Me.Label73)
        Me.Label72.Name = "Label72" : Me.Label72.Location = New Point(6, 25) : Me.Label72.Size = New Size(118, 16) : Me.Label72.TabIndex = 166 : Me.Label72.Text = "Multimedia Station" : Me.Label72.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label72)
        Me.CheckBox30.Name = "CheckBox30" : Me.CheckBox30.Location = New Point(126, 24) : Me.CheckBox30.Size = New Size(18, 18) : Me.CheckBox30.TabIndex = 167 : Me.CheckBox30.Tag = "MULTIMEDIA_STATION_OFFR" : Me.CheckBox30.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox30)
        Me.Label71.Name = "Label71" : Me.Label71.Location = New Point(6, 47) : Me.Label71.Size = New Size(118, 16) : Me.Label71.TabIndex = 168 : Me.Label71.Text = "Utility Payment" : Me.Label71.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label71)
        Me.CheckBox31.Name = "CheckBox31" : Me.CheckBox31.Location = New Point(126, 46) : Me.CheckBox31.Size = New Size(18, 18) : Me.CheckBox31.TabIndex = 169 : Me.CheckBox31.Tag = "UTILITY_PMT_OFFR" : Me.CheckBox31.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox31)
        Me.Label67.Name = "Label67" : Me.Label67.Location = New Point(6, 69) : Me.Label67.Size = New Size(118, 16) : Me.Label67.TabIndex = 170 : Me.Label67.Text = "ATM" : Me.Label67.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label67)
        Me.CheckBox32.Name = "CheckBox32" : Me.CheckBox32.Location = New Point(126, 68) : Me.CheckBox32.Size = New Size(18, 18) : Me.CheckBox32.TabIndex = 171 : Me.CheckBox32.Tag = "ATM_OFFR" : Me.CheckBox32.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox32)
        Me.Label66.Name = "Label66" : Me.Label66.Location = New Point(6, 91) : Me.Label66.Size = New Size(118, 16) : Me.Label66.TabIndex = 172 : Me.Label66.Text = "Mailbox" : Me.Label66.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.CheckBox33.Name = "CheckBox33" : Me.CheckBox33.Location = New Point(126, 90) : Me.CheckBox33.Size = New Size(18, 18) : Me.CheckBox33.TabIndex = 173 : Me.CheckBox33.Tag = "MAILBOX_OFFR" : Me.CheckBox33.Text = ""
        Me.GroupBox17.Controls.Add(Me.CheckBox33)
        Me.CheckBox37.Name = "CheckBox37" : Me.CheckBox37.Location = New Point(6, 112) : Me.CheckBox37.Size = New Size(250, 18) : Me.CheckBox37.TabIndex = 174 : Me.CheckBox37.Tag = "service_ticket_sales" : Me.CheckBox37.Text = "Service Ticket Sales"
        Me.GroupBox17.Controls.Add(Me.CheckBox37)
        Me.Label49.Name = "Label49" : Me.Label49.Location = New Point(6, 135) : Me.Label49.Size = New Size(118, 16) : Me.Label49.TabIndex = 175 : Me.Label49.Text = "Sales Area (sq m)" : Me.Label49.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label49)
        Me.TextBox30.Name = "TextBox30" : Me.TextBox30.Location = New Point(126, 132) : Me.TextBox30.Size = New Size(60, 18) : Me.TextBox30.TabIndex = 176 : Me.TextBox30.Tag = "#SALES_AREA_SIZE" : Me.TextBox30.TextAlign = HorizontalAlignment.Right
        Me.GroupBox17.Controls.Add(Me.TextBox30)
        Me.Label36.Name = "Label36" : Me.Label36.Location = New Point(6, 157) : Me.Label36.Size = New Size(118, 16) : Me.Label36.TabIndex = 177 : Me.Label36.Text = "Sales" : Me.Label36.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.TextBox2.Name = "TextBox2" : Me.TextBox2.Location = New Point(126, 154) : Me.TextBox2.Size = New Size(60, 18) : Me.TextBox2.TabIndex = 178 : Me.TextBox2.Tag = "#P1_VOL" : Me.TextBox2.TextAlign = HorizontalAlignment.Right
        Me.GroupBox17.Controls.Add(Me.TextBox2)
        Me.Label28.Name = "Label28" : Me.Label28.Location = New Point(6, 21) : Me.Label28.Size = New Size(118, 16) : Me.Label28.TabIndex = 179 : Me.Label28.Text = "Pedestrians" : Me.Label28.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label28)
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17" : Me.ComboDORVANEX17.Location = New Point(126, 18) : Me.ComboDORVANEX17.Size = New Size(130, 18) : Me.ComboDORVANEX17.TabIndex = 180 : Me.ComboDORVANEX17.Tag = "PEDESTRIAN_TRAFFIC" : Me.ComboDORVANEX17.LookUp = "PEDESTRIAN_TRAFFIC" : Me.ComboDORVANEX17.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX17)
        Me.Label98.Name = "Label98" : Me.Label98.Location = New Point(6, 40) : Me.Label98.Size = New Size(250, 16) : Me.Label98.TabIndex = 181 : Me.Label98.Text = "21. Outlet Proximity To:" : Me.Label98.Font = New Font(Me.Label98.Font, FontStyle.Bold)
        Me.GroupBox15.Controls.Add(Me.Label98)
        Me.Label99.Name = "Label99" : Me.Label99.Location = New Point(6, 61) : Me.Label99.Size = New Size(118, 16) : Me.Label99.TabIndex = 182 : Me.Label99.Text = "Subway / Jr / Private Rail" : Me.Label99.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label99)
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2" : Me.ComboDORVANEX2.Location = New Point(126, 58) : Me.ComboDORVANEX2.Size = New Size(130, 18) : Me.ComboDORVANEX2.TabIndex = 183 : Me.ComboDORVANEX2.Tag = "PROX_SUBWAY_RAIL_RATE" : Me.ComboDORVANEX2.LookUp = "PROXIMITY" : Me.ComboDORVANEX2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX2)
        Me.Label100.Name = "Label100" : Me.Label100.Location = New Point(6, 83) : Me.Label100.Size = New Size(118, 16) : Me.Label100.TabIndex = 184 : Me.Label100.Text = "School (not Elem / Mid)" : Me.Label100.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label100)
        Me.ComboBox13.Name = "ComboBox13" : Me.ComboBox13.Location = New Point(126, 80) : Me.ComboBox13.Size = New Size(130, 18) : Me.ComboBox13.TabIndex = 185 : Me.ComboBox13.Tag = "PROXIMITY_SCHOOLS_RATE" : Me.ComboBox13.LookUp = "PROXIMITY" : Me.ComboBox13.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboBox13)
        Me.Label96.Name = "Label96" : Me.Label96.Location = New Point(6, 105) : Me.Label96.Size = New Size(118, 16) : Me.Label96.TabIndex = 186 : Me.Label96.Text = "Major Parking Facility" : Me.Label96.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label96)
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16" : Me.ComboDORVANEX16.Location = New Point(126, 102) : Me.ComboDORVANEX16.Size = New Size(130, 18) : Me.ComboDORVANEX16.TabIndex = 187 : Me.ComboDORVANEX16.Tag = "PROXIMITY_MAJOR_PARKING_RATE" : Me.ComboDORVANEX16.LookUp = "PROXIMITY" : Me.ComboDORVANEX16.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX16)
        Me.Label97.Name = "Label97" : Me.Label97.Location = New Point(6, 127) : Me.Label97.Size = New Size(118, 16) : Me.Label97.TabIndex = 188 : Me.Label97.Text = "Other" : Me.Label97.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label97)
        Me.ComboBox37.Name = "ComboBox37" : Me.ComboBox37.Location = New Point(126, 124) : Me.ComboBox37.Size = New Size(130, 18) : Me.ComboBox37.TabIndex = 189 : Me.ComboBox37.Tag = "PROXIMITY_OTHER_RATE" : Me.ComboBox37.LookUp = "PROXIMITY" : Me.ComboBox37.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboBox37)
        Me.Label32.Name = "Label32" : Me.Label32.Location = New Point(6, 149) : Me.Label32.Size = New Size(118, 16) : Me.Label32.TabIndex = 190 : Me.Label32.Text = "Height" : Me.Label32.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label32)
        Me.ComboBox38.Name = "ComboBox38" : Me.ComboBox38.Location = New Point(126, 146) : Me.ComboBox38.Size = New Size(130, 18) : Me.ComboBox38.TabIndex = 191 : Me.ComboBox38.Tag = "GONDOLA_HEIGHT" : Me.ComboBox38.LookUp = "GONDOLA_HEIGHT" : Me.ComboBox38.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboBox38)
        Me.Label30.Name = "Label30" : Me.Label30.Location = New Point(6, 171) : Me.Label30.Size = New Size(118, 16) : Me.Label30.TabIndex = 192 : Me.Label30.Text = "Decay curve" : Me.Label30.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox15.Controls.Add(Me.Label30)
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3" : Me.ComboDORVANEX3.Location = New Point(126, 168) : Me.ComboDORVANEX3.Size = New Size(130, 18) : Me.ComboDORVANEX3.TabIndex = 193 : Me.ComboDORVANEX3.Tag = "CI_CURVE" : Me.ComboDORVANEX3.LookUp = "CI_CURVE" : Me.ComboDORVANEX3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX3)
        Me.Label37.Name = "Label37" : Me.Label37.Location = New Point(6, 21) : Me.Label37.Size = New Size(118, 16) : Me.Label37.TabIndex = 194 : Me.Label37.Text = "Room Temp Liquors" : Me.Label37.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.ComboBox35.Name = "ComboBox35" : Me.ComboBox35.Location = New Point(126, 18) : Me.ComboBox35.Size = New Size(130, 18) : Me.ComboBox35.TabIndex = 195 : Me.ComboBox35.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS" : Me.ComboBox35.LookUp = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS" : Me.ComboBox35.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox35)
        Me.Label62.Name = "Label62" : Me.Label62.Location = New Point(6, 43) : Me.Label62.Size = New Size(118, 16) : Me.Label62.TabIndex = 196 : Me.Label62.Text = "Produce" : Me.Label62.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label62)
        Me.ComboBox36.Name = "ComboBox36" : Me.ComboBox36.Location = New Point(126, 40) : Me.ComboBox36.Size = New Size(130, 18) : Me.ComboBox36.TabIndex = 197 : Me.ComboBox36.Tag = "GONDOLA_SIZE_PRODUCE" : Me.ComboBox36.LookUp = "GONDOLA_SIZE_PRODUCE" : Me.ComboBox36.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox36)
        Me.Label56.Name = "Label56" : Me.Label56.Location = New Point(6, 65) : Me.Label56.Size = New Size(118, 16) : Me.Label56.TabIndex = 198 : Me.Label56.Text = "Chilled Drinks" : Me.Label56.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label56)
        Me.ComboBox33.Name = "ComboBox33" : Me.ComboBox33.Location = New Point(126, 62) : Me.ComboBox33.Size = New Size(130, 18) : Me.ComboBox33.TabIndex = 199 : Me.ComboBox33.Tag = "GONDOLA_SIZE_CHILLED_BEVERAGES" : Me.ComboBox33.LookUp = "GONDOLA_SIZE_CHILLED_BEVERAGES" : Me.ComboBox33.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox33)
        Me.Label58.Name = "Label58" : Me.Label58.Location = New Point(6, 87) : Me.Label58.Size = New Size(118, 16) : Me.Label58.TabIndex = 200 : Me.Label58.Text = "Bread" : Me.Label58.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label58)
        Me.ComboBox34.Name = "ComboBox34" : Me.ComboBox34.Location = New Point(126, 84) : Me.ComboBox34.Size = New Size(130, 18) : Me.ComboBox34.TabIndex = 201 : Me.ComboBox34.Tag = "GONDOLA_SIZE_BREAD" : Me.ComboBox34.LookUp = "GONDOLA_SIZE_BREAD" : Me.ComboBox34.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox34)
        Me.Label26.Name = "Label26" : Me.Label26.Location = New Point(6, 109) : Me.Label26.Size = New Size(118, 16) : Me.Label26.TabIndex = 202 : Me.Label26.Text = "Fresh Fish" : Me.Label26.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.ComboBox31.Name = "ComboBox31" : Me.ComboBox31.Location = New Point(126, 106) : Me.ComboBox31.Size = New Size(130, 18) : Me.ComboBox31.TabIndex = 203 : Me.ComboBox31.Tag = "GONDOLA_SIZE_FRESH_FISH" : Me.ComboBox31.LookUp = "GONDOLA_SIZE_FRESH_FISH" : Me.ComboBox31.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox31)
        Me.Label135.Name = "Label135" : Me.Label135.Location = New Point(6, 131) : Me.Label135.Size = New Size(118, 16) : Me.Label135.TabIndex = 204 : Me.Label135.Text = "Fresh Meat" : Me.Label135.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label135)
        Me.ComboBox32.Name = "ComboBox32" : Me.ComboBox32.Location = New Point(126, 128) : Me.ComboBox32.Size = New Size(130, 18) : Me.ComboBox32.TabIndex = 205 : Me.ComboBox32.Tag = "GONDOLA_SIZE_FRESH_MEAT" : Me.ComboBox32.LookUp = "GONDOLA_SIZE_FRESH_MEAT" : Me.ComboBox32.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox32)
        Me.Label47.Name = "Label47" : Me.Label47.Location = New Point(6, 153) : Me.Label47.Size = New Size(118, 16) : Me.Label47.TabIndex = 206 : Me.Label47.Text = "Deli" : Me.Label47.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.ComboBox30.Name = "ComboBox30" : Me.ComboBox30.Location = New Point(126, 150) : Me.ComboBox30.Size = New Size(130, 18) : Me.ComboBox30.TabIndex = 207 : Me.ComboBox30.Tag = "GONDOLA_SIZE_DELI" : Me.ComboBox30.LookUp = "GONDOLA_SIZE_DELI" : Me.ComboBox30.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox30)
        Me.Label35.Name = "Label35" : Me.Label35.Location = New Point(6, 175) : Me.Label35.Size = New Size(118, 16) : Me.Label35.TabIndex = 208 : Me.Label35.Text = "Frozen Foods" : Me.Label35.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label35)
        Me.ComboBox29.Name = "ComboBox29" : Me.ComboBox29.Location = New Point(126, 172) : Me.ComboBox29.Size = New Size(130, 18) : Me.ComboBox29.TabIndex = 209 : Me.ComboBox29.Tag = "FROZEN_FOODS_DOORS" : Me.ComboBox29.LookUp = "FROZEN_FOODS_DOORS" : Me.ComboBox29.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox29)
        Me.Label85.Name = "Label85" : Me.Label85.Location = New Point(6, 197) : Me.Label85.Size = New Size(118, 16) : Me.Label85.TabIndex = 210 : Me.Label85.Text = "Cooked Noodles" : Me.Label85.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label85)
        Me.ComboDORVANEX21.Name = "ComboDORVANEX21" : Me.ComboDORVANEX21.Location = New Point(126, 194) : Me.ComboDORVANEX21.Size = New Size(130, 18) : Me.ComboDORVANEX21.TabIndex = 211 : Me.ComboDORVANEX21.Tag = "GONDOLA_SIZE_COOKED_NOODLES" : Me.ComboDORVANEX21.LookUp = "GONDOLA_SIZE_COOKED_NOODLES" : Me.ComboDORVANEX21.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX21)
        Me.Label61.Name = "Label61" : Me.Label61.Location = New Point(6, 219) : Me.Label61.Size = New Size(118, 16) : Me.Label61.TabIndex = 212 : Me.Label61.Text = "Bento" : Me.Label61.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label61)
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13" : Me.ComboDORVANEX13.Location = New Point(126, 216) : Me.ComboDORVANEX13.Size = New Size(130, 18) : Me.ComboDORVANEX13.TabIndex = 213 : Me.ComboDORVANEX13.Tag = "GONDOLA_SIZE_BENTO" : Me.ComboDORVANEX13.LookUp = "GONDOLA_SIZE_BENTO" : Me.ComboDORVANEX13.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX13)
        Me.Label3.Name = "Label3" : Me.Label3.Location = New Point(6, 241) : Me.Label3.Size = New Size(118, 16) : Me.Label3.TabIndex = 214 : Me.Label3.Text = "Accessibility" : Me.Label3.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12" : Me.ComboDORVANEX12.Location = New Point(126, 238) : Me.ComboDORVANEX12.Size = New Size(130, 18) : Me.ComboDORVANEX12.TabIndex = 215 : Me.ComboDORVANEX12.Tag = "ACC_RATE" : Me.ComboDORVANEX12.LookUp = "DORVANEX_RATING" : Me.ComboDORVANEX12.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX12)
        Me.Label132.Name = "Label132" : Me.Label132.Location = New Point(6, 263) : Me.Label132.Size = New Size(118, 16) : Me.Label132.TabIndex = 216 : Me.Label132.Text = "Visibility" : Me.Label132.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label132)
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11" : Me.ComboDORVANEX11.Location = New Point(126, 260) : Me.ComboDORVANEX11.Size = New Size(130, 18) : Me.ComboDORVANEX11.TabIndex = 217 : Me.ComboDORVANEX11.Tag = "VIS_RATE" : Me.ComboDORVANEX11.LookUp = "DORVANEX_RATING" : Me.ComboDORVANEX11.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX11)
        Me.Label134.Name = "Label134" : Me.Label134.Location = New Point(6, 285) : Me.Label134.Size = New Size(118, 16) : Me.Label134.TabIndex = 218 : Me.Label134.Text = "Building Appearance" : Me.Label134.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label134)
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10" : Me.ComboDORVANEX10.Location = New Point(126, 282) : Me.ComboDORVANEX10.Size = New Size(130, 18) : Me.ComboDORVANEX10.TabIndex = 219 : Me.ComboDORVANEX10.Tag = "BUILDING_APPEARANCE_RATE" : Me.ComboDORVANEX10.LookUp = "DORVANEX_RATING" : Me.ComboDORVANEX10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX10)
        Me.Label55.Name = "Label55" : Me.Label55.Location = New Point(6, 307) : Me.Label55.Size = New Size(118, 16) : Me.Label55.TabIndex = 220 : Me.Label55.Text = "Store Cleanness" : Me.Label55.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label55)
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9" : Me.ComboDORVANEX9.Location = New Point(126, 304) : Me.ComboDORVANEX9.Size = New Size(130, 18) : Me.ComboDORVANEX9.TabIndex = 221 : Me.ComboDORVANEX9.Tag = "CLEANNESS_RATE" : Me.ComboDORVANEX9.LookUp = "RATING_3" : Me.ComboDORVANEX9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX9)
        Me.Label93.Name = "Label93" : Me.Label93.Location = New Point(6, 329) : Me.Label93.Size = New Size(118, 16) : Me.Label93.TabIndex = 222 : Me.Label93.Text = "Apparatus" : Me.Label93.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label93)
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8" : Me.ComboDORVANEX8.Location = New Point(126, 326) : Me.ComboDORVANEX8.Size = New Size(130, 18) : Me.ComboDORVANEX8.TabIndex = 223 : Me.ComboDORVANEX8.Tag = "APPARATUS_UTENSIL_RATE" : Me.ComboDORVANEX8.LookUp = "RATING_3" : Me.ComboDORVANEX8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX8)
        Me.Label88.Name = "Label88" : Me.Label88.Location = New Point(6, 351) : Me.Label88.Size = New Size(118, 16) : Me.Label88.TabIndex = 224 : Me.Label88.Text = "Clerk Service Rating" : Me.Label88.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label88)
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7" : Me.ComboDORVANEX7.Location = New Point(126, 348) : Me.ComboDORVANEX7.Size = New Size(130, 18) : Me.ComboDORVANEX7.TabIndex = 225 : Me.ComboDORVANEX7.Tag = "CLERK_SERVICE_RATE" : Me.ComboDORVANEX7.LookUp = "RATING_3" : Me.ComboDORVANEX7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX7)
        Me.Label43.Name = "Label43" : Me.Label43.Location = New Point(6, 373) : Me.Label43.Size = New Size(118, 16) : Me.Label43.TabIndex = 226 : Me.Label43.Text = "Price Card Display" : Me.Label43.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6" : Me.ComboDORVANEX6.Location = New Point(126, 370) : Me.ComboDORVANEX6.Size = New Size(130, 18) : Me.ComboDORVANEX6.TabIndex = 227 : Me.ComboDORVANEX6.Tag = "PRICE_CARD_DISPLAY_RATE" : Me.ComboDORVANEX6.LookUp = "RATING_3" : Me.ComboDORVANEX6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX6)
        Me.Label42.Name = "Label42" : Me.Label42.Location = New Point(6, 395) : Me.Label42.Size = New Size(118, 16) : Me.Label42.TabIndex = 228 : Me.Label42.Text = "Neatness of Item" : Me.Label42.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5" : Me.ComboDORVANEX5.Location = New Point(126, 392) : Me.ComboDORVANEX5.Size = New Size(130, 18) : Me.ComboDORVANEX5.TabIndex = 229 : Me.ComboDORVANEX5.Tag = "NEATNESS_OF_ITEM_DISPLAY_RATE" : Me.ComboDORVANEX5.LookUp = "RATING_3" : Me.ComboDORVANEX5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX5)
        Me.Label40.Name = "Label40" : Me.Label40.Location = New Point(6, 417) : Me.Label40.Size = New Size(118, 16) : Me.Label40.TabIndex = 230 : Me.Label40.Text = "Out of Stock" : Me.Label40.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label40)
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18" : Me.ComboDORVANEX18.Location = New Point(126, 414) : Me.ComboDORVANEX18.Size = New Size(130, 18) : Me.ComboDORVANEX18.TabIndex = 231 : Me.ComboDORVANEX18.Tag = "OUT_OF_STOCK_RATING" : Me.ComboDORVANEX18.LookUp = "RATING_3" : Me.ComboDORVANEX18.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboDORVANEX18)
        Me.Label38.Name = "Label38" : Me.Label38.Location = New Point(6, 439) : Me.Label38.Size = New Size(118, 16) : Me.Label38.TabIndex = 232 : Me.Label38.Text = "Inside Promotion" : Me.Label38.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.ComboBox18.Name = "ComboBox18" : Me.ComboBox18.Location = New Point(126, 436) : Me.ComboBox18.Size = New Size(130, 18) : Me.ComboBox18.TabIndex = 233 : Me.ComboBox18.Tag = "INSIDE_PROMO_MERCH_RATE" : Me.ComboBox18.LookUp = "RATING_3" : Me.ComboBox18.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox18)
        Me.Label106.Name = "Label106" : Me.Label106.Location = New Point(6, 461) : Me.Label106.Size = New Size(118, 16) : Me.Label106.TabIndex = 234 : Me.Label106.Text = "Toilets Cleanness" : Me.Label106.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label106)
        Me.ComboBox19.Name = "ComboBox19" : Me.ComboBox19.Location = New Point(126, 458) : Me.ComboBox19.Size = New Size(130, 18) : Me.ComboBox19.TabIndex = 235 : Me.ComboBox19.Tag = "TOILETS_CLEANNES_RATE" : Me.ComboBox19.LookUp = "RATING_3" : Me.ComboBox19.DropDownStyle = ComboBoxStyle.DropDownList
        Me.GroupBox12.Controls.Add(Me.ComboBox19)
        Me.Label24.Name = "Label24" : Me.Label24.Location = New Point(6, 483) : Me.Label24.Size = New Size(118, 16) : Me.Label24.TabIndex = 236 : Me.Label24.Text = "25. Comments" : Me.Label24.TextAlign = ContentAlignment.MiddleLeft
        Me.GroupBox12.Controls.Add(Me.Label24)
        Me.txtBox_Comments.Name = "txtBox_Comments" : Me.txtBox_Comments.Location = New Point(126, 480) : Me.txtBox_Comments.Size = New Size(130, 18) : Me.txtBox_Comments.TabIndex = 237 : Me.txtBox_Comments.Tag = "COMMENT_TXT"
        Me.GroupBox12.Controls.Add(Me.txtBox_Comments)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.ClientSize = New Size(814, 800)
        Me.Name = "frmOnePAGER_JP" : Me.Text = "Attributes CVS"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
