Partial Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.CheckBox43.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox43.TabIndex = 439
        Me.CheckBox43.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox43.Text = "Desc. Cheque"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(8, 250)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox41.TabIndex = 438
        Me.CheckBox41.Tag = "WSH_BRUSHLESS"
        Me.CheckBox41.Text = "Auto. s/Cepillo"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(8, 202)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox42.TabIndex = 437
        Me.CheckBox42.Tag = "WSH_DRYER"
        Me.CheckBox42.Text = "Secado Autom."
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(665, 136)
        Me.ComboBox15.LookUp = "PAYMENT_LOCATION"
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(75, 21)
        Me.ComboBox15.TabIndex = 600
        Me.ComboBox15.Tag = "PAYMENT_LOCATION"
        '
        'ComboBox21
        '
        Me.ComboBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(110, 40)
        Me.ComboBox21.LookUp = "WSH_FAC_TYPE"
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox21.TabIndex = 275
        Me.ComboBox21.Tag = "WSH_FAC_TYPE"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.CheckBox67)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox59)
        Me.TabPage3.Controls.Add(Me.CheckBox63)
        Me.TabPage3.Controls.Add(Me.CheckBox64)
        Me.TabPage3.Controls.Add(Me.CheckBox66)
        Me.TabPage3.Controls.Add(Me.CheckBox47)
        Me.TabPage3.Controls.Add(Me.CheckBox65)
        Me.TabPage3.Controls.Add(Me.CheckBox62)
        Me.TabPage3.Controls.Add(Me.CheckBox61)
        Me.TabPage3.Controls.Add(Me.Label126)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Label125)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.CheckBox19)
        Me.TabPage3.Controls.Add(Me.CheckBox48)
        Me.TabPage3.Controls.Add(Me.CheckBox49)
        Me.TabPage3.Controls.Add(Me.CheckBox50)
        Me.TabPage3.Controls.Add(Me.CheckBox51)
        Me.TabPage3.Controls.Add(Me.Label124)
        Me.TabPage3.Controls.Add(Me.cboCSTBrand)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.butTcClear)
        Me.TabPage3.Controls.Add(Me.chbP3_offr_ans)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.TextBox55)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label92)
        Me.TabPage3.Controls.Add(Me.TextBox86)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.TextBox56)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.TextBox57)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.txtP3_vol)
        Me.TabPage3.Controls.Add(Me.txtPrice3)
        Me.TabPage3.Controls.Add(Me.txtPrice2)
        Me.TabPage3.Controls.Add(Me.txtPrice1)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX10)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX8)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX9)
        Me.TabPage3.Controls.Add(Me.cboPrice)
        Me.TabPage3.Controls.Add(Me.ComboBox16)
        Me.TabPage3.Controls.Add(Me.ComboBox17)
        Me.TabPage3.Controls.Add(Me.ComboBox18)
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.TabPage3.Controls.Add(Me.ComboBox20)
        Me.TabPage3.Controls.Add(Me.Label116)
        Me.TabPage3.Controls.Add(Me.CheckBox12)
        Me.TabPage3.Controls.Add(Me.CheckBox32)
        Me.TabPage3.Controls.Add(Me.CheckBox33)
        Me.TabPage3.Controls.Add(Me.TextBox63)
        Me.TabPage3.Controls.Add(Me.CheckBox34)
        Me.TabPage3.Controls.Add(Me.TextBox62)
        Me.TabPage3.Controls.Add(Me.CheckBox35)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.CheckBox36)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.TextBox68)
        Me.TabPage3.Controls.Add(Me.CheckBox37)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.CheckBox38)
        Me.TabPage3.Controls.Add(Me.CheckBox39)
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.TextBox64)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.Label123)
        Me.TabPage3.Controls.Add(Me.Label119)
        Me.TabPage3.Controls.Add(Me.Label120)
        Me.TabPage3.Controls.Add(Me.Label121)
        Me.TabPage3.Controls.Add(Me.Label122)
        Me.TabPage3.Controls.Add(Me.Label114)
        Me.TabPage3.Controls.Add(Me.Label113)
        Me.TabPage3.Controls.Add(Me.Label112)
        Me.TabPage3.Controls.Add(Me.Label111)
        Me.TabPage3.Controls.Add(Me.TextBox96)
        Me.TabPage3.Controls.Add(Me.txtOverrideAreaScore4)
        Me.TabPage3.Controls.Add(Me.TextBox98)
        Me.TabPage3.Controls.Add(Me.TextBox99)
        Me.TabPage3.Controls.Add(Me.TextBox92)
        Me.TabPage3.Controls.Add(Me.txtOverrideAreaScore3)
        Me.TabPage3.Controls.Add(Me.TextBox94)
        Me.TabPage3.Controls.Add(Me.TextBox95)
        Me.TabPage3.Controls.Add(Me.TextBox84)
        Me.TabPage3.Controls.Add(Me.txtOverrideAreaScore2)
        Me.TabPage3.Controls.Add(Me.TextBox89)
        Me.TabPage3.Controls.Add(Me.TextBox91)
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.TabPage3.Controls.Add(Me.TextBox80)
        Me.TabPage3.Controls.Add(Me.Label109)
        Me.TabPage3.Controls.Add(Me.txtOverrideAreaScore1)
        Me.TabPage3.Controls.Add(Me.Label108)
        Me.TabPage3.Controls.Add(Me.TextBox74)
        Me.TabPage3.Controls.Add(Me.Label95)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.Label93)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX4)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX3)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX2)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(774, 517)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "C-Store"
        '
        'CheckBox67
        '
        Me.CheckBox67.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox67.Location = New System.Drawing.Point(280, 451)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox67.TabIndex = 100313
        Me.CheckBox67.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox67.Text = "Prepared On-Site"
        Me.CheckBox67.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(182, 494)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox13.TabIndex = 100312
        Me.CheckBox13.Tag = "CST_PIZZA"
        Me.CheckBox13.Text = "Pizza"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox59
        '
        Me.CheckBox59.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox59.Location = New System.Drawing.Point(95, 494)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox59.TabIndex = 100311
        Me.CheckBox59.Tag = "CST_Other"
        Me.CheckBox59.Text = "Other"
        Me.CheckBox59.UseVisualStyleBackColor = False
        '
        'CheckBox63
        '
        Me.CheckBox63.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox63.Location = New System.Drawing.Point(6, 494)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox63.TabIndex = 100310
        Me.CheckBox63.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox63.Text = "Chicken"
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox64
        '
        Me.CheckBox64.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox64.Location = New System.Drawing.Point(256, 494)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox64.TabIndex = 100309
        Me.CheckBox64.Tag = "CST_SANDWICH"
        Me.CheckBox64.Text = "Sandwich/ Subs"
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'CheckBox66
        '
        Me.CheckBox66.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox66.Location = New System.Drawing.Point(280, 427)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox66.TabIndex = 100308
        Me.CheckBox66.Tag = "CST_OTHER_NON_FOOD"
        Me.CheckBox66.Text = "Other"
        Me.CheckBox66.UseVisualStyleBackColor = False
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(142, 379)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox47.TabIndex = 100307
        Me.CheckBox47.Tag = "CST_UTILITY_PAYMENT"
        Me.CheckBox47.Text = "Utility Payment"
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'CheckBox65
        '
        Me.CheckBox65.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox65.Location = New System.Drawing.Point(182, 474)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox65.TabIndex = 100306
        Me.CheckBox65.Tag = "CST_LOCAL_FOOD"
        Me.CheckBox65.Text = "Local"
        Me.CheckBox65.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox62.Location = New System.Drawing.Point(94, 474)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox62.TabIndex = 100305
        Me.CheckBox62.Tag = "CST_HOT_DOGS"
        Me.CheckBox62.Text = "Hot Dogs"
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'CheckBox61
        '
        Me.CheckBox61.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox61.Location = New System.Drawing.Point(6, 474)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox61.TabIndex = 100304
        Me.CheckBox61.Tag = "CST_BURGERS"
        Me.CheckBox61.Text = "Burgers"
        Me.CheckBox61.UseVisualStyleBackColor = False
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
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(302, 75)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 23)
        Me.Button4.TabIndex = 100302
        Me.Button4.Text = "C-St. Template"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(8, 328)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(94, 18)
        Me.Label125.TabIndex = 100301
        Me.Label125.Text = "Promociones"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(280, 381)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(54, 18)
        Me.Label75.TabIndex = 100299
        Me.Label75.Text = "Coffee:"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(142, 427)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox9.TabIndex = 100297
        Me.CheckBox9.Tag = "CST_LOTO"
        Me.CheckBox9.Text = "Lottery Tickets"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(8, 402)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox14.TabIndex = 100296
        Me.CheckBox14.Tag = "CST_BEER"
        Me.CheckBox14.Text = "Cervezas"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(280, 406)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox15.TabIndex = 100295
        Me.CheckBox15.Tag = "CST_BAKERY"
        Me.CheckBox15.Text = "Fresh Bakery"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(256, 474)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox19.TabIndex = 100294
        Me.CheckBox19.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox19.Text = "Comidas Saludable"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(142, 402)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox48.TabIndex = 100293
        Me.CheckBox48.Tag = "CST_CIGARRETES"
        Me.CheckBox48.Text = "Cigarrillos"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(8, 427)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox49.TabIndex = 100290
        Me.CheckBox49.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox49.Text = "Licor / Vino        "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(142, 451)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox50.TabIndex = 100291
        Me.CheckBox50.Tag = "CST_FF_MODULE"
        Me.CheckBox50.Text = "Fast Food Module"
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(8, 379)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox51.TabIndex = 100292
        Me.CheckBox51.Tag = "CST_HOT_DRINKS"
        Me.CheckBox51.Text = "Bebidas Caliente"
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(8, 184)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(95, 18)
        Me.Label124.TabIndex = 100288
        Me.Label124.Text = "Variedad SKU's"
        '
        'cboCSTBrand
        '
        Me.cboCSTBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCSTBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSTBrand.FormattingEnabled = True
        Me.cboCSTBrand.Location = New System.Drawing.Point(110, 29)
        Me.cboCSTBrand.Name = "cboCSTBrand"
        Me.cboCSTBrand.Size = New System.Drawing.Size(127, 21)
        Me.cboCSTBrand.TabIndex = 100287
        Me.cboCSTBrand.Tag = "%P3_BR_NAME"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(8, 354)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(447, 18)
        Me.Label85.TabIndex = 100286
        Me.Label85.Text = "Productos Ofrecidos"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chbP3_offr_ans
        '
        Me.chbP3_offr_ans.AutoSize = True
        Me.chbP3_offr_ans.BackColor = System.Drawing.Color.Transparent
        Me.chbP3_offr_ans.Location = New System.Drawing.Point(196, 108)
        Me.chbP3_offr_ans.Name = "chbP3_offr_ans"
        Me.chbP3_offr_ans.Size = New System.Drawing.Size(46, 17)
        Me.chbP3_offr_ans.TabIndex = 100280
        Me.chbP3_offr_ans.Tag = "P3_OFFR_ANS"
        Me.chbP3_offr_ans.Text = "T-C"
        Me.chbP3_offr_ans.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(8, 7)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(451, 18)
        Me.Label51.TabIndex = 100261
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(110, 106)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(38, 20)
        Me.TextBox55.TabIndex = 100278
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 18)
        Me.Label11.TabIndex = 100256
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(143, 301)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(55, 20)
        Me.Label66.TabIndex = 100277
        Me.Label66.Text = "# SILLAS"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(8, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 18)
        Me.Label19.TabIndex = 100257
        Me.Label19.Text = "Tipo Tienda"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(8, 106)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(95, 18)
        Me.Label92.TabIndex = 100279
        Me.Label92.Text = "Hrs Operacion"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.Location = New System.Drawing.Point(201, 302)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 100276
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(8, 129)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 18)
        Me.Label48.TabIndex = 100258
        Me.Label48.Text = "Area"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(110, 207)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(34, 20)
        Me.TextBox27.TabIndex = 100259
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(8, 210)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(95, 18)
        Me.Label50.TabIndex = 100260
        Me.Label50.Text = "Parking"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(110, 301)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 100262
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(8, 303)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(95, 20)
        Me.Label52.TabIndex = 100263
        Me.Label52.Text = "Puertas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(236, 207)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 20)
        Me.TextBox56.TabIndex = 100264
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(153, 207)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(79, 18)
        Me.Label53.TabIndex = 100265
        Me.Label53.Text = "Registradoras"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(8, 154)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 18)
        Me.Label54.TabIndex = 100267
        Me.Label54.Text = "Apariencia"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(8, 254)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 18)
        Me.Label55.TabIndex = 100268
        Me.Label55.Text = "Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(110, 255)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(40, 20)
        Me.TextBox57.TabIndex = 100269
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(8, 231)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(95, 18)
        Me.Label57.TabIndex = 100272
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(8, 80)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(95, 18)
        Me.Label71.TabIndex = 100275
        Me.Label71.Text = "$/M"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(8, 279)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(95, 18)
        Me.Label58.TabIndex = 100273
        Me.Label58.Text = "Precios"
        '
        'txtP3_vol
        '
        Me.txtP3_vol.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtP3_vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP3_vol.Location = New System.Drawing.Point(110, 80)
        Me.txtP3_vol.Name = "txtP3_vol"
        Me.txtP3_vol.Size = New System.Drawing.Size(83, 20)
        Me.txtP3_vol.TabIndex = 100274
        Me.txtP3_vol.Tag = "#P3_VOL"
        Me.txtP3_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice3
        '
        Me.txtPrice3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice3.Location = New System.Drawing.Point(228, 277)
        Me.txtPrice3.Name = "txtPrice3"
        Me.txtPrice3.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice3.TabIndex = 100282
        Me.txtPrice3.Tag = "#CST_PRICE_3"
        Me.txtPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice2
        '
        Me.txtPrice2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice2.Location = New System.Drawing.Point(177, 277)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice2.TabIndex = 100283
        Me.txtPrice2.Tag = "#CST_PRICE_2"
        Me.txtPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice1
        '
        Me.txtPrice1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice1.Location = New System.Drawing.Point(125, 276)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(50, 20)
        Me.txtPrice1.TabIndex = 100284
        Me.txtPrice1.Tag = "#CST_PRICE_1"
        Me.txtPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(111, 323)
        Me.ComboDORVANEX10.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX10.TabIndex = 100300
        Me.ComboDORVANEX10.Tag = "CST_PROMOTION_RATE"
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(340, 379)
        Me.ComboDORVANEX8.LookUp = "COFFEE"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX8.TabIndex = 100298
        Me.ComboDORVANEX8.Tag = "CST_COFFEE"
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(110, 181)
        Me.ComboDORVANEX9.LookUp = "Evaluacion"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX9.TabIndex = 100289
        Me.ComboDORVANEX9.Tag = "CST_MERCH_RATE"
        '
        'cboPrice
        '
        Me.cboPrice.BackColor = System.Drawing.Color.Orange
        Me.cboPrice.FormattingEnabled = True
        Me.cboPrice.Location = New System.Drawing.Point(110, 276)
        Me.cboPrice.LookUp = "CST_PRICE"
        Me.cboPrice.Name = "cboPrice"
        Me.cboPrice.Size = New System.Drawing.Size(142, 21)
        Me.cboPrice.TabIndex = 100281
        Me.cboPrice.Tag = "CST_PRICE_RATE"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(110, 55)
        Me.ComboBox16.LookUp = "STORE_TYPE"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(125, 21)
        Me.ComboBox16.TabIndex = 100254
        Me.ComboBox16.Tag = "CST_STORE_TYPE"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(110, 130)
        Me.ComboBox17.LookUp = "SELLING_AREA"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox17.TabIndex = 100255
        Me.ComboBox17.Tag = "CST_SELLING_AREA"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(110, 154)
        Me.ComboBox18.LookUp = "Evaluacion"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox18.TabIndex = 100266
        Me.ComboBox18.Tag = "CST_INSIDE_APPEARANCE"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(181, 255)
        Me.ComboBox19.LookUp = "GONDOLAS_SIZE"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox19.TabIndex = 100270
        Me.ComboBox19.Tag = "CST_GONDOLAS_SIZE"
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(110, 231)
        Me.ComboBox20.LookUp = "Pedestrian_RATE"
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(161, 21)
        Me.ComboBox20.TabIndex = 100271
        Me.ComboBox20.Tag = "CST_PED_RATE"
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(636, 86)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(113, 18)
        Me.Label116.TabIndex = 100165
        Me.Label116.Text = "Tipo de Comidas"
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(508, 136)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox12.TabIndex = 100164
        Me.CheckBox12.Tag = "QSR_Drive_Up"
        Me.CheckBox12.Text = "Drive Up"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(508, 182)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox32.TabIndex = 100150
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(508, 205)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox33.TabIndex = 100151
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        Me.TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox63.Location = New System.Drawing.Point(574, 55)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(128, 20)
        Me.TextBox63.TabIndex = 100149
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(508, 227)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox34.TabIndex = 100152
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        Me.TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(574, 30)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(128, 20)
        Me.TextBox62.TabIndex = 100148
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(636, 111)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox35.TabIndex = 100153
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(508, 58)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(58, 18)
        Me.Label64.TabIndex = 100147
        Me.Label64.Text = "Cadena 2"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(508, 84)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(58, 18)
        Me.Label72.TabIndex = 100163
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas"
        '
        'CheckBox36
        '
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(636, 134)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox36.TabIndex = 100154
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(508, 31)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 18)
        Me.Label63.TabIndex = 100146
        Me.Label63.Text = "Cadena 1"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(577, 84)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 20)
        Me.TextBox68.TabIndex = 100162
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(636, 156)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox37.TabIndex = 100155
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(508, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(234, 18)
        Me.Label25.TabIndex = 100145
        Me.Label25.Text = "Cadena(s) de Comida Rápida"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(636, 179)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox38.TabIndex = 100156
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'CheckBox39
        '
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(636, 201)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox39.TabIndex = 100157
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(636, 223)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox40.TabIndex = 100158
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(508, 160)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(113, 18)
        Me.Label65.TabIndex = 100159
        Me.Label65.Text = "Comidas"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(575, 106)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(30, 20)
        Me.TextBox64.TabIndex = 100160
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(508, 107)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(63, 20)
        Me.Label67.TabIndex = 100161
        Me.Label67.Text = "# de Sillas"
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label123.ForeColor = System.Drawing.Color.Black
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(524, 394)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(190, 18)
        Me.Label123.TabIndex = 100144
        Me.Label123.Text = "Competitive Interaction Curves"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label119.ForeColor = System.Drawing.Color.Black
        Me.Label119.Location = New System.Drawing.Point(532, 492)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(80, 18)
        Me.Label119.TabIndex = 100139
        Me.Label119.Text = "P4"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label120.ForeColor = System.Drawing.Color.Black
        Me.Label120.Location = New System.Drawing.Point(532, 466)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(80, 18)
        Me.Label120.TabIndex = 100138
        Me.Label120.Text = "C-STORE"
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.Location = New System.Drawing.Point(532, 443)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(80, 18)
        Me.Label121.TabIndex = 100137
        Me.Label121.Text = "DIESEL"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label122.ForeColor = System.Drawing.Color.Black
        Me.Label122.Location = New System.Drawing.Point(532, 420)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(80, 18)
        Me.Label122.TabIndex = 100136
        Me.Label122.Text = "GASOLINE"
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label114.ForeColor = System.Drawing.Color.Black
        Me.Label114.Location = New System.Drawing.Point(510, 361)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(70, 18)
        Me.Label114.TabIndex = 100130
        Me.Label114.Text = "P4"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(510, 335)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(70, 18)
        Me.Label113.TabIndex = 100129
        Me.Label113.Text = "C-STORE"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Location = New System.Drawing.Point(510, 312)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(70, 18)
        Me.Label112.TabIndex = 100128
        Me.Label112.Text = "DIESEL"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.Location = New System.Drawing.Point(510, 289)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(70, 18)
        Me.Label111.TabIndex = 100127
        Me.Label111.Text = "GASOLINE"
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.Color.DimGray
        Me.TextBox96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox96.Location = New System.Drawing.Point(711, 359)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(36, 20)
        Me.TextBox96.TabIndex = 100126
        Me.TextBox96.Tag = "#P4_O_OVRD"
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverrideAreaScore4
        '
        Me.txtOverrideAreaScore4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideAreaScore4.Location = New System.Drawing.Point(669, 359)
        Me.txtOverrideAreaScore4.Name = "txtOverrideAreaScore4"
        Me.txtOverrideAreaScore4.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore4.TabIndex = 100125
        Me.txtOverrideAreaScore4.Tag = "#P4_A_OVRD"
        Me.txtOverrideAreaScore4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.Color.Tomato
        Me.TextBox98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox98.Location = New System.Drawing.Point(627, 359)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(36, 20)
        Me.TextBox98.TabIndex = 100124
        Me.TextBox98.Tag = "#P4_GM_OVRD"
    End Sub


End Class
