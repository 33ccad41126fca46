Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmJP_Survey))
        Me.PrintDialog1 = New PrintDialog()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintDocument1 = New Printing.PrintDocument()
        Me.Form_Header = New Label()
        Me.MenuStrip1 = New MenuStrip()
        Me.Save = New ToolStripButton()
        Me.ErrorCheck = New ToolStripButton()
        Me.tsbPhoto = New ToolStripButton()
        Me.ToolTip1 = New ToolTip(components)
        Me.ComboDORVANEX3 = New ComboDORVANEX()
        Me.DataGridView1 = New DataGridView()
        Me.butDORVANEXPrevious = New Button()
        Me.butDORVANEXNext = New Button()
        Me.TabPage2 = New TabPage()
        Me.GroupBox18 = New GroupBox()
        Me.RadioButtonDORVANEX116 = New RadioButtonDORVANEX(components)
        Me.Label32 = New Label()
        Me.RadioButtonDORVANEX122 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX123 = New RadioButtonDORVANEX(components)
        Me.GroupBox15 = New GroupBox()
        Me.ComboDORVANEX17 = New ComboDORVANEX()
        Me.Label28 = New Label()
        Me.GroupBox22 = New GroupBox()
        Me.Label49 = New Label()
        Me.TextBox30 = New CuadroDeTexto()
        Me.GroupBox20 = New GroupBox()
        Me.CuadroDeTexto10 = New CuadroDeTexto()
        Me.CuadroDeTexto8 = New CuadroDeTexto()
        Me.Label31 = New Label()
        Me.Label107 = New Label()
        Me.CheckBox27 = New CheckBox()
        Me.CheckBox11 = New CheckBox()
        Me.CheckBox26 = New CheckBox()
        Me.Label108 = New Label()
        Me.CheckBox24 = New CheckBox()
        Me.CheckBox8 = New CheckBox()
        Me.CheckBox23 = New CheckBox()
        Me.Label112 = New Label()
        Me.Label87 = New Label()
        Me.CheckBox7 = New CheckBox()
        Me.Label113 = New Label()
        Me.Label90 = New Label()
        Me.Label91 = New Label()
        Me.Label92 = New Label()
        Me.Label94 = New Label()
        Me.GroupBox58 = New GroupBox()
        Me.Label11 = New Label()
        Me.TextBox15 = New CuadroDeTexto()
        Me.Label34 = New Label()
        Me.GroupBox11 = New GroupBox()
        Me.Label168 = New Label()
        Me.RadioButtonDORVANEX54 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX23 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX24 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX25 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX49 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX51 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX52 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX53 = New RadioButtonDORVANEX(components)
        Me.Label33 = New Label()
        Me.Label25 = New Label()
        Me.TextBox13 = New CuadroDeTexto()
        Me.TextBox14 = New CuadroDeTexto()
        Me.GroupBox57 = New GroupBox()
        Me.Label98 = New Label()
        Me.Label100 = New Label()
        Me.GroupBox30 = New GroupBox()
        Me.RadioButtonDORVANEX75 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX81 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX82 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX83 = New RadioButtonDORVANEX(components)
        Me.Label99 = New Label()
        Me.Label97 = New Label()
        Me.GroupBox29 = New GroupBox()
        Me.RadioButtonDORVANEX70 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX71 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX73 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX74 = New RadioButtonDORVANEX(components)
        Me.Label96 = New Label()
        Me.Label102 = New Label()
        Me.Label103 = New Label()
        Me.GroupBox27 = New GroupBox()
        Me.RadioButtonDORVANEX62 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX63 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX64 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX65 = New RadioButtonDORVANEX(components)
        Me.Label104 = New Label()
        Me.GroupBox26 = New GroupBox()
        Me.RadioButtonDORVANEX61 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX58 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX59 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX60 = New RadioButtonDORVANEX(components)
        Me.Label105 = New Label()
        Me.GroupBox32 = New GroupBox()
        Me.Label82 = New Label()
        Me.Label130 = New Label()
        Me.TextBox71 = New CuadroDeTexto()
        Me.TXTpERSONA = New CuadroDeTexto()
        Me.Label133 = New Label()
        Me.Label128 = New Label()
        Me.GroupBox31 = New GroupBox()
        Me.CheckBox6 = New CheckBox()
        Me.Label1 = New Label()
        Me.CheckBox36 = New CheckBox()
        Me.CheckBox35 = New CheckBox()
        Me.Label74 = New Label()
        Me.Label77 = New Label()
        Me.CheckBox22 = New CheckBox()
        Me.CheckBox21 = New CheckBox()
        Me.CheckBox20 = New CheckBox()
        Me.CheckBox19 = New CheckBox()
        Me.CheckBox18 = New CheckBox()
        Me.CheckBox16 = New CheckBox()
        Me.CheckBox15 = New CheckBox()
        Me.CheckBox14 = New CheckBox()
        Me.CheckBox10 = New CheckBox()
        Me.Label114 = New Label()
        Me.Label115 = New Label()
        Me.Label116 = New Label()
        Me.Label118 = New Label()
        Me.Label119 = New Label()
        Me.Label120 = New Label()
        Me.Label121 = New Label()
        Me.Label122 = New Label()
        Me.Label123 = New Label()
        Me.Label124 = New Label()
        Me.GroupBox13 = New GroupBox()
        Me.TextBox17 = New CuadroDeTexto()
        Me.Label51 = New Label()
        Me.TextBox18 = New CuadroDeTexto()
        Me.Label52 = New Label()
        Me.Label53 = New Label()
        Me.GroupBox16 = New GroupBox()
        Me.Label30 = New Label()
        Me.Label29 = New Label()
        Me.Label21 = New Label()
        Me.CuadroDeTexto3 = New CuadroDeTexto()
        Me.CuadroDeTexto2 = New CuadroDeTexto()
        Me.CuadroDeTexto1 = New CuadroDeTexto()
        Me.Label59 = New Label()
        Me.Label60 = New Label()
        Me.Label63 = New Label()
        Me.Label65 = New Label()
        Me.GroupBox17 = New GroupBox()
        Me.CheckBox37 = New CheckBox()
        Me.CheckBox33 = New CheckBox()
        Me.CheckBox32 = New CheckBox()
        Me.Label106 = New Label()
        Me.CheckBox31 = New CheckBox()
        Me.CheckBox30 = New CheckBox()
        Me.Label66 = New Label()
        Me.Label67 = New Label()
        Me.Label71 = New Label()
        Me.Label72 = New Label()
        Me.Label73 = New Label()
        Me.GroupBox19 = New GroupBox()
        Me.CuadroDeTexto11 = New CuadroDeTexto()
        Me.Label15 = New Label()
        Me.CuadroDeTexto7 = New CuadroDeTexto()
        Me.CuadroDeTexto4 = New CuadroDeTexto()
        Me.CuadroDeTexto5 = New CuadroDeTexto()
        Me.CuadroDeTexto6 = New CuadroDeTexto()
        Me.Label80 = New Label()
        Me.Label81 = New Label()
        Me.Label83 = New Label()
        Me.Label84 = New Label()
        Me.Label86 = New Label()
        Me.TabPage1 = New TabPage()
        Me.cboGASBrand = New ComboBox()
        Me.GroupBox14 = New GroupBox()
        Me.ComboDORVANEX1 = New ComboDORVANEX()
        Me.Label27 = New Label()
        Me.LONX_NUM = New CuadroDeTexto()
        Me.LATY_NUM = New CuadroDeTexto()
        Me.GroupBox55 = New GroupBox()
        Me.Label23 = New Label()
        Me.Label5 = New Label()
        Me.Label68 = New Label()
        Me.Label64 = New Label()
        Me.Label62 = New Label()
        Me.Label61 = New Label()
        Me.Label58 = New Label()
        Me.Label57 = New Label()
        Me.Label55 = New Label()
        Me.GroupBox8 = New GroupBox()
        Me.RadioButtonDORVANEX50 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX135 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX136 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX137 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX138 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX139 = New RadioButtonDORVANEX(components)
        Me.GroupBox4 = New GroupBox()
        Me.RadioButtonDORVANEX8 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX44 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX45 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX46 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX47 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX48 = New RadioButtonDORVANEX(components)
        Me.GroupBox52 = New GroupBox()
        Me.GroupBox53 = New GroupBox()
        Me.Label44 = New Label()
        Me.GroupBox21 = New GroupBox()
        Me.RadioButtonDORVANEX14 = New RadioButtonDORVANEX(components)
        Me.Label48 = New Label()
        Me.RadioButtonDORVANEX12 = New RadioButtonDORVANEX(components)
        Me.GroupBox10 = New GroupBox()
        Me.Label70 = New Label()
        Me.RadioButtonDORVANEX7 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX9 = New RadioButtonDORVANEX(components)
        Me.GroupBox24 = New GroupBox()
        Me.RadioButtonDORVANEX11 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX13 = New RadioButtonDORVANEX(components)
        Me.Label78 = New Label()
        Me.RadioButtonDORVANEX26 = New RadioButtonDORVANEX(components)
        Me.GroupBox56 = New GroupBox()
        Me.Label75 = New Label()
        Me.Label2 = New Label()
        Me.Label6 = New Label()
        Me.GroupBox6 = New GroupBox()
        Me.RadioButtonDORVANEX109 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX105 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX104 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX103 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX43 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX27 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX28 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX29 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX33 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX34 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX35 = New RadioButtonDORVANEX(components)
        Me.Label18 = New Label()
        Me.Label17 = New Label()
        Me.Label46 = New Label()
        Me.Label16 = New Label()
        Me.Label47 = New Label()
        Me.Label10 = New Label()
        Me.Label56 = New Label()
        Me.GroupBox7 = New GroupBox()
        Me.RadioButtonDORVANEX110 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX108 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX107 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX106 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX42 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX36 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX37 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX38 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX39 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX40 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX41 = New RadioButtonDORVANEX(components)
        Me.Label7 = New Label()
        Me.Label12 = New Label()
        Me.Label13 = New Label()
        Me.Label19 = New Label()
        Me.TextBox3 = New CuadroDeTexto()
        Me.TextBox4 = New CuadroDeTexto()
        Me.Label166 = New Label()
        Me.TextBox1 = New CuadroDeTexto()
        Me.GroupBox23 = New GroupBox()
        Me.RadioButtonDORVANEX6 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX10 = New RadioButtonDORVANEX(components)
        Me.Label39 = New Label()
        Me.RadioButtonDORVANEX1 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX5 = New RadioButtonDORVANEX(components)
        Me.GroupBox1 = New GroupBox()
        Me.Label69 = New Label()
        Me.TextBox42 = New CuadroDeTexto()
        Me.TextBox43 = New CuadroDeTexto()
        Me.Label54 = New Label()
        Me.Label76 = New Label()
        Me.GroupBox9 = New GroupBox()
        Me.GroupBox25 = New GroupBox()
        Me.LocaResidential = New RadioButtonDORVANEX(components)
        Me.LocaShooping = New RadioButtonDORVANEX(components)
        Me.LocaCorner = New RadioButtonDORVANEX(components)
        Me.LocaInterse = New RadioButtonDORVANEX(components)
        Me.LocaInside = New RadioButtonDORVANEX(components)
        Me.Label41 = New Label()
        Me.cboEX_KANJI_BRAND = New ComboBox()
        Me.Label14 = New Label()
        Me.GroupBox2 = New GroupBox()
        Me.RadioButtonDORVANEX4 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX22 = New RadioButtonDORVANEX(components)
        Me.Label160 = New Label()
        Me.TextBox79 = New CuadroDeTexto()
        Me.txtOUTL_ID = New CuadroDeTexto()
        Me.txtOutlName = New CuadroDeTexto()
        Me.GroupBox5 = New GroupBox()
        Me.RadioButtonDORVANEX115 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX32 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX102 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX30 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX31 = New RadioButtonDORVANEX(components)
        Me.Label164 = New Label()
        Me.Label109 = New Label()
        Me.GroupBox3 = New GroupBox()
        Me.RadioButtonDORVANEX79 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX80 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX97 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX98 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX99 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX100 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX101 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX78 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX21 = New RadioButtonDORVANEX(components)
        Me.Label163 = New Label()
        Me.RadioButtonDORVANEX16 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX17 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX18 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX19 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX20 = New RadioButtonDORVANEX(components)
        Me.Label110 = New Label()
        Me.Label8 = New Label()
        Me.TabControl1 = New TabControl()
        Me.TabPage3 = New TabPage()
        Me.GroupBox61 = New GroupBox()
        Me.GroupBox28 = New GroupBox()
        Me.Label35 = New Label()
        Me.RadioButtonDORVANEX118 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX119 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX120 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX121 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX124 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX125 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX126 = New RadioButtonDORVANEX(components)
        Me.GroupBox12 = New GroupBox()
        Me.RadioButtonDORVANEX66 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX67 = New RadioButtonDORVANEX(components)
        Me.Label26 = New Label()
        Me.RadioButtonDORVANEX68 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX69 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX72 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX76 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX77 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX111 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX112 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX113 = New RadioButtonDORVANEX(components)
        Me.Label165 = New Label()
        Me.GroupBox42 = New GroupBox()
        Me.Label140 = New Label()
        Me.RadioButtonDORVANEX181 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX192 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX193 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX194 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX195 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX196 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX197 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX198 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX199 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX200 = New RadioButtonDORVANEX(components)
        Me.GroupBox41 = New GroupBox()
        Me.RadioButtonDORVANEX114 = New RadioButtonDORVANEX(components)
        Me.Label142 = New Label()
        Me.RadioButtonDORVANEX182 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX183 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX184 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX185 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX186 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX187 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX188 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX189 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX190 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX191 = New RadioButtonDORVANEX(components)
        Me.GroupBox35 = New GroupBox()
        Me.RadioButtonDORVANEX84 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX92 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX93 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX94 = New RadioButtonDORVANEX(components)
        Me.Label147 = New Label()
        Me.RadioButtonDORVANEX85 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX86 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX87 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX88 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX89 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX91 = New RadioButtonDORVANEX(components)
        Me.GroupBox36 = New GroupBox()
        Me.Label148 = New Label()
        Me.RadioButtonDORVANEX95 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX96 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX133 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX134 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX140 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX141 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX142 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX143 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX144 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX145 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX146 = New RadioButtonDORVANEX(components)
        Me.GroupBox39 = New GroupBox()
        Me.Label144 = New Label()
        Me.RadioButtonDORVANEX148 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX167 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX168 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX169 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX170 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX171 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX172 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX173 = New RadioButtonDORVANEX(components)
        Me.GroupBox40 = New GroupBox()
        Me.Label139 = New Label()
        Me.RadioButtonDORVANEX147 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX174 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX175 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX176 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX177 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX179 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX180 = New RadioButtonDORVANEX(components)
        Me.GroupBox38 = New GroupBox()
        Me.Label162 = New Label()
        Me.RadioButtonDORVANEX158 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX159 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX160 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX161 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX162 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX163 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX164 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX165 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX166 = New RadioButtonDORVANEX(components)
        Me.GroupBox37 = New GroupBox()
        Me.RadioButtonDORVANEX178 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX90 = New RadioButtonDORVANEX(components)
        Me.Label161 = New Label()
        Me.RadioButtonDORVANEX149 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX150 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX151 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX152 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX153 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX154 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX155 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX157 = New RadioButtonDORVANEX(components)
        Me.TabPage4 = New TabPage()
        Me.CuadroDeTexto9 = New CuadroDeTexto()
        Me.Label156 = New Label()
        Me.Label24 = New Label()
        Me.Label22 = New Label()
        Me.Label159 = New Label()
        Me.Label20 = New Label()
        Me.Label158 = New Label()
        Me.Label3 = New Label()
        Me.Label141 = New Label()
        Me.Label4 = New Label()
        Me.Label157 = New Label()
        Me.Label9 = New Label()
        Me.Label143 = New Label()
        Me.GroupBox33 = New GroupBox()
        Me.RadioButtonDORVANEX3 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX2 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX201 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX202 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX204 = New RadioButtonDORVANEX(components)
        Me.GroupBox34 = New GroupBox()
        Me.RadioButtonDORVANEX55 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX15 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX203 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX205 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX206 = New RadioButtonDORVANEX(components)
        Me.Label145 = New Label()
        Me.GroupBox51 = New GroupBox()
        Me.RadioButtonDORVANEX231 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX232 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX233 = New RadioButtonDORVANEX(components)
        Me.GroupBox43 = New GroupBox()
        Me.RadioButtonDORVANEX57 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX56 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX207 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX208 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX209 = New RadioButtonDORVANEX(components)
        Me.Label151 = New Label()
        Me.Label155 = New Label()
        Me.GroupBox50 = New GroupBox()
        Me.RadioButtonDORVANEX228 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX229 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX230 = New RadioButtonDORVANEX(components)
        Me.GroupBox44 = New GroupBox()
        Me.RadioButtonDORVANEX210 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX211 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX212 = New RadioButtonDORVANEX(components)
        Me.Label152 = New Label()
        Me.Label146 = New Label()
        Me.GroupBox49 = New GroupBox()
        Me.RadioButtonDORVANEX225 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX226 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX227 = New RadioButtonDORVANEX(components)
        Me.GroupBox45 = New GroupBox()
        Me.RadioButtonDORVANEX213 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX214 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX215 = New RadioButtonDORVANEX(components)
        Me.Label150 = New Label()
        Me.Label154 = New Label()
        Me.GroupBox48 = New GroupBox()
        Me.RadioButtonDORVANEX222 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX223 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX224 = New RadioButtonDORVANEX(components)
        Me.GroupBox46 = New GroupBox()
        Me.RadioButtonDORVANEX216 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX217 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX218 = New RadioButtonDORVANEX(components)
        Me.Label153 = New Label()
        Me.Label149 = New Label()
        Me.GroupBox47 = New GroupBox()
        Me.RadioButtonDORVANEX219 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX220 = New RadioButtonDORVANEX(components)
        Me.RadioButtonDORVANEX221 = New RadioButtonDORVANEX(components)
        Me.Button1 = New Button()
        Me.PictureBox1 = New PictureBox()
        Me.PictureBox2 = New PictureBox()
        Me.HelpProvider1 = New HelpProvider()
        Me.txtFindOUTL = New CuadroDeTexto()
        Me.txtTodoCorrecto = New CuadroDeTexto()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        CType(Me.PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Form_Header
        '
        Me.Form_Header.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Form_Header.ForeColor = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Form_Header.Location = New Point(461, 4)
        Me.Form_Header.Name = "Form_Header"
        Me.Form_Header.Size = New Size(252, 30)
        Me.Form_Header.TabIndex = 431
        Me.Form_Header.Text = "STORE ATRIBUTES"
        Me.Form_Header.TextAlign = ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New Font("Segoe UI", 18.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New Size(30, 30)
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.Save, Me.ErrorCheck, Me.tsbPhoto})
        Me.MenuStrip1.Location = New Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New Size(879, 41)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = ToolStripItemDisplayStyle.Image
        Me.Save.Font = New Font("Segoe UI", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Image = My.Resources.Resources.Save_Action2
        Me.Save.ImageTransparentColor = Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New Size(34, 34)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), Image)
        Me.ErrorCheck.ImageTransparentColor = Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New Size(34, 34)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'tsbPhoto
        '
        Me.tsbPhoto.DisplayStyle = ToolStripItemDisplayStyle.Image
        Me.tsbPhoto.Image = CType(resources.GetObject("tsbPhoto.Image"), Image)
        Me.tsbPhoto.ImageTransparentColor = Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Size = New Size(34, 34)
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.BackColor = Color.Gainsboro
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.ItemHeight = 20
        Me.ComboDORVANEX3.Location = New Point(110, 483)
        Me.ComboDORVANEX3.LookUp = "CI_CURVE"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New Size(101, 28)
        Me.ComboDORVANEX3.TabIndex = 134
        Me.ComboDORVANEX3.Tag = "CI_CURVE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX3, "Decay Curve - Tactics only")
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New Point(3, 448)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New Size(866, 87)
        Me.DataGridView1.TabIndex = 428
        '
        'butDORVANEXPrevious
        '
        Me.butDORVANEXPrevious.Location = New Point(315, 3)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious"
        Me.butDORVANEXPrevious.Size = New Size(67, 32)
        Me.butDORVANEXPrevious.TabIndex = 439
        Me.butDORVANEXPrevious.Text = "Previous"
        Me.butDORVANEXPrevious.UseVisualStyleBackColor = True
        '
        'butDORVANEXNext
        '
        Me.butDORVANEXNext.Location = New Point(388, 3)
        Me.butDORVANEXNext.Name = "butDORVANEXNext"
        Me.butDORVANEXNext.Size = New Size(67, 32)
        Me.butDORVANEXNext.TabIndex = 440
        Me.butDORVANEXNext.Text = "Next"
        Me.butDORVANEXNext.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.GroupBox20)
        Me.TabPage2.Controls.Add(Me.GroupBox58)
        Me.TabPage2.Controls.Add(Me.GroupBox57)
        Me.TabPage2.Controls.Add(Me.GroupBox32)
        Me.TabPage2.Controls.Add(Me.GroupBox31)
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        Me.TabPage2.Location = New Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New Padding(3)
        Me.TabPage2.Size = New Size(871, 538)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hours-Fac.-Price-Traffic"
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = Color.WhiteSmoke
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX116)
        Me.GroupBox18.Controls.Add(Me.Label32)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX122)
        Me.GroupBox18.Controls.Add(Me.RadioButtonDORVANEX123)
        Me.GroupBox18.FlatStyle = FlatStyle.System
        Me.GroupBox18.Font = New Font("Microsoft Sans Serif", 12.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = Color.Black
        Me.GroupBox18.Location = New Point(156, 333)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New Size(138, 119)
        Me.GroupBox18.TabIndex = 854
        Me.GroupBox18.TabStop = False
        '
        'RadioButtonDORVANEX116
        '
        Me.RadioButtonDORVANEX116.AutoSize = True
        Me.RadioButtonDORVANEX116.BCGfield = "GONDOLA_HEIGHT"
        Me.RadioButtonDORVANEX116.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX116.Location = New Point(5, 87)
        Me.RadioButtonDORVANEX116.Name = "RadioButtonDORVANEX116"
        Me.RadioButtonDORVANEX116.Size = New Size(113, 20)
        Me.RadioButtonDORVANEX116.TabIndex = 494
        Me.RadioButtonDORVANEX116.TabStop = True
        Me.RadioButtonDORVANEX116.Tag = "3"
        Me.RadioButtonDORVANEX116.Text = "HIGH (160mm)"
        Me.RadioButtonDORVANEX116.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BackColor = Color.LightSkyBlue
        Me.Label32.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = Color.Black
        Me.Label32.ImeMode = ImeMode.NoControl
        Me.Label32.Location = New Point(3, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New Size(166, 24)
        Me.Label32.TabIndex = 493
        Me.Label32.Text = "Gondolas Height "
        '
        'RadioButtonDORVANEX122
        '
        Me.RadioButtonDORVANEX122.AutoSize = True
        Me.RadioButtonDORVANEX122.BCGfield = "GONDOLA_HEIGHT"
        Me.RadioButtonDORVANEX122.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX122.Location = New Point(3, 61)
        Me.RadioButtonDORVANEX122.Name = "RadioButtonDORVANEX122"
        Me.RadioButtonDORVANEX122.Size = New Size(163, 20)
        Me.RadioButtonDORVANEX122.TabIndex = 479
        Me.RadioButtonDORVANEX122.TabStop = True
        Me.RadioButtonDORVANEX122.Tag = "2"
        Me.RadioButtonDORVANEX122.Text = "STANDARD (1350mm)"
        Me.RadioButtonDORVANEX122.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX123
        '
        Me.RadioButtonDORVANEX123.AutoSize = True
        Me.RadioButtonDORVANEX123.BCGfield = "GONDOLA_HEIGHT"
        Me.RadioButtonDORVANEX123.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX123.Location = New Point(4, 35)
        Me.RadioButtonDORVANEX123.Name = "RadioButtonDORVANEX123"
        Me.RadioButtonDORVANEX123.Size = New Size(122, 20)
        Me.RadioButtonDORVANEX123.TabIndex = 478
        Me.RadioButtonDORVANEX123.TabStop = True
        Me.RadioButtonDORVANEX123.Tag = "1"
        Me.RadioButtonDORVANEX123.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX123.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX17)
        Me.GroupBox15.Controls.Add(Me.Label28)
        Me.GroupBox15.Location = New Point(7, 438)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New Size(144, 91)
        Me.GroupBox15.TabIndex = 7
        Me.GroupBox15.TabStop = False
        '
        'ComboDORVANEX17
        '
        Me.ComboDORVANEX17.BackColor = Color.LightGreen
        Me.ComboDORVANEX17.FormattingEnabled = True
        Me.ComboDORVANEX17.ItemHeight = 20
        Me.ComboDORVANEX17.Location = New Point(0, 57)
        Me.ComboDORVANEX17.LookUp = "PEDESTRIAN_TRAFFIC"
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17"
        Me.ComboDORVANEX17.Size = New Size(138, 28)
        Me.ComboDORVANEX17.TabIndex = 203
        Me.ComboDORVANEX17.Tag = "PEDESTRIAN_TRAFFIC"
        '
        'Label28
        '
        Me.Label28.BackColor = Color.LightSkyBlue
        Me.Label28.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImeMode = ImeMode.NoControl
        Me.Label28.Location = New Point(0, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Size(139, 42)
        Me.Label28.TabIndex = 188
        Me.Label28.Text = "20. Pedestrian Traffic"
        Me.Label28.TextAlign = ContentAlignment.MiddleCenter
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label49)
        Me.GroupBox22.Controls.Add(Me.TextBox30)
        Me.GroupBox22.Location = New Point(486, 258)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New Size(201, 61)
        Me.GroupBox22.TabIndex = 5
        Me.GroupBox22.TabStop = False
        '
        'Label49
        '
        Me.Label49.BackColor = Color.LightSkyBlue
        Me.Label49.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ImeMode = ImeMode.NoControl
        Me.Label49.Location = New Point(8, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New Size(186, 19)
        Me.Label49.TabIndex = 188
        Me.Label49.Text = "19. Sales Area (sq m)"
        Me.Label49.TextAlign = ContentAlignment.MiddleCenter
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = Color.White
        Me.TextBox30.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New Point(60, 31)
        Me.TextBox30.Minimo = 0
        Me.TextBox30.Modificado = False
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Numerico_EsNumerico = True
        Me.TextBox30.Numerico_NumeroDecimales = 0
        Me.TextBox30.Numerico_SeparadorMiles = False
        Me.TextBox30.Obligatorio = True
        Me.TextBox30.Size = New Size(85, 22)
        Me.TextBox30.TabIndex = 33
        Me.TextBox30.Tag = "#SALES_AREA_SIZE"
        Me.TextBox30.TextAlign = HorizontalAlignment.Center
        Me.TextBox30.ValorMaximo = 0R
        Me.TextBox30.ValorMinimo = 0R
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = Color.Transparent
        Me.GroupBox20.Controls.Add(Me.CuadroDeTexto10)
        Me.GroupBox20.Controls.Add(Me.CuadroDeTexto8)
        Me.GroupBox20.Controls.Add(Me.Label31)
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.GroupBox20.Controls.Add(Me.CheckBox27)
        Me.GroupBox20.Controls.Add(Me.CheckBox11)
        Me.GroupBox20.Controls.Add(Me.CheckBox26)
        Me.GroupBox20.Controls.Add(Me.Label108)
        Me.GroupBox20.Controls.Add(Me.CheckBox24)
        Me.GroupBox20.Controls.Add(Me.CheckBox8)
        Me.GroupBox20.Controls.Add(Me.CheckBox23)
        Me.GroupBox20.Controls.Add(Me.Label112)
        Me.GroupBox20.Controls.Add(Me.Label87)
        Me.GroupBox20.Controls.Add(Me.CheckBox7)
        Me.GroupBox20.Controls.Add(Me.Label113)
        Me.GroupBox20.Controls.Add(Me.Label90)
        Me.GroupBox20.Controls.Add(Me.Label91)
        Me.GroupBox20.Controls.Add(Me.Label92)
        Me.GroupBox20.Controls.Add(Me.Label94)
        Me.GroupBox20.Location = New Point(486, -2)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New Size(201, 257)
        Me.GroupBox20.TabIndex = 3
        Me.GroupBox20.TabStop = False
        '
        'CuadroDeTexto10
        '
        Me.CuadroDeTexto10.BackColor = SystemColors.Window
        Me.CuadroDeTexto10.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.CuadroDeTexto10.Location = New Point(163, 199)
        Me.CuadroDeTexto10.Minimo = 0
        Me.CuadroDeTexto10.Modificado = False
        Me.CuadroDeTexto10.Name = "CuadroDeTexto10"
        Me.CuadroDeTexto10.Numerico_EsNumerico = True
        Me.CuadroDeTexto10.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto10.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto10.Obligatorio = False
        Me.CuadroDeTexto10.Size = New Size(31, 22)
        Me.CuadroDeTexto10.TabIndex = 706
        Me.CuadroDeTexto10.Tag = "#FRESH_BREWED_COFFEE_OFFR"
        Me.CuadroDeTexto10.TextAlign = HorizontalAlignment.Center
        Me.CuadroDeTexto10.ValorMaximo = 99R
        Me.CuadroDeTexto10.ValorMinimo = 0R
        '
        'CuadroDeTexto8
        '
        Me.CuadroDeTexto8.BackColor = SystemColors.Window
        Me.CuadroDeTexto8.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.CuadroDeTexto8.Location = New Point(164, 226)
        Me.CuadroDeTexto8.Minimo = 0
        Me.CuadroDeTexto8.Modificado = False
        Me.CuadroDeTexto8.Name = "CuadroDeTexto8"
        Me.CuadroDeTexto8.Numerico_EsNumerico = True
        Me.CuadroDeTexto8.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto8.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto8.Obligatorio = False
        Me.CuadroDeTexto8.Size = New Size(31, 22)
        Me.CuadroDeTexto8.TabIndex = 705
        Me.CuadroDeTexto8.Tag = "#EAT_IN_SEATS"
        Me.CuadroDeTexto8.TextAlign = HorizontalAlignment.Center
        Me.CuadroDeTexto8.ValorMaximo = 99R
        Me.CuadroDeTexto8.ValorMinimo = 0R
        '
        'Label31
        '
        Me.Label31.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = ImeMode.NoControl
        Me.Label31.Location = New Point(6, 226)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New Size(152, 20)
        Me.Label31.TabIndex = 233
        Me.Label31.Text = "Inside Seats"
        Me.Label31.TextAlign = ContentAlignment.MiddleRight
        '
        'Label107
        '
        Me.Label107.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = ImeMode.NoControl
        Me.Label107.Location = New Point(5, 199)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New Size(158, 20)
        Me.Label107.TabIndex = 232
        Me.Label107.Text = "Fresh Brewed Coffee"
        Me.Label107.TextAlign = ContentAlignment.MiddleRight
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = SystemColors.Window
        Me.CheckBox27.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox27.ImeMode = ImeMode.NoControl
        Me.CheckBox27.Location = New Point(180, 113)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New Size(15, 14)
        Me.CheckBox27.TabIndex = 81
        Me.CheckBox27.Tag = "FF_NOODLES"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = SystemColors.Window
        Me.CheckBox11.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox11.ImeMode = ImeMode.NoControl
        Me.CheckBox11.Location = New Point(180, 136)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New Size(15, 14)
        Me.CheckBox11.TabIndex = 229
        Me.CheckBox11.Tag = "fresh_baked_bread_OFFR"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = SystemColors.Window
        Me.CheckBox26.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox26.ImeMode = ImeMode.NoControl
        Me.CheckBox26.Location = New Point(180, 90)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New Size(15, 14)
        Me.CheckBox26.TabIndex = 80
        Me.CheckBox26.Tag = "FF_FRIED_CHICKEN"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'Label108
        '
        Me.Label108.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ImeMode = ImeMode.NoControl
        Me.Label108.Location = New Point(6, 132)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New Size(167, 20)
        Me.Label108.TabIndex = 230
        Me.Label108.Text = "Fresh Baked Bread"
        Me.Label108.TextAlign = ContentAlignment.MiddleRight
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = SystemColors.Window
        Me.CheckBox24.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox24.ImeMode = ImeMode.NoControl
        Me.CheckBox24.Location = New Point(180, 67)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New Size(15, 14)
        Me.CheckBox24.TabIndex = 78
        Me.CheckBox24.Tag = "FF_ODEN"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = SystemColors.Window
        Me.CheckBox8.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox8.ImeMode = ImeMode.NoControl
        Me.CheckBox8.Location = New Point(180, 180)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New Size(15, 14)
        Me.CheckBox8.TabIndex = 225
        Me.CheckBox8.Tag = "fresh_rice_ball_OFFR"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.BackColor = SystemColors.Window
        Me.CheckBox23.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox23.ImeMode = ImeMode.NoControl
        Me.CheckBox23.Location = New Point(180, 44)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New Size(15, 14)
        Me.CheckBox23.TabIndex = 77
        Me.CheckBox23.Tag = "FF_MUSHI_MANJU"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label112
        '
        Me.Label112.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ImeMode = ImeMode.NoControl
        Me.Label112.Location = New Point(6, 176)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New Size(167, 20)
        Me.Label112.TabIndex = 226
        Me.Label112.Text = "Rice Ball"
        Me.Label112.TextAlign = ContentAlignment.MiddleRight
        '
        'Label87
        '
        Me.Label87.BackColor = Color.LightSkyBlue
        Me.Label87.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = Color.Black
        Me.Label87.ImeMode = ImeMode.NoControl
        Me.Label87.Location = New Point(1, 14)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Size(194, 21)
        Me.Label87.TabIndex = 188
        Me.Label87.Text = "15. Fast Food ( CVS Only)"
        Me.Label87.TextAlign = ContentAlignment.MiddleCenter
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = SystemColors.Window
        Me.CheckBox7.CheckAlign = ContentAlignment.MiddleRight
        Me.CheckBox7.ImeMode = ImeMode.NoControl
        Me.CheckBox7.Location = New Point(180, 157)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New Size(15, 14)
        Me.CheckBox7.TabIndex = 223
        Me.CheckBox7.Tag = "fresh_Lunch_box_OFFR"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'Label113
        '
        Me.Label113.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ImeMode = ImeMode.NoControl
        Me.Label113.Location = New Point(6, 152)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New Size(167, 20)
        Me.Label113.TabIndex = 224
        Me.Label113.Text = "Lunch box"
        Me.Label113.TextAlign = ContentAlignment.MiddleRight
        '
        'Label90
        '
        Me.Label90.BackColor = Color.Transparent
        Me.Label90.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = Color.Black
        Me.Label90.ImeMode = ImeMode.NoControl
        Me.Label90.Location = New Point(6, 37)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New Size(167, 21)
        Me.Label90.TabIndex = 195
        Me.Label90.Text = "Mushi-Manju"
        Me.Label90.TextAlign = ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.BackColor = Color.Transparent
        Me.Label91.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = Color.Black
        Me.Label91.ImeMode = ImeMode.NoControl
        Me.Label91.Location = New Point(6, 107)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New Size(167, 22)
        Me.Label91.TabIndex = 199
        Me.Label91.Text = "Cooked Noodles"
        Me.Label91.TextAlign = ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.BackColor = Color.Transparent
        Me.Label92.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = Color.Black
        Me.Label92.ImeMode = ImeMode.NoControl
        Me.Label92.Location = New Point(6, 61)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New Size(167, 24)
        Me.Label92.TabIndex = 196
        Me.Label92.Text = "Oden"
        Me.Label92.TextAlign = ContentAlignment.MiddleRight
        '
        'Label94
        '
        Me.Label94.BackColor = Color.Transparent
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
