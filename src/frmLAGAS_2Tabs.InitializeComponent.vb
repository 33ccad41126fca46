' Written from its callers: the form's designer with just the controls its code uses (no designer file held one).
Partial Class frmLAGAS_2Tabs
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CST_EXPRESSO_AMERICANO = New System.Windows.Forms.CheckBox()
        Me.CST_FF_WINGS = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New CheckBox()
        Me.CheckBox49 = New CheckBox()
        Me.ComboDORVANEX14 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX17 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX8 = New ZALLALIA.ComboDORVANEX()
        Me.Create_Alter_Tac = New ToolStripButton()
        Me.DataGridView1 = New DataGridView()
        Me.ErrorCheck = New ToolStripButton()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LATY_NUM = New TextBox()
        Me.LONX_NUM = New TextBox()
        Me.Label100 = New Label()
        Me.Label101 = New Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label114 = New Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label18 = New Label()
        Me.Label22 = New Label()
        Me.Label38 = New Label()
        Me.Label99 = New Label()
        Me.LabelP5 = New System.Windows.Forms.Label()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PageSetupToolStripMenuItem = New ToolStripMenuItem()
        Me.PrintDialog1 = New PrintDialog()
        Me.PrintDocument1 = New Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New ToolStripMenuItem()
        Me.Save = New ToolStripButton()
        Me.TS_BTN_LAYOUT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_Previous = New System.Windows.Forms.ToolStripButton()
        Me.TS_OUTL_ID = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_POI_PIC = New ToolStripMenuItem()
        Me.TS_STREETVIEW = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Ancillaries = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Find_OUTL = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Next = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage3 = New TabPage()
        Me.TextBox11 = New TextBox()
        Me.TextBox12 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.TextBox43 = New TextBox()
        Me.TextBox44 = New TextBox()
        Me.TextBox45 = New TextBox()
        Me.TextBox46 = New TextBox()
        Me.TextBox47 = New TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.TextBox90 = New TextBox()
        Me.TextBox96 = New TextBox()
        Me.TextBox97 = New TextBox()
        Me.TextBox98 = New TextBox()
        Me.TextBox99 = New TextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New ToolStripButton()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.btn_getaddr = New Button()
        Me.butTemplateStore = New System.Windows.Forms.Button()
        Me.cbCity = New ComboBox()
        Me.cbRegion = New ComboBox()
        Me.cbhp5 = New System.Windows.Forms.CheckBox()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.cboDepto = New System.Windows.Forms.ComboBox()
        Me.cboGASBrand = New ComboBox()
        Me.cboGNVBrand = New System.Windows.Forms.ComboBox()
        Me.cboJefeZona = New ZALLALIA.ComboDORVANEX()
        Me.cboMUNICIPIO = New System.Windows.Forms.ComboBox()
        Me.cboP5Islas = New ZALLALIA.ComboDORVANEX()
        Me.cbop5brand = New System.Windows.Forms.ComboBox()
        Me.lblP5_2 = New System.Windows.Forms.Label()
        Me.lblVolMC = New System.Windows.Forms.Label()
        Me.lnlp5brand = New System.Windows.Forms.Label()
        Me.tsbPhoto = New System.Windows.Forms.ToolStripButton()
        Me.txtOUTL_ID = New TextBox()
        Me.txtOUTLname = New TextBox()
        Me.txtP1_VOL_MC = New System.Windows.Forms.TextBox()
        Me.txtP2_VOL_MC = New System.Windows.Forms.TextBox()
        Me.txtP4_VOL_MC = New System.Windows.Forms.TextBox()
        Me.txtP5manguera = New System.Windows.Forms.TextBox()
        Me.txtP5techo = New System.Windows.Forms.TextBox()
        Me.txtSurtidoorP5 = New System.Windows.Forms.TextBox()
        Me.txtVolP4 = New System.Windows.Forms.TextBox()
        Me.txtp5precio = New System.Windows.Forms.TextBox()
        Me.txtp5sintecho = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New MenuStrip()
        Me.FileToolStripMenuItem = New ToolStripMenuItem()
        Me.SuspendLayout()
        Me.Button1.Name = "Button1" : Me.Button1.Location = New Point(10, 10) : Me.Button1.Size = New Size(240, 24) : Me.Button1.Text = "Button1"
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.Button2.Name = "Button2" : Me.Button2.Location = New Point(260, 10) : Me.Button2.Size = New Size(240, 24) : Me.Button2.Text = "Button2"
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.Button3.Name = "Button3" : Me.Button3.Location = New Point(510, 10) : Me.Button3.Size = New Size(240, 24) : Me.Button3.Text = "Button3"
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.CST_EXPRESSO_AMERICANO.Name = "CST_EXPRESSO_AMERICANO" : Me.CST_EXPRESSO_AMERICANO.Location = New Point(10, 38) : Me.CST_EXPRESSO_AMERICANO.Size = New Size(240, 24) : Me.CST_EXPRESSO_AMERICANO.Text = "CST_EXPRESSO_AMERICANO"
        Me.TabPage1.Controls.Add(Me.CST_EXPRESSO_AMERICANO)
        Me.CST_FF_WINGS.Name = "CST_FF_WINGS" : Me.CST_FF_WINGS.Location = New Point(260, 38) : Me.CST_FF_WINGS.Size = New Size(240, 24) : Me.CST_FF_WINGS.Text = "CST_FF_WINGS"
        Me.TabPage1.Controls.Add(Me.CST_FF_WINGS)
        Me.CheckBox18.Name = "CheckBox18" : Me.CheckBox18.Location = New Point(510, 38) : Me.CheckBox18.Size = New Size(240, 24) : Me.CheckBox18.Text = "CheckBox18"
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.CheckBox49.Name = "CheckBox49" : Me.CheckBox49.Location = New Point(10, 66) : Me.CheckBox49.Size = New Size(240, 24) : Me.CheckBox49.Text = "CheckBox49"
        Me.TabPage1.Controls.Add(Me.CheckBox49)
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14" : Me.ComboDORVANEX14.Location = New Point(260, 66) : Me.ComboDORVANEX14.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX14)
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17" : Me.ComboDORVANEX17.Location = New Point(510, 66) : Me.ComboDORVANEX17.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX17)
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8" : Me.ComboDORVANEX8.Location = New Point(10, 94) : Me.ComboDORVANEX8.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX8)
        Me.Create_Alter_Tac.Name = "Create_Alter_Tac" : Me.Create_Alter_Tac.Text = "Create_Alter_Tac"
        Me.MenuStrip1.Items.Add(Me.Create_Alter_Tac)
        Me.DataGridView1.Name = "DataGridView1" : Me.DataGridView1.Dock = DockStyle.Bottom : Me.DataGridView1.Height = 95
        Me.ErrorCheck.Name = "ErrorCheck" : Me.ErrorCheck.Text = "ErrorCheck"
        Me.MenuStrip1.Items.Add(Me.ErrorCheck)
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem" : Me.InfoToolStripMenuItem.Text = "Info"
        Me.MenuStrip1.Items.Add(Me.InfoToolStripMenuItem)
        Me.LATY_NUM.Name = "LATY_NUM" : Me.LATY_NUM.Location = New Point(260, 94) : Me.LATY_NUM.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.LATY_NUM)
        Me.LONX_NUM.Name = "LONX_NUM" : Me.LONX_NUM.Location = New Point(510, 94) : Me.LONX_NUM.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.LONX_NUM)
        Me.Label100.Name = "Label100" : Me.Label100.Location = New Point(10, 122) : Me.Label100.Size = New Size(240, 24) : Me.Label100.Text = "Label100"
        Me.TabPage1.Controls.Add(Me.Label100)
        Me.Label101.Name = "Label101" : Me.Label101.Location = New Point(260, 122) : Me.Label101.Size = New Size(240, 24) : Me.Label101.Text = "Label101"
        Me.TabPage1.Controls.Add(Me.Label101)
        Me.Label107.Name = "Label107" : Me.Label107.Location = New Point(510, 122) : Me.Label107.Size = New Size(240, 24) : Me.Label107.Text = "Label107"
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.Label114.Name = "Label114" : Me.Label114.Location = New Point(10, 150) : Me.Label114.Size = New Size(240, 24) : Me.Label114.Text = "Label114"
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.Label118.Name = "Label118" : Me.Label118.Location = New Point(260, 150) : Me.Label118.Size = New Size(240, 24) : Me.Label118.Text = "Label118"
        Me.TabPage1.Controls.Add(Me.Label118)
        Me.Label18.Name = "Label18" : Me.Label18.Location = New Point(510, 150) : Me.Label18.Size = New Size(240, 24) : Me.Label18.Text = "Label18"
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.Label22.Name = "Label22" : Me.Label22.Location = New Point(10, 178) : Me.Label22.Size = New Size(240, 24) : Me.Label22.Text = "Label22"
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.Label38.Name = "Label38" : Me.Label38.Location = New Point(260, 178) : Me.Label38.Size = New Size(240, 24) : Me.Label38.Text = "Label38"
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.Label99.Name = "Label99" : Me.Label99.Location = New Point(510, 178) : Me.Label99.Size = New Size(240, 24) : Me.Label99.Text = "Label99"
        Me.TabPage1.Controls.Add(Me.Label99)
        Me.LabelP5.Name = "LabelP5" : Me.LabelP5.Location = New Point(10, 206) : Me.LabelP5.Size = New Size(240, 24) : Me.LabelP5.Text = "LabelP5"
        Me.TabPage1.Controls.Add(Me.LabelP5)
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem" : Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PageSetupToolStripMenuItem)
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem" : Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PrintPreviewToolStripMenuItem)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem" : Me.PrintToolStripMenuItem.Text = "Print"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PrintToolStripMenuItem)
        Me.Save.Name = "Save" : Me.Save.Text = "Save"
        Me.MenuStrip1.Items.Add(Me.Save)
        Me.TS_BTN_LAYOUT.Name = "TS_BTN_LAYOUT" : Me.TS_BTN_LAYOUT.Text = "TS_BTN_LAYOUT"
        Me.MenuStrip1.Items.Add(Me.TS_BTN_LAYOUT)
        Me.TS_BTN_Previous.Name = "TS_BTN_Previous" : Me.TS_BTN_Previous.Text = "TS_BTN_Previous"
        Me.MenuStrip1.Items.Add(Me.TS_BTN_Previous)
        Me.TS_OUTL_ID.Name = "TS_OUTL_ID"
        Me.MenuStrip1.Items.Add(Me.TS_OUTL_ID)
        Me.TS_POI_PIC.Name = "TS_POI_PIC" : Me.TS_POI_PIC.Text = "TS_POI_PIC"
        Me.MenuStrip1.Items.Add(Me.TS_POI_PIC)
        Me.TS_STREETVIEW.Name = "TS_STREETVIEW" : Me.TS_STREETVIEW.Text = "TS_STREETVIEW"
        Me.MenuStrip1.Items.Add(Me.TS_STREETVIEW)
        Me.TS_btn_Ancillaries.Name = "TS_btn_Ancillaries" : Me.TS_btn_Ancillaries.Text = "TS_btn_Ancillaries"
        Me.MenuStrip1.Items.Add(Me.TS_btn_Ancillaries)
        Me.TS_btn_Find_OUTL.Name = "TS_btn_Find_OUTL" : Me.TS_btn_Find_OUTL.Text = "TS_btn_Find_OUTL"
        Me.MenuStrip1.Items.Add(Me.TS_btn_Find_OUTL)
        Me.TS_btn_Next.Name = "TS_btn_Next" : Me.TS_btn_Next.Text = "TS_btn_Next"
        Me.MenuStrip1.Items.Add(Me.TS_btn_Next)
        Me.TabControl1.Name = "TabControl1" : Me.TabControl1.Dock = DockStyle.Fill
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "TabPage1" : Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabPage3.Name = "TabPage3" : Me.TabPage3.Text = "TabPage3" : Me.TabPage3.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TextBox11.Name = "TextBox11" : Me.TextBox11.Location = New Point(260, 206) : Me.TextBox11.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12" : Me.TextBox12.Location = New Point(510, 206) : Me.TextBox12.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TextBox2.Name = "TextBox2" : Me.TextBox2.Location = New Point(10, 234) : Me.TextBox2.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TextBox4.Name = "TextBox4" : Me.TextBox4.Location = New Point(260, 234) : Me.TextBox4.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TextBox43.Name = "TextBox43" : Me.TextBox43.Location = New Point(510, 234) : Me.TextBox43.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox43)
        Me.TextBox44.Name = "TextBox44" : Me.TextBox44.Location = New Point(10, 262) : Me.TextBox44.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox44)
        Me.TextBox45.Name = "TextBox45" : Me.TextBox45.Location = New Point(260, 262) : Me.TextBox45.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox45)
        Me.TextBox46.Name = "TextBox46" : Me.TextBox46.Location = New Point(510, 262) : Me.TextBox46.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox46)
        Me.TextBox47.Name = "TextBox47" : Me.TextBox47.Location = New Point(10, 290) : Me.TextBox47.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox47)
        Me.TextBox65.Name = "TextBox65" : Me.TextBox65.Location = New Point(260, 290) : Me.TextBox65.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox65)
        Me.TextBox71.Name = "TextBox71" : Me.TextBox71.Location = New Point(510, 290) : Me.TextBox71.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox71)
        Me.TextBox80.Name = "TextBox80" : Me.TextBox80.Location = New Point(10, 318) : Me.TextBox80.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox80)
        Me.TextBox81.Name = "TextBox81" : Me.TextBox81.Location = New Point(260, 318) : Me.TextBox81.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox81)
        Me.TextBox82.Name = "TextBox82" : Me.TextBox82.Location = New Point(510, 318) : Me.TextBox82.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox82)
        Me.TextBox90.Name = "TextBox90" : Me.TextBox90.Location = New Point(10, 346) : Me.TextBox90.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox90)
        Me.TextBox96.Name = "TextBox96" : Me.TextBox96.Location = New Point(260, 346) : Me.TextBox96.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox96)
        Me.TextBox97.Name = "TextBox97" : Me.TextBox97.Location = New Point(510, 346) : Me.TextBox97.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox97)
        Me.TextBox98.Name = "TextBox98" : Me.TextBox98.Location = New Point(10, 374) : Me.TextBox98.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox98)
        Me.TextBox99.Name = "TextBox99" : Me.TextBox99.Location = New Point(260, 374) : Me.TextBox99.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.TextBox99)
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.MenuStrip1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton2.Name = "ToolStripButton2" : Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.MenuStrip1.Items.Add(Me.ToolStripButton2)
        Me.ToolStripButton4.Name = "ToolStripButton4" : Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.MenuStrip1.Items.Add(Me.ToolStripButton4)
        Me.btn_getaddr.Name = "btn_getaddr" : Me.btn_getaddr.Location = New Point(510, 374) : Me.btn_getaddr.Size = New Size(240, 24) : Me.btn_getaddr.Text = "btn_getaddr"
        Me.TabPage1.Controls.Add(Me.btn_getaddr)
        Me.butTemplateStore.Name = "butTemplateStore" : Me.butTemplateStore.Location = New Point(10, 402) : Me.butTemplateStore.Size = New Size(240, 24) : Me.butTemplateStore.Text = "butTemplateStore"
        Me.TabPage1.Controls.Add(Me.butTemplateStore)
        Me.cbCity.Name = "cbCity" : Me.cbCity.Location = New Point(260, 402) : Me.cbCity.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cbCity)
        Me.cbRegion.Name = "cbRegion" : Me.cbRegion.Location = New Point(510, 402) : Me.cbRegion.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cbRegion)
        Me.cbhp5.Name = "cbhp5" : Me.cbhp5.Location = New Point(10, 430) : Me.cbhp5.Size = New Size(240, 24) : Me.cbhp5.Text = "cbhp5"
        Me.TabPage1.Controls.Add(Me.cbhp5)
        Me.cboCVSBrand.Name = "cboCVSBrand" : Me.cboCVSBrand.Location = New Point(260, 430) : Me.cboCVSBrand.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboCVSBrand)
        Me.cboDepto.Name = "cboDepto" : Me.cboDepto.Location = New Point(510, 430) : Me.cboDepto.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboDepto)
        Me.cboGASBrand.Name = "cboGASBrand" : Me.cboGASBrand.Location = New Point(10, 458) : Me.cboGASBrand.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboGASBrand)
        Me.cboGNVBrand.Name = "cboGNVBrand" : Me.cboGNVBrand.Location = New Point(260, 458) : Me.cboGNVBrand.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboGNVBrand)
        Me.cboJefeZona.Name = "cboJefeZona" : Me.cboJefeZona.Location = New Point(510, 458) : Me.cboJefeZona.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboJefeZona)
        Me.cboMUNICIPIO.Name = "cboMUNICIPIO" : Me.cboMUNICIPIO.Location = New Point(10, 486) : Me.cboMUNICIPIO.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboMUNICIPIO)
        Me.cboP5Islas.Name = "cboP5Islas" : Me.cboP5Islas.Location = New Point(260, 486) : Me.cboP5Islas.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboP5Islas)
        Me.cbop5brand.Name = "cbop5brand" : Me.cbop5brand.Location = New Point(510, 486) : Me.cbop5brand.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cbop5brand)
        Me.lblP5_2.Name = "lblP5_2" : Me.lblP5_2.Location = New Point(10, 514) : Me.lblP5_2.Size = New Size(240, 24) : Me.lblP5_2.Text = "lblP5_2"
        Me.TabPage1.Controls.Add(Me.lblP5_2)
        Me.lblVolMC.Name = "lblVolMC" : Me.lblVolMC.Location = New Point(260, 514) : Me.lblVolMC.Size = New Size(240, 24) : Me.lblVolMC.Text = "lblVolMC"
        Me.TabPage1.Controls.Add(Me.lblVolMC)
        Me.lnlp5brand.Name = "lnlp5brand" : Me.lnlp5brand.Location = New Point(510, 514) : Me.lnlp5brand.Size = New Size(240, 24) : Me.lnlp5brand.Text = "lnlp5brand"
        Me.TabPage1.Controls.Add(Me.lnlp5brand)
        Me.tsbPhoto.Name = "tsbPhoto" : Me.tsbPhoto.Text = "tsbPhoto"
        Me.MenuStrip1.Items.Add(Me.tsbPhoto)
        Me.txtOUTL_ID.Name = "txtOUTL_ID" : Me.txtOUTL_ID.Location = New Point(10, 542) : Me.txtOUTL_ID.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.txtOUTLname.Name = "txtOUTLname" : Me.txtOUTLname.Location = New Point(260, 542) : Me.txtOUTLname.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtOUTLname)
        Me.txtP1_VOL_MC.Name = "txtP1_VOL_MC" : Me.txtP1_VOL_MC.Location = New Point(510, 542) : Me.txtP1_VOL_MC.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtP1_VOL_MC)
        Me.txtP2_VOL_MC.Name = "txtP2_VOL_MC" : Me.txtP2_VOL_MC.Location = New Point(10, 570) : Me.txtP2_VOL_MC.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtP2_VOL_MC)
        Me.txtP4_VOL_MC.Name = "txtP4_VOL_MC" : Me.txtP4_VOL_MC.Location = New Point(260, 570) : Me.txtP4_VOL_MC.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtP4_VOL_MC)
        Me.txtP5manguera.Name = "txtP5manguera" : Me.txtP5manguera.Location = New Point(510, 570) : Me.txtP5manguera.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtP5manguera)
        Me.txtP5techo.Name = "txtP5techo" : Me.txtP5techo.Location = New Point(10, 598) : Me.txtP5techo.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtP5techo)
        Me.txtSurtidoorP5.Name = "txtSurtidoorP5" : Me.txtSurtidoorP5.Location = New Point(260, 598) : Me.txtSurtidoorP5.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtSurtidoorP5)
        Me.txtVolP4.Name = "txtVolP4" : Me.txtVolP4.Location = New Point(510, 598) : Me.txtVolP4.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtVolP4)
        Me.txtp5precio.Name = "txtp5precio" : Me.txtp5precio.Location = New Point(10, 626) : Me.txtp5precio.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtp5precio)
        Me.txtp5sintecho.Name = "txtp5sintecho" : Me.txtp5sintecho.Location = New Point(260, 626) : Me.txtp5sintecho.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtp5sintecho)
        ' The OUTL columns each control shows (Tag) and its LK list (LookUp), as the other LA survey designers name them.
        Me.CST_EXPRESSO_AMERICANO.Tag = "CST_EXPRESSO_AMERICANO"
        Me.CST_FF_WINGS.Tag = "CST_FF_WINGS"
        Me.CheckBox18.Tag = "CNG_PRICE_POST"
        Me.CheckBox49.Tag = "P4_OFFR_ANS"
        Me.ComboDORVANEX14.Tag = "GNV_Accesibilidad"
        Me.ComboDORVANEX17.Tag = "GNV_APPEARANCE"
        Me.ComboDORVANEX8.Tag = "Disposicion_Islas_GNV"
        Me.LATY_NUM.Tag = "#LATY_NUM"
        Me.LONX_NUM.Tag = "#LONX_NUM"
        Me.TextBox11.Tag = "#CNG_ADDR2_TRAFF"
        Me.TextBox12.Tag = "#CNG_ADDR1_TRAFF"
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        Me.TextBox4.Tag = "SUBURB"
        Me.TextBox43.Tag = "#CNG_PRICE"
        Me.TextBox44.Tag = "#CNG_NOZ"
        Me.TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        Me.TextBox46.Tag = "#CNG_CANOPY_SFP"
        Me.TextBox47.Tag = "#CNG_PUMPS"
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox80.Tag = "ADDRESS"
        Me.TextBox81.Tag = "#GNV_CREDITO_DIAS"
        Me.TextBox82.Tag = "#GNV_CREDITO_PERCENT"
        Me.TextBox90.Tag = "P2_BR_NAME"
        Me.TextBox96.Tag = "#P4_O_OVRD"
        Me.TextBox97.Tag = "#P4_A_OVRD"
        Me.TextBox98.Tag = "#P4_GM_OVRD"
        Me.TextBox99.Tag = "#P4_PM_OVRD"
        Me.cbCity.Tag = "%CITY"
        Me.cbRegion.Tag = "%REGION"
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        Me.cboDepto.Tag = "%DEPARTAMENTO"
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        Me.cboGNVBrand.Tag = "%P4_BR_NAME"
        Me.cboJefeZona.Tag = "JEFE_ZONA_ID"
        Me.cboMUNICIPIO.Tag = "%MUNICIPIO"
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        Me.txtOUTLname.Tag = "OUTL_NAME"
        Me.txtP1_VOL_MC.Tag = "#P1_VOL_CAPTIVE"
        Me.txtP2_VOL_MC.Tag = "#P2_VOL_CAPTIVE"
        Me.txtP4_VOL_MC.Tag = "#P4_VOL_CAPTIVE"
        Me.txtVolP4.Tag = "#P4_VOL"
        Me.cboP5Islas.Tag = "Disposicion_Islas_P5"
        Me.cbop5brand.Tag = "%P5_BR_NAME"
        Me.txtP5manguera.Tag = "#P5_NOZZLES"
        Me.txtP5techo.Tag = "#P5_SFP_CANOPY"
        Me.txtSurtidoorP5.Tag = "#P5_PUMPS"
        Me.txtp5precio.Tag = "#P5_PRICE"
        Me.txtp5sintecho.Tag = "#P5_SFP_NO_CANOPY"
        Me.cbhp5.Tag = "P5_PRICE_POST"
        Me.ComboDORVANEX14.LookUp = "Evaluacion"
        Me.ComboDORVANEX17.LookUp = "Evaluacion"
        Me.ComboDORVANEX8.LookUp = "Disposicion_Islas1"
        Me.cboJefeZona.LookUp = "JEFE_ZONA"
        Me.cboP5Islas.LookUp = "Disposicion_Islas1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem" : Me.FileToolStripMenuItem.Text = "File"
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New Size(794, 683)
        Me.Name = "frmLAGAS_2Tabs"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
