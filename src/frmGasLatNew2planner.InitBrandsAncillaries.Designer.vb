Partial Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2planner))
        Me.TabPage1.Controls.Add(Me.cboSiteLocation)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.cboTipeOper)
        Me.TabPage1.Controls.Add(Me.Outlet_ID)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ComboBox22)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label100)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.chb3eraCalle)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.TextBox48)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.TextBox49)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TextBox50)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.TextBox43)
        Me.TabPage1.Controls.Add(Me.TextBox44)
        Me.TabPage1.Controls.Add(Me.TextBox45)
        Me.TabPage1.Controls.Add(Me.TextBox46)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.TextBox47)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label102)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.Label101)
        Me.TabPage1.Controls.Add(Me.TextBox42)
        Me.TabPage1.Controls.Add(Me.ComboBox14)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.ComboBox23)
        Me.TabPage1.Controls.Add(Me.TextBox41)
        Me.TabPage1.Controls.Add(Me.TextBox51)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.TextBox35)
        Me.TabPage1.Controls.Add(Me.TextBox36)
        Me.TabPage1.Controls.Add(Me.TextBox37)
        Me.TabPage1.Controls.Add(Me.TextBox38)
        Me.TabPage1.Controls.Add(Me.TextBox39)
        Me.TabPage1.Controls.Add(Me.TextBox40)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.TextBox28)
        Me.TabPage1.Controls.Add(Me.TextBox29)
        Me.TabPage1.Controls.Add(Me.TextBox30)
        Me.TabPage1.Controls.Add(Me.TextBox31)
        Me.TabPage1.Controls.Add(Me.TextBox32)
        Me.TabPage1.Controls.Add(Me.TextBox33)
        Me.TabPage1.Controls.Add(Me.PriceSelf97)
        Me.TabPage1.Controls.Add(Me.PriceSelf95)
        Me.TabPage1.Controls.Add(Me.PriceSelf93)
        Me.TabPage1.Controls.Add(Me.TextBox23)
        Me.TabPage1.Controls.Add(Me.TextBox24)
        Me.TabPage1.Controls.Add(Me.Label97)
        Me.TabPage1.Controls.Add(Me.TextBox25)
        Me.TabPage1.Controls.Add(Me.TextBox26)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.PriceATTD97)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.PriceATTD95)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.PriceAT93)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.CheckBox46)
        Me.TabPage1.Controls.Add(Me.CheckBox45)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.PrintPreviewControl1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(774, 517)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Forecourt"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.Button3.Location = New System.Drawing.Point(684, 265)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(58, 23)
        Me.Button3.TabIndex = 100065
        Me.Button3.Text = "Template"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cboGNVBrand
        '
        Me.cboGNVBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboGNVBrand.FormattingEnabled = True
        Me.cboGNVBrand.Location = New System.Drawing.Point(498, 466)
        Me.cboGNVBrand.Name = "cboGNVBrand"
        Me.cboGNVBrand.Size = New System.Drawing.Size(101, 21)
        Me.cboGNVBrand.TabIndex = 100063
        Me.cboGNVBrand.Tag = "%P4_BR_NAME"
        '
        'cboGASBrand
        '
        Me.cboGASBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboGASBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGASBrand.FormattingEnabled = True
        Me.cboGASBrand.Location = New System.Drawing.Point(64, 33)
        Me.cboGASBrand.Name = "cboGASBrand"
        Me.cboGASBrand.Size = New System.Drawing.Size(157, 21)
        Me.cboGASBrand.TabIndex = 100062
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        '
        'cboP5Islas
        '
        Me.cboP5Islas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboP5Islas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboP5Islas.FormattingEnabled = True
        Me.cboP5Islas.Location = New System.Drawing.Point(677, 490)
        Me.cboP5Islas.LookUp = "Disposicion_Islas1"
        Me.cboP5Islas.Name = "cboP5Islas"
        Me.cboP5Islas.Size = New System.Drawing.Size(80, 21)
        Me.cboP5Islas.TabIndex = 100057
        Me.cboP5Islas.Tag = "Disposicion_Islas_P5"
        '
        'lblP5_2
        '
        Me.lblP5_2.BackColor = System.Drawing.Color.Transparent
        Me.lblP5_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblP5_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblP5_2.Location = New System.Drawing.Point(620, 490)
        Me.lblP5_2.Name = "lblP5_2"
        Me.lblP5_2.Size = New System.Drawing.Size(53, 20)
        Me.lblP5_2.TabIndex = 100058
        Me.lblP5_2.Text = "P5"
        Me.lblP5_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelP5
        '
        Me.LabelP5.BackColor = System.Drawing.Color.Transparent
        Me.LabelP5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelP5.Location = New System.Drawing.Point(13, 493)
        Me.LabelP5.Name = "LabelP5"
        Me.LabelP5.Size = New System.Drawing.Size(46, 20)
        Me.LabelP5.TabIndex = 100056
        Me.LabelP5.Text = "P5"
        Me.LabelP5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbop5brand
        '
        Me.cbop5brand.BackColor = System.Drawing.SystemColors.Control
        Me.cbop5brand.FormattingEnabled = True
        Me.cbop5brand.Location = New System.Drawing.Point(498, 491)
        Me.cbop5brand.Name = "cbop5brand"
        Me.cbop5brand.Size = New System.Drawing.Size(102, 21)
        Me.cbop5brand.TabIndex = 100053
        Me.cbop5brand.Tag = "%P5_BR_NAME"
        '
        'cbhp5
        '
        Me.cbhp5.AutoSize = True
        Me.cbhp5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cbhp5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbhp5.Location = New System.Drawing.Point(395, 498)
        Me.cbhp5.Name = "cbhp5"
        Me.cbhp5.Size = New System.Drawing.Size(15, 14)
        Me.cbhp5.TabIndex = 100054
        Me.cbhp5.Tag = "P5_PRICE_POST"
        Me.cbhp5.UseVisualStyleBackColor = False
        '
        'txtp5precio
        '
        Me.txtp5precio.BackColor = System.Drawing.SystemColors.Control
        Me.txtp5precio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtp5precio.Location = New System.Drawing.Point(344, 493)
        Me.txtp5precio.Name = "txtp5precio"
        Me.txtp5precio.Size = New System.Drawing.Size(45, 20)
        Me.txtp5precio.TabIndex = 100052
        Me.txtp5precio.Tag = "#P5_PRICE"
        Me.txtp5precio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP5manguera
        '
        Me.txtP5manguera.BackColor = System.Drawing.SystemColors.Control
        Me.txtP5manguera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP5manguera.Location = New System.Drawing.Point(187, 493)
        Me.txtP5manguera.Name = "txtP5manguera"
        Me.txtP5manguera.Size = New System.Drawing.Size(32, 20)
        Me.txtP5manguera.TabIndex = 100049
        Me.txtP5manguera.Tag = "#P5_NOZZLES"
        Me.txtP5manguera.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtp5sintecho
        '
        Me.txtp5sintecho.BackColor = System.Drawing.SystemColors.Control
        Me.txtp5sintecho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtp5sintecho.Location = New System.Drawing.Point(288, 493)
        Me.txtp5sintecho.Name = "txtp5sintecho"
        Me.txtp5sintecho.Size = New System.Drawing.Size(32, 20)
        Me.txtp5sintecho.TabIndex = 100051
        Me.txtp5sintecho.Tag = "#P5_SFP_NO_CANOPY"
        Me.txtp5sintecho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP5techo
        '
        Me.txtP5techo.BackColor = System.Drawing.SystemColors.Control
        Me.txtP5techo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP5techo.Location = New System.Drawing.Point(241, 493)
        Me.txtP5techo.Name = "txtP5techo"
        Me.txtP5techo.Size = New System.Drawing.Size(32, 20)
        Me.txtP5techo.TabIndex = 100050
        Me.txtP5techo.Tag = "#P5_SFP_CANOPY"
        Me.txtP5techo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSurtidoorP5
        '
        Me.txtSurtidoorP5.BackColor = System.Drawing.SystemColors.Control
        Me.txtSurtidoorP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurtidoorP5.Location = New System.Drawing.Point(135, 493)
        Me.txtSurtidoorP5.Name = "txtSurtidoorP5"
        Me.txtSurtidoorP5.Size = New System.Drawing.Size(32, 20)
        Me.txtSurtidoorP5.TabIndex = 100048
        Me.txtSurtidoorP5.Tag = "#P5_PUMPS"
        Me.txtSurtidoorP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lnlp5brand
        '
        Me.lnlp5brand.BackColor = System.Drawing.Color.Transparent
        Me.lnlp5brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lnlp5brand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnlp5brand.Location = New System.Drawing.Point(420, 492)
        Me.lnlp5brand.Name = "lnlp5brand"
        Me.lnlp5brand.Size = New System.Drawing.Size(73, 20)
        Me.lnlp5brand.TabIndex = 100055
        Me.lnlp5brand.Text = "Marca P5"
        Me.lnlp5brand.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label117.Location = New System.Drawing.Point(11, 249)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(75, 21)
        Me.Label117.TabIndex = 487
        Me.Label117.Text = "Vol Cautivo"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtP1_VOL_MC
        '
        Me.txtP1_VOL_MC.Location = New System.Drawing.Point(92, 249)
        Me.txtP1_VOL_MC.Name = "txtP1_VOL_MC"
        Me.txtP1_VOL_MC.Size = New System.Drawing.Size(81, 20)
        Me.txtP1_VOL_MC.TabIndex = 484
        Me.txtP1_VOL_MC.Tag = "#P1_VOL_CAPTIVE"
        Me.txtP1_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP4_VOL_MC
        '
        Me.txtP4_VOL_MC.Location = New System.Drawing.Point(257, 249)
        Me.txtP4_VOL_MC.Name = "txtP4_VOL_MC"
        Me.txtP4_VOL_MC.Size = New System.Drawing.Size(81, 20)
        Me.txtP4_VOL_MC.TabIndex = 486
        Me.txtP4_VOL_MC.Tag = "#P4_VOL_CAPTIVE"
        Me.txtP4_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP2_VOL_MC
        '
        Me.txtP2_VOL_MC.Location = New System.Drawing.Point(175, 249)
        Me.txtP2_VOL_MC.Name = "txtP2_VOL_MC"
        Me.txtP2_VOL_MC.Size = New System.Drawing.Size(81, 20)
        Me.txtP2_VOL_MC.TabIndex = 485
        Me.txtP2_VOL_MC.Tag = "#P2_VOL_CAPTIVE"
        Me.txtP2_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(610, 10)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(53, 13)
        Me.Label76.TabIndex = 478
        Me.Label76.Text = "Cliente ID"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(670, 7)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(85, 20)
        Me.TextBox19.TabIndex = 477
        Me.TextBox19.Tag = "CLIENT_ID"
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(621, 326)
        Me.ComboDORVANEX6.LookUp = "TYPE_PUMP"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(134, 21)
        Me.ComboDORVANEX6.TabIndex = 476
        Me.ComboDORVANEX6.Tag = "TYPE_OF_PUMP"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(22, 140)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(61, 20)
        Me.TextBox18.TabIndex = 475
        Me.TextBox18.Tag = "#LONX_NUM"
        Me.TextBox18.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(26, 158)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(61, 20)
        Me.TextBox4.TabIndex = 474
        Me.TextBox4.Tag = "#LATY_NUM"
        Me.TextBox4.Visible = False
        '
        'cboSUBURB
        '
        Me.cboSUBURB.BackColor = System.Drawing.SystemColors.Window
        Me.cboSUBURB.FormattingEnabled = True
        Me.cboSUBURB.Location = New System.Drawing.Point(602, 33)
        Me.cboSUBURB.Name = "cboSUBURB"
        Me.cboSUBURB.Size = New System.Drawing.Size(153, 21)
        Me.cboSUBURB.TabIndex = 473
        Me.cboSUBURB.Tag = "%SUBURB"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(4, 59)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 19)
        Me.Label27.TabIndex = 472
        Me.Label27.Text = "Tipo Ubicacion"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox17.Location = New System.Drawing.Point(65, 81)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(233, 23)
        Me.TextBox17.TabIndex = 471
        Me.TextBox17.Tag = "ADDRESS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(2, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 470
        Me.Label5.Text = "Direccion"
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(502, 182)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(87, 18)
        Me.Label118.TabIndex = 469
        Me.Label118.Text = "Aparien. P4"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboDORVANEX5
        '
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX5.FormattingEnabled = True
        Me.ComboDORVANEX5.Location = New System.Drawing.Point(502, 203)
        Me.ComboDORVANEX5.LookUp = "Evaluacion"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Size = New System.Drawing.Size(87, 21)
        Me.ComboDORVANEX5.TabIndex = 468
        Me.ComboDORVANEX5.Tag = "GNV_APPEARANCE"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label115.Location = New System.Drawing.Point(6, 7)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(48, 13)
        Me.Label115.TabIndex = 466
        Me.Label115.Text = "Tac Des"
        '
        'TextBox100
        '
        Me.TextBox100.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox100.Location = New System.Drawing.Point(68, 2)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(535, 23)
        Me.TextBox100.TabIndex = 465
        Me.TextBox100.Tag = "TACTIC_DESC"
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox54.Location = New System.Drawing.Point(547, 374)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox54.TabIndex = 461
        Me.CheckBox54.Tag = "GAS_SELF_OCT3_POST"
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(546, 346)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox57.TabIndex = 460
        Me.CheckBox57.Tag = "GAS_ATTD_OCT3_POSTED"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(11, 267)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 21)
        Me.Label36.TabIndex = 459
        Me.Label36.Text = "Modelo"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chbP2_offr_ans
        '
        Me.chbP2_offr_ans.AutoSize = True
        Me.chbP2_offr_ans.BackColor = System.Drawing.Color.Transparent
        Me.chbP2_offr_ans.Location = New System.Drawing.Point(191, 271)
        Me.chbP2_offr_ans.Name = "chbP2_offr_ans"
        Me.chbP2_offr_ans.Size = New System.Drawing.Size(55, 17)
        Me.chbP2_offr_ans.TabIndex = 458
        Me.chbP2_offr_ans.Tag = "P2_OFFR_ANS"
        Me.chbP2_offr_ans.Text = "Diesel"
        Me.chbP2_offr_ans.UseVisualStyleBackColor = False
        '
        'chbP4_offr_ans
        '
        Me.chbP4_offr_ans.AutoSize = True
        Me.chbP4_offr_ans.BackColor = System.Drawing.Color.Transparent
        Me.chbP4_offr_ans.Location = New System.Drawing.Point(272, 271)
        Me.chbP4_offr_ans.Name = "chbP4_offr_ans"
        Me.chbP4_offr_ans.Size = New System.Drawing.Size(39, 17)
        Me.chbP4_offr_ans.TabIndex = 457
        Me.chbP4_offr_ans.Tag = "P4_OFFR_ANS"
        Me.chbP4_offr_ans.Text = "P4"
        Me.chbP4_offr_ans.UseVisualStyleBackColor = False
        '
        'chbP1_offr_ans
        '
        Me.chbP1_offr_ans.AutoSize = True
        Me.chbP1_offr_ans.BackColor = System.Drawing.Color.Transparent
        Me.chbP1_offr_ans.Location = New System.Drawing.Point(107, 271)
        Me.chbP1_offr_ans.Name = "chbP1_offr_ans"
        Me.chbP1_offr_ans.Size = New System.Drawing.Size(67, 17)
        Me.chbP1_offr_ans.TabIndex = 456
        Me.chbP1_offr_ans.Tag = "P1_OFFR_ANS"
        Me.chbP1_offr_ans.Text = "Gasolina"
        Me.chbP1_offr_ans.UseVisualStyleBackColor = False
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(621, 444)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(134, 16)
        Me.Label107.TabIndex = 448
        Me.Label107.Text = "Disposición de Islas"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(351, 291)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(181, 13)
        Me.Label106.TabIndex = 447
        Me.Label106.Text = "P. S. A. por Producto"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(234, 288)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(109, 13)
        Me.Label105.TabIndex = 446
        Me.Label105.Text = "P. S. Abastecimiento"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(11, 226)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(75, 21)
        Me.Label68.TabIndex = 445
        Me.Label68.Text = "Vol Ventas"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtP1_vol
        '
        Me.txtP1_vol.Location = New System.Drawing.Point(92, 227)
        Me.txtP1_vol.Name = "txtP1_vol"
        Me.txtP1_vol.Size = New System.Drawing.Size(81, 20)
        Me.txtP1_vol.TabIndex = 443
        Me.txtP1_vol.Tag = "#P1_VOL"
        Me.txtP1_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP4_vol
        '
        Me.txtP4_vol.Location = New System.Drawing.Point(257, 227)
        Me.txtP4_vol.Name = "txtP4_vol"
        Me.txtP4_vol.Size = New System.Drawing.Size(81, 20)
        Me.txtP4_vol.TabIndex = 441
        Me.txtP4_vol.Tag = "#P4_VOL"
        Me.txtP4_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP2_vol
        '
        Me.txtP2_vol.Location = New System.Drawing.Point(175, 227)
        Me.txtP2_vol.Name = "txtP2_vol"
        Me.txtP2_vol.Size = New System.Drawing.Size(81, 20)
        Me.txtP2_vol.TabIndex = 439
        Me.txtP2_vol.Tag = "#P2_VOL"
        Me.txtP2_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(356, 132)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(50, 20)
        Me.TextBox11.TabIndex = 20
        Me.TextBox11.Tag = "#CNG_ADDR2_TRAFF"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(356, 107)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(50, 20)
        Me.TextBox12.TabIndex = 12
        Me.TextBox12.Tag = "#CNG_ADDR1_TRAFF"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(408, 132)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50, 20)
        Me.TextBox9.TabIndex = 21
        Me.TextBox9.Tag = "#DSL_ADR2_AADT_TRAFF"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(408, 107)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(50, 20)
        Me.TextBox10.TabIndex = 13
        Me.TextBox10.Tag = "#DSL_ADR1_AADT_TRAFF"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(302, 132)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50, 20)
        Me.TextBox8.TabIndex = 19
        Me.TextBox8.Tag = "#ADDRESS2_TRAFFIC"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox13
        '
        Me.ComboBox13.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(684, 107)
        Me.ComboBox13.LookUp = "NEAR_FAR_CORNER"
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(71, 21)
        Me.ComboBox13.TabIndex = 26
        Me.ComboBox13.Tag = "NEAR_FAR_CORNER"
        '
        'ComboBox12
        '
        Me.ComboBox12.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(463, 107)
        Me.ComboBox12.LookUp = "ADDRESS_BARRIER"
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox12.TabIndex = 14
        Me.ComboBox12.Tag = "ADDRESS1_BARRIER"
        '
        'ComboBox11
        '
        Me.ComboBox11.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(463, 132)
        Me.ComboBox11.LookUp = "ADDRESS_BARRIER"
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox11.TabIndex = 22
        Me.ComboBox11.Tag = "ADDRESS2_BARRIER"
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(174, 203)
        Me.ComboBox10.LookUp = "Evaluacion"
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox10.TabIndex = 224
        Me.ComboBox10.Tag = "DSL_ACCESS_RATE"
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(92, 203)
        Me.ComboBox9.LookUp = "Evaluacion"
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox9.TabIndex = 223
        Me.ComboBox9.Tag = "ACCESSIBILITY_RATING"
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(338, 203)
        Me.ComboBox8.LookUp = "Evaluacion"
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox8.TabIndex = 220
        Me.ComboBox8.Tag = "VISIBILITY_RATING"
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(420, 203)
        Me.ComboBox7.LookUp = "Evaluacion"
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox7.TabIndex = 217
        Me.ComboBox7.Tag = "APPEARANCE_RATING"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.ItemHeight = 13
        Me.ComboBox6.Location = New System.Drawing.Point(91, 59)
        Me.ComboBox6.LookUp = "TYPE_LOCATION"
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(106, 21)
        Me.ComboBox6.TabIndex = 7
        Me.ComboBox6.Tag = "TYPE_LOCATION"
        '
        'cboSiteLocation
        '
        Me.cboSiteLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSiteLocation.FormattingEnabled = True
        Me.cboSiteLocation.ItemHeight = 13
        Me.cboSiteLocation.Location = New System.Drawing.Point(448, 59)
        Me.cboSiteLocation.LookUp = "SITE_LOCATION"
        Me.cboSiteLocation.Name = "cboSiteLocation"
        Me.cboSiteLocation.Size = New System.Drawing.Size(106, 21)
        Me.cboSiteLocation.TabIndex = 9
        Me.cboSiteLocation.Tag = "SITE_LOCATION"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.ItemHeight = 13
        Me.ComboBox4.Location = New System.Drawing.Point(642, 59)
        Me.ComboBox4.LookUp = "HYPERMARKET_TYPE"
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox4.TabIndex = 186
        Me.ComboBox4.Tag = "HYPERMARKET_TYPE"
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(598, 203)
        Me.ComboBox3.LookUp = "LOT"
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(77, 21)
        Me.ComboBox3.TabIndex = 187
        Me.ComboBox3.Tag = "LOTFRONT"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(678, 203)
        Me.ComboBox2.LookUp = "LOT"
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(77, 21)
        Me.ComboBox2.TabIndex = 190
        Me.ComboBox2.Tag = "LOTDEPTH"
        '
        'cboTipeOper
        '
        Me.cboTipeOper.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipeOper.FormattingEnabled = True
        Me.cboTipeOper.ItemHeight = 13
        Me.cboTipeOper.Location = New System.Drawing.Point(293, 59)
        Me.cboTipeOper.LookUp = "TYPE_OF_OPERATION"
        Me.cboTipeOper.Name = "cboTipeOper"
        Me.cboTipeOper.Size = New System.Drawing.Size(87, 21)
        Me.cboTipeOper.TabIndex = 8
        Me.cboTipeOper.Tag = "TYPE_OF_OPERATION"
        '
        'Outlet_ID
        '
        Me.Outlet_ID.BackColor = System.Drawing.Color.LightGreen
        Me.Outlet_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Outlet_ID.Location = New System.Drawing.Point(302, 107)
        Me.Outlet_ID.Name = "Outlet_ID"
        Me.Outlet_ID.Size = New System.Drawing.Size(50, 20)
        Me.Outlet_ID.TabIndex = 11
        Me.Outlet_ID.Tag = "#ADDRESS1_TRAFFIC"
        Me.Outlet_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox22
        '
        Me.ComboBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(256, 203)
        Me.ComboBox22.LookUp = "Evaluacion"
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(82, 21)
        Me.ComboBox22.TabIndex = 416
        Me.ComboBox22.Tag = "GNV_Accesibilidad"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(562, 74)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 421
        Me.PictureBox1.TabStop = False
        '
        'ComboBox14
        '
        Me.ComboBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(677, 383)
        Me.ComboBox14.LookUp = "FORECOURT_LAYOUT"
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(78, 21)
        Me.ComboBox14.TabIndex = 326
        Me.ComboBox14.Tag = "FORECOURT_LAYOUT"
        '
        'ComboBox23
        '
        Me.ComboBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(677, 463)
        Me.ComboBox23.LookUp = "Disposicion_Islas1"
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(78, 21)
        Me.ComboBox23.TabIndex = 396
        Me.ComboBox23.Tag = "Disposicion_Islas_GNV"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.CheckBox24)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX7)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.CheckBox26)
        Me.TabPage2.Controls.Add(Me.TextBox52)
        Me.TabPage2.Controls.Add(Me.TextBox53)
        Me.TabPage2.Controls.Add(Me.TextBox54)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Controls.Add(Me.Label90)
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.CheckBox58)
        Me.TabPage2.Controls.Add(Me.CheckBox60)
        Me.TabPage2.Controls.Add(Me.CheckBox20)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.CheckBox53)
        Me.TabPage2.Controls.Add(Me.CheckBox56)
        Me.TabPage2.Controls.Add(Me.CheckBox55)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.CheckBox52)
        Me.TabPage2.Controls.Add(Me.CheckBox44)
        Me.TabPage2.Controls.Add(Me.Label86)
        Me.TabPage2.Controls.Add(Me.TextBox77)
        Me.TabPage2.Controls.Add(Me.CheckBox43)
        Me.TabPage2.Controls.Add(Me.CheckBox41)
        Me.TabPage2.Controls.Add(Me.CheckBox42)
        Me.TabPage2.Controls.Add(Me.TextBox73)
        Me.TabPage2.Controls.Add(Me.TextBox72)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.CheckBox30)
        Me.TabPage2.Controls.Add(Me.CheckBox29)
        Me.TabPage2.Controls.Add(Me.CheckBox28)
        Me.TabPage2.Controls.Add(Me.Label80)
        Me.TabPage2.Controls.Add(Me.CheckBox27)
        Me.TabPage2.Controls.Add(Me.TextBox75)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.TextBox76)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.CheckBox25)
        Me.TabPage2.Controls.Add(Me.TextBox78)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.CheckBox23)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.CheckBox22)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.CheckBox21)
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.TabPage2.Controls.Add(Me.TextBox82)
        Me.TabPage2.Controls.Add(Me.TextBox81)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.TextBox83)
        Me.TabPage2.Controls.Add(Me.TextBox70)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.TextBox69)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.CheckBox31)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.ComboBox15)
        Me.TabPage2.Controls.Add(Me.ComboBox21)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(774, 517)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ancillaries/Merch"
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(375, 357)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox24.TabIndex = 100171
        Me.CheckBox24.Tag = "CLIENT_ANS"
        Me.CheckBox24.Text = "Client Oultet"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(288, 327)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(35, 20)
        Me.Label96.TabIndex = 100169
        Me.Label96.Text = "TM"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.ItemHeight = 13
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(325, 326)
        Me.ComboDORVANEX7.LookUp = "JEFE_ZONA"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(155, 21)
        Me.ComboDORVANEX7.TabIndex = 100170
        Me.ComboDORVANEX7.Tag = "JEFE_ZONA_ID"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.Button2.Location = New System.Drawing.Point(245, 158)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(58, 23)
        Me.Button2.TabIndex = 100065
        Me.Button2.Text = "Template"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(243, 119)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox26.TabIndex = 609
        Me.CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        Me.CheckBox26.Text = "Cambio Ac. Camion"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(708, 308)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(36, 20)
        Me.TextBox52.TabIndex = 602
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.Location = New System.Drawing.Point(708, 329)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(36, 20)
        Me.TextBox53.TabIndex = 603
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.Location = New System.Drawing.Point(708, 350)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(36, 20)
        Me.TextBox54.TabIndex = 604
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(557, 330)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(102, 21)
        Me.Label41.TabIndex = 605
        Me.Label41.Text = "Horas de Oper.:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(670, 309)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(36, 18)
        Me.Label89.TabIndex = 606
        Me.Label89.Text = "L-V"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(670, 330)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(36, 18)
        Me.Label90.TabIndex = 607
        Me.Label90.Text = "Sab"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(670, 351)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(36, 18)
        Me.Label91.TabIndex = 608
        Me.Label91.Text = "Dom"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(571, 136)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(93, 17)
        Me.Label70.TabIndex = 601
        Me.Label70.Text = "Lugar de Pago"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox58
        '
        Me.CheckBox58.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(384, 242)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox58.TabIndex = 599
        Me.CheckBox58.Tag = "SERV_HOTEL"
        Me.CheckBox58.Text = "Hotel"
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'CheckBox60
        '
        Me.CheckBox60.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox60.Location = New System.Drawing.Point(384, 133)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox60.TabIndex = 598
        Me.CheckBox60.Tag = "RESTROOMS"
        Me.CheckBox60.Text = "Baños"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(146, 69)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox20.TabIndex = 594
        Me.CheckBox20.Tag = "WSH_en_carpa"
        Me.CheckBox20.Text = "en carpa"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox53
        '
        Me.CheckBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox53.Location = New System.Drawing.Point(384, 221)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox53.TabIndex = 458
        Me.CheckBox53.Tag = "SERV_AUTO_REPAIR_BAYS"
        Me.CheckBox53.Text = "Mecanica"
        Me.CheckBox53.UseVisualStyleBackColor = False
        '
        'CheckBox56
        '
        Me.CheckBox56.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox56.Location = New System.Drawing.Point(647, 244)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox56.TabIndex = 456
        Me.CheckBox56.Tag = "PMT_LOYALTY"
        Me.CheckBox56.Text = "Fidelizacion"
        Me.CheckBox56.UseVisualStyleBackColor = False
        '
        'CheckBox55
        '
        Me.CheckBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox55.Location = New System.Drawing.Point(648, 269)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox55.TabIndex = 455
        Me.CheckBox55.Tag = "PMT_FLEETS"
        Me.CheckBox55.Text = "Flotas"
        Me.CheckBox55.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(628, 190)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(116, 18)
        Me.Label69.TabIndex = 447
        Me.Label69.Text = "Tarjetas de crédito"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox52
        '
        Me.CheckBox52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(8, 294)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox52.TabIndex = 446
        Me.CheckBox52.Tag = "WSH_AUTOSERVICE"
        Me.CheckBox52.Text = "Autoservicio"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(8, 180)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox44.TabIndex = 441
        Me.CheckBox44.Tag = "WSH_TRUCKS"
        Me.CheckBox44.Text = "Camiones"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(3, 401)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(768, 18)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox77.Location = New System.Drawing.Point(1, 423)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(767, 60)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "COMMENTS"
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(384, 177)
        Me.CheckBox43.Name = "CheckBox43"
    End Sub

End Class
