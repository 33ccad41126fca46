Partial Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.ComboDORVANEX1.Size = New System.Drawing.Size(189, 28)
        Me.ComboDORVANEX1.TabIndex = 667
        Me.ComboDORVANEX1.Tag = "CST_PED_RATE"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.GroupBox21)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.TextBox71)
        Me.TabPage1.Controls.Add(Me.TextBox65)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.TabPage1.Controls.Add(Me.Label112)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.Label101)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label96)
        Me.TabPage1.Controls.Add(Me.CheckBox46)
        Me.TabPage1.Controls.Add(Me.CheckBox45)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.TextBox22)
        Me.TabPage1.Controls.Add(Me.TextBox21)
        Me.TabPage1.Controls.Add(Me.TextBox29)
        Me.TabPage1.Controls.Add(Me.TextBox28)
        Me.TabPage1.Controls.Add(Me.TextBox36)
        Me.TabPage1.Controls.Add(Me.TextBox35)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.TextBox41)
        Me.TabPage1.Controls.Add(Me.CheckBox15)
        Me.TabPage1.Controls.Add(Me.TextBox42)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.TextBox49)
        Me.TabPage1.Controls.Add(Me.TextBox48)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label157)
        Me.TabPage1.Controls.Add(Me.Label156)
        Me.TabPage1.Controls.Add(Me.Label148)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.TextBox37)
        Me.TabPage1.Controls.Add(Me.TextBox38)
        Me.TabPage1.Controls.Add(Me.TextBox39)
        Me.TabPage1.Controls.Add(Me.TextBox40)
        Me.TabPage1.Controls.Add(Me.TextBox30)
        Me.TabPage1.Controls.Add(Me.TextBox31)
        Me.TabPage1.Controls.Add(Me.TextBox32)
        Me.TabPage1.Controls.Add(Me.TextBox33)
        Me.TabPage1.Controls.Add(Me.TextBox23)
        Me.TabPage1.Controls.Add(Me.TextBox24)
        Me.TabPage1.Controls.Add(Me.TextBox25)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.Label89)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.TextBox54)
        Me.TabPage1.Controls.Add(Me.TextBox53)
        Me.TabPage1.Controls.Add(Me.TextBox52)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.CheckBox21)
        Me.TabPage1.Controls.Add(Me.Label84)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.Label82)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.TextBox78)
        Me.TabPage1.Controls.Add(Me.TextBox75)
        Me.TabPage1.Controls.Add(Me.Label80)
        Me.TabPage1.Controls.Add(Me.TextBox79)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.LONX_NUM)
        Me.TabPage1.Controls.Add(Me.LATY_NUM)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.Label152)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.TabPage1.Controls.Add(Me.Label139)
        Me.TabPage1.Controls.Add(Me.Label138)
        Me.TabPage1.Controls.Add(Me.Label137)
        Me.TabPage1.Controls.Add(Me.Label136)
        Me.TabPage1.Controls.Add(Me.Label135)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label117)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.cboGASBrand)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(759, 800)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Layout"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(547, 10)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(209, 26)
        Me.TextBox11.TabIndex = 857
        Me.TextBox11.Tag = "suburb"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(535, 457)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(32, 26)
        Me.TextBox10.TabIndex = 856
        Me.TextBox10.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(535, 427)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(32, 26)
        Me.TextBox9.TabIndex = 855
        Me.TextBox9.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(110, 635)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(32, 26)
        Me.TextBox1.TabIndex = 853
        Me.TextBox1.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(222, 634)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 26)
        Me.TextBox14.TabIndex = 779
        Me.TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(270, 633)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(32, 26)
        Me.TextBox15.TabIndex = 780
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX14)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX11)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX12)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX13)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox21.Location = New System.Drawing.Point(562, 715)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(204, 82)
        Me.GroupBox21.TabIndex = 843
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Layout"
        '
        'RadioButtonDORVANEX14
        '
        Me.RadioButtonDORVANEX14.AutoSize = True
        Me.RadioButtonDORVANEX14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX14.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX14.Location = New System.Drawing.Point(10, 20)
        Me.RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        Me.RadioButtonDORVANEX14.Size = New System.Drawing.Size(53, 24)
        Me.RadioButtonDORVANEX14.TabIndex = 481
        Me.RadioButtonDORVANEX14.TabStop = True
        Me.RadioButtonDORVANEX14.Tag = "0"
        Me.RadioButtonDORVANEX14.Text = "N/A"
        Me.RadioButtonDORVANEX14.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX11
        '
        Me.RadioButtonDORVANEX11.AutoSize = True
        Me.RadioButtonDORVANEX11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX11.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX11.Location = New System.Drawing.Point(84, 53)
        Me.RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        Me.RadioButtonDORVANEX11.Size = New System.Drawing.Size(67, 24)
        Me.RadioButtonDORVANEX11.TabIndex = 480
        Me.RadioButtonDORVANEX11.TabStop = True
        Me.RadioButtonDORVANEX11.Tag = "3"
        Me.RadioButtonDORVANEX11.Text = "Peaje"
        Me.RadioButtonDORVANEX11.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX12
        '
        Me.RadioButtonDORVANEX12.AutoSize = True
        Me.RadioButtonDORVANEX12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX12.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX12.Location = New System.Drawing.Point(85, 20)
        Me.RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        Me.RadioButtonDORVANEX12.Size = New System.Drawing.Size(106, 24)
        Me.RadioButtonDORVANEX12.TabIndex = 479
        Me.RadioButtonDORVANEX12.TabStop = True
        Me.RadioButtonDORVANEX12.Tag = "2"
        Me.RadioButtonDORVANEX12.Text = "4-6 Square"
        Me.RadioButtonDORVANEX12.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX13
        '
        Me.RadioButtonDORVANEX13.AutoSize = True
        Me.RadioButtonDORVANEX13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX13.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX13.Location = New System.Drawing.Point(10, 51)
        Me.RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        Me.RadioButtonDORVANEX13.Size = New System.Drawing.Size(58, 24)
        Me.RadioButtonDORVANEX13.TabIndex = 478
        Me.RadioButtonDORVANEX13.TabStop = True
        Me.RadioButtonDORVANEX13.Tag = "1"
        Me.RadioButtonDORVANEX13.Text = "Otro"
        Me.RadioButtonDORVANEX13.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(196, 713)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 25)
        Me.Label9.TabIndex = 847
        Me.Label9.Text = "Techo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(257, 715)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 21)
        Me.Label12.TabIndex = 848
        Me.Label12.Text = "S/Techo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(137, 713)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 25)
        Me.Label19.TabIndex = 846
        Me.Label19.Text = "Mangueras"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(77, 713)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 25)
        Me.Label31.TabIndex = 845
        Me.Label31.Text = "Surtidores"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Gainsboro
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(572, 595)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(170, 22)
        Me.Label39.TabIndex = 841
        Me.Label39.Text = "Tipo Surtidor"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(680, 531)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(66, 26)
        Me.TextBox71.TabIndex = 844
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(680, 562)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(65, 26)
        Me.TextBox65.TabIndex = 843
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX6)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(590, 610)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(147, 101)
        Me.GroupBox1.TabIndex = 842
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.AutoSize = True
        Me.RadioButtonDORVANEX5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX5.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(6, 71)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(62, 24)
        Me.RadioButtonDORVANEX5.TabIndex = 480
        Me.RadioButtonDORVANEX5.TabStop = True
        Me.RadioButtonDORVANEX5.Tag = "3"
        Me.RadioButtonDORVANEX5.Text = "MPD"
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX6
        '
        Me.RadioButtonDORVANEX6.AutoSize = True
        Me.RadioButtonDORVANEX6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX6.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX6.Location = New System.Drawing.Point(6, 43)
        Me.RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        Me.RadioButtonDORVANEX6.Size = New System.Drawing.Size(106, 24)
        Me.RadioButtonDORVANEX6.TabIndex = 479
        Me.RadioButtonDORVANEX6.TabStop = True
        Me.RadioButtonDORVANEX6.Tag = "2"
        Me.RadioButtonDORVANEX6.Text = "Electronico"
        Me.RadioButtonDORVANEX6.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX1
        '
        Me.RadioButtonDORVANEX1.AutoSize = True
        Me.RadioButtonDORVANEX1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX1.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX1.Location = New System.Drawing.Point(7, 13)
        Me.RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        Me.RadioButtonDORVANEX1.Size = New System.Drawing.Size(95, 24)
        Me.RadioButtonDORVANEX1.TabIndex = 478
        Me.RadioButtonDORVANEX1.TabStop = True
        Me.RadioButtonDORVANEX1.Tag = "1"
        Me.RadioButtonDORVANEX1.Text = "Mecanico"
        Me.RadioButtonDORVANEX1.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(580, 562)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(94, 24)
        Me.Label35.TabIndex = 840
        Me.Label35.Text = "DSL"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(580, 531)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(94, 24)
        Me.Label37.TabIndex = 839
        Me.Label37.Text = "GAS"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Gainsboro
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(580, 490)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(166, 33)
        Me.Label29.TabIndex = 838
        Me.Label29.Text = "Vol (GAL/M):"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(406, 622)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(31, 9)
        Me.Label114.TabIndex = 837
        Me.Label114.Text = "Precios"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(366, 709)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(43, 22)
        Me.Label112.TabIndex = 836
        Me.Label112.Text = "<-P.S.A"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(482, 774)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 22)
        Me.Label13.TabIndex = 835
        Me.Label13.Text = "<-Anuncia"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(480, 669)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 22)
        Me.Label22.TabIndex = 834
        Me.Label22.Text = "<-Anuncia"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(372, 595)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(43, 22)
        Me.Label107.TabIndex = 833
        Me.Label107.Text = "<-P.S.A.->"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(453, 596)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 22)
        Me.Label106.TabIndex = 832
        Me.Label106.Text = "<-P.S.A."
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label106.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(336, 622)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(31, 9)
        Me.Label104.TabIndex = 831
        Me.Label104.Text = "Precios"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(482, 740)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(43, 22)
        Me.Label101.TabIndex = 830
        Me.Label101.Text = "<-Anuncia"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(479, 632)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 22)
        Me.Label27.TabIndex = 829
        Me.Label27.Text = "<-Anuncia"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(324, 556)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(189, 19)
        Me.Label96.TabIndex = 828
        Me.Label96.Text = "Posic. Simultanea Abast.  y Precios"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox46.Location = New System.Drawing.Point(463, 781)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox46.TabIndex = 827
        Me.CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        Me.CheckBox46.UseVisualStyleBackColor = False
        Me.CheckBox46.Visible = False
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox45.Location = New System.Drawing.Point(463, 744)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox45.TabIndex = 826
        Me.CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        Me.CheckBox45.UseVisualStyleBackColor = False
        Me.CheckBox45.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox17.Location = New System.Drawing.Point(330, 634)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(45, 26)
        Me.TextBox17.TabIndex = 806
        Me.TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox18.Location = New System.Drawing.Point(412, 634)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(45, 26)
        Me.TextBox18.TabIndex = 807
        Me.TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox22.Location = New System.Drawing.Point(330, 666)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(45, 26)
        Me.TextBox22.TabIndex = 808
        Me.TextBox22.Tag = "#GAS_SELF_GRD1_PRICE"
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox21.Location = New System.Drawing.Point(412, 667)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(45, 26)
        Me.TextBox21.TabIndex = 809
        Me.TextBox21.Tag = "#GAS_SELF_GRD2_PRICE"
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox29.Location = New System.Drawing.Point(330, 741)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 26)
        Me.TextBox29.TabIndex = 810
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox28.Location = New System.Drawing.Point(410, 741)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 26)
        Me.TextBox28.TabIndex = 811
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        Me.TextBox28.Visible = False
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox36.Location = New System.Drawing.Point(330, 773)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 26)
        Me.TextBox36.TabIndex = 812
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox35.Location = New System.Drawing.Point(410, 773)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(45, 26)
        Me.TextBox35.TabIndex = 813
        Me.TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        Me.TextBox35.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(380, 639)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 814
        Me.CheckBox6.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(464, 638)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 815
        Me.CheckBox7.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(380, 779)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 816
        Me.CheckBox8.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(380, 744)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 817
        Me.CheckBox11.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox41.Location = New System.Drawing.Point(414, 709)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 26)
        Me.TextBox41.TabIndex = 825
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox41.Visible = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(380, 674)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 818
        Me.CheckBox15.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox42.Location = New System.Drawing.Point(334, 709)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 26)
        Me.TextBox42.TabIndex = 824
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(464, 673)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 819
        Me.CheckBox18.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(325, 577)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 20)
        Me.Label28.TabIndex = 820
        Me.Label28.Text = "Corriente"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(414, 577)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 20)
        Me.Label30.TabIndex = 821
        Me.Label30.Text = "Extra"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox49.Location = New System.Drawing.Point(417, 596)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 26)
        Me.TextBox49.TabIndex = 823
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox48.Location = New System.Drawing.Point(334, 596)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 26)
        Me.TextBox48.TabIndex = 822
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(4, 773)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 20)
        Me.Label14.TabIndex = 804
        Me.Label14.Text = "Auto-servicio"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(4, 743)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 20)
        Me.Label15.TabIndex = 805
        Me.Label15.Text = "Atendedor"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label157
        '
        Me.Label157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label157.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label157.Location = New System.Drawing.Point(20, 693)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(179, 20)
        Me.Label157.TabIndex = 803
        Me.Label157.Text = "DIESEL"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label156
        '
        Me.Label156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label156.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label156.Location = New System.Drawing.Point(20, 595)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(179, 20)
        Me.Label156.TabIndex = 802
        Me.Label156.Text = "GASOLINA"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label148.Location = New System.Drawing.Point(202, 694)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(109, 18)
        Me.Label148.TabIndex = 801
        Me.Label148.Text = "P. S.A."
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(203, 555)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(119, 58)
        Me.Label105.TabIndex = 800
        Me.Label105.Text = "P. S. Abastecimiento"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(5, 666)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 20)
        Me.Label32.TabIndex = 796
        Me.Label32.Text = "Auto-servicio"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(201, 612)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(63, 25)
        Me.Label43.TabIndex = 797
        Me.Label43.Text = "Techo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(262, 613)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 21)
        Me.Label44.TabIndex = 798
        Me.Label44.Text = "S/Techo"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox37.Location = New System.Drawing.Point(162, 772)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 26)
        Me.TextBox37.TabIndex = 795
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox38.Location = New System.Drawing.Point(275, 772)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 26)
        Me.TextBox38.TabIndex = 794
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Location = New System.Drawing.Point(222, 772)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 26)
        Me.TextBox39.TabIndex = 793
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox40.Location = New System.Drawing.Point(105, 772)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 26)
        Me.TextBox40.TabIndex = 792
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Location = New System.Drawing.Point(162, 740)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 26)
        Me.TextBox30.TabIndex = 791
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(275, 740)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 26)
        Me.TextBox31.TabIndex = 790
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Location = New System.Drawing.Point(222, 740)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 26)
        Me.TextBox32.TabIndex = 789
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox33.Location = New System.Drawing.Point(105, 740)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 26)
        Me.TextBox33.TabIndex = 788
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(162, 666)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 26)
        Me.TextBox23.TabIndex = 787
        Me.TextBox23.Tag = "#GAS_SELF_NOZZLES"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(270, 665)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 26)
        Me.TextBox24.TabIndex = 786
        Me.TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(222, 666)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 26)
        Me.TextBox25.TabIndex = 785
        Me.TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(162, 634)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 26)
        Me.TextBox16.TabIndex = 781
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(5, 636)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 20)
        Me.Label7.TabIndex = 799
        Me.Label7.Text = "Atendedor"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(142, 612)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 25)
        Me.Label26.TabIndex = 783
        Me.Label26.Text = "Mangueras"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(80, 612)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 25)
        Me.Label24.TabIndex = 782
        Me.Label24.Text = "Surtidores"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX17)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX16)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX3)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX22)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(9, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(223, 137)
        Me.GroupBox2.TabIndex = 703
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "T. Operación"
        '
        'RadioButtonDORVANEX17
        '
        Me.RadioButtonDORVANEX17.AutoSize = True
        Me.RadioButtonDORVANEX17.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX17.Location = New System.Drawing.Point(115, 89)
        Me.RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        Me.RadioButtonDORVANEX17.Size = New System.Drawing.Size(99, 22)
        Me.RadioButtonDORVANEX17.TabIndex = 483
        Me.RadioButtonDORVANEX17.TabStop = True
        Me.RadioButtonDORVANEX17.Tag = "7"
        Me.RadioButtonDORVANEX17.Text = "No incluida"
        Me.RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX16
        '
        Me.RadioButtonDORVANEX16.AutoSize = True
        Me.RadioButtonDORVANEX16.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX16.Location = New System.Drawing.Point(115, 22)
        Me.RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        Me.RadioButtonDORVANEX16.Size = New System.Drawing.Size(89, 22)
        Me.RadioButtonDORVANEX16.TabIndex = 482
        Me.RadioButtonDORVANEX16.TabStop = True
        Me.RadioButtonDORVANEX16.Tag = "6"
        Me.RadioButtonDORVANEX16.Text = "En const."
        Me.RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.AutoSize = True
        Me.RadioButtonDORVANEX2.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(114, 56)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(79, 22)
        Me.RadioButtonDORVANEX2.TabIndex = 481
        Me.RadioButtonDORVANEX2.TabStop = True
        Me.RadioButtonDORVANEX2.Tag = "5"
        Me.RadioButtonDORVANEX2.Text = "Cerrada"
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX3
        '
        Me.RadioButtonDORVANEX3.AutoSize = True
        Me.RadioButtonDORVANEX3.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX3.Location = New System.Drawing.Point(22, 85)
        Me.RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        Me.RadioButtonDORVANEX3.Size = New System.Drawing.Size(72, 22)
        Me.RadioButtonDORVANEX3.TabIndex = 480
        Me.RadioButtonDORVANEX3.TabStop = True
        Me.RadioButtonDORVANEX3.Tag = "3"
        Me.RadioButtonDORVANEX3.Text = "DODO"
        Me.RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.AutoSize = True
        Me.RadioButtonDORVANEX4.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(22, 54)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(72, 22)
        Me.RadioButtonDORVANEX4.TabIndex = 479
        Me.RadioButtonDORVANEX4.TabStop = True
        Me.RadioButtonDORVANEX4.Tag = "1"
        Me.RadioButtonDORVANEX4.Text = "CODO"
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX22
        '
        Me.RadioButtonDORVANEX22.AutoSize = True
        Me.RadioButtonDORVANEX22.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX22.Location = New System.Drawing.Point(23, 22)
        Me.RadioButtonDORVANEX22.Name = "RadioButtonDORVANEX22"
        Me.RadioButtonDORVANEX22.Size = New System.Drawing.Size(72, 22)
        Me.RadioButtonDORVANEX22.TabIndex = 478
        Me.RadioButtonDORVANEX22.TabStop = True
        Me.RadioButtonDORVANEX22.Tag = "2"
        Me.RadioButtonDORVANEX22.Text = "COCO"
        Me.RadioButtonDORVANEX22.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(364, 183)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(46, 24)
        Me.Label91.TabIndex = 695
        Me.Label91.Text = "Dom"
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(364, 149)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(44, 24)
        Me.Label90.TabIndex = 694
        Me.Label90.Text = "Sab"
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(364, 115)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(43, 24)
        Me.Label89.TabIndex = 693
        Me.Label89.Text = "L-V"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Gainsboro
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(361, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 28)
        Me.Label41.TabIndex = 692
        Me.Label41.Text = "Horas Oper."
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox54.Location = New System.Drawing.Point(423, 182)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(39, 26)
        Me.TextBox54.TabIndex = 691
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox53.Location = New System.Drawing.Point(423, 145)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(38, 26)
        Me.TextBox53.TabIndex = 690
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox52.Location = New System.Drawing.Point(423, 112)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(38, 26)
        Me.TextBox52.TabIndex = 689
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(625, 401)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 26)
        Me.CheckBox1.TabIndex = 654
        Me.CheckBox1.Tag = "PMT_LOYALTY"
        Me.CheckBox1.Text = "Fidelidad"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(625, 463)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(96, 21)
        Me.CheckBox5.TabIndex = 653
        Me.CheckBox5.Tag = "PMT_FLEETS"
        Me.CheckBox5.Text = "Flotas"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(601, 375)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(147, 23)
        Me.Label36.TabIndex = 652
        Me.Label36.Text = "Tarjetas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(625, 434)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(95, 21)
        Me.CheckBox21.TabIndex = 651
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Label84
        '
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(433, 458)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(50, 22)
        Me.Label84.TabIndex = 650
        Me.Label84.Text = "DSL"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(433, 428)
        Me.Label83.Name = "Label83"
    End Sub

End Class
