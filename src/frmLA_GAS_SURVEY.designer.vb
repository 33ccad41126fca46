Partial Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA_GAS_SURVEY))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.tsbPhoto = New System.Windows.Forms.ToolStripButton()
        Me.TS_TXT_Find_OUTL = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_btn_Find_OUTL = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Prev = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Find_btn = New System.Windows.Forms.Button()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TXTpERSONA = New System.Windows.Forms.TextBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX58 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX64 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX65 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX66 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX67 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX81 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX82 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX96 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX88 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX91 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX92 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX95 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX83 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX84 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX85 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX86 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX87 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX94 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX23 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX24 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX25 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX53 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX54 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX93 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX55 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX56 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX57 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX62 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX63 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX73 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX74 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX75 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX1 = New ZALLALIA.ComboDORVANEX()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX14 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX11 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX12 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX13 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX5 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX6 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX1 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX17 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX16 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX2 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX3 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX4 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX22 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.LONX_NUM = New System.Windows.Forms.TextBox()
        Me.LATY_NUM = New System.Windows.Forms.TextBox()
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX7 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX8 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX9 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX10 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX15 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label152 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX26 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX44 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX45 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX46 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX47 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX48 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX49 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX50 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX51 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX52 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX77 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX76 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX78 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX30 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX31 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX32 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label109 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX79 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX72 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX80 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX42 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX36 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX37 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX38 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX39 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX40 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX41 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX43 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX27 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX28 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX29 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX33 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX34 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX35 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX18 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX19 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX20 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX21 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.cboGASBrand = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButton4 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButton3 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButton2 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButton1 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabControl1.SuspendLayout()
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
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(40, 30)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.tsbPhoto, Me.TS_TXT_Find_OUTL, Me.TS_btn_Find_OUTL, Me.TS_btn_Prev, Me.TS_btn_Next, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripButton1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(778, 43)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.AutoSize = False
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(35, 30)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(44, 36)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'tsbPhoto
        '
        Me.tsbPhoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPhoto.Image = CType(resources.GetObject("tsbPhoto.Image"), System.Drawing.Image)
        Me.tsbPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Size = New System.Drawing.Size(44, 36)
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
        '
        'TS_TXT_Find_OUTL
        '
        Me.TS_TXT_Find_OUTL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_Find_OUTL.Name = "TS_TXT_Find_OUTL"
        Me.TS_TXT_Find_OUTL.Size = New System.Drawing.Size(100, 39)
        '
        'TS_btn_Find_OUTL
        '
        Me.TS_btn_Find_OUTL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Find_OUTL.Image = CType(resources.GetObject("TS_btn_Find_OUTL.Image"), System.Drawing.Image)
        Me.TS_btn_Find_OUTL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Find_OUTL.Name = "TS_btn_Find_OUTL"
        Me.TS_btn_Find_OUTL.Size = New System.Drawing.Size(44, 36)
        Me.TS_btn_Find_OUTL.Text = "Find"
        Me.TS_btn_Find_OUTL.ToolTipText = "Photo"
        '
        'TS_btn_Prev
        '
        Me.TS_btn_Prev.BackgroundImage = CType(resources.GetObject("TS_btn_Prev.BackgroundImage"), System.Drawing.Image)
        Me.TS_btn_Prev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Prev.Image = CType(resources.GetObject("TS_btn_Prev.Image"), System.Drawing.Image)
        Me.TS_btn_Prev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Prev.Name = "TS_btn_Prev"
        Me.TS_btn_Prev.Size = New System.Drawing.Size(44, 36)
        Me.TS_btn_Prev.Text = "Photo"
        Me.TS_btn_Prev.ToolTipText = "Photo"
        '
        'TS_btn_Next
        '
        Me.TS_btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Next.Image = CType(resources.GetObject("TS_btn_Next.Image"), System.Drawing.Image)
        Me.TS_btn_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Next.Name = "TS_btn_Next"
        Me.TS_btn_Next.Size = New System.Drawing.Size(44, 36)
        Me.TS_btn_Next.Text = "Photo"
        Me.TS_btn_Next.ToolTipText = "Photo"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(90, 36)
        Me.ToolStripButton3.Text = "Layout"
        Me.ToolStripButton3.ToolTipText = "Layout"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(112, 36)
        Me.ToolStripButton2.Text = "Servicios"
        Me.ToolStripButton2.ToolTipText = "Photo"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(44, 36)
        Me.ToolStripButton1.Text = "DORVANEX"
        Me.ToolStripButton1.ToolTipText = "Photo"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(110, 664)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(32, 26)
        Me.TextBox8.TabIndex = 854
        Me.TextBox8.Tag = "#GAS_SELF_PUMPS"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox8, "N surtidores self service")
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
        Me.DataGridView1.Location = New System.Drawing.Point(9, 885)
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
        Me.DataGridView1.Size = New System.Drawing.Size(775, 97)
        Me.DataGridView1.TabIndex = 428
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.CheckBox47)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Find_btn)
        Me.TabPage2.Controls.Add(Me.CheckBox65)
        Me.TabPage2.Controls.Add(Me.CheckBox64)
        Me.TabPage2.Controls.Add(Me.CheckBox63)
        Me.TabPage2.Controls.Add(Me.CheckBox62)
        Me.TabPage2.Controls.Add(Me.CheckBox61)
        Me.TabPage2.Controls.Add(Me.CheckBox60)
        Me.TabPage2.Controls.Add(Me.CheckBox57)
        Me.TabPage2.Controls.Add(Me.CheckBox56)
        Me.TabPage2.Controls.Add(Me.CheckBox55)
        Me.TabPage2.Controls.Add(Me.CheckBox54)
        Me.TabPage2.Controls.Add(Me.CheckBox50)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.TextBox57)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.CheckBox49)
        Me.TabPage2.Controls.Add(Me.CheckBox48)
        Me.TabPage2.Controls.Add(Me.CheckBox24)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.TXTpERSONA)
        Me.TabPage2.Controls.Add(Me.CheckBox20)
        Me.TabPage2.Controls.Add(Me.CheckBox19)
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.TextBox27)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.GroupBox20)
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Controls.Add(Me.CheckBox12)
        Me.TabPage2.Controls.Add(Me.CheckBox51)
        Me.TabPage2.Controls.Add(Me.cboCVSBrand)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.TextBox55)
        Me.TabPage2.Controls.Add(Me.TextBox86)
        Me.TabPage2.Controls.Add(Me.TextBox34)
        Me.TabPage2.Controls.Add(Me.TextBox56)
        Me.TabPage2.Controls.Add(Me.TextBox67)
        Me.TabPage2.Controls.Add(Me.TextBox73)
        Me.TabPage2.Controls.Add(Me.TextBox70)
        Me.TabPage2.Controls.Add(Me.TextBox62)
        Me.TabPage2.Controls.Add(Me.TextBox69)
        Me.TabPage2.Controls.Add(Me.TextBox68)
        Me.TabPage2.Controls.Add(Me.TextBox64)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.TextBox77)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.Label92)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.CheckBox9)
        Me.TabPage2.Controls.Add(Me.CheckBox13)
        Me.TabPage2.Controls.Add(Me.CheckBox14)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.CheckBox59)
        Me.TabPage2.Controls.Add(Me.CheckBox58)
        Me.TabPage2.Controls.Add(Me.CheckBox53)
        Me.TabPage2.Controls.Add(Me.CheckBox52)
        Me.TabPage2.Controls.Add(Me.CheckBox44)
        Me.TabPage2.Controls.Add(Me.CheckBox43)
        Me.TabPage2.Controls.Add(Me.CheckBox41)
        Me.TabPage2.Controls.Add(Me.CheckBox42)
        Me.TabPage2.Controls.Add(Me.CheckBox30)
        Me.TabPage2.Controls.Add(Me.CheckBox29)
        Me.TabPage2.Controls.Add(Me.CheckBox28)
        Me.TabPage2.Controls.Add(Me.CheckBox27)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.CheckBox26)
        Me.TabPage2.Controls.Add(Me.CheckBox25)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.CheckBox23)
        Me.TabPage2.Controls.Add(Me.CheckBox22)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.CheckBox32)
        Me.TabPage2.Controls.Add(Me.CheckBox33)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.CheckBox34)
        Me.TabPage2.Controls.Add(Me.CheckBox35)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.CheckBox36)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.CheckBox37)
        Me.TabPage2.Controls.Add(Me.CheckBox38)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.CheckBox39)
        Me.TabPage2.Controls.Add(Me.CheckBox31)
        Me.TabPage2.Controls.Add(Me.CheckBox40)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.Label86)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(759, 800)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Servicios"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(534, 452)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 27)
        Me.Button1.TabIndex = 669
        Me.Button1.Text = "Clear TC"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(253, 569)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox47.TabIndex = 668
        Me.CheckBox47.Tag = "RESTROOMS"
        Me.CheckBox47.Text = "Baños"
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(568, 257)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(106, 21)
        Me.Label33.TabIndex = 666
        Me.Label33.Text = "Peatones"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(566, 235)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(177, 19)
        Me.Label34.TabIndex = 664
        Me.Label34.Text = "0        1         2         3         4        5"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Find_btn
        '
        Me.Find_btn.BackgroundImage = CType(resources.GetObject("Find_btn.BackgroundImage"), System.Drawing.Image)
        Me.Find_btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Find_btn.Location = New System.Drawing.Point(325, -64)
        Me.Find_btn.Name = "Find_btn"
        Me.Find_btn.Size = New System.Drawing.Size(40, 32)
        Me.Find_btn.TabIndex = 643
        Me.Find_btn.UseVisualStyleBackColor = True
        '
        'CheckBox65
        '
        Me.CheckBox65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox65.Location = New System.Drawing.Point(409, 639)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox65.TabIndex = 663
        Me.CheckBox65.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox65.Text = "Preparadas en tienda"
        Me.CheckBox65.UseVisualStyleBackColor = False
        '
        'CheckBox64
        '
        Me.CheckBox64.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox64.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox64.Location = New System.Drawing.Point(620, 544)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox64.TabIndex = 662
        Me.CheckBox64.Tag = "CST_OTHER_NON_FOOD"
        Me.CheckBox64.Text = "Otro      "
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'CheckBox63
        '
        Me.CheckBox63.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox63.Location = New System.Drawing.Point(253, 600)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox63.TabIndex = 659
        Me.CheckBox63.Tag = "SERV_OTHER"
        Me.CheckBox63.Text = "Otros"
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox62.Location = New System.Drawing.Point(493, 610)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(121, 24)
        Me.CheckBox62.TabIndex = 658
        Me.CheckBox62.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox62.Text = "C. Saludables"
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'CheckBox61
        '
        Me.CheckBox61.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox61.Location = New System.Drawing.Point(407, 610)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(82, 24)
        Me.CheckBox61.TabIndex = 657
        Me.CheckBox61.Tag = "CST_OTHER"
        Me.CheckBox61.Text = "Other"
        Me.CheckBox61.UseVisualStyleBackColor = False
        '
        'CheckBox60
        '
        Me.CheckBox60.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox60.Location = New System.Drawing.Point(407, 580)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(82, 24)
        Me.CheckBox60.TabIndex = 656
        Me.CheckBox60.Tag = "CST_LOCAL_FOOD"
        Me.CheckBox60.Text = "Local"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'CheckBox57
        '
        Me.CheckBox57.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(493, 580)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(121, 24)
        Me.CheckBox57.TabIndex = 655
        Me.CheckBox57.Tag = "CST_SANDWICH"
        Me.CheckBox57.Text = "Sandwich"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'CheckBox56
        '
        Me.CheckBox56.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox56.Location = New System.Drawing.Point(493, 550)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(121, 24)
        Me.CheckBox56.TabIndex = 654
        Me.CheckBox56.Tag = "CST_HOT_DOGS"
        Me.CheckBox56.Text = "Hot Dog"
        Me.CheckBox56.UseVisualStyleBackColor = False
        '
        'CheckBox55
        '
        Me.CheckBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox55.Location = New System.Drawing.Point(407, 550)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(82, 24)
        Me.CheckBox55.TabIndex = 653
        Me.CheckBox55.Tag = "CST_PIZZA"
        Me.CheckBox55.Text = "Pizza"
        Me.CheckBox55.UseVisualStyleBackColor = False
        '
        'CheckBox54
        '
        Me.CheckBox54.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox54.Location = New System.Drawing.Point(493, 520)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(121, 24)
        Me.CheckBox54.TabIndex = 652
        Me.CheckBox54.Tag = "CST_BURGERS"
        Me.CheckBox54.Text = "Hamburguesa"
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(407, 520)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(82, 24)
        Me.CheckBox50.TabIndex = 651
        Me.CheckBox50.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox50.Text = "Pollo"
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(404, 450)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(124, 32)
        Me.ComboBox1.TabIndex = 650
        Me.ComboBox1.Tag = "%CST_GONDOLAS_SIZE"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Location = New System.Drawing.Point(539, 420)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(40, 29)
        Me.TextBox57.TabIndex = 611
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(402, 420)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(126, 27)
        Me.Label45.TabIndex = 649
        Me.Label45.Text = "Gondolas"
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(620, 514)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox49.TabIndex = 648
        Me.CheckBox49.Tag = "CST_UTILITY_PAYMENT"
        Me.CheckBox49.Text = "Pago cuentas      "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(620, 402)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox48.TabIndex = 647
        Me.CheckBox48.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox48.Text = "Licor/Vino        "
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(620, 374)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox24.TabIndex = 646
        Me.CheckBox24.Tag = "CST_BEER"
        Me.CheckBox24.Text = "Cerveza        "
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(23, 639)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 26)
        Me.TextBox4.TabIndex = 644
        Me.TextBox4.Tag = "LAST_MODIFIED"
        '
        'TXTpERSONA
        '
        Me.TXTpERSONA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTpERSONA.Location = New System.Drawing.Point(23, 607)
        Me.TXTpERSONA.Name = "TXTpERSONA"
        Me.TXTpERSONA.Size = New System.Drawing.Size(83, 26)
        Me.TXTpERSONA.TabIndex = 643
        Me.TXTpERSONA.Tag = "SRVYR"
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(144, 214)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(106, 24)
        Me.CheckBox20.TabIndex = 642
        Me.CheckBox20.Tag = "WSH_EN_CARPA"
        Me.CheckBox20.Text = "En carpa"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(620, 486)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox19.TabIndex = 641
        Me.CheckBox19.Tag = "CST_LOTO"
        Me.CheckBox19.Text = "Loto"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX58)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX81)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX82)
        Me.GroupBox18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(396, 166)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(163, 148)
        Me.GroupBox18.TabIndex = 634
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Área m2"
        '
        'RadioButtonDORVANEX58
        '
        Me.RadioButtonDORVANEX58.AutoSize = True
        Me.RadioButtonDORVANEX58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX58.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX58.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX58.Location = New System.Drawing.Point(82, 86)
        Me.RadioButtonDORVANEX58.Name = "RadioButtonDORVANEX58"
        Me.RadioButtonDORVANEX58.Size = New System.Drawing.Size(79, 22)
        Me.RadioButtonDORVANEX58.TabIndex = 484
        Me.RadioButtonDORVANEX58.TabStop = True
        Me.RadioButtonDORVANEX58.Tag = "5"
        Me.RadioButtonDORVANEX58.Text = "160-200"
        Me.RadioButtonDORVANEX58.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.AutoSize = True
        Me.RadioButtonDORVANEX64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX64.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(82, 118)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(63, 22)
        Me.RadioButtonDORVANEX64.TabIndex = 483
        Me.RadioButtonDORVANEX64.TabStop = True
        Me.RadioButtonDORVANEX64.Tag = "6"
        Me.RadioButtonDORVANEX64.Text = "> 200"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.AutoSize = True
        Me.RadioButtonDORVANEX65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(82, 51)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(79, 22)
        Me.RadioButtonDORVANEX65.TabIndex = 482
        Me.RadioButtonDORVANEX65.TabStop = True
        Me.RadioButtonDORVANEX65.Tag = "4"
        Me.RadioButtonDORVANEX65.Text = "121-160"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.AutoSize = True
        Me.RadioButtonDORVANEX66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX66.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(7, 118)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(71, 22)
        Me.RadioButtonDORVANEX66.TabIndex = 481
        Me.RadioButtonDORVANEX66.TabStop = True
        Me.RadioButtonDORVANEX66.Tag = "3"
        Me.RadioButtonDORVANEX66.Text = "81-120"
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.AutoSize = True
        Me.RadioButtonDORVANEX67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(7, 86)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
