Partial Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label160 As Label
    Friend WithEvents Label159 As Label
    Friend WithEvents Label158 As Label
    Friend WithEvents Label157 As Label
    Friend WithEvents Label156 As Label
    Friend WithEvents Label155 As Label
    Friend WithEvents Label154 As Label
    Friend WithEvents Label153 As Label
    Friend WithEvents Label152 As Label
    Friend WithEvents CheckBox60 As CheckBox
    Friend WithEvents CheckBox61 As CheckBox
    Friend WithEvents TextBox108 As TextBox
    Friend WithEvents TextBox109 As TextBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents TextBox106 As TextBox
    Friend WithEvents TextBox107 As TextBox
    Friend WithEvents Label171 As Label
    Friend WithEvents Label172 As Label
    Friend WithEvents Label168 As Label
    Friend WithEvents Label169 As Label
    Friend WithEvents Label170 As Label
    Friend WithEvents Label167 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label237 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents CheckBox63 As CheckBox
    Friend WithEvents CheckBox62 As CheckBox
    Friend WithEvents Label187 As Label
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Label186 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label180 As Label
    Friend WithEvents Label183 As Label
    Friend WithEvents Label184 As Label
    Friend WithEvents Label185 As Label
    Friend WithEvents Label181 As Label
    Friend WithEvents Label182 As Label
    Friend WithEvents Label177 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents Label179 As Label
    Friend WithEvents Label176 As Label
    Friend WithEvents Label175 As Label
    Friend WithEvents Label174 As Label
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents Label208 As Label
    Friend WithEvents Label207 As Label
    Friend WithEvents Label205 As Label
    Friend WithEvents Label206 As Label
    Friend WithEvents Label204 As Label
    Friend WithEvents Label203 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label198 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents TextBox115 As TextBox
    Friend WithEvents CheckBox83 As CheckBox
    Friend WithEvents TextBox117 As TextBox
    Friend WithEvents TextBox119 As TextBox
    Friend WithEvents TextBox120 As TextBox
    Friend WithEvents TextBox121 As TextBox
    ' Written from its callers: no file holds this form's designer, so InitializeComponent builds just the
    ' controls the form's code uses, bound by Tag as in the sibling LA surveys (frmLA_GAS_SURVEY).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintDialog1 = New PrintDialog()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.MenuStrip1 = New MenuStrip()
        Me.FileToolStripMenuItem = New ToolStripMenuItem("File")
        Me.PrintToolStripMenuItem = New ToolStripMenuItem("Print")
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem("Print Preview")
        Me.InfoToolStripMenuItem = New ToolStripMenuItem("Info")
        Me.Save = New ToolStripButton("Guardar")
        Me.ErrorCheck = New ToolStripButton("Errores")
        Me.tsbPhoto = New ToolStripButton("Photo")
        Me.ToolStripButton1 = New ToolStripButton("DORVANEX")
        Me.Form_Header = New Label()
        Me.butDORVANEXPrevious = New Button()
        Me.butDORVANEXNext = New Button()
        Me.Button1 = New Button()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage("General")
        Me.txtOUTL_ID = New TextBox()
        Me.LATY_NUM = New TextBox()
        Me.LONX_NUM = New TextBox()
        Me.cboGASBrand = New ComboBox()
        Me.cbRegion = New ComboBox()
        Me.cboCVSBrand = New ComboBox()
        Me.cboJefeZona = New ComboDORVANEX()
        Me.DataGridView1 = New DataGridView()
        Me.SuspendLayout()
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.FileToolStripMenuItem, Me.InfoToolStripMenuItem, Me.Save, Me.ErrorCheck, Me.tsbPhoto, Me.ToolStripButton1})
        Me.Form_Header.SetBounds(10, 30, 500, 24)
        Me.Form_Header.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)
        Me.butDORVANEXPrevious.SetBounds(560, 28, 40, 26)
        Me.butDORVANEXPrevious.Text = "<"
        Me.butDORVANEXNext.SetBounds(605, 28, 40, 26)
        Me.butDORVANEXNext.Text = ">"
        Me.Button1.SetBounds(650, 28, 40, 26)
        Me.Button1.Visible = False
        Me.TabControl1.SetBounds(10, 60, 760, 420)
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.txtOUTL_ID.SetBounds(17, 19, 85, 20)
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        Me.LATY_NUM.SetBounds(576, 10, 150, 20)
        Me.LATY_NUM.Tag = "#LATY_NUM"
        Me.LONX_NUM.SetBounds(576, 39, 150, 20)
        Me.LONX_NUM.Tag = "#LONX_NUM"
        Me.cboGASBrand.SetBounds(103, 44, 148, 21)
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        Me.cbRegion.SetBounds(323, 44, 156, 21)
        Me.cbRegion.Tag = "%REGION"
        Me.cboCVSBrand.SetBounds(103, 75, 148, 21)
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        Me.cboJefeZona.SetBounds(576, 66, 163, 21)
        Me.cboJefeZona.LookUp = "JEFE_ZONA"
        Me.cboJefeZona.Tag = "JEFE_ZONA_ID"
        Me.TabPage1.Controls.AddRange(New Control() {Me.txtOUTL_ID, Me.LATY_NUM, Me.LONX_NUM, Me.cboGASBrand, Me.cbRegion, Me.cboCVSBrand, Me.cboJefeZona})
        Me.DataGridView1.SetBounds(10, 485, 760, 97)
        Me.ClientSize = New Size(780, 590)
        Me.Controls.AddRange(New Control() {Me.DataGridView1, Me.TabControl1, Me.Button1, Me.butDORVANEXNext, Me.butDORVANEXPrevious, Me.Form_Header, Me.MenuStrip1})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmOnePAGERNorth"
        Me.Text = "Atributos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
