' Written from its callers: the form's designer with just the controls its code uses (no designer file held one).
Partial Class frmOnePAGER_JP
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FileToolStripMenuItem1 = New ToolStripMenuItem()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PageSetupToolStripMenuItem1 = New ToolStripMenuItem()
        Me.Panel1 = New Panel()
        Me.PrintDialog1 = New PrintDialog()
        Me.PrintDocument1 = New Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintToolStripMenuItem1 = New ToolStripMenuItem()
        Me.ToolStripButton1 = New ToolStripButton()
        Me.ToolStripButton2 = New ToolStripButton()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.cboCVSBrand = New ComboBox()
        Me.cboDates = New ComboDORVANEX()
        Me.cboEX_KANJI_BRAND = New ComboBox()
        Me.txtBox_Comments = New TextBox()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripDropDownButton1 = New ToolStripDropDownButton()
        Me.GroupBox4 = New GroupBox()
        Me.SuspendLayout()
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1" : Me.FileToolStripMenuItem1.Text = "File"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.FileToolStripMenuItem1)
        Me.PageSetupToolStripMenuItem1.Name = "PageSetupToolStripMenuItem1" : Me.PageSetupToolStripMenuItem1.Text = "PageSetup"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.PageSetupToolStripMenuItem1)
        Me.Panel1.Name = "Panel1" : Me.Panel1.Dock = DockStyle.Fill
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Location = New Point(5, 30) : Me.GroupBox4.Size = New Size(770, 80)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.PrintToolStripMenuItem1.Name = "PrintToolStripMenuItem1" : Me.PrintToolStripMenuItem1.Text = "Print"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.PrintToolStripMenuItem1)
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripEx1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton2.Name = "ToolStripButton2" : Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripEx1.Items.Add(Me.ToolStripButton2)
        Me.cboCVSBrand.Name = "cboCVSBrand" : Me.cboCVSBrand.Tag = "P1_BR_NAME" : Me.cboCVSBrand.Location = New Point(10, 10) : Me.cboCVSBrand.Size = New Size(240, 24)
        Me.GroupBox4.Controls.Add(Me.cboCVSBrand)
        Me.cboDates.Name = "cboDates" : Me.cboDates.Location = New Point(260, 10) : Me.cboDates.Size = New Size(240, 24)
        Me.GroupBox4.Controls.Add(Me.cboDates)
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND" : Me.cboEX_KANJI_BRAND.Tag = "EX_KANJI_BRAND" : Me.cboEX_KANJI_BRAND.Location = New Point(510, 10) : Me.cboEX_KANJI_BRAND.Size = New Size(240, 24)
        Me.GroupBox4.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.txtBox_Comments.Name = "txtBox_Comments" : Me.txtBox_Comments.Tag = "COMMENT_TXT" : Me.txtBox_Comments.Location = New Point(10, 38) : Me.txtBox_Comments.Size = New Size(240, 24)
        Me.GroupBox4.Controls.Add(Me.txtBox_Comments)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1" : Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripEx1.Items.Add(Me.ToolStripDropDownButton1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.ClientSize = New Size(794, 683)
        Me.Name = "frmOnePAGER_JP"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
