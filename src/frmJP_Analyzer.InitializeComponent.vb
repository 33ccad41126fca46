' Written from its callers: the form's designer with just the controls its code uses (no designer file held one).
Partial Class frmJP_Analyzer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PageSetupToolStripMenuItem = New ToolStripMenuItem()
        Me.PrintDialog1 = New PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New ToolStripMenuItem()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TEMPLATE = New ToolStripButton()
        Me.TS_BTN_MAP = New ToolStripButton()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.ToolStripButton1 = New ToolStripButton()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.butDORVANEXNext = New System.Windows.Forms.Button()
        Me.butDORVANEXPrevious = New System.Windows.Forms.Button()
        Me.cboCVSBrand = New ComboBox()
        Me.cbo_Templates = New ToolStripComboBox()
        Me.chbLicenseRice = New CheckBox()
        Me.lblLicenseRice = New Label()
        Me.txtOUTL_ID = New TextBox()
        Me.txtStoreNAme = New TextBox()
        Me.MenuStrip1 = New MenuStrip()
        Me.FileToolStripMenuItem = New ToolStripMenuItem()
        Me.SuspendLayout()
        Me.DataGridView1.Name = "DataGridView1" : Me.DataGridView1.Dock = DockStyle.Bottom : Me.DataGridView1.Height = 95 : Me.DataGridView1.AllowUserToAddRows = False
        Me.ErrorCheck.Name = "ErrorCheck" : Me.ErrorCheck.Text = "ErrorCheck"
        Me.MenuStrip1.Items.Add(Me.ErrorCheck)
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem" : Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PageSetupToolStripMenuItem)
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem" : Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PrintPreviewToolStripMenuItem)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem" : Me.PrintToolStripMenuItem.Text = "Print"
        Me.FileToolStripMenuItem.DropDownItems.Add(Me.PrintToolStripMenuItem)
        Me.Save.Name = "Save" : Me.Save.Text = "Save"
        Me.MenuStrip1.Items.Add(Me.Save)
        Me.TSB_TEMPLATE.Name = "TSB_TEMPLATE" : Me.TSB_TEMPLATE.Text = "TSB_TEMPLATE"
        Me.MenuStrip1.Items.Add(Me.TSB_TEMPLATE)
        Me.TS_BTN_MAP.Name = "TS_BTN_MAP" : Me.TS_BTN_MAP.Text = "TS_BTN_MAP"
        Me.MenuStrip1.Items.Add(Me.TS_BTN_MAP)
        Me.TabControl1.Name = "TabControl1" : Me.TabControl1.Dock = DockStyle.Fill
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "TabPage1" : Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.MenuStrip1.Items.Add(Me.ToolStripButton1)
        Me.butDORVANEXNext.Name = "butDORVANEXNext" : Me.butDORVANEXNext.Location = New Point(10, 10) : Me.butDORVANEXNext.Size = New Size(240, 24) : Me.butDORVANEXNext.Text = "butDORVANEXNext"
        Me.TabPage1.Controls.Add(Me.butDORVANEXNext)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious" : Me.butDORVANEXPrevious.Location = New Point(260, 10) : Me.butDORVANEXPrevious.Size = New Size(240, 24) : Me.butDORVANEXPrevious.Text = "butDORVANEXPrevious"
        Me.TabPage1.Controls.Add(Me.butDORVANEXPrevious)
        Me.cboCVSBrand.Name = "cboCVSBrand" : Me.cboCVSBrand.Tag = "P1_BR_NAME" : Me.cboCVSBrand.Location = New Point(510, 10) : Me.cboCVSBrand.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.cboCVSBrand)
        Me.cbo_Templates.Name = "cbo_Templates"
        Me.MenuStrip1.Items.Add(Me.cbo_Templates)
        Me.chbLicenseRice.Name = "chbLicenseRice" : Me.chbLicenseRice.Tag = "LICENSE_RICE" : Me.chbLicenseRice.Location = New Point(10, 38) : Me.chbLicenseRice.Size = New Size(240, 24) : Me.chbLicenseRice.Text = "chbLicenseRice"
        Me.TabPage1.Controls.Add(Me.chbLicenseRice)
        Me.lblLicenseRice.Name = "lblLicenseRice" : Me.lblLicenseRice.Location = New Point(260, 38) : Me.lblLicenseRice.Size = New Size(240, 24) : Me.lblLicenseRice.Text = "lblLicenseRice"
        Me.TabPage1.Controls.Add(Me.lblLicenseRice)
        Me.txtOUTL_ID.Name = "txtOUTL_ID" : Me.txtOUTL_ID.Tag = "#OUTL_ID" : Me.txtOUTL_ID.Location = New Point(510, 38) : Me.txtOUTL_ID.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.txtStoreNAme.Name = "txtStoreNAme" : Me.txtStoreNAme.Tag = "OUTL_NAME" : Me.txtStoreNAme.Location = New Point(10, 66) : Me.txtStoreNAme.Size = New Size(240, 24)
        Me.TabPage1.Controls.Add(Me.txtStoreNAme)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem" : Me.FileToolStripMenuItem.Text = "File"
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New Size(794, 683)
        Me.Name = "frmJP_Analyzer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
