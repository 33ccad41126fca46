' The form's designer (no file of the first commit held one): every control the form declares. frmOnePAGER's one-page
' sheet gives the first two pages (its forecourt half, then its shop and services half), frmNewLAGAS_deprecated and the
' LA analyzer/planner what else they hold (on the sheet where frmOnePAGER shows the same column, else on the third page);
' the controls no other form holds sit plainly on the last page, unbound.
Partial Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox()
        Me.LONX_NUM = New System.Windows.Forms.TextBox()
        Me.LATY_NUM = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.txtAddressTraffic1 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Form_Header = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cboGASBrand = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cbRegion = New System.Windows.Forms.ComboBox()
        Me.butDORVANEXPrevious = New System.Windows.Forms.Button()
        Me.butDORVANEXNext = New System.Windows.Forms.Button()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtClienteId = New System.Windows.Forms.TextBox()
        Me.tsbPhoto = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.cboJefeZona = New ZALLALIA.ComboDORVANEX()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.CheckBox72 = New System.Windows.Forms.CheckBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX3 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX11 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX7 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX9 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX8 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX6 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX4 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX2 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX13 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX10 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX16 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX15 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX14 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX1 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX20 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX19 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX18 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboDORVANEX17 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX24 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX23 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX22 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX21 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX25 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX26 = New ZALLALIA.ComboDORVANEX()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX27 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX5 = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX12 = New ZALLALIA.ComboDORVANEX()
        Me.TextBox122 = New System.Windows.Forms.TextBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.CheckBox79 = New System.Windows.Forms.CheckBox()
        Me.TextBox113 = New System.Windows.Forms.TextBox()
        Me.CheckBox80 = New System.Windows.Forms.CheckBox()
        Me.TextBox114 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox110 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.CheckBox81 = New System.Windows.Forms.CheckBox()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.CheckBox94 = New System.Windows.Forms.CheckBox()
        Me.CheckBox95 = New System.Windows.Forms.CheckBox()
        Me.CheckBox96 = New System.Windows.Forms.CheckBox()
        Me.CheckBox88 = New System.Windows.Forms.CheckBox()
        Me.CheckBox87 = New System.Windows.Forms.CheckBox()
        Me.CheckBox86 = New System.Windows.Forms.CheckBox()
        Me.CheckBox85 = New System.Windows.Forms.CheckBox()
        Me.CheckBox84 = New System.Windows.Forms.CheckBox()
        Me.CheckBox91 = New System.Windows.Forms.CheckBox()
        Me.CheckBox92 = New System.Windows.Forms.CheckBox()
        Me.CheckBox93 = New System.Windows.Forms.CheckBox()
        Me.CheckBox82 = New System.Windows.Forms.CheckBox()
        Me.CheckBox89 = New System.Windows.Forms.CheckBox()
        Me.CheckBox90 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox101 = New System.Windows.Forms.CheckBox()
        Me.CheckBox102 = New System.Windows.Forms.CheckBox()
        Me.CheckBox103 = New System.Windows.Forms.CheckBox()
        Me.CheckBox100 = New System.Windows.Forms.CheckBox()
        Me.CheckBox99 = New System.Windows.Forms.CheckBox()
        Me.CheckBox98 = New System.Windows.Forms.CheckBox()
        Me.CheckBox97 = New System.Windows.Forms.CheckBox()
        Me.TextBox128 = New System.Windows.Forms.TextBox()
        Me.TextBox127 = New System.Windows.Forms.TextBox()
        Me.TextBox126 = New System.Windows.Forms.TextBox()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox125 = New System.Windows.Forms.TextBox()
        Me.TextBox124 = New System.Windows.Forms.TextBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.TextBox123 = New System.Windows.Forms.TextBox()
        Me.TextBox118 = New System.Windows.Forms.TextBox()
        Me.TextBox116 = New System.Windows.Forms.TextBox()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.CheckBox76 = New System.Windows.Forms.CheckBox()
        Me.CheckBox77 = New System.Windows.Forms.CheckBox()
        Me.CheckBox78 = New System.Windows.Forms.CheckBox()
        Me.CheckBox75 = New System.Windows.Forms.CheckBox()
        Me.CheckBox73 = New System.Windows.Forms.CheckBox()
        Me.CheckBox74 = New System.Windows.Forms.CheckBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.CheckBox67 = New System.Windows.Forms.CheckBox()
        Me.CheckBox68 = New System.Windows.Forms.CheckBox()
        Me.CheckBox69 = New System.Windows.Forms.CheckBox()
        Me.CheckBox70 = New System.Windows.Forms.CheckBox()
        Me.CheckBox71 = New System.Windows.Forms.CheckBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.TextBox109 = New System.Windows.Forms.TextBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox115 = New System.Windows.Forms.TextBox()
        Me.CheckBox83 = New System.Windows.Forms.CheckBox()
        Me.TextBox117 = New System.Windows.Forms.TextBox()
        Me.TextBox119 = New System.Windows.Forms.TextBox()
        Me.TextBox120 = New System.Windows.Forms.TextBox()
        Me.TextBox121 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'ToolTip1
        '
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.Location = New System.Drawing.Point(16, 18)
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.Size = New System.Drawing.Size(76, 20)
        Me.txtOUTL_ID.TabIndex = 1
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        '
        'LONX_NUM
        '
        Me.LONX_NUM.Location = New System.Drawing.Point(288, 0)
        Me.LONX_NUM.Name = "LONX_NUM"
        Me.LONX_NUM.Size = New System.Drawing.Size(54, 20)
        Me.LONX_NUM.TabIndex = 362
        Me.LONX_NUM.Tag = "#LONX_NUM"
        Me.LONX_NUM.Visible = False
        '
        'LATY_NUM
        '
        Me.LATY_NUM.Location = New System.Drawing.Point(358, 0)
        Me.LATY_NUM.Name = "LATY_NUM"
        Me.LATY_NUM.Size = New System.Drawing.Size(49, 20)
        Me.LATY_NUM.TabIndex = 361
        Me.LATY_NUM.Tag = "#LATY_NUM"
        Me.LATY_NUM.Visible = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(2, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Marca"
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(2, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 18)
        Me.Label19.TabIndex = 208
        Me.Label19.Text = "Tipo Tienda"
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(2, 138)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 18)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "Area"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(85, 284)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(30, 20)
        Me.TextBox27.TabIndex = 212
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(1, 284)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 20)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "Parking"
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(121, 284)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 20)
        Me.Label52.TabIndex = 225
        Me.Label52.Text = "Ptas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Location = New System.Drawing.Point(318, 283)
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
        Me.Label53.Location = New System.Drawing.Point(239, 284)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 20)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "Registradoras"
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(2, 114)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 18)
        Me.Label54.TabIndex = 235
        Me.Label54.Text = "Apariencia"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox69.Location = New System.Drawing.Point(421, 89)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(50, 20)
        Me.TextBox69.TabIndex = 338
        Me.TextBox69.Tag = "#WSH_VOL"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(555, 90)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(54, 20)
        Me.TextBox68.TabIndex = 336
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox67.Location = New System.Drawing.Point(150, 65)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(57, 20)
        Me.TextBox67.TabIndex = 334
        Me.TextBox67.Tag = "#P3_VOL"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(69, 146)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 20)
        Me.TextBox3.TabIndex = 176
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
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
        'txtAddressTraffic1
        '
        Me.txtAddressTraffic1.BackColor = System.Drawing.Color.LightGreen
        Me.txtAddressTraffic1.Location = New System.Drawing.Point(308, 118)
        Me.txtAddressTraffic1.Name = "txtAddressTraffic1"
        Me.txtAddressTraffic1.Size = New System.Drawing.Size(42, 20)
        Me.txtAddressTraffic1.TabIndex = 19
        Me.txtAddressTraffic1.Tag = "#ADDRESS1_TRAFFIC"
        Me.txtAddressTraffic1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'MenuStrip1
        '
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(763, 24)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.Save, Me.ErrorCheck, Me.tsbPhoto, Me.ToolStripButton1, Me.InfoToolStripMenuItem})
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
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
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Text = "Errores"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'tsbPhoto
        '
        Me.tsbPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsbPhoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbPhoto.Image = My.Resources.Resources.camara
        Me.tsbPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "DORVANEX"
        Me.ToolStripButton1.ToolTipText = "Photo"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.ToolTipText = "Get Info"
        Me.InfoToolStripMenuItem.Text = "Info"
        Me.InfoToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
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
        'TabControl1
        '
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 506)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(772, 480)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Layout"
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX27)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX24)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX15)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.TextBox79)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Form_Header)
        Me.TabPage1.Controls.Add(Me.TextBox88)
        Me.TabPage1.Controls.Add(Me.TextBox87)
        Me.TabPage1.Controls.Add(Me.TextBox71)
        Me.TabPage1.Controls.Add(Me.TextBox65)
        Me.TabPage1.Controls.Add(Me.TextBox51)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.TextBox26)
        Me.TabPage1.Controls.Add(Me.TextBox25)
        Me.TabPage1.Controls.Add(Me.TextBox24)
        Me.TabPage1.Controls.Add(Me.TextBox23)
        Me.TabPage1.Controls.Add(Me.TextBox22)
        Me.TabPage1.Controls.Add(Me.TextBox21)
        Me.TabPage1.Controls.Add(Me.TextBox20)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.TextBox50)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CheckBox47)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.Label89)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TextBox54)
        Me.TabPage1.Controls.Add(Me.TextBox53)
        Me.TabPage1.Controls.Add(Me.TextBox52)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtAddressTraffic1)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX7)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX8)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX6)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX13)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX16)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX14)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX19)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX18)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX12)
        Me.TabPage1.Controls.Add(Me.CheckBox54)
        Me.TabPage1.Controls.Add(Me.CheckBox57)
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
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(64, 86)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(106, 20)
        Me.TextBox88.TabIndex = 362
        Me.TextBox88.Tag = "#LONX_NUM"
        Me.TextBox88.Visible = False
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
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(80, 241)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(75, 20)
        Me.TextBox71.TabIndex = 342
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(447, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 19)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "Barrio"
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
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox53.Location = New System.Drawing.Point(698, 288)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(32, 20)
        Me.TextBox53.TabIndex = 389
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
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
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(675, 424)
        Me.ComboDORVANEX7.LookUp = "FORECOURT_LAYOUT"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(86, 21)
        Me.ComboDORVANEX7.TabIndex = 52
        Me.ComboDORVANEX7.Tag = "FORECOURT_LAYOUT"
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(676, 447)
        Me.ComboDORVANEX8.LookUp = "Disposicion_Islas1"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(86, 21)
        Me.ComboDORVANEX8.TabIndex = 54
        Me.ComboDORVANEX8.Tag = "Disposicion_Islas_GNV"
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(291, 60)
        Me.ComboDORVANEX6.LookUp = "TYPE_OF_OPERATION"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(87, 21)
        Me.ComboDORVANEX6.TabIndex = 12
        Me.ComboDORVANEX6.Tag = "TYPE_OF_OPERATION"
        '
        'ComboDORVANEX13
        '
        Me.ComboDORVANEX13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX13.FormattingEnabled = True
        Me.ComboDORVANEX13.Location = New System.Drawing.Point(163, 217)
        Me.ComboDORVANEX13.LookUp = "Evaluacion"
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13"
        Me.ComboDORVANEX13.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX13.TabIndex = 100049
        Me.ComboDORVANEX13.Tag = "DSL_ACCESS_RATE"
        '
        'ComboDORVANEX16
        '
        Me.ComboDORVANEX16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX16.FormattingEnabled = True
        Me.ComboDORVANEX16.Location = New System.Drawing.Point(412, 217)
        Me.ComboDORVANEX16.LookUp = "Evaluacion"
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16"
        Me.ComboDORVANEX16.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX16.TabIndex = 100052
        Me.ComboDORVANEX16.Tag = "APPEARANCE_RATING"
        '
        'ComboDORVANEX14
        '
        Me.ComboDORVANEX14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX14.FormattingEnabled = True
        Me.ComboDORVANEX14.Location = New System.Drawing.Point(246, 217)
        Me.ComboDORVANEX14.LookUp = "Evaluacion"
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14"
        Me.ComboDORVANEX14.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX14.TabIndex = 100050
        Me.ComboDORVANEX14.Tag = "GNV_Accesibilidad"
        '
        'ComboDORVANEX19
        '
        Me.ComboDORVANEX19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX19.FormattingEnabled = True
        Me.ComboDORVANEX19.Location = New System.Drawing.Point(693, 218)
        Me.ComboDORVANEX19.LookUp = "LOT"
        Me.ComboDORVANEX19.Name = "ComboDORVANEX19"
        Me.ComboDORVANEX19.Size = New System.Drawing.Size(70, 21)
        Me.ComboDORVANEX19.TabIndex = 100055
        Me.ComboDORVANEX19.Tag = "LOTDEPTH"
        '
        'ComboDORVANEX18
        '
        Me.ComboDORVANEX18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX18.FormattingEnabled = True
        Me.ComboDORVANEX18.Location = New System.Drawing.Point(621, 215)
        Me.ComboDORVANEX18.LookUp = "LOT"
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18"
        Me.ComboDORVANEX18.Size = New System.Drawing.Size(70, 21)
        Me.ComboDORVANEX18.TabIndex = 100054
        Me.ComboDORVANEX18.Tag = "LOTFRONT"
        '
        'ComboDORVANEX12
        '
        Me.ComboDORVANEX12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX12.FormattingEnabled = True
        Me.ComboDORVANEX12.Location = New System.Drawing.Point(80, 217)
        Me.ComboDORVANEX12.LookUp = "Evaluacion"
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12"
        Me.ComboDORVANEX12.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX12.TabIndex = 100048
        Me.ComboDORVANEX12.Tag = "ACCESSIBILITY_RATING"
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox54.Location = New System.Drawing.Point(550, 355)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox54.TabIndex = 458
        Me.CheckBox54.Tag = "GAS_SELF_OCT3_POST"
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(550, 323)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox57.TabIndex = 457
        Me.CheckBox57.Tag = "GAS_ATTD_OCT3_POSTED"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(772, 480)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ancillaries"
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.TextBox27)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.TextBox56)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.TextBox69)
        Me.TabPage2.Controls.Add(Me.TextBox68)
        Me.TabPage2.Controls.Add(Me.TextBox67)
        Me.TabPage2.Controls.Add(Me.Label125)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.CheckBox31)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.CheckBox41)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX25)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.CheckBox20)
        Me.TabPage2.Controls.Add(Me.CheckBox24)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.CheckBox32)
        Me.TabPage2.Controls.Add(Me.CheckBox33)
        Me.TabPage2.Controls.Add(Me.CheckBox34)
        Me.TabPage2.Controls.Add(Me.CheckBox35)
        Me.TabPage2.Controls.Add(Me.CheckBox36)
        Me.TabPage2.Controls.Add(Me.CheckBox37)
        Me.TabPage2.Controls.Add(Me.CheckBox38)
        Me.TabPage2.Controls.Add(Me.CheckBox39)
        Me.TabPage2.Controls.Add(Me.CheckBox40)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.TextBox64)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.TextBox63)
        Me.TabPage2.Controls.Add(Me.TextBox62)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.TextBox77)
        Me.TabPage2.Controls.Add(Me.cboCVSBrand)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX10)
        Me.TabPage2.Controls.Add(Me.CheckBox61)
        Me.TabPage2.Controls.Add(Me.CheckBox63)
        Me.TabPage2.Controls.Add(Me.CheckBox62)
        Me.TabPage2.Controls.Add(Me.Label86)
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(2, 256)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(80, 18)
        Me.Label125.TabIndex = 100187
        Me.Label125.Text = "Promociones"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Gainsboro
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(362, 14)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(137, 18)
        Me.Label59.TabIndex = 272
        Me.Label59.Text = "Car Wash"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox61.Location = New System.Drawing.Point(420, 65)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(28, 20)
        Me.TextBox61.TabIndex = 279
        Me.TextBox61.Tag = "#WSH_BAYS"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(363, 184)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox10.TabIndex = 282
        Me.CheckBox10.Tag = "WSH_TRUCKS"
        Me.CheckBox10.Text = "Camiones"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(363, 161)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox17.TabIndex = 286
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Automát."
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(363, 117)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox31.TabIndex = 290
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "Manual"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(361, 67)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(52, 18)
        Me.Label60.TabIndex = 292
        Me.Label60.Text = "Garajes"
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(361, 41)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(52, 18)
        Me.Label61.TabIndex = 293
        Me.Label61.Text = "Tipo"
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(504, 304)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(65, 19)
        Me.CheckBox41.TabIndex = 435
        Me.CheckBox41.Tag = "PMT_FLEETS"
        Me.CheckBox41.Text = "Flotas"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX25
        '
        Me.ComboDORVANEX25.BackColor = System.Drawing.Color.Orange
        Me.ComboDORVANEX25.FormattingEnabled = True
        Me.ComboDORVANEX25.Location = New System.Drawing.Point(90, 186)
        Me.ComboDORVANEX25.LookUp = "CST_PRICE"
        Me.ComboDORVANEX25.Name = "ComboDORVANEX25"
        Me.ComboDORVANEX25.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX25.TabIndex = 479
        Me.ComboDORVANEX25.Tag = "CST_PRICE_RATE"
        '
        'ComboDORVANEX26
        '
        Me.ComboDORVANEX26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX26.FormattingEnabled = True
        Me.ComboDORVANEX26.Location = New System.Drawing.Point(90, 210)
        Me.ComboDORVANEX26.LookUp = "Evaluacion"
        Me.ComboDORVANEX26.Name = "ComboDORVANEX26"
        Me.ComboDORVANEX26.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX26.TabIndex = 500
        Me.ComboDORVANEX26.Tag = "CST_MERCH_RATE"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gainsboro
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(506, 14)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 18)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Cadena(s) de QSR"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(219, 199)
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
        Me.CheckBox24.Location = New System.Drawing.Point(219, 85)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox24.TabIndex = 100180
        Me.CheckBox24.Tag = "CST_BEER"
        Me.CheckBox24.Text = "Cervezas"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(2, 14)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(347, 18)
        Me.Label51.TabIndex = 218
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(509, 231)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox32.TabIndex = 307
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(509, 252)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox33.TabIndex = 309
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(509, 275)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox34.TabIndex = 312
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(502, 162)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox35.TabIndex = 313
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(502, 185)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox36.TabIndex = 315
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(502, 208)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox37.TabIndex = 317
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(576, 162)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox38.TabIndex = 319
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'CheckBox39
        '
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(576, 181)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox39.TabIndex = 321
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(576, 206)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox40.TabIndex = 322
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(504, 141)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(130, 18)
        Me.Label65.TabIndex = 324
        Me.Label65.Text = "Tipo de Comidas"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(555, 116)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(53, 20)
        Me.TextBox64.TabIndex = 325
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(506, 116)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 20)
        Me.Label67.TabIndex = 327
        Me.Label67.Text = "# Sillas"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(506, 64)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(127, 20)
        Me.TextBox63.TabIndex = 305
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(506, 41)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(127, 20)
        Me.TextBox62.TabIndex = 301
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(2, 232)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(80, 18)
        Me.Label64.TabIndex = 100185
        Me.Label64.Text = "Café"
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(5, 331)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(752, 35)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "Comments"
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(86, 38)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(124, 20)
        Me.cboCVSBrand.TabIndex = 595
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(90, 256)
        Me.ComboDORVANEX10.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(117, 21)
        Me.ComboDORVANEX10.TabIndex = 100182
        Me.ComboDORVANEX10.Tag = "CST_PROMOTION_RATE"
        '
        'CheckBox61
        '
        Me.CheckBox61.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox61.Location = New System.Drawing.Point(219, 161)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox61.TabIndex = 100187
        Me.CheckBox61.Tag = "CST_HOT_DOGS"
        Me.CheckBox61.Text = "Hot Dog"
        Me.CheckBox61.UseVisualStyleBackColor = False
        '
        'CheckBox63
        '
        Me.CheckBox63.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox63.Location = New System.Drawing.Point(217, 218)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox63.TabIndex = 100190
        Me.CheckBox63.Tag = "CST_SANDWICH"
        Me.CheckBox63.Text = "Sandwich"
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox62.Location = New System.Drawing.Point(218, 256)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox62.TabIndex = 100188
        Me.CheckBox62.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox62.Text = "Preparadas en la tienda"
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Gainsboro
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(4, 312)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(300, 16)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(772, 480)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tactics"
        Me.TabPage3.Controls.Add(Me.txtOUTL_ID)
        Me.TabPage3.Controls.Add(Me.LONX_NUM)
        Me.TabPage3.Controls.Add(Me.LATY_NUM)
        Me.TabPage3.Controls.Add(Me.cboGASBrand)
        Me.TabPage3.Controls.Add(Me.Label93)
        Me.TabPage3.Controls.Add(Me.cbRegion)
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.TabPage3.Controls.Add(Me.txtClienteId)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label124)
        Me.TabPage3.Controls.Add(Me.cboJefeZona)
        Me.TabPage3.Controls.Add(Me.Label126)
        Me.TabPage3.Controls.Add(Me.CheckBox66)
        Me.TabPage3.Controls.Add(Me.CheckBox65)
        Me.TabPage3.Controls.Add(Me.CheckBox64)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX3)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX11)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX9)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX4)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX2)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX17)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX5)
        Me.TabPage3.Controls.Add(Me.CheckBox67)
        Me.TabPage3.Controls.Add(Me.CheckBox60)
        '
        'cboGASBrand
        '
        Me.cboGASBrand.BackColor = System.Drawing.Color.OrangeRed
        Me.cboGASBrand.FormattingEnabled = True
        Me.cboGASBrand.Location = New System.Drawing.Point(102, 44)
        Me.cboGASBrand.Name = "cboGASBrand"
        Me.cboGASBrand.Size = New System.Drawing.Size(148, 21)
        Me.cboGASBrand.TabIndex = 5
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(266, 48)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(47, 13)
        Me.Label93.TabIndex = 437
        Me.Label93.Text = "Region"
        '
        'cbRegion
        '
        Me.cbRegion.BackColor = System.Drawing.SystemColors.Window
        Me.cbRegion.FormattingEnabled = True
        Me.cbRegion.Location = New System.Drawing.Point(322, 44)
        Me.cbRegion.Name = "cbRegion"
        Me.cbRegion.Size = New System.Drawing.Size(156, 21)
        Me.cbRegion.TabIndex = 6
        Me.cbRegion.Tag = "%REGION"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(104, 4)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(63, 13)
        Me.Label110.TabIndex = 460
        Me.Label110.Text = "Cliente ID"
        '
        'txtClienteId
        '
        Me.txtClienteId.Location = New System.Drawing.Point(102, 20)
        Me.txtClienteId.Name = "txtClienteId"
        Me.txtClienteId.Size = New System.Drawing.Size(85, 20)
        Me.txtClienteId.TabIndex = 2
        Me.txtClienteId.Tag = "CLIENT_ID"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(164, 98)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 502
        Me.Button1.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.Button1, "Clear all system items")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(512, 70)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(64, 13)
        Me.Label124.TabIndex = 488
        Me.Label124.Text = "Jefe Zona"
        '
        'cboJefeZona
        '
        Me.cboJefeZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJefeZona.FormattingEnabled = True
        Me.cboJefeZona.Location = New System.Drawing.Point(580, 66)
        Me.cboJefeZona.LookUp = "JEFE_ZONA"
        Me.cboJefeZona.Name = "cboJefeZona"
        Me.cboJefeZona.Size = New System.Drawing.Size(163, 21)
        Me.cboJefeZona.TabIndex = 10
        Me.cboJefeZona.Tag = "JEFE_ZONA_ID"
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label126.ForeColor = System.Drawing.Color.Black
        Me.Label126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label126.Location = New System.Drawing.Point(2, 450)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(102, 18)
        Me.Label126.TabIndex = 100303
        Me.Label126.Text = "Fast Food Offering"
        '
        'CheckBox66
        '
        Me.CheckBox66.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox66.Location = New System.Drawing.Point(20, 398)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox66.TabIndex = 100192
        Me.CheckBox66.Tag = "CST_UTILITY_PAYMENT"
        Me.CheckBox66.Text = "Pago cuentas"
        Me.CheckBox66.UseVisualStyleBackColor = False
        '
        'CheckBox65
        '
        Me.CheckBox65.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox65.Location = New System.Drawing.Point(244, 460)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox65.TabIndex = 100191
        Me.CheckBox65.Tag = "CST_OTHER"
        Me.CheckBox65.Text = "Otro"
        Me.CheckBox65.UseVisualStyleBackColor = False
        '
        'CheckBox64
        '
        Me.CheckBox64.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox64.Location = New System.Drawing.Point(54, 430)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox64.TabIndex = 100189
        Me.CheckBox64.Tag = "CST_LOCAL_FOOD"
        Me.CheckBox64.Text = "Local"
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(350, 116)
        Me.ComboDORVANEX3.LookUp = ""
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX3.TabIndex = 518
        Me.ComboDORVANEX3.Tag = "P3_CI_CURVE"
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX11.FormattingEnabled = True
        Me.ComboDORVANEX11.Location = New System.Drawing.Point(134, 308)
        Me.ComboDORVANEX11.LookUp = "Evaluacion"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Size = New System.Drawing.Size(130, 21)
        Me.ComboDORVANEX11.TabIndex = 607
        Me.ComboDORVANEX11.Tag = "CST_MERCH_RATE"
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(618, 340)
        Me.ComboDORVANEX9.LookUp = "TYPE_PUMP"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(145, 21)
        Me.ComboDORVANEX9.TabIndex = 51
        Me.ComboDORVANEX9.Tag = "TYPE_OF_PUMP"
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(350, 140)
        Me.ComboDORVANEX4.LookUp = ""
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX4.TabIndex = 519
        Me.ComboDORVANEX4.Tag = "P4_CI_CURVE"
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(350, 164)
        Me.ComboDORVANEX2.LookUp = ""
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX2.TabIndex = 517
        Me.ComboDORVANEX2.Tag = "P2_CI_CURVE"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(350, 70)
        Me.ComboDORVANEX1.LookUp = ""
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX1.TabIndex = 516
        Me.ComboDORVANEX1.Tag = "P1_CI_CURVE"
        '
        'ComboDORVANEX17
        '
        Me.ComboDORVANEX17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX17.FormattingEnabled = True
        Me.ComboDORVANEX17.Location = New System.Drawing.Point(506, 238)
        Me.ComboDORVANEX17.LookUp = "Evaluacion"
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17"
        Me.ComboDORVANEX17.Size = New System.Drawing.Size(82, 21)
        Me.ComboDORVANEX17.TabIndex = 100053
        Me.ComboDORVANEX17.Tag = "GNV_APPEARANCE"
        '
        'ComboDORVANEX5
        '
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX5.FormattingEnabled = True
        Me.ComboDORVANEX5.Location = New System.Drawing.Point(620, 142)
        Me.ComboDORVANEX5.LookUp = "PAYMENT_LOCATION"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Size = New System.Drawing.Size(121, 21)
        Me.ComboDORVANEX5.TabIndex = 477
        Me.ComboDORVANEX5.Tag = "PAYMENT_LOCATION"
        '
        'CheckBox67
        '
        Me.CheckBox67.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox67.Location = New System.Drawing.Point(212, 398)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox67.TabIndex = 100193
        Me.CheckBox67.Tag = "CST_OTHER_NON_FOOD"
        Me.CheckBox67.Text = "Otro"
        Me.CheckBox67.UseVisualStyleBackColor = False
        '
        'CheckBox60
        '
        Me.CheckBox60.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox60.Location = New System.Drawing.Point(436, 274)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox60.TabIndex = 595
        Me.CheckBox60.Tag = "RESTROOMS"
        Me.CheckBox60.Text = "Baños"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(772, 480)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Other"
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        '
        'GroupBox1
        '
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(760, 136)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        '
        'GroupBox2
        '
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox2.Size = New System.Drawing.Size(748, 112)
        Me.GroupBox2.Controls.Add(Me.CheckBox72)
        Me.GroupBox2.Controls.Add(Me.CheckBox79)
        Me.GroupBox2.Controls.Add(Me.CheckBox80)
        Me.GroupBox2.Controls.Add(Me.CheckBox81)
        Me.GroupBox2.Controls.Add(Me.CheckBox94)
        Me.GroupBox2.Controls.Add(Me.CheckBox95)
        Me.GroupBox2.Controls.Add(Me.CheckBox96)
        Me.GroupBox2.Controls.Add(Me.CheckBox88)
        Me.GroupBox2.Controls.Add(Me.CheckBox87)
        Me.GroupBox2.Controls.Add(Me.CheckBox86)
        Me.GroupBox2.Controls.Add(Me.CheckBox85)
        Me.GroupBox2.Controls.Add(Me.CheckBox84)
        Me.GroupBox2.Controls.Add(Me.CheckBox91)
        Me.GroupBox2.Controls.Add(Me.CheckBox92)
        Me.GroupBox2.Controls.Add(Me.CheckBox93)
        Me.GroupBox2.Controls.Add(Me.CheckBox82)
        Me.GroupBox2.Controls.Add(Me.CheckBox89)
        Me.GroupBox2.Controls.Add(Me.CheckBox90)
        Me.GroupBox2.Controls.Add(Me.CheckBox101)
        Me.GroupBox2.Controls.Add(Me.CheckBox102)
        Me.GroupBox2.Controls.Add(Me.CheckBox103)
        Me.GroupBox2.Controls.Add(Me.CheckBox100)
        Me.GroupBox2.Controls.Add(Me.CheckBox99)
        Me.GroupBox2.Controls.Add(Me.CheckBox98)
        Me.GroupBox2.Controls.Add(Me.CheckBox97)
        Me.GroupBox2.Controls.Add(Me.CheckBox76)
        Me.GroupBox2.Controls.Add(Me.CheckBox77)
        Me.GroupBox2.Controls.Add(Me.CheckBox78)
        Me.GroupBox2.Controls.Add(Me.CheckBox75)
        Me.GroupBox2.Controls.Add(Me.CheckBox73)
        Me.GroupBox2.Controls.Add(Me.CheckBox74)
        Me.GroupBox2.Controls.Add(Me.CheckBox68)
        Me.GroupBox2.Controls.Add(Me.CheckBox69)
        Me.GroupBox2.Controls.Add(Me.CheckBox70)
        Me.GroupBox2.Controls.Add(Me.CheckBox71)
        Me.GroupBox2.Controls.Add(Me.CheckBox83)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX20)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX23)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX22)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX21)
        Me.GroupBox2.Controls.Add(Me.ComboBox36)
        Me.GroupBox2.Controls.Add(Me.ComboBox35)
        Me.GroupBox2.Controls.Add(Me.ComboBox34)
        Me.GroupBox2.Controls.Add(Me.ComboBox33)
        Me.GroupBox2.Controls.Add(Me.ComboBox31)
        '
        'CheckBox72
        '
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox72.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox72.Text = ""
        '
        'CheckBox79
        '
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.Location = New System.Drawing.Point(68, 16)
        Me.CheckBox79.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox79.Text = ""
        '
        'CheckBox80
        '
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Location = New System.Drawing.Point(128, 16)
        Me.CheckBox80.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox80.Text = ""
        '
        'CheckBox81
        '
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.Location = New System.Drawing.Point(188, 16)
        Me.CheckBox81.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox81.Text = ""
        '
        'CheckBox94
        '
        Me.CheckBox94.Name = "CheckBox94"
        Me.CheckBox94.Location = New System.Drawing.Point(248, 16)
        Me.CheckBox94.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox94.Text = ""
        '
        'CheckBox95
        '
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.Location = New System.Drawing.Point(308, 16)
        Me.CheckBox95.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox95.Text = ""
        '
        'CheckBox96
        '
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.Location = New System.Drawing.Point(368, 16)
        Me.CheckBox96.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox96.Text = ""
        '
        'CheckBox88
        '
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.Location = New System.Drawing.Point(428, 16)
        Me.CheckBox88.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox88.Text = ""
        '
        'CheckBox87
        '
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.Location = New System.Drawing.Point(488, 16)
        Me.CheckBox87.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox87.Text = ""
        '
        'CheckBox86
        '
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.Location = New System.Drawing.Point(548, 16)
        Me.CheckBox86.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox86.Text = ""
        '
        'CheckBox85
        '
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.Location = New System.Drawing.Point(608, 16)
        Me.CheckBox85.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox85.Text = ""
        '
        'CheckBox84
        '
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.Location = New System.Drawing.Point(668, 16)
        Me.CheckBox84.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox84.Text = ""
        '
        'CheckBox91
        '
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox91.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox91.Text = ""
        '
        'CheckBox92
        '
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.Location = New System.Drawing.Point(68, 38)
        Me.CheckBox92.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox92.Text = ""
        '
        'CheckBox93
        '
        Me.CheckBox93.Name = "CheckBox93"
        Me.CheckBox93.Location = New System.Drawing.Point(128, 38)
        Me.CheckBox93.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox93.Text = ""
        '
        'CheckBox82
        '
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.Location = New System.Drawing.Point(188, 38)
        Me.CheckBox82.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox82.Text = ""
        '
        'CheckBox89
        '
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.Location = New System.Drawing.Point(248, 38)
        Me.CheckBox89.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox89.Text = ""
        '
        'CheckBox90
        '
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.Location = New System.Drawing.Point(308, 38)
        Me.CheckBox90.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox90.Text = ""
        '
        'CheckBox101
        '
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.Location = New System.Drawing.Point(368, 38)
        Me.CheckBox101.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox101.Text = ""
        '
        'CheckBox102
        '
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.Location = New System.Drawing.Point(428, 38)
        Me.CheckBox102.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox102.Text = ""
        '
        'CheckBox103
        '
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.Location = New System.Drawing.Point(488, 38)
        Me.CheckBox103.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox103.Text = ""
        '
        'CheckBox100
        '
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.Location = New System.Drawing.Point(548, 38)
        Me.CheckBox100.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox100.Text = ""
        '
        'CheckBox99
        '
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.Location = New System.Drawing.Point(608, 38)
        Me.CheckBox99.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox99.Text = ""
        '
        'CheckBox98
        '
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.Location = New System.Drawing.Point(668, 38)
        Me.CheckBox98.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox98.Text = ""
        '
        'CheckBox97
        '
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Location = New System.Drawing.Point(8, 60)
        Me.CheckBox97.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox97.Text = ""
        '
        'CheckBox76
        '
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Location = New System.Drawing.Point(68, 60)
        Me.CheckBox76.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox76.Text = ""
        '
        'CheckBox77
        '
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Location = New System.Drawing.Point(128, 60)
        Me.CheckBox77.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox77.Text = ""
        '
        'CheckBox78
        '
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.Location = New System.Drawing.Point(188, 60)
        Me.CheckBox78.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox78.Text = ""
        '
        'CheckBox75
        '
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Location = New System.Drawing.Point(248, 60)
        Me.CheckBox75.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox75.Text = ""
        '
        'CheckBox73
        '
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Location = New System.Drawing.Point(308, 60)
        Me.CheckBox73.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox73.Text = ""
        '
        'CheckBox74
        '
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Location = New System.Drawing.Point(368, 60)
        Me.CheckBox74.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox74.Text = ""
        '
        'CheckBox68
        '
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Location = New System.Drawing.Point(428, 60)
        Me.CheckBox68.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox68.Text = ""
        '
        'CheckBox69
        '
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Location = New System.Drawing.Point(488, 60)
        Me.CheckBox69.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox69.Text = ""
        '
        'CheckBox70
        '
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Location = New System.Drawing.Point(548, 60)
        Me.CheckBox70.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox70.Text = ""
        '
        'CheckBox71
        '
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Location = New System.Drawing.Point(608, 60)
        Me.CheckBox71.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox71.Text = ""
        '
        'CheckBox83
        '
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.Location = New System.Drawing.Point(668, 60)
        Me.CheckBox83.Size = New System.Drawing.Size(18, 18)
        Me.CheckBox83.Text = ""
        '
        'ComboDORVANEX20
        '
        Me.ComboDORVANEX20.Name = "ComboDORVANEX20"
        Me.ComboDORVANEX20.Location = New System.Drawing.Point(8, 82)
        Me.ComboDORVANEX20.Size = New System.Drawing.Size(78, 21)
        '
        'ComboDORVANEX23
        '
        Me.ComboDORVANEX23.Name = "ComboDORVANEX23"
        Me.ComboDORVANEX23.Location = New System.Drawing.Point(90, 82)
        Me.ComboDORVANEX23.Size = New System.Drawing.Size(78, 21)
        '
        'ComboDORVANEX22
        '
        Me.ComboDORVANEX22.Name = "ComboDORVANEX22"
        Me.ComboDORVANEX22.Location = New System.Drawing.Point(172, 82)
        Me.ComboDORVANEX22.Size = New System.Drawing.Size(78, 21)
        '
        'ComboDORVANEX21
        '
        Me.ComboDORVANEX21.Name = "ComboDORVANEX21"
        Me.ComboDORVANEX21.Location = New System.Drawing.Point(254, 82)
        Me.ComboDORVANEX21.Size = New System.Drawing.Size(78, 21)
        '
        'ComboBox36
        '
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Location = New System.Drawing.Point(336, 82)
        Me.ComboBox36.Size = New System.Drawing.Size(78, 21)
        '
        'ComboBox35
        '
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Location = New System.Drawing.Point(418, 82)
        Me.ComboBox35.Size = New System.Drawing.Size(78, 21)
        '
        'ComboBox34
        '
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Location = New System.Drawing.Point(500, 82)
        Me.ComboBox34.Size = New System.Drawing.Size(78, 21)
        '
        'ComboBox33
        '
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Location = New System.Drawing.Point(582, 82)
        Me.ComboBox33.Size = New System.Drawing.Size(78, 21)
        '
        'ComboBox31
        '
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Location = New System.Drawing.Point(664, 82)
        Me.ComboBox31.Size = New System.Drawing.Size(78, 21)
        '
        'GroupBox3
        '
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Location = New System.Drawing.Point(6, 148)
        Me.GroupBox3.Size = New System.Drawing.Size(760, 92)
        Me.GroupBox3.Controls.Add(Me.TextBox59)
        Me.GroupBox3.Controls.Add(Me.TextBox60)
        Me.GroupBox3.Controls.Add(Me.TextBox105)
        Me.GroupBox3.Controls.Add(Me.TextBox103)
        Me.GroupBox3.Controls.Add(Me.TextBox104)
        Me.GroupBox3.Controls.Add(Me.TextBox122)
        Me.GroupBox3.Controls.Add(Me.TextBox111)
        Me.GroupBox3.Controls.Add(Me.TextBox112)
        Me.GroupBox3.Controls.Add(Me.TextBox113)
        Me.GroupBox3.Controls.Add(Me.TextBox114)
        Me.GroupBox3.Controls.Add(Me.TextBox110)
        Me.GroupBox3.Controls.Add(Me.TextBox128)
        Me.GroupBox3.Controls.Add(Me.TextBox127)
        Me.GroupBox3.Controls.Add(Me.TextBox126)
        Me.GroupBox3.Controls.Add(Me.TextBox125)
        Me.GroupBox3.Controls.Add(Me.TextBox124)
        Me.GroupBox3.Controls.Add(Me.TextBox123)
        Me.GroupBox3.Controls.Add(Me.TextBox118)
        Me.GroupBox3.Controls.Add(Me.TextBox116)
        Me.GroupBox3.Controls.Add(Me.TextBox108)
        Me.GroupBox3.Controls.Add(Me.TextBox109)
        Me.GroupBox3.Controls.Add(Me.TextBox106)
        Me.GroupBox3.Controls.Add(Me.TextBox107)
        Me.GroupBox3.Controls.Add(Me.TextBox115)
        Me.GroupBox3.Controls.Add(Me.TextBox117)
        Me.GroupBox3.Controls.Add(Me.TextBox119)
        Me.GroupBox3.Controls.Add(Me.TextBox120)
        Me.GroupBox3.Controls.Add(Me.TextBox121)
        '
        'TextBox59
        '
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Location = New System.Drawing.Point(8, 16)
        Me.TextBox59.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox60.Location = New System.Drawing.Point(83, 16)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(70, 20)
        Me.TextBox60.TabIndex = 270
        Me.TextBox60.Tag = "#CST_PRICE_RATE"
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox105
        '
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Location = New System.Drawing.Point(158, 16)
        Me.TextBox105.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox103
        '
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Location = New System.Drawing.Point(233, 16)
        Me.TextBox103.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox104
        '
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Location = New System.Drawing.Point(308, 16)
        Me.TextBox104.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox122
        '
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Location = New System.Drawing.Point(383, 16)
        Me.TextBox122.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox111
        '
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Location = New System.Drawing.Point(458, 16)
        Me.TextBox111.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox112
        '
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Location = New System.Drawing.Point(533, 16)
        Me.TextBox112.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox113
        '
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Location = New System.Drawing.Point(608, 16)
        Me.TextBox113.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox114
        '
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Location = New System.Drawing.Point(683, 16)
        Me.TextBox114.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox110
        '
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Location = New System.Drawing.Point(8, 40)
        Me.TextBox110.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox128
        '
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Location = New System.Drawing.Point(83, 40)
        Me.TextBox128.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox127
        '
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Location = New System.Drawing.Point(158, 40)
        Me.TextBox127.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox126
        '
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Location = New System.Drawing.Point(233, 40)
        Me.TextBox126.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox125
        '
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Location = New System.Drawing.Point(308, 40)
        Me.TextBox125.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox124
        '
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Location = New System.Drawing.Point(383, 40)
        Me.TextBox124.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox123
        '
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Location = New System.Drawing.Point(458, 40)
        Me.TextBox123.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox118
        '
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Location = New System.Drawing.Point(533, 40)
        Me.TextBox118.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox116
        '
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Location = New System.Drawing.Point(608, 40)
        Me.TextBox116.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox108
        '
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Location = New System.Drawing.Point(683, 40)
        Me.TextBox108.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox109
        '
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Location = New System.Drawing.Point(8, 64)
        Me.TextBox109.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox106
        '
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Location = New System.Drawing.Point(83, 64)
        Me.TextBox106.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox107
        '
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Location = New System.Drawing.Point(158, 64)
        Me.TextBox107.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox115
        '
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Location = New System.Drawing.Point(233, 64)
        Me.TextBox115.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox117
        '
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Location = New System.Drawing.Point(308, 64)
        Me.TextBox117.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox119
        '
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Location = New System.Drawing.Point(383, 64)
        Me.TextBox119.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox120
        '
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Location = New System.Drawing.Point(458, 64)
        Me.TextBox120.Size = New System.Drawing.Size(70, 20)
        '
        'TextBox121
        '
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Location = New System.Drawing.Point(533, 64)
        Me.TextBox121.Size = New System.Drawing.Size(70, 20)
        '
        'GroupBox4
        '
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Location = New System.Drawing.Point(6, 246)
        Me.GroupBox4.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox4.Controls.Add(Me.Label136)
        Me.GroupBox4.Controls.Add(Me.Label135)
        Me.GroupBox4.Controls.Add(Me.Label134)
        Me.GroupBox4.Controls.Add(Me.Label133)
        Me.GroupBox4.Controls.Add(Me.Label132)
        Me.GroupBox4.Controls.Add(Me.Label131)
        Me.GroupBox4.Controls.Add(Me.Label130)
        Me.GroupBox4.Controls.Add(Me.Label129)
        Me.GroupBox4.Controls.Add(Me.Label128)
        Me.GroupBox4.Controls.Add(Me.Label127)
        Me.GroupBox4.Controls.Add(Me.Label151)
        Me.GroupBox4.Controls.Add(Me.Label150)
        Me.GroupBox4.Controls.Add(Me.Label149)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Label136
        '
        Me.Label136.Name = "Label136"
        Me.Label136.Location = New System.Drawing.Point(8, 16)
        Me.Label136.Size = New System.Drawing.Size(14, 16)
        Me.Label136.Text = ""
        '
        'Label135
        '
        Me.Label135.Name = "Label135"
        Me.Label135.Location = New System.Drawing.Point(24, 16)
        Me.Label135.Size = New System.Drawing.Size(14, 16)
        Me.Label135.Text = ""
        '
        'Label134
        '
        Me.Label134.Name = "Label134"
        Me.Label134.Location = New System.Drawing.Point(40, 16)
        Me.Label134.Size = New System.Drawing.Size(14, 16)
        Me.Label134.Text = ""
        '
        'Label133
        '
        Me.Label133.Name = "Label133"
        Me.Label133.Location = New System.Drawing.Point(56, 16)
        Me.Label133.Size = New System.Drawing.Size(14, 16)
        Me.Label133.Text = ""
        '
        'Label132
        '
        Me.Label132.Name = "Label132"
        Me.Label132.Location = New System.Drawing.Point(72, 16)
        Me.Label132.Size = New System.Drawing.Size(14, 16)
        Me.Label132.Text = ""
        '
        'Label131
        '
        Me.Label131.Name = "Label131"
        Me.Label131.Location = New System.Drawing.Point(88, 16)
        Me.Label131.Size = New System.Drawing.Size(14, 16)
        Me.Label131.Text = ""
        '
        'Label130
        '
        Me.Label130.Name = "Label130"
        Me.Label130.Location = New System.Drawing.Point(104, 16)
        Me.Label130.Size = New System.Drawing.Size(14, 16)
        Me.Label130.Text = ""
        '
        'Label129
        '
        Me.Label129.Name = "Label129"
        Me.Label129.Location = New System.Drawing.Point(120, 16)
        Me.Label129.Size = New System.Drawing.Size(14, 16)
        Me.Label129.Text = ""
        '
        'Label128
        '
        Me.Label128.Name = "Label128"
        Me.Label128.Location = New System.Drawing.Point(136, 16)
        Me.Label128.Size = New System.Drawing.Size(14, 16)
        Me.Label128.Text = ""
        '
        'Label127
        '
        Me.Label127.Name = "Label127"
        Me.Label127.Location = New System.Drawing.Point(152, 16)
        Me.Label127.Size = New System.Drawing.Size(14, 16)
        Me.Label127.Text = ""
        '
        'Label151
        '
        Me.Label151.Name = "Label151"
        Me.Label151.Location = New System.Drawing.Point(168, 16)
        Me.Label151.Size = New System.Drawing.Size(14, 16)
        Me.Label151.Text = ""
        '
        'Label150
        '
        Me.Label150.Name = "Label150"
        Me.Label150.Location = New System.Drawing.Point(184, 16)
        Me.Label150.Size = New System.Drawing.Size(14, 16)
        Me.Label150.Text = ""
        '
        'Label149
        '
        Me.Label149.Name = "Label149"
        Me.Label149.Location = New System.Drawing.Point(200, 16)
        Me.Label149.Size = New System.Drawing.Size(14, 16)
        Me.Label149.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Location = New System.Drawing.Point(101, 246)
        Me.GroupBox5.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox5.Controls.Add(Me.Label148)
        Me.GroupBox5.Controls.Add(Me.Label147)
        Me.GroupBox5.Controls.Add(Me.Label146)
        Me.GroupBox5.Controls.Add(Me.Label145)
        Me.GroupBox5.Controls.Add(Me.Label144)
        Me.GroupBox5.Controls.Add(Me.Label143)
        Me.GroupBox5.Controls.Add(Me.Label142)
        Me.GroupBox5.Controls.Add(Me.Label141)
        Me.GroupBox5.Controls.Add(Me.Label140)
        Me.GroupBox5.Controls.Add(Me.Label139)
        Me.GroupBox5.Controls.Add(Me.Label138)
        Me.GroupBox5.Controls.Add(Me.Label137)
        Me.GroupBox5.Controls.Add(Me.Label166)
        '
        'Label148
        '
        Me.Label148.Name = "Label148"
        Me.Label148.Location = New System.Drawing.Point(8, 16)
        Me.Label148.Size = New System.Drawing.Size(14, 16)
        Me.Label148.Text = ""
        '
        'Label147
        '
        Me.Label147.Name = "Label147"
        Me.Label147.Location = New System.Drawing.Point(24, 16)
        Me.Label147.Size = New System.Drawing.Size(14, 16)
        Me.Label147.Text = ""
        '
        'Label146
        '
        Me.Label146.Name = "Label146"
        Me.Label146.Location = New System.Drawing.Point(40, 16)
        Me.Label146.Size = New System.Drawing.Size(14, 16)
        Me.Label146.Text = ""
        '
        'Label145
        '
        Me.Label145.Name = "Label145"
        Me.Label145.Location = New System.Drawing.Point(56, 16)
        Me.Label145.Size = New System.Drawing.Size(14, 16)
        Me.Label145.Text = ""
        '
        'Label144
        '
        Me.Label144.Name = "Label144"
        Me.Label144.Location = New System.Drawing.Point(72, 16)
        Me.Label144.Size = New System.Drawing.Size(14, 16)
        Me.Label144.Text = ""
        '
        'Label143
        '
        Me.Label143.Name = "Label143"
        Me.Label143.Location = New System.Drawing.Point(88, 16)
        Me.Label143.Size = New System.Drawing.Size(14, 16)
        Me.Label143.Text = ""
        '
        'Label142
        '
        Me.Label142.Name = "Label142"
        Me.Label142.Location = New System.Drawing.Point(104, 16)
        Me.Label142.Size = New System.Drawing.Size(14, 16)
        Me.Label142.Text = ""
        '
        'Label141
        '
        Me.Label141.Name = "Label141"
        Me.Label141.Location = New System.Drawing.Point(120, 16)
        Me.Label141.Size = New System.Drawing.Size(14, 16)
        Me.Label141.Text = ""
        '
        'Label140
        '
        Me.Label140.Name = "Label140"
        Me.Label140.Location = New System.Drawing.Point(136, 16)
        Me.Label140.Size = New System.Drawing.Size(14, 16)
        Me.Label140.Text = ""
        '
        'Label139
        '
        Me.Label139.Name = "Label139"
        Me.Label139.Location = New System.Drawing.Point(152, 16)
        Me.Label139.Size = New System.Drawing.Size(14, 16)
        Me.Label139.Text = ""
        '
        'Label138
        '
        Me.Label138.Name = "Label138"
        Me.Label138.Location = New System.Drawing.Point(168, 16)
        Me.Label138.Size = New System.Drawing.Size(14, 16)
        Me.Label138.Text = ""
        '
        'Label137
        '
        Me.Label137.Name = "Label137"
        Me.Label137.Location = New System.Drawing.Point(184, 16)
        Me.Label137.Size = New System.Drawing.Size(14, 16)
        Me.Label137.Text = ""
        '
        'Label166
        '
        Me.Label166.Name = "Label166"
        Me.Label166.Location = New System.Drawing.Point(200, 16)
        Me.Label166.Size = New System.Drawing.Size(14, 16)
        Me.Label166.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Location = New System.Drawing.Point(196, 246)
        Me.GroupBox6.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox6.Controls.Add(Me.Label165)
        Me.GroupBox6.Controls.Add(Me.Label164)
        Me.GroupBox6.Controls.Add(Me.Label163)
        Me.GroupBox6.Controls.Add(Me.Label162)
        Me.GroupBox6.Controls.Add(Me.Label161)
        Me.GroupBox6.Controls.Add(Me.Label192)
        Me.GroupBox6.Controls.Add(Me.Label191)
        Me.GroupBox6.Controls.Add(Me.Label189)
        Me.GroupBox6.Controls.Add(Me.Label190)
        Me.GroupBox6.Controls.Add(Me.Label188)
        Me.GroupBox6.Controls.Add(Me.Label289)
        Me.GroupBox6.Controls.Add(Me.Label298)
        Me.GroupBox6.Controls.Add(Me.Label299)
        '
        'Label165
        '
        Me.Label165.Name = "Label165"
        Me.Label165.Location = New System.Drawing.Point(8, 16)
        Me.Label165.Size = New System.Drawing.Size(14, 16)
        Me.Label165.Text = ""
        '
        'Label164
        '
        Me.Label164.Name = "Label164"
        Me.Label164.Location = New System.Drawing.Point(24, 16)
        Me.Label164.Size = New System.Drawing.Size(14, 16)
        Me.Label164.Text = ""
        '
        'Label163
        '
        Me.Label163.Name = "Label163"
        Me.Label163.Location = New System.Drawing.Point(40, 16)
        Me.Label163.Size = New System.Drawing.Size(14, 16)
        Me.Label163.Text = ""
        '
        'Label162
        '
        Me.Label162.Name = "Label162"
        Me.Label162.Location = New System.Drawing.Point(56, 16)
        Me.Label162.Size = New System.Drawing.Size(14, 16)
        Me.Label162.Text = ""
        '
        'Label161
        '
        Me.Label161.Name = "Label161"
        Me.Label161.Location = New System.Drawing.Point(72, 16)
        Me.Label161.Size = New System.Drawing.Size(14, 16)
        Me.Label161.Text = ""
        '
        'Label192
        '
        Me.Label192.Name = "Label192"
        Me.Label192.Location = New System.Drawing.Point(88, 16)
        Me.Label192.Size = New System.Drawing.Size(14, 16)
        Me.Label192.Text = ""
        '
        'Label191
        '
        Me.Label191.Name = "Label191"
        Me.Label191.Location = New System.Drawing.Point(104, 16)
        Me.Label191.Size = New System.Drawing.Size(14, 16)
        Me.Label191.Text = ""
        '
        'Label189
        '
        Me.Label189.Name = "Label189"
        Me.Label189.Location = New System.Drawing.Point(120, 16)
        Me.Label189.Size = New System.Drawing.Size(14, 16)
        Me.Label189.Text = ""
        '
        'Label190
        '
        Me.Label190.Name = "Label190"
        Me.Label190.Location = New System.Drawing.Point(136, 16)
        Me.Label190.Size = New System.Drawing.Size(14, 16)
        Me.Label190.Text = ""
        '
        'Label188
        '
        Me.Label188.Name = "Label188"
        Me.Label188.Location = New System.Drawing.Point(152, 16)
        Me.Label188.Size = New System.Drawing.Size(14, 16)
        Me.Label188.Text = ""
        '
        'Label289
        '
        Me.Label289.Name = "Label289"
        Me.Label289.Location = New System.Drawing.Point(168, 16)
        Me.Label289.Size = New System.Drawing.Size(14, 16)
        Me.Label289.Text = ""
        '
        'Label298
        '
        Me.Label298.Name = "Label298"
        Me.Label298.Location = New System.Drawing.Point(184, 16)
        Me.Label298.Size = New System.Drawing.Size(14, 16)
        Me.Label298.Text = ""
        '
        'Label299
        '
        Me.Label299.Name = "Label299"
        Me.Label299.Location = New System.Drawing.Point(200, 16)
        Me.Label299.Size = New System.Drawing.Size(14, 16)
        Me.Label299.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Location = New System.Drawing.Point(291, 246)
        Me.GroupBox7.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox7.Controls.Add(Me.Label300)
        Me.GroupBox7.Controls.Add(Me.Label301)
        Me.GroupBox7.Controls.Add(Me.Label302)
        Me.GroupBox7.Controls.Add(Me.Label303)
        Me.GroupBox7.Controls.Add(Me.Label304)
        Me.GroupBox7.Controls.Add(Me.Label295)
        Me.GroupBox7.Controls.Add(Me.Label294)
        Me.GroupBox7.Controls.Add(Me.Label293)
        Me.GroupBox7.Controls.Add(Me.Label292)
        Me.GroupBox7.Controls.Add(Me.Label291)
        Me.GroupBox7.Controls.Add(Me.Label290)
        Me.GroupBox7.Controls.Add(Me.Label288)
        Me.GroupBox7.Controls.Add(Me.Label262)
        '
        'Label300
        '
        Me.Label300.Name = "Label300"
        Me.Label300.Location = New System.Drawing.Point(8, 16)
        Me.Label300.Size = New System.Drawing.Size(14, 16)
        Me.Label300.Text = ""
        '
        'Label301
        '
        Me.Label301.Name = "Label301"
        Me.Label301.Location = New System.Drawing.Point(24, 16)
        Me.Label301.Size = New System.Drawing.Size(14, 16)
        Me.Label301.Text = ""
        '
        'Label302
        '
        Me.Label302.Name = "Label302"
        Me.Label302.Location = New System.Drawing.Point(40, 16)
        Me.Label302.Size = New System.Drawing.Size(14, 16)
        Me.Label302.Text = ""
        '
        'Label303
        '
        Me.Label303.Name = "Label303"
        Me.Label303.Location = New System.Drawing.Point(56, 16)
        Me.Label303.Size = New System.Drawing.Size(14, 16)
        Me.Label303.Text = ""
        '
        'Label304
        '
        Me.Label304.Name = "Label304"
        Me.Label304.Location = New System.Drawing.Point(72, 16)
        Me.Label304.Size = New System.Drawing.Size(14, 16)
        Me.Label304.Text = ""
        '
        'Label295
        '
        Me.Label295.Name = "Label295"
        Me.Label295.Location = New System.Drawing.Point(88, 16)
        Me.Label295.Size = New System.Drawing.Size(14, 16)
        Me.Label295.Text = ""
        '
        'Label294
        '
        Me.Label294.Name = "Label294"
        Me.Label294.Location = New System.Drawing.Point(104, 16)
        Me.Label294.Size = New System.Drawing.Size(14, 16)
        Me.Label294.Text = ""
        '
        'Label293
        '
        Me.Label293.Name = "Label293"
        Me.Label293.Location = New System.Drawing.Point(120, 16)
        Me.Label293.Size = New System.Drawing.Size(14, 16)
        Me.Label293.Text = ""
        '
        'Label292
        '
        Me.Label292.Name = "Label292"
        Me.Label292.Location = New System.Drawing.Point(136, 16)
        Me.Label292.Size = New System.Drawing.Size(14, 16)
        Me.Label292.Text = ""
        '
        'Label291
        '
        Me.Label291.Name = "Label291"
        Me.Label291.Location = New System.Drawing.Point(152, 16)
        Me.Label291.Size = New System.Drawing.Size(14, 16)
        Me.Label291.Text = ""
        '
        'Label290
        '
        Me.Label290.Name = "Label290"
        Me.Label290.Location = New System.Drawing.Point(168, 16)
        Me.Label290.Size = New System.Drawing.Size(14, 16)
        Me.Label290.Text = ""
        '
        'Label288
        '
        Me.Label288.Name = "Label288"
        Me.Label288.Location = New System.Drawing.Point(184, 16)
        Me.Label288.Size = New System.Drawing.Size(14, 16)
        Me.Label288.Text = ""
        '
        'Label262
        '
        Me.Label262.Name = "Label262"
        Me.Label262.Location = New System.Drawing.Point(200, 16)
        Me.Label262.Size = New System.Drawing.Size(14, 16)
        Me.Label262.Text = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Location = New System.Drawing.Point(386, 246)
        Me.GroupBox8.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox8.Controls.Add(Me.Label196)
        Me.GroupBox8.Controls.Add(Me.Label195)
        Me.GroupBox8.Controls.Add(Me.Label194)
        Me.GroupBox8.Controls.Add(Me.Label193)
        Me.GroupBox8.Controls.Add(Me.Label160)
        Me.GroupBox8.Controls.Add(Me.Label159)
        Me.GroupBox8.Controls.Add(Me.Label158)
        Me.GroupBox8.Controls.Add(Me.Label157)
        Me.GroupBox8.Controls.Add(Me.Label156)
        Me.GroupBox8.Controls.Add(Me.Label155)
        Me.GroupBox8.Controls.Add(Me.Label154)
        Me.GroupBox8.Controls.Add(Me.Label153)
        Me.GroupBox8.Controls.Add(Me.Label152)
        '
        'Label196
        '
        Me.Label196.Name = "Label196"
        Me.Label196.Location = New System.Drawing.Point(8, 16)
        Me.Label196.Size = New System.Drawing.Size(14, 16)
        Me.Label196.Text = ""
        '
        'Label195
        '
        Me.Label195.Name = "Label195"
        Me.Label195.Location = New System.Drawing.Point(24, 16)
        Me.Label195.Size = New System.Drawing.Size(14, 16)
        Me.Label195.Text = ""
        '
        'Label194
        '
        Me.Label194.Name = "Label194"
        Me.Label194.Location = New System.Drawing.Point(40, 16)
        Me.Label194.Size = New System.Drawing.Size(14, 16)
        Me.Label194.Text = ""
        '
        'Label193
        '
        Me.Label193.Name = "Label193"
        Me.Label193.Location = New System.Drawing.Point(56, 16)
        Me.Label193.Size = New System.Drawing.Size(14, 16)
        Me.Label193.Text = ""
        '
        'Label160
        '
        Me.Label160.Name = "Label160"
        Me.Label160.Location = New System.Drawing.Point(72, 16)
        Me.Label160.Size = New System.Drawing.Size(14, 16)
        Me.Label160.Text = ""
        '
        'Label159
        '
        Me.Label159.Name = "Label159"
        Me.Label159.Location = New System.Drawing.Point(88, 16)
        Me.Label159.Size = New System.Drawing.Size(14, 16)
        Me.Label159.Text = ""
        '
        'Label158
        '
        Me.Label158.Name = "Label158"
        Me.Label158.Location = New System.Drawing.Point(104, 16)
        Me.Label158.Size = New System.Drawing.Size(14, 16)
        Me.Label158.Text = ""
        '
        'Label157
        '
        Me.Label157.Name = "Label157"
        Me.Label157.Location = New System.Drawing.Point(120, 16)
        Me.Label157.Size = New System.Drawing.Size(14, 16)
        Me.Label157.Text = ""
        '
        'Label156
        '
        Me.Label156.Name = "Label156"
        Me.Label156.Location = New System.Drawing.Point(136, 16)
        Me.Label156.Size = New System.Drawing.Size(14, 16)
        Me.Label156.Text = ""
        '
        'Label155
        '
        Me.Label155.Name = "Label155"
        Me.Label155.Location = New System.Drawing.Point(152, 16)
        Me.Label155.Size = New System.Drawing.Size(14, 16)
        Me.Label155.Text = ""
        '
        'Label154
        '
        Me.Label154.Name = "Label154"
        Me.Label154.Location = New System.Drawing.Point(168, 16)
        Me.Label154.Size = New System.Drawing.Size(14, 16)
        Me.Label154.Text = ""
        '
        'Label153
        '
        Me.Label153.Name = "Label153"
        Me.Label153.Location = New System.Drawing.Point(184, 16)
        Me.Label153.Size = New System.Drawing.Size(14, 16)
        Me.Label153.Text = ""
        '
        'Label152
        '
        Me.Label152.Name = "Label152"
        Me.Label152.Location = New System.Drawing.Point(200, 16)
        Me.Label152.Size = New System.Drawing.Size(14, 16)
        Me.Label152.Text = ""
        '
        'GroupBox9
        '
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Location = New System.Drawing.Point(481, 246)
        Me.GroupBox9.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox9.Controls.Add(Me.Label171)
        Me.GroupBox9.Controls.Add(Me.Label172)
        Me.GroupBox9.Controls.Add(Me.Label168)
        Me.GroupBox9.Controls.Add(Me.Label169)
        Me.GroupBox9.Controls.Add(Me.Label170)
        Me.GroupBox9.Controls.Add(Me.Label167)
        Me.GroupBox9.Controls.Add(Me.Label173)
        Me.GroupBox9.Controls.Add(Me.Label237)
        Me.GroupBox9.Controls.Add(Me.Label187)
        Me.GroupBox9.Controls.Add(Me.Label186)
        Me.GroupBox9.Controls.Add(Me.Label180)
        Me.GroupBox9.Controls.Add(Me.Label183)
        Me.GroupBox9.Controls.Add(Me.Label184)
        '
        'Label171
        '
        Me.Label171.Name = "Label171"
        Me.Label171.Location = New System.Drawing.Point(8, 16)
        Me.Label171.Size = New System.Drawing.Size(14, 16)
        Me.Label171.Text = ""
        '
        'Label172
        '
        Me.Label172.Name = "Label172"
        Me.Label172.Location = New System.Drawing.Point(24, 16)
        Me.Label172.Size = New System.Drawing.Size(14, 16)
        Me.Label172.Text = ""
        '
        'Label168
        '
        Me.Label168.Name = "Label168"
        Me.Label168.Location = New System.Drawing.Point(40, 16)
        Me.Label168.Size = New System.Drawing.Size(14, 16)
        Me.Label168.Text = ""
        '
        'Label169
        '
        Me.Label169.Name = "Label169"
        Me.Label169.Location = New System.Drawing.Point(56, 16)
        Me.Label169.Size = New System.Drawing.Size(14, 16)
        Me.Label169.Text = ""
        '
        'Label170
        '
        Me.Label170.Name = "Label170"
        Me.Label170.Location = New System.Drawing.Point(72, 16)
        Me.Label170.Size = New System.Drawing.Size(14, 16)
        Me.Label170.Text = ""
        '
        'Label167
        '
        Me.Label167.Name = "Label167"
        Me.Label167.Location = New System.Drawing.Point(88, 16)
        Me.Label167.Size = New System.Drawing.Size(14, 16)
        Me.Label167.Text = ""
        '
        'Label173
        '
        Me.Label173.Name = "Label173"
        Me.Label173.Location = New System.Drawing.Point(104, 16)
        Me.Label173.Size = New System.Drawing.Size(14, 16)
        Me.Label173.Text = ""
        '
        'Label237
        '
        Me.Label237.Name = "Label237"
        Me.Label237.Location = New System.Drawing.Point(120, 16)
        Me.Label237.Size = New System.Drawing.Size(14, 16)
        Me.Label237.Text = ""
        '
        'Label187
        '
        Me.Label187.Name = "Label187"
        Me.Label187.Location = New System.Drawing.Point(136, 16)
        Me.Label187.Size = New System.Drawing.Size(14, 16)
        Me.Label187.Text = ""
        '
        'Label186
        '
        Me.Label186.Name = "Label186"
        Me.Label186.Location = New System.Drawing.Point(152, 16)
        Me.Label186.Size = New System.Drawing.Size(14, 16)
        Me.Label186.Text = ""
        '
        'Label180
        '
        Me.Label180.Name = "Label180"
        Me.Label180.Location = New System.Drawing.Point(168, 16)
        Me.Label180.Size = New System.Drawing.Size(14, 16)
        Me.Label180.Text = ""
        '
        'Label183
        '
        Me.Label183.Name = "Label183"
        Me.Label183.Location = New System.Drawing.Point(184, 16)
        Me.Label183.Size = New System.Drawing.Size(14, 16)
        Me.Label183.Text = ""
        '
        'Label184
        '
        Me.Label184.Name = "Label184"
        Me.Label184.Location = New System.Drawing.Point(200, 16)
        Me.Label184.Size = New System.Drawing.Size(14, 16)
        Me.Label184.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Location = New System.Drawing.Point(576, 246)
        Me.GroupBox10.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox10.Controls.Add(Me.Label185)
        Me.GroupBox10.Controls.Add(Me.Label181)
        Me.GroupBox10.Controls.Add(Me.Label182)
        Me.GroupBox10.Controls.Add(Me.Label177)
        Me.GroupBox10.Controls.Add(Me.Label178)
        Me.GroupBox10.Controls.Add(Me.Label179)
        Me.GroupBox10.Controls.Add(Me.Label176)
        Me.GroupBox10.Controls.Add(Me.Label175)
        Me.GroupBox10.Controls.Add(Me.Label174)
        Me.GroupBox10.Controls.Add(Me.Label208)
        Me.GroupBox10.Controls.Add(Me.Label207)
        Me.GroupBox10.Controls.Add(Me.Label205)
        Me.GroupBox10.Controls.Add(Me.Label206)
        '
        'Label185
        '
        Me.Label185.Name = "Label185"
        Me.Label185.Location = New System.Drawing.Point(8, 16)
        Me.Label185.Size = New System.Drawing.Size(14, 16)
        Me.Label185.Text = ""
        '
        'Label181
        '
        Me.Label181.Name = "Label181"
        Me.Label181.Location = New System.Drawing.Point(24, 16)
        Me.Label181.Size = New System.Drawing.Size(14, 16)
        Me.Label181.Text = ""
        '
        'Label182
        '
        Me.Label182.Name = "Label182"
        Me.Label182.Location = New System.Drawing.Point(40, 16)
        Me.Label182.Size = New System.Drawing.Size(14, 16)
        Me.Label182.Text = ""
        '
        'Label177
        '
        Me.Label177.Name = "Label177"
        Me.Label177.Location = New System.Drawing.Point(56, 16)
        Me.Label177.Size = New System.Drawing.Size(14, 16)
        Me.Label177.Text = ""
        '
        'Label178
        '
        Me.Label178.Name = "Label178"
        Me.Label178.Location = New System.Drawing.Point(72, 16)
        Me.Label178.Size = New System.Drawing.Size(14, 16)
        Me.Label178.Text = ""
        '
        'Label179
        '
        Me.Label179.Name = "Label179"
        Me.Label179.Location = New System.Drawing.Point(88, 16)
        Me.Label179.Size = New System.Drawing.Size(14, 16)
        Me.Label179.Text = ""
        '
        'Label176
        '
        Me.Label176.Name = "Label176"
        Me.Label176.Location = New System.Drawing.Point(104, 16)
        Me.Label176.Size = New System.Drawing.Size(14, 16)
        Me.Label176.Text = ""
        '
        'Label175
        '
        Me.Label175.Name = "Label175"
        Me.Label175.Location = New System.Drawing.Point(120, 16)
        Me.Label175.Size = New System.Drawing.Size(14, 16)
        Me.Label175.Text = ""
        '
        'Label174
        '
        Me.Label174.Name = "Label174"
        Me.Label174.Location = New System.Drawing.Point(136, 16)
        Me.Label174.Size = New System.Drawing.Size(14, 16)
        Me.Label174.Text = ""
        '
        'Label208
        '
        Me.Label208.Name = "Label208"
        Me.Label208.Location = New System.Drawing.Point(152, 16)
        Me.Label208.Size = New System.Drawing.Size(14, 16)
        Me.Label208.Text = ""
        '
        'Label207
        '
        Me.Label207.Name = "Label207"
        Me.Label207.Location = New System.Drawing.Point(168, 16)
        Me.Label207.Size = New System.Drawing.Size(14, 16)
        Me.Label207.Text = ""
        '
        'Label205
        '
        Me.Label205.Name = "Label205"
        Me.Label205.Location = New System.Drawing.Point(184, 16)
        Me.Label205.Size = New System.Drawing.Size(14, 16)
        Me.Label205.Text = ""
        '
        'Label206
        '
        Me.Label206.Name = "Label206"
        Me.Label206.Location = New System.Drawing.Point(200, 16)
        Me.Label206.Size = New System.Drawing.Size(14, 16)
        Me.Label206.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Location = New System.Drawing.Point(671, 246)
        Me.GroupBox11.Size = New System.Drawing.Size(90, 40)
        Me.GroupBox11.Controls.Add(Me.Label204)
        Me.GroupBox11.Controls.Add(Me.Label203)
        Me.GroupBox11.Controls.Add(Me.Label202)
        Me.GroupBox11.Controls.Add(Me.Label201)
        Me.GroupBox11.Controls.Add(Me.Label200)
        Me.GroupBox11.Controls.Add(Me.Label199)
        Me.GroupBox11.Controls.Add(Me.Label198)
        Me.GroupBox11.Controls.Add(Me.Label197)
        '
        'Label204
        '
        Me.Label204.Name = "Label204"
        Me.Label204.Location = New System.Drawing.Point(8, 16)
        Me.Label204.Size = New System.Drawing.Size(14, 16)
        Me.Label204.Text = ""
        '
        'Label203
        '
        Me.Label203.Name = "Label203"
        Me.Label203.Location = New System.Drawing.Point(24, 16)
        Me.Label203.Size = New System.Drawing.Size(14, 16)
        Me.Label203.Text = ""
        '
        'Label202
        '
        Me.Label202.Name = "Label202"
        Me.Label202.Location = New System.Drawing.Point(40, 16)
        Me.Label202.Size = New System.Drawing.Size(14, 16)
        Me.Label202.Text = ""
        '
        'Label201
        '
        Me.Label201.Name = "Label201"
        Me.Label201.Location = New System.Drawing.Point(56, 16)
        Me.Label201.Size = New System.Drawing.Size(14, 16)
        Me.Label201.Text = ""
        '
        'Label200
        '
        Me.Label200.Name = "Label200"
        Me.Label200.Location = New System.Drawing.Point(72, 16)
        Me.Label200.Size = New System.Drawing.Size(14, 16)
        Me.Label200.Text = ""
        '
        'Label199
        '
        Me.Label199.Name = "Label199"
        Me.Label199.Location = New System.Drawing.Point(88, 16)
        Me.Label199.Size = New System.Drawing.Size(14, 16)
        Me.Label199.Text = ""
        '
        'Label198
        '
        Me.Label198.Name = "Label198"
        Me.Label198.Location = New System.Drawing.Point(104, 16)
        Me.Label198.Size = New System.Drawing.Size(14, 16)
        Me.Label198.Text = ""
        '
        'Label197
        '
        Me.Label197.Name = "Label197"
        Me.Label197.Location = New System.Drawing.Point(120, 16)
        Me.Label197.Size = New System.Drawing.Size(14, 16)
        Me.Label197.Text = ""
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(780, 80)
        Me.DataGridView1.TabIndex = 428
        '
        'butDORVANEXPrevious
        '
        Me.butDORVANEXPrevious.Location = New System.Drawing.Point(628, 1)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious"
        Me.butDORVANEXPrevious.Size = New System.Drawing.Size(72, 22)
        Me.butDORVANEXPrevious.TabIndex = 439
        Me.butDORVANEXPrevious.Text = "Previous"
        Me.butDORVANEXPrevious.UseVisualStyleBackColor = True
        Me.butDORVANEXPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'butDORVANEXNext
        '
        Me.butDORVANEXNext.Location = New System.Drawing.Point(704, 1)
        Me.butDORVANEXNext.Name = "butDORVANEXNext"
        Me.butDORVANEXNext.Size = New System.Drawing.Size(72, 22)
        Me.butDORVANEXNext.TabIndex = 440
        Me.butDORVANEXNext.Text = "Next"
        Me.butDORVANEXNext.UseVisualStyleBackColor = True
        Me.butDORVANEXNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(780, 610)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmOnePAGERNorth"
        Me.Text = "Atributos"
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
