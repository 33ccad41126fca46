Partial Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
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
        Me.CheckBox52.Size = New System.Drawing.Size(84, 17)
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
        Me.CheckBox44.Size = New System.Drawing.Size(84, 17)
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
        Me.CheckBox41.Size = New System.Drawing.Size(84, 17)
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
        Me.CheckBox42.Size = New System.Drawing.Size(84, 17)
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
        Me.TabPage3.Controls.Add(Me.CheckBox66)
        Me.TabPage3.Controls.Add(Me.CheckBox65)
        Me.TabPage3.Controls.Add(Me.CheckBox63)
        Me.TabPage3.Controls.Add(Me.CheckBox64)
        Me.TabPage3.Controls.Add(Me.CheckBox62)
        Me.TabPage3.Controls.Add(Me.CheckBox61)
        Me.TabPage3.Controls.Add(Me.CheckBox47)
        Me.TabPage3.Controls.Add(Me.CheckBox24)
        Me.TabPage3.Controls.Add(Me.butTemplateStore)
        Me.TabPage3.Controls.Add(Me.Label125)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.CheckBox19)
        Me.TabPage3.Controls.Add(Me.CheckBox48)
        Me.TabPage3.Controls.Add(Me.CheckBox49)
        Me.TabPage3.Controls.Add(Me.CheckBox50)
        Me.TabPage3.Controls.Add(Me.CheckBox51)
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
        Me.TabPage3.Controls.Add(Me.Label124)
        Me.TabPage3.Controls.Add(Me.cboCVSBrand)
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
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX10)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX8)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX9)
        Me.TabPage3.Controls.Add(Me.cboPrecios)
        Me.TabPage3.Controls.Add(Me.ComboBox16)
        Me.TabPage3.Controls.Add(Me.ComboBox17)
        Me.TabPage3.Controls.Add(Me.ComboBox18)
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.TabPage3.Controls.Add(Me.ComboBox20)
        Me.TabPage3.Controls.Add(Me.txtPrice3)
        Me.TabPage3.Controls.Add(Me.txtPrice2)
        Me.TabPage3.Controls.Add(Me.txtPrice1)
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
        Me.CheckBox67.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox67.Location = New System.Drawing.Point(212, 399)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox67.TabIndex = 100193
        Me.CheckBox67.Tag = "CST_OTHER_NON_FOOD"
        Me.CheckBox67.Text = "Otro"
        Me.CheckBox67.UseVisualStyleBackColor = False
        '
        'CheckBox66
        '
        Me.CheckBox66.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox66.Location = New System.Drawing.Point(21, 399)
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
        Me.CheckBox65.Location = New System.Drawing.Point(245, 480)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox65.TabIndex = 100191
        Me.CheckBox65.Tag = "CST_OTHER"
        Me.CheckBox65.Text = "Otro"
        Me.CheckBox65.UseVisualStyleBackColor = False
        '
        'CheckBox63
        '
        Me.CheckBox63.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox63.Location = New System.Drawing.Point(138, 473)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(88, 18)
        Me.CheckBox63.TabIndex = 100190
        Me.CheckBox63.Tag = "CST_SANDWICH"
        Me.CheckBox63.Text = "Sandwich"
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox64
        '
        Me.CheckBox64.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox64.Location = New System.Drawing.Point(55, 473)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox64.TabIndex = 100189
        Me.CheckBox64.Tag = "CST_LOCAL_FOOD"
        Me.CheckBox64.Text = "Local"
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox62.Location = New System.Drawing.Point(55, 438)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(161, 17)
        Me.CheckBox62.TabIndex = 100188
        Me.CheckBox62.Tag = "CST_FF_PREPARED_ONSITE"
        Me.CheckBox62.Text = "Preparadas en la tienda"
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'CheckBox61
        '
        Me.CheckBox61.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox61.Location = New System.Drawing.Point(330, 456)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(85, 18)
        Me.CheckBox61.TabIndex = 100187
        Me.CheckBox61.Tag = "CST_HOT_DOGS"
        Me.CheckBox61.Text = "Hot Dog"
        Me.CheckBox61.UseVisualStyleBackColor = False
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(246, 456)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox47.TabIndex = 100186
        Me.CheckBox47.Tag = "CST_PIZZA"
        Me.CheckBox47.Text = "Pizza"
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(138, 456)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(105, 18)
        Me.CheckBox24.TabIndex = 100185
        Me.CheckBox24.Tag = "CST_BURGERS"
        Me.CheckBox24.Text = "Hamburguesa"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'butTemplateStore
        '
        Me.butTemplateStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.butTemplateStore.Location = New System.Drawing.Point(311, 289)
        Me.butTemplateStore.Name = "butTemplateStore"
        Me.butTemplateStore.Size = New System.Drawing.Size(58, 23)
        Me.butTemplateStore.TabIndex = 100184
        Me.butTemplateStore.Text = " "
        Me.butTemplateStore.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(22, 316)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(94, 18)
        Me.Label125.TabIndex = 100183
        Me.Label125.Text = "Promociones"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(18, 496)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(74, 18)
        Me.Label75.TabIndex = 100181
        Me.Label75.Text = "Café:"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(335, 380)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox9.TabIndex = 100178
        Me.CheckBox9.Tag = "CST_LOTO"
        Me.CheckBox9.Text = "Loteria"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(55, 456)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(78, 18)
        Me.CheckBox13.TabIndex = 100177
        Me.CheckBox13.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox13.Text = "Pollo "
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(212, 361)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox14.TabIndex = 100176
        Me.CheckBox14.Tag = "CST_BEER"
        Me.CheckBox14.Text = "Cervezas"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(21, 380)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox15.TabIndex = 100175
        Me.CheckBox15.Tag = "CST_BAKERY"
        Me.CheckBox15.Text = "Panaderia"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(330, 481)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(137, 17)
        Me.CheckBox19.TabIndex = 100174
        Me.CheckBox19.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox19.Text = "Comidas Saludable"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(212, 380)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox48.TabIndex = 100173
        Me.CheckBox48.Tag = "CST_CIGARRETES"
        Me.CheckBox48.Text = "Cigarrillos"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(335, 361)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox49.TabIndex = 100169
        Me.CheckBox49.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox49.Text = "Licor / Vino        "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(21, 421)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox50.TabIndex = 100170
        Me.CheckBox50.Tag = "CST_FF_MODULE"
        Me.CheckBox50.Text = "Modulo Comidas Ráp."
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(21, 361)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox51.TabIndex = 100171
        Me.CheckBox51.Tag = "CST_HOT_DRINKS"
        Me.CheckBox51.Text = "Bebidas Caliente"
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(527, 266)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(113, 18)
        Me.Label116.TabIndex = 100165
        Me.Label116.Text = "Tipo de Comidas"
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(527, 155)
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
        Me.CheckBox32.Location = New System.Drawing.Point(527, 201)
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
        Me.CheckBox33.Location = New System.Drawing.Point(527, 224)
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
        Me.TextBox63.Location = New System.Drawing.Point(593, 74)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(128, 20)
        Me.TextBox63.TabIndex = 100149
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(527, 246)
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
        Me.TextBox62.Location = New System.Drawing.Point(593, 49)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(128, 20)
        Me.TextBox62.TabIndex = 100148
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(527, 291)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox35.TabIndex = 100153
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(527, 77)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(58, 18)
        Me.Label64.TabIndex = 100147
        Me.Label64.Text = "Cadena 2"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(527, 103)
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
        Me.CheckBox36.Location = New System.Drawing.Point(527, 314)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox36.TabIndex = 100154
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(527, 50)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 18)
        Me.Label63.TabIndex = 100146
        Me.Label63.Text = "Cadena 1"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(590, 103)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 20)
        Me.TextBox68.TabIndex = 100162
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(527, 336)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox37.TabIndex = 100155
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(527, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(206, 18)
        Me.Label25.TabIndex = 100145
        Me.Label25.Text = "Cadena(s) de Comida Rápida"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(527, 359)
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
        Me.CheckBox39.Location = New System.Drawing.Point(527, 381)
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
        Me.CheckBox40.Location = New System.Drawing.Point(527, 403)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox40.TabIndex = 100158
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(527, 179)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(113, 18)
        Me.Label65.TabIndex = 100159
        Me.Label65.Text = "Comidas"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(594, 125)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(30, 20)
        Me.TextBox64.TabIndex = 100160
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(527, 126)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(63, 20)
        Me.Label67.TabIndex = 100161
        Me.Label67.Text = "# de Sillas"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(20, 178)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(94, 18)
        Me.Label124.TabIndex = 100142
        Me.Label124.Text = "Variedad SKU's"
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(123, 34)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(127, 21)
        Me.cboCVSBrand.TabIndex = 100105
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(22, 338)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(467, 18)
        Me.Label85.TabIndex = 100102
        Me.Label85.Text = "Productos Ofrecidos"
        '
        'chbP3_offr_ans
        '
        Me.chbP3_offr_ans.AutoSize = True
        Me.chbP3_offr_ans.Location = New System.Drawing.Point(208, 97)
        Me.chbP3_offr_ans.Name = "chbP3_offr_ans"
        Me.chbP3_offr_ans.Size = New System.Drawing.Size(46, 17)
        Me.chbP3_offr_ans.TabIndex = 100092
        Me.chbP3_offr_ans.Tag = "P3_OFFR_ANS"
        Me.chbP3_offr_ans.Text = "T-C"
        Me.chbP3_offr_ans.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(22, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(257, 18)
        Me.Label51.TabIndex = 100070
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(123, 105)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(38, 20)
        Me.TextBox55.TabIndex = 100090
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(22, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 100065
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(174, 292)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(55, 20)
        Me.Label66.TabIndex = 100089
        Me.Label66.Text = "# SILLAS"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(22, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 18)
        Me.Label19.TabIndex = 100066
        Me.Label19.Text = "Tipo Tienda"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(21, 105)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(94, 18)
        Me.Label92.TabIndex = 100091
        Me.Label92.Text = "Hrs Operacion"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.Location = New System.Drawing.Point(232, 292)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 100088
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(22, 126)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(94, 18)
        Me.Label48.TabIndex = 100067
        Me.Label48.Text = "Area"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(123, 201)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(34, 20)
        Me.TextBox27.TabIndex = 100068
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(22, 201)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 18)
        Me.Label50.TabIndex = 100069
        Me.Label50.Text = "Parking"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(123, 294)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 100071
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(21, 292)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(94, 20)
        Me.Label52.TabIndex = 100072
        Me.Label52.Text = "Puertas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(245, 201)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 20)
        Me.TextBox56.TabIndex = 100073
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(162, 201)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(79, 18)
        Me.Label53.TabIndex = 100074
        Me.Label53.Text = "Registradoras"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(22, 150)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(94, 18)
        Me.Label54.TabIndex = 100076
        Me.Label54.Text = "Apariencia"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(22, 246)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(94, 18)
        Me.Label55.TabIndex = 100080
        Me.Label55.Text = "Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(122, 246)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(40, 20)
    End Sub

End Class
