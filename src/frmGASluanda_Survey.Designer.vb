Partial Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGASluanda_Survey))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Form_Header = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.tsbPhoto = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.butDORVANEXPrevious = New System.Windows.Forms.Button()
        Me.butDORVANEXNext = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX97 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX98 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX99 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX100 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX101 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX102 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TXTpERSONA = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX64 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX65 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX66 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX67 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX81 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX82 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX96 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX88 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX89 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX90 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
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
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX68 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX69 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX70 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX71 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.TextBox57 = New System.Windows.Forms.TextBox()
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
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDORVANEX61 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX58 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX59 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX60 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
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
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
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
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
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
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.Label103 = New System.Windows.Forms.Label()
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
        Me.RadioButtonDORVANEX16 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX17 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX18 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX19 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX20 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX21 = New ZALLALIA.RadioButtonDORVANEX(Me.components)
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.txtFindOUTL = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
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
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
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
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Form_Header
        '
        Me.Form_Header.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Form_Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Form_Header.Location = New System.Drawing.Point(412, 6)
        Me.Form_Header.Name = "Form_Header"
        Me.Form_Header.Size = New System.Drawing.Size(361, 30)
        Me.Form_Header.TabIndex = 431
        Me.Form_Header.Text = "Atributos de la Estación"
        Me.Form_Header.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.tsbPhoto})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(775, 41)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(34, 34)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(34, 34)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'tsbPhoto
        '
        Me.tsbPhoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPhoto.Image = CType(resources.GetObject("tsbPhoto.Image"), System.Drawing.Image)
        Me.tsbPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Size = New System.Drawing.Size(34, 34)
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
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
        'butDORVANEXPrevious
        '
        Me.butDORVANEXPrevious.Location = New System.Drawing.Point(266, 3)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious"
        Me.butDORVANEXPrevious.Size = New System.Drawing.Size(67, 32)
        Me.butDORVANEXPrevious.TabIndex = 439
        Me.butDORVANEXPrevious.Text = "Previous"
        Me.butDORVANEXPrevious.UseVisualStyleBackColor = True
        '
        'butDORVANEXNext
        '
        Me.butDORVANEXNext.Location = New System.Drawing.Point(339, 3)
        Me.butDORVANEXNext.Name = "butDORVANEXNext"
        Me.butDORVANEXNext.Size = New System.Drawing.Size(67, 32)
        Me.butDORVANEXNext.TabIndex = 440
        Me.butDORVANEXNext.Text = "Next"
        Me.butDORVANEXNext.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.TXTpERSONA)
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.TextBox27)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.GroupBox20)
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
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
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 33)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(760, 803)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Servicios"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(260, 648)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(177, 19)
        Me.Label54.TabIndex = 653
        Me.Label54.Text = "0        1         2         3         4        5"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX97)
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX98)
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX99)
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX100)
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX101)
        Me.GroupBox22.Controls.Add(Me.RadioButtonDORVANEX102)
        Me.GroupBox22.Location = New System.Drawing.Point(257, 604)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(179, 53)
        Me.GroupBox22.TabIndex = 652
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Tag = "#DEM_RATE"
        Me.GroupBox22.Text = "Demografia"
        '
        'RadioButtonDORVANEX97
        '
        Me.RadioButtonDORVANEX97.AutoSize = True
        Me.RadioButtonDORVANEX97.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX97.Location = New System.Drawing.Point(3, 28)
        Me.RadioButtonDORVANEX97.Name = "RadioButtonDORVANEX97"
        Me.RadioButtonDORVANEX97.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX97.TabIndex = 6
        Me.RadioButtonDORVANEX97.TabStop = True
        Me.RadioButtonDORVANEX97.Tag = "0"
        Me.RadioButtonDORVANEX97.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX98
        '
        Me.RadioButtonDORVANEX98.AutoSize = True
        Me.RadioButtonDORVANEX98.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX98.Location = New System.Drawing.Point(158, 27)
        Me.RadioButtonDORVANEX98.Name = "RadioButtonDORVANEX98"
        Me.RadioButtonDORVANEX98.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX98.TabIndex = 5
        Me.RadioButtonDORVANEX98.TabStop = True
        Me.RadioButtonDORVANEX98.Tag = "5"
        Me.RadioButtonDORVANEX98.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX99
        '
        Me.RadioButtonDORVANEX99.AutoSize = True
        Me.RadioButtonDORVANEX99.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX99.Location = New System.Drawing.Point(130, 28)
        Me.RadioButtonDORVANEX99.Name = "RadioButtonDORVANEX99"
        Me.RadioButtonDORVANEX99.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX99.TabIndex = 4
        Me.RadioButtonDORVANEX99.TabStop = True
        Me.RadioButtonDORVANEX99.Tag = "4"
        Me.RadioButtonDORVANEX99.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX100
        '
        Me.RadioButtonDORVANEX100.AutoSize = True
        Me.RadioButtonDORVANEX100.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX100.Location = New System.Drawing.Point(96, 28)
        Me.RadioButtonDORVANEX100.Name = "RadioButtonDORVANEX100"
        Me.RadioButtonDORVANEX100.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX100.TabIndex = 3
        Me.RadioButtonDORVANEX100.TabStop = True
        Me.RadioButtonDORVANEX100.Tag = "3"
        Me.RadioButtonDORVANEX100.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX101
        '
        Me.RadioButtonDORVANEX101.AutoSize = True
        Me.RadioButtonDORVANEX101.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX101.Location = New System.Drawing.Point(62, 28)
        Me.RadioButtonDORVANEX101.Name = "RadioButtonDORVANEX101"
        Me.RadioButtonDORVANEX101.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX101.TabIndex = 2
        Me.RadioButtonDORVANEX101.TabStop = True
        Me.RadioButtonDORVANEX101.Tag = "2"
        Me.RadioButtonDORVANEX101.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX102
        '
        Me.RadioButtonDORVANEX102.AutoSize = True
        Me.RadioButtonDORVANEX102.BCGfield = "DEM_RATE"
        Me.RadioButtonDORVANEX102.Location = New System.Drawing.Point(32, 28)
        Me.RadioButtonDORVANEX102.Name = "RadioButtonDORVANEX102"
        Me.RadioButtonDORVANEX102.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX102.TabIndex = 1
        Me.RadioButtonDORVANEX102.TabStop = True
        Me.RadioButtonDORVANEX102.Tag = "1"
        Me.RadioButtonDORVANEX102.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(658, 612)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(86, 26)
        Me.Label49.TabIndex = 651
        Me.Label49.Text = "Coca Cola"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(568, 612)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(86, 26)
        Me.Label48.TabIndex = 650
        Me.Label48.Text = "Cerv. Cuca"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(472, 612)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(86, 26)
        Me.Label45.TabIndex = 649
        Me.Label45.Text = "Agua Pura"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox10.Location = New System.Drawing.Point(663, 636)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(75, 29)
        Me.TextBox10.TabIndex = 648
        Me.TextBox10.Tag = "#CST_PRICE_3"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox9.Location = New System.Drawing.Point(577, 636)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(75, 29)
        Me.TextBox9.TabIndex = 647
        Me.TextBox9.Tag = "#CST_PRICE_2"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox8.Location = New System.Drawing.Point(484, 636)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(75, 29)
        Me.TextBox8.TabIndex = 646
        Me.TextBox8.Tag = "#CST_PRICE_1"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Thistle
        Me.TextBox1.Location = New System.Drawing.Point(210, 351)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(47, 29)
        Me.TextBox1.TabIndex = 645
        Me.TextBox1.Tag = "#CST_SEATS"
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
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX81)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX82)
        Me.GroupBox18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(591, 209)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(161, 120)
        Me.GroupBox18.TabIndex = 634
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Area"
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.AutoSize = True
        Me.RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(83, 87)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(67, 24)
        Me.RadioButtonDORVANEX64.TabIndex = 483
        Me.RadioButtonDORVANEX64.TabStop = True
        Me.RadioButtonDORVANEX64.Tag = "5"
        Me.RadioButtonDORVANEX64.Text = "> 160"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.AutoSize = True
        Me.RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(82, 52)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(86, 24)
        Me.RadioButtonDORVANEX65.TabIndex = 482
        Me.RadioButtonDORVANEX65.TabStop = True
        Me.RadioButtonDORVANEX65.Tag = "4"
        Me.RadioButtonDORVANEX65.Text = "121-160"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.AutoSize = True
        Me.RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(83, 17)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDORVANEX66.TabIndex = 481
        Me.RadioButtonDORVANEX66.TabStop = True
        Me.RadioButtonDORVANEX66.Tag = "3"
        Me.RadioButtonDORVANEX66.Text = "81-120M"
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.AutoSize = True
        Me.RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(5, 86)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(68, 24)
        Me.RadioButtonDORVANEX67.TabIndex = 480
        Me.RadioButtonDORVANEX67.TabStop = True
        Me.RadioButtonDORVANEX67.Tag = "2"
        Me.RadioButtonDORVANEX67.Text = "41-80"
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX81
        '
        Me.RadioButtonDORVANEX81.AutoSize = True
        Me.RadioButtonDORVANEX81.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX81.Location = New System.Drawing.Point(5, 51)
        Me.RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        Me.RadioButtonDORVANEX81.Size = New System.Drawing.Size(58, 24)
        Me.RadioButtonDORVANEX81.TabIndex = 479
        Me.RadioButtonDORVANEX81.TabStop = True
        Me.RadioButtonDORVANEX81.Tag = "1"
        Me.RadioButtonDORVANEX81.Text = "< 40"
        Me.RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX82
        '
        Me.RadioButtonDORVANEX82.AutoSize = True
        Me.RadioButtonDORVANEX82.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX82.Location = New System.Drawing.Point(5, 18)
        Me.RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        Me.RadioButtonDORVANEX82.Size = New System.Drawing.Size(71, 24)
        Me.RadioButtonDORVANEX82.TabIndex = 478
        Me.RadioButtonDORVANEX82.TabStop = True
        Me.RadioButtonDORVANEX82.Tag = "0"
        Me.RadioButtonDORVANEX82.Text = "<N/A>"
        Me.RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(566, 111)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(177, 19)
        Me.Label40.TabIndex = 640
        Me.Label40.Text = "0        1         2         3         4        5"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(565, 183)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(177, 19)
        Me.Label38.TabIndex = 639
        Me.Label38.Text = "0        1         2         3         4        5"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(535, 376)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(55, 29)
        Me.TextBox27.TabIndex = 598
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(402, 377)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(127, 26)
        Me.Label50.TabIndex = 599
        Me.Label50.Text = "#Estacionam"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(409, 340)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(177, 19)
        Me.Label34.TabIndex = 638
        Me.Label34.Text = "0        1         2         3         4        5"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(400, 483)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(128, 30)
        Me.Label53.TabIndex = 604
        Me.Label53.Text = "Registradoras"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(413, 454)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(177, 19)
        Me.Label33.TabIndex = 637
        Me.Label33.Text = "0        1         2         3         4        5"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX96)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX88)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX89)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX90)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX91)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX92)
        Me.GroupBox20.Location = New System.Drawing.Point(412, 411)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(186, 53)
        Me.GroupBox20.TabIndex = 635
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Tag = "#CST_PED_RATE"
        Me.GroupBox20.Text = "Peatones"
        '
        'RadioButtonDORVANEX96
        '
        Me.RadioButtonDORVANEX96.AutoSize = True
        Me.RadioButtonDORVANEX96.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX96.Location = New System.Drawing.Point(2, 28)
        Me.RadioButtonDORVANEX96.Name = "RadioButtonDORVANEX96"
        Me.RadioButtonDORVANEX96.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX96.TabIndex = 6
        Me.RadioButtonDORVANEX96.TabStop = True
        Me.RadioButtonDORVANEX96.Tag = "0"
        Me.RadioButtonDORVANEX96.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX88
        '
        Me.RadioButtonDORVANEX88.AutoSize = True
        Me.RadioButtonDORVANEX88.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX88.Location = New System.Drawing.Point(164, 28)
        Me.RadioButtonDORVANEX88.Name = "RadioButtonDORVANEX88"
        Me.RadioButtonDORVANEX88.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX88.TabIndex = 5
        Me.RadioButtonDORVANEX88.TabStop = True
        Me.RadioButtonDORVANEX88.Tag = "5"
        Me.RadioButtonDORVANEX88.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX89
        '
        Me.RadioButtonDORVANEX89.AutoSize = True
        Me.RadioButtonDORVANEX89.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX89.Location = New System.Drawing.Point(130, 28)
        Me.RadioButtonDORVANEX89.Name = "RadioButtonDORVANEX89"
        Me.RadioButtonDORVANEX89.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX89.TabIndex = 4
        Me.RadioButtonDORVANEX89.TabStop = True
        Me.RadioButtonDORVANEX89.Tag = "4"
        Me.RadioButtonDORVANEX89.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX90
        '
        Me.RadioButtonDORVANEX90.AutoSize = True
        Me.RadioButtonDORVANEX90.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX90.Location = New System.Drawing.Point(96, 28)
        Me.RadioButtonDORVANEX90.Name = "RadioButtonDORVANEX90"
        Me.RadioButtonDORVANEX90.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX90.TabIndex = 3
        Me.RadioButtonDORVANEX90.TabStop = True
        Me.RadioButtonDORVANEX90.Tag = "3"
        Me.RadioButtonDORVANEX90.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX91
        '
        Me.RadioButtonDORVANEX91.AutoSize = True
        Me.RadioButtonDORVANEX91.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX91.Location = New System.Drawing.Point(62, 28)
        Me.RadioButtonDORVANEX91.Name = "RadioButtonDORVANEX91"
        Me.RadioButtonDORVANEX91.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX91.TabIndex = 2
        Me.RadioButtonDORVANEX91.TabStop = True
        Me.RadioButtonDORVANEX91.Tag = "2"
        Me.RadioButtonDORVANEX91.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX92
        '
        Me.RadioButtonDORVANEX92.AutoSize = True
        Me.RadioButtonDORVANEX92.BCGfield = "CST_PED_RATE"
        Me.RadioButtonDORVANEX92.Location = New System.Drawing.Point(31, 28)
        Me.RadioButtonDORVANEX92.Name = "RadioButtonDORVANEX92"
        Me.RadioButtonDORVANEX92.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX92.TabIndex = 1
        Me.RadioButtonDORVANEX92.TabStop = True
        Me.RadioButtonDORVANEX92.Tag = "1"
        Me.RadioButtonDORVANEX92.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX95)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX83)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX84)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX85)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX86)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX87)
        Me.GroupBox19.Location = New System.Drawing.Point(409, 297)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(189, 53)
        Me.GroupBox19.TabIndex = 634
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Tag = "#CST_INSIDE_APPEARANCE"
        Me.GroupBox19.Text = "Apariencia"
        '
        'RadioButtonDORVANEX95
        '
        Me.RadioButtonDORVANEX95.AutoSize = True
        Me.RadioButtonDORVANEX95.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX95.Location = New System.Drawing.Point(3, 27)
        Me.RadioButtonDORVANEX95.Name = "RadioButtonDORVANEX95"
        Me.RadioButtonDORVANEX95.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX95.TabIndex = 6
        Me.RadioButtonDORVANEX95.TabStop = True
        Me.RadioButtonDORVANEX95.Tag = "0"
        Me.RadioButtonDORVANEX95.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX83
        '
        Me.RadioButtonDORVANEX83.AutoSize = True
        Me.RadioButtonDORVANEX83.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX83.Location = New System.Drawing.Point(164, 28)
        Me.RadioButtonDORVANEX83.Name = "RadioButtonDORVANEX83"
        Me.RadioButtonDORVANEX83.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX83.TabIndex = 5
        Me.RadioButtonDORVANEX83.TabStop = True
        Me.RadioButtonDORVANEX83.Tag = "5"
        Me.RadioButtonDORVANEX83.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX84
        '
        Me.RadioButtonDORVANEX84.AutoSize = True
        Me.RadioButtonDORVANEX84.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX84.Location = New System.Drawing.Point(130, 28)
        Me.RadioButtonDORVANEX84.Name = "RadioButtonDORVANEX84"
        Me.RadioButtonDORVANEX84.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX84.TabIndex = 4
        Me.RadioButtonDORVANEX84.TabStop = True
        Me.RadioButtonDORVANEX84.Tag = "4"
        Me.RadioButtonDORVANEX84.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX85
        '
        Me.RadioButtonDORVANEX85.AutoSize = True
        Me.RadioButtonDORVANEX85.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX85.Location = New System.Drawing.Point(96, 28)
        Me.RadioButtonDORVANEX85.Name = "RadioButtonDORVANEX85"
        Me.RadioButtonDORVANEX85.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX85.TabIndex = 3
        Me.RadioButtonDORVANEX85.TabStop = True
        Me.RadioButtonDORVANEX85.Tag = "3"
        Me.RadioButtonDORVANEX85.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX86
        '
        Me.RadioButtonDORVANEX86.AutoSize = True
        Me.RadioButtonDORVANEX86.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX86.Location = New System.Drawing.Point(62, 28)
        Me.RadioButtonDORVANEX86.Name = "RadioButtonDORVANEX86"
        Me.RadioButtonDORVANEX86.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX86.TabIndex = 2
        Me.RadioButtonDORVANEX86.TabStop = True
        Me.RadioButtonDORVANEX86.Tag = "2"
        Me.RadioButtonDORVANEX86.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX87
        '
        Me.RadioButtonDORVANEX87.AutoSize = True
        Me.RadioButtonDORVANEX87.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX87.Location = New System.Drawing.Point(30, 28)
        Me.RadioButtonDORVANEX87.Name = "RadioButtonDORVANEX87"
        Me.RadioButtonDORVANEX87.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX87.TabIndex = 1
        Me.RadioButtonDORVANEX87.TabStop = True
        Me.RadioButtonDORVANEX87.Tag = "1"
        Me.RadioButtonDORVANEX87.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX94)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX23)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX24)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX25)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX53)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX54)
        Me.GroupBox16.Location = New System.Drawing.Point(563, 67)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(179, 53)
        Me.GroupBox16.TabIndex = 632
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Tag = "#CST_PRICE"
        Me.GroupBox16.Text = "Precios"
        '
        'RadioButtonDORVANEX94
        '
        Me.RadioButtonDORVANEX94.AutoSize = True
        Me.RadioButtonDORVANEX94.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX94.Location = New System.Drawing.Point(3, 28)
        Me.RadioButtonDORVANEX94.Name = "RadioButtonDORVANEX94"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()

    End Sub
End Class
