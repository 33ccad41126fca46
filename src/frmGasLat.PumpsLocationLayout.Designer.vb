Partial Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        'Seguimos inicializando componentes
        '
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLat))
        '
        Label42.Location = New System.Drawing.Point(458, 116)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(310, 18)
        Label42.TabIndex = 367
        Label42.Text = "Otros Servicios"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label82.ForeColor = System.Drawing.Color.Black
        Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label82.Location = New System.Drawing.Point(735, 37)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(28, 15)
        Label82.TabIndex = 383
        Label82.Text = "Dias"
        Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox22
        '
        CheckBox22.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox22.Location = New System.Drawing.Point(476, 159)
        CheckBox22.Name = "CheckBox22"
        CheckBox22.Size = New System.Drawing.Size(124, 17)
        CheckBox22.TabIndex = 368
        CheckBox22.Tag = "SERV_KIOSK"
        CheckBox22.Text = "Kiosko  "
        CheckBox22.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label81.ForeColor = System.Drawing.Color.Black
        Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label81.Location = New System.Drawing.Point(704, 37)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(27, 15)
        Label81.TabIndex = 382
        Label81.Text = "%"
        Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox23
        '
        CheckBox23.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox23.Location = New System.Drawing.Point(622, 137)
        CheckBox23.Name = "CheckBox23"
        CheckBox23.Size = New System.Drawing.Size(124, 17)
        CheckBox23.TabIndex = 369
        CheckBox23.Tag = "SERV_ATM"
        CheckBox23.Text = "Cajero Automatico"
        CheckBox23.UseVisualStyleBackColor = False
        '
        'TextBox78
        '
        TextBox78.BackColor = System.Drawing.Color.LightSkyBlue
        TextBox78.Location = New System.Drawing.Point(699, 74)
        TextBox78.Name = "TextBox78"
        TextBox78.Size = New System.Drawing.Size(32, 20)
        TextBox78.TabIndex = 380
        TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox25
        '
        CheckBox25.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox25.Location = New System.Drawing.Point(621, 244)
        CheckBox25.Name = "CheckBox25"
        CheckBox25.Size = New System.Drawing.Size(124, 16)
        CheckBox25.TabIndex = 370
        CheckBox25.Tag = "SERV_OTHER"
        CheckBox25.Text = "Otros"
        CheckBox25.UseVisualStyleBackColor = False
        '
        'TextBox76
        '
        TextBox76.BackColor = System.Drawing.Color.LightSkyBlue
        TextBox76.Location = New System.Drawing.Point(734, 53)
        TextBox76.Name = "TextBox76"
        TextBox76.Size = New System.Drawing.Size(32, 20)
        TextBox76.TabIndex = 379
        TextBox76.Tag = "#GAS_CREDIT_DAYS"
        TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox26
        '
        CheckBox26.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox26.Location = New System.Drawing.Point(475, 203)
        CheckBox26.Name = "CheckBox26"
        CheckBox26.Size = New System.Drawing.Size(124, 17)
        CheckBox26.TabIndex = 371
        CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        CheckBox26.Text = "Cambio Ac. Camion"
        CheckBox26.UseVisualStyleBackColor = False
        '
        'TextBox75
        '
        TextBox75.BackColor = System.Drawing.Color.LightSkyBlue
        TextBox75.Location = New System.Drawing.Point(699, 53)
        TextBox75.Name = "TextBox75"
        TextBox75.Size = New System.Drawing.Size(32, 20)
        TextBox75.TabIndex = 378
        TextBox75.Tag = "#GAS_CREDIT_PCT"
        TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox27
        '
        CheckBox27.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox27.Location = New System.Drawing.Point(475, 181)
        CheckBox27.Name = "CheckBox27"
        CheckBox27.Size = New System.Drawing.Size(124, 17)
        CheckBox27.TabIndex = 372
        CheckBox27.Tag = "SERV_TIRE_REPAIR"
        CheckBox27.Text = "Rep. Llantas"
        CheckBox27.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Label80.ForeColor = System.Drawing.Color.Black
        Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label80.Location = New System.Drawing.Point(663, 15)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(101, 18)
        Label80.TabIndex = 377
        Label80.Text = "Ventas a Crédito"
        Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox28
        '
        CheckBox28.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox28.Location = New System.Drawing.Point(622, 181)
        CheckBox28.Name = "CheckBox28"
        CheckBox28.Size = New System.Drawing.Size(124, 17)
        CheckBox28.TabIndex = 373
        CheckBox28.Tag = "SERV_TBA"
        CheckBox28.Text = "Llanta/Bat/Acc"
        CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        CheckBox29.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox29.Location = New System.Drawing.Point(475, 224)
        CheckBox29.Name = "CheckBox29"
        CheckBox29.Size = New System.Drawing.Size(124, 17)
        CheckBox29.TabIndex = 374
        CheckBox29.Tag = "SERV_LUNCH_BAR"
        CheckBox29.Text = "Café/Bar"
        CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        CheckBox30.BackColor = System.Drawing.Color.LightSkyBlue
        CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox30.Location = New System.Drawing.Point(476, 137)
        CheckBox30.Name = "CheckBox30"
        CheckBox30.Size = New System.Drawing.Size(124, 17)
        CheckBox30.TabIndex = 375
        CheckBox30.Tag = "SERV_RESTAURANT"
        CheckBox30.Text = "Restaurante"
        CheckBox30.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Label22.ForeColor = System.Drawing.Color.Black
        Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label22.Location = New System.Drawing.Point(422, 468)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(73, 20)
        Label22.TabIndex = 407
        Label22.Text = "Marca P4"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label98.ForeColor = System.Drawing.Color.Black
        Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label98.Location = New System.Drawing.Point(17, 303)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(55, 20)
        Label98.TabIndex = 388
        Label98.Text = "Producto"
        '
        'TextBox13
        '
        TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox13.Location = New System.Drawing.Point(135, 342)
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New System.Drawing.Size(32, 20)
        TextBox13.TabIndex = 166
        TextBox13.Tag = "#GAS_ATTD_PUMPS"
        TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox46
        '
        CheckBox46.AutoSize = True
        CheckBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox46.Location = New System.Drawing.Point(467, 445)
        CheckBox46.Name = "CheckBox46"
        CheckBox46.Size = New System.Drawing.Size(15, 14)
        CheckBox46.TabIndex = 403
        CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        CheckBox46.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        TextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox14.Location = New System.Drawing.Point(241, 342)
        TextBox14.Name = "TextBox14"
        TextBox14.Size = New System.Drawing.Size(32, 20)
        TextBox14.TabIndex = 168
        TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox45
        '
        CheckBox45.AutoSize = True
        CheckBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox45.Location = New System.Drawing.Point(467, 419)
        CheckBox45.Name = "CheckBox45"
        CheckBox45.Size = New System.Drawing.Size(15, 14)
        CheckBox45.TabIndex = 402
        CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        CheckBox45.UseVisualStyleBackColor = False
        '
        'TextBox15
        '
        TextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox15.Location = New System.Drawing.Point(288, 341)
        TextBox15.Name = "TextBox15"
        TextBox15.Size = New System.Drawing.Size(30, 20)
        TextBox15.TabIndex = 169
        TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox16.Location = New System.Drawing.Point(187, 342)
        TextBox16.Name = "TextBox16"
        TextBox16.Size = New System.Drawing.Size(32, 20)
        TextBox16.TabIndex = 174
        TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceAT93
        '
        PriceAT93.BackColor = System.Drawing.Color.Orange
        PriceAT93.Location = New System.Drawing.Point(344, 342)
        PriceAT93.Name = "PriceAT93"
        PriceAT93.Size = New System.Drawing.Size(45, 20)
        PriceAT93.TabIndex = 175
        PriceAT93.Tag = "#GAS_ATTD_GRD1_PRICE"
        PriceAT93.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceATTD95
        '
        PriceATTD95.BackColor = System.Drawing.Color.Orange
        PriceATTD95.Location = New System.Drawing.Point(416, 342)
        PriceATTD95.Name = "PriceATTD95"
        PriceATTD95.Size = New System.Drawing.Size(45, 20)
        PriceATTD95.TabIndex = 177
        PriceATTD95.Tag = "#GAS_ATTD_GRD2_PRICE"
        PriceATTD95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceATTD97
        '
        PriceATTD97.BackColor = System.Drawing.Color.Orange
        PriceATTD97.Location = New System.Drawing.Point(494, 343)
        PriceATTD97.Name = "PriceATTD97"
        PriceATTD97.Size = New System.Drawing.Size(45, 20)
        PriceATTD97.TabIndex = 180
        PriceATTD97.Tag = "#GAS_ATTD_GRD3_PRICE"
        PriceATTD97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label24.ForeColor = System.Drawing.Color.Black
        Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label24.Location = New System.Drawing.Point(128, 303)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(53, 20)
        Label24.TabIndex = 183
        Label24.Text = "Surtidor"
        '
        'Label26
        '
        Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label26.ForeColor = System.Drawing.Color.Black
        Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label26.Location = New System.Drawing.Point(180, 303)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(50, 20)
        Label26.TabIndex = 189
        Label26.Text = "Manguer"
        '
        'TextBox26
        '
        TextBox26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox26.Location = New System.Drawing.Point(135, 368)
        TextBox26.Name = "TextBox26"
        TextBox26.Size = New System.Drawing.Size(32, 20)
        TextBox26.TabIndex = 192
        TextBox26.Tag = "#GAS_SELF_PUMPS"
        TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        TextBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox25.Location = New System.Drawing.Point(241, 368)
        TextBox25.Name = "TextBox25"
        TextBox25.Size = New System.Drawing.Size(32, 20)
        TextBox25.TabIndex = 194
        TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label97
        '
        Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label97.ForeColor = System.Drawing.Color.Black
        Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label97.Location = New System.Drawing.Point(73, 303)
        Label97.Name = "Label97"
        Label97.Size = New System.Drawing.Size(54, 20)
        Label97.TabIndex = 386
        Label97.Text = "Servicio"
        '
        'TextBox24
        '
        TextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox24.Location = New System.Drawing.Point(288, 367)
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New System.Drawing.Size(32, 20)
        TextBox24.TabIndex = 196
        TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox23
        '
        TextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox23.Location = New System.Drawing.Point(187, 368)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New System.Drawing.Size(32, 20)
        TextBox23.TabIndex = 197
        TextBox23.Tag = "#GAS_SELF_NOZZLES"
        TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceSelf93
        '
        PriceSelf93.BackColor = System.Drawing.Color.Orange
        PriceSelf93.Location = New System.Drawing.Point(344, 368)
        PriceSelf93.Name = "PriceSelf93"
        PriceSelf93.Size = New System.Drawing.Size(45, 20)
        PriceSelf93.TabIndex = 198
        PriceSelf93.Tag = "#GAS_SELF_GRD1_PRICE"
        PriceSelf93.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceSelf95
        '
        PriceSelf95.BackColor = System.Drawing.Color.Orange
        PriceSelf95.Location = New System.Drawing.Point(416, 368)
        PriceSelf95.Name = "PriceSelf95"
        PriceSelf95.Size = New System.Drawing.Size(45, 20)
        PriceSelf95.TabIndex = 199
        PriceSelf95.Tag = "#GAS_SELF_GRD2_PRICE"
        PriceSelf95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceSelf97
        '
        PriceSelf97.BackColor = System.Drawing.Color.Orange
        PriceSelf97.Location = New System.Drawing.Point(494, 369)
        PriceSelf97.Name = "PriceSelf97"
        PriceSelf97.Size = New System.Drawing.Size(45, 20)
        PriceSelf97.TabIndex = 203
        PriceSelf97.Tag = "#GAS_SELF_GRD3_PRICE"
        PriceSelf97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox33.Location = New System.Drawing.Point(135, 417)
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New System.Drawing.Size(32, 20)
        TextBox33.TabIndex = 204
        TextBox33.Tag = "#DSL_ATTD_PUMPS"
        TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox32.Location = New System.Drawing.Point(241, 417)
        TextBox32.Name = "TextBox32"
        TextBox32.Size = New System.Drawing.Size(32, 20)
        TextBox32.TabIndex = 206
        TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox31.Location = New System.Drawing.Point(288, 416)
        TextBox31.Name = "TextBox31"
        TextBox31.Size = New System.Drawing.Size(32, 20)
        TextBox31.TabIndex = 209
        TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox30.Location = New System.Drawing.Point(187, 417)
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New System.Drawing.Size(32, 20)
        TextBox30.TabIndex = 211
        TextBox30.Tag = "#DSL_ATTD_NOZ"
        TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox29
        '
        TextBox29.BackColor = System.Drawing.Color.Orange
        TextBox29.Location = New System.Drawing.Point(344, 417)
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New System.Drawing.Size(45, 20)
        TextBox29.TabIndex = 213
        TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        TextBox28.BackColor = System.Drawing.Color.Orange
        TextBox28.Location = New System.Drawing.Point(416, 417)
        TextBox28.Name = "TextBox28"
        TextBox28.Size = New System.Drawing.Size(45, 20)
        TextBox28.TabIndex = 216
        TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label7.ForeColor = System.Drawing.Color.Black
        Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label7.Location = New System.Drawing.Point(89, 343)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(38, 20)
        Label7.TabIndex = 376
        Label7.Text = "Atend"
        '
        'TextBox40
        '
        TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox40.Location = New System.Drawing.Point(135, 443)
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New System.Drawing.Size(32, 20)
        TextBox40.TabIndex = 219
        TextBox40.Tag = "#DSL_SELF_PUMPS"
        TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox39.Location = New System.Drawing.Point(241, 443)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New System.Drawing.Size(32, 20)
        TextBox39.TabIndex = 221
        TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox38.Location = New System.Drawing.Point(288, 442)
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New System.Drawing.Size(32, 20)
        TextBox38.TabIndex = 226
        TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox37.Location = New System.Drawing.Point(187, 443)
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New System.Drawing.Size(32, 20)
        TextBox37.TabIndex = 227
        TextBox37.Tag = "#DSL_SELF_NOZ"
        TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        TextBox36.BackColor = System.Drawing.Color.Orange
        TextBox36.Location = New System.Drawing.Point(344, 443)
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New System.Drawing.Size(45, 20)
        TextBox36.TabIndex = 230
        TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        TextBox35.BackColor = System.Drawing.Color.Orange
        TextBox35.Location = New System.Drawing.Point(416, 443)
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New System.Drawing.Size(45, 20)
        TextBox35.TabIndex = 232
        TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox1
        '
        CheckBox1.AutoSize = True
        CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox1.Location = New System.Drawing.Point(395, 345)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New System.Drawing.Size(15, 14)
        CheckBox1.TabIndex = 237
        CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        CheckBox5.AutoSize = True
        CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox5.Location = New System.Drawing.Point(471, 345)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New System.Drawing.Size(15, 14)
        CheckBox5.TabIndex = 241
        CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        CheckBox6.AutoSize = True
        CheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox6.Location = New System.Drawing.Point(395, 446)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New System.Drawing.Size(15, 14)
        CheckBox6.TabIndex = 244
        CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        CheckBox7.AutoSize = True
        CheckBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox7.Location = New System.Drawing.Point(395, 420)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New System.Drawing.Size(15, 14)
        CheckBox7.TabIndex = 246
        CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        CheckBox7.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        TextBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox41.Location = New System.Drawing.Point(422, 394)
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New System.Drawing.Size(32, 20)
        TextBox41.TabIndex = 366
        TextBox41.Tag = "#DSL_GRD2_SFP"
        TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox8
        '
        CheckBox8.AutoSize = True
        CheckBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox8.Location = New System.Drawing.Point(395, 374)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New System.Drawing.Size(15, 14)
        CheckBox8.TabIndex = 249
        CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        CheckBox8.UseVisualStyleBackColor = False
        '
        'TextBox42
        '
        TextBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox42.Location = New System.Drawing.Point(349, 394)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New System.Drawing.Size(32, 20)
        TextBox42.TabIndex = 365
        TextBox42.Tag = "#DSL_GRD1_SFP"
        TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox11
        '
        CheckBox11.AutoSize = True
        CheckBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox11.Location = New System.Drawing.Point(473, 375)
        CheckBox11.Name = "CheckBox11"
        CheckBox11.Size = New System.Drawing.Size(15, 14)
        CheckBox11.TabIndex = 256
        CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        CheckBox11.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.Black
        Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label28.Location = New System.Drawing.Point(331, 302)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(70, 20)
        Label28.TabIndex = 269
        Label28.Text = "93"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.ForeColor = System.Drawing.Color.Black
        Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label29.Location = New System.Drawing.Point(476, 302)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(81, 20)
        Label29.TabIndex = 273
        Label29.Text = "97"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.Black
        Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label30.Location = New System.Drawing.Point(401, 302)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(75, 20)
        Label30.TabIndex = 276
        Label30.Text = "95"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label44.ForeColor = System.Drawing.Color.Black
        Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label44.Location = New System.Drawing.Point(281, 306)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(50, 13)
        Label44.TabIndex = 348
        Label44.Text = "S/Techo"
        '
        'TextBox47
        '
        TextBox47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox47.Location = New System.Drawing.Point(135, 468)
        TextBox47.Name = "TextBox47"
        TextBox47.Size = New System.Drawing.Size(32, 20)
        TextBox47.TabIndex = 277
        TextBox47.Tag = "#CNG_PUMPS"
        TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label43.ForeColor = System.Drawing.Color.Black
        Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label43.Location = New System.Drawing.Point(230, 303)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(52, 20)
        Label43.TabIndex = 346
        Label43.Text = "Techo"
        '
        'TextBox46
        '
        TextBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox46.Location = New System.Drawing.Point(241, 468)
        TextBox46.Name = "TextBox46"
        TextBox46.Size = New System.Drawing.Size(32, 20)
        TextBox46.TabIndex = 280
        TextBox46.Tag = "#CNG_CANOPY_SFP"
        TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox45
        '
        TextBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox45.Location = New System.Drawing.Point(288, 468)
        TextBox45.Name = "TextBox45"
        TextBox45.Size = New System.Drawing.Size(32, 20)
        TextBox45.TabIndex = 283
        TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox44
        '
        TextBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox44.Location = New System.Drawing.Point(187, 468)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New System.Drawing.Size(32, 20)
        TextBox44.TabIndex = 285
        TextBox44.Tag = "#CNG_NOZ"
        TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox43
        '
        TextBox43.BackColor = System.Drawing.Color.Orange
        TextBox43.Location = New System.Drawing.Point(344, 468)
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New System.Drawing.Size(45, 20)
        TextBox43.TabIndex = 289
        TextBox43.Tag = "#CNG_PRICE"
        TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox18
        '
        CheckBox18.AutoSize = True
        CheckBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox18.Location = New System.Drawing.Point(395, 471)
        CheckBox18.Name = "CheckBox18"
        CheckBox18.Size = New System.Drawing.Size(15, 14)
        CheckBox18.TabIndex = 295
        CheckBox18.Tag = "CNG_PRICE_POST"
        CheckBox18.UseVisualStyleBackColor = False
        '
        'TextBox50
        '
        TextBox50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox50.Location = New System.Drawing.Point(500, 320)
        TextBox50.Name = "TextBox50"
        TextBox50.Size = New System.Drawing.Size(32, 20)
        TextBox50.TabIndex = 323
        TextBox50.Tag = "#GAS_OCT3_SFP"
        TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label31.ForeColor = System.Drawing.Color.Black
        Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label31.Location = New System.Drawing.Point(13, 366)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(47, 20)
        Label31.TabIndex = 302
        Label31.Text = "GASOL."
        '
        'TextBox49
        '
        TextBox49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox49.Location = New System.Drawing.Point(422, 319)
        TextBox49.Name = "TextBox49"
        TextBox49.Size = New System.Drawing.Size(32, 20)
        TextBox49.TabIndex = 320
        TextBox49.Tag = "#GAS_OCT2_SFP"
        TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label32.ForeColor = System.Drawing.Color.Black
        Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label32.Location = New System.Drawing.Point(89, 368)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(38, 20)
        Label32.TabIndex = 306
        Label32.Text = "Self"
        '
        'TextBox48
        '
        TextBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        TextBox48.Location = New System.Drawing.Point(349, 319)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New System.Drawing.Size(32, 20)
        TextBox48.TabIndex = 318
        TextBox48.Tag = "#GAS_OCT1_SFP"
        TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label33.ForeColor = System.Drawing.Color.Black
        Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label33.Location = New System.Drawing.Point(89, 419)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(38, 20)
        Label33.TabIndex = 308
        Label33.Text = "Atend"
        '
        'Label38
        '
        Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label38.ForeColor = System.Drawing.Color.Black
        Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label38.Location = New System.Drawing.Point(13, 468)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(46, 20)
        Label38.TabIndex = 316
        Label38.Text = "P4"
        '
        'Label34
        '
        Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label34.ForeColor = System.Drawing.Color.Black
        Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label34.Location = New System.Drawing.Point(89, 446)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(38, 20)
        Label34.TabIndex = 310
        Label34.Text = "Self"
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label37.ForeColor = System.Drawing.Color.Black
        Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label37.Location = New System.Drawing.Point(13, 436)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(46, 26)
        Label37.TabIndex = 314
        Label37.Text = "DIESEL"
        '
        'Label35
        '
        Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label35.ForeColor = System.Drawing.Color.Black
        Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label35.Location = New System.Drawing.Point(88, 468)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(38, 20)
        Label35.TabIndex = 311
        Label35.Text = "Surtidor"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label1.ForeColor = System.Drawing.Color.Black
        Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label1.Location = New System.Drawing.Point(2, 33)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(81, 13)
        Label1.TabIndex = 165
        Label1.Text = "Marca Gasolina"
        '
        'Label104
        '
        Label104.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label104.ForeColor = System.Drawing.Color.Black
        Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label104.Location = New System.Drawing.Point(685, 84)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(70, 20)
        Label104.TabIndex = 420
        Label104.Text = "Esquina:"
        Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label2.Location = New System.Drawing.Point(2, 111)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(60, 13)
        Label2.TabIndex = 170
        Label2.Text = "C .Principal"
        '
        'CheckBox47
        '
        CheckBox47.BackColor = System.Drawing.Color.LightGreen
        CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox47.Location = New System.Drawing.Point(604, 134)
        CheckBox47.Name = "CheckBox47"
        CheckBox47.Size = New System.Drawing.Size(71, 17)
        CheckBox47.TabIndex = 25
        CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        CheckBox47.Text = "3ra Calle"
        CheckBox47.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CheckBox47.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        TextBox2.Location = New System.Drawing.Point(65, 107)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(233, 23)
        TextBox2.TabIndex = 10
        TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'Label103
        '
        Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label103.ForeColor = System.Drawing.Color.Black
        Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label103.Location = New System.Drawing.Point(606, 86)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(69, 17)
        Label103.TabIndex = 418
        Label103.Text = "Acceso a:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label3.ForeColor = System.Drawing.Color.Black
        Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label3.Location = New System.Drawing.Point(2, 136)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(60, 13)
        Label3.TabIndex = 200
        Label3.Text = "C. Secund."
        '
        'Label100
        '
        Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label100.ForeColor = System.Drawing.Color.Black
        Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label100.Location = New System.Drawing.Point(256, 182)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(82, 18)
        Label100.TabIndex = 417
        Label100.Text = "P4"
        Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox3
        '
        TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        TextBox3.Location = New System.Drawing.Point(65, 132)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(233, 23)
        TextBox3.TabIndex = 18
        TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label4.ForeColor = System.Drawing.Color.Black
        Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label4.Location = New System.Drawing.Point(561, 30)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(42, 19)
        Label4.TabIndex = 179
        Label4.Text = "Barrio"
        '
        'TextBox5
        '
        TextBox5.BackColor = System.Drawing.Color.LightGreen
        TextBox5.Location = New System.Drawing.Point(526, 107)
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New System.Drawing.Size(33, 20)
        TextBox5.TabIndex = 15
        TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Label6.ForeColor = System.Drawing.Color.Black
        Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label6.Location = New System.Drawing.Point(598, 157)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(157, 18)
        Label6.TabIndex = 191
        Label6.Text = "Tamaño del Terreno"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label94.ForeColor = System.Drawing.Color.Black
        Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label94.Location = New System.Drawing.Point(583, 55)
        Label94.Name = "Label94"
        Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label94.Size = New System.Drawing.Size(56, 21)
        Label94.TabIndex = 411
        Label94.Text = "T. Hiper"
        '
        'TextBox6
        '
        TextBox6.BackColor = System.Drawing.Color.LightGreen
        TextBox6.Location = New System.Drawing.Point(526, 132)
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New System.Drawing.Size(33, 20)
        TextBox6.TabIndex = 23
        TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        TextBox7.Location = New System.Drawing.Point(287, 28)
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New System.Drawing.Size(263, 23)
        TextBox7.TabIndex = 2
        TextBox7.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label8.ForeColor = System.Drawing.Color.Black
        Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label8.Location = New System.Drawing.Point(237, 33)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(44, 13)
        Label8.TabIndex = 171
        Label8.Text = "Nombre"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label9.ForeColor = System.Drawing.Color.Black
        Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label9.Location = New System.Drawing.Point(196, 56)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(81, 21)
        Label9.TabIndex = 202
        Label9.Text = "Tipo Operación"
        '
        'Label92
        '
        Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label92.ForeColor = System.Drawing.Color.Black
        Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label92.Location = New System.Drawing.Point(16, 114)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(80, 18)
        Label92.TabIndex = 404
        Label92.Text = "Hrs Operacion"
        '
        'TextBox55
        '
        TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        TextBox55.Location = New System.Drawing.Point(102, 114)
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New System.Drawing.Size(38, 20)
        TextBox55.TabIndex = 394
        TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label10.Location = New System.Drawing.Point(388, 55)
        Label10.Name = "Label10"
        Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label10.Size = New System.Drawing.Size(60, 21)
        Label10.TabIndex = 214
        Label10.Text = "Accesos"
        '
        'Label88
        '
        Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label88.ForeColor = System.Drawing.Color.Black
        Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label88.Location = New System.Drawing.Point(92, 182)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(82, 18)
        Label88.TabIndex = 304
        Label88.Text = "Acces. GAS"
        Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label87.ForeColor = System.Drawing.Color.Black
        Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label87.Location = New System.Drawing.Point(174, 182)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(82, 18)
        Label87.TabIndex = 303
        Label87.Text = "Acces. DSL"
        Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label49.ForeColor = System.Drawing.Color.Black
        Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label49.Location = New System.Drawing.Point(420, 182)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(82, 18)
        Label49.TabIndex = 229
        Label49.Text = "Aparien. LIQ"
        Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label13.ForeColor = System.Drawing.Color.Black
        Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label13.Location = New System.Drawing.Point(338, 182)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(82, 18)
        Label13.TabIndex = 234
        Label13.Text = "Visibilidad"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Label62.ForeColor = System.Drawing.Color.Black
        Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label62.Location = New System.Drawing.Point(93, 157)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(499, 18)
        Label62.TabIndex = 297
        Label62.Text = "Evaluaciones de la Estación"
        Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label47.ForeColor = System.Drawing.Color.Black
        Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label47.Location = New System.Drawing.Point(677, 182)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(78, 18)
        Label47.TabIndex = 294
        Label47.Text = "Fondo"
        Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label46.ForeColor = System.Drawing.Color.Black
        Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label46.Location = New System.Drawing.Point(598, 182)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(77, 18)
        Label46.TabIndex = 291
        Label46.Text = "Frente"
        Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Label23.ForeColor = System.Drawing.Color.Black
        Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label23.Location = New System.Drawing.Point(11, 201)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(75, 21)
        Label23.TabIndex = 288
        Label23.Text = "Evaluaciones"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        CheckBox2.AutoSize = True
        CheckBox2.BackColor = System.Drawing.Color.LightGreen
        CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox2.Location = New System.Drawing.Point(604, 109)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New System.Drawing.Size(73, 17)
        CheckBox2.TabIndex = 17
        CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        CheckBox2.Text = "2 Calles P"
        CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        CheckBox4.AutoSize = True
        CheckBox4.BackColor = System.Drawing.Color.LightGreen
        CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox4.Location = New System.Drawing.Point(572, 110)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New System.Drawing.Size(15, 14)
        CheckBox4.TabIndex = 16
        CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        CheckBox3.AutoSize = True
        CheckBox3.BackColor = System.Drawing.Color.LightGreen
        CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CheckBox3.Location = New System.Drawing.Point(572, 135)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New System.Drawing.Size(15, 14)
        CheckBox3.TabIndex = 24
        CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CheckBox3.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label21.ForeColor = System.Drawing.Color.Black
        Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label21.Location = New System.Drawing.Point(521, 77)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(41, 26)
        Label21.TabIndex = 274
        Label21.Text = "# Carriles"
        '
        'Label56
        '
        Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label56.ForeColor = System.Drawing.Color.Black
        Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label56.Location = New System.Drawing.Point(304, 78)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(154, 14)
        Label56.TabIndex = 268
        Label56.Text = "Promedio Flujo V. Diario (000) "
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label20.Location = New System.Drawing.Point(464, 90)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(56, 13)
        Label20.TabIndex = 271
        Label20.Text = "Separador"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label18.Location = New System.Drawing.Point(364, 92)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(30, 13)
        Label18.TabIndex = 265
        Label18.Text = "GNV"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label16.ForeColor = System.Drawing.Color.Black
        Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label16.Location = New System.Drawing.Point(309, 92)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(29, 13)
        Label16.TabIndex = 261
        Label16.Text = "GAS"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label17.ForeColor = System.Drawing.Color.Black
        Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label17.Location = New System.Drawing.Point(418, 92)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(28, 13)
        Label17.TabIndex = 264
        Label17.Text = "DSL"
        '
        'Label12
        '
        Label12.Font = New System.Drawing.Font("Symbol", 80.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Label12.Location = New System.Drawing.Point(536, 296)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(62, 163)
        Label12.TabIndex = 425
        Label12.Text = "}"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label15.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Label15.ForeColor = System.Drawing.Color.Black
        Label15.Location = New System.Drawing.Point(54, 393)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(34, 78)
        Label15.TabIndex = 427
        Label15.Text = "{"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Label14.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Label14.ForeColor = System.Drawing.Color.Black
        Label14.Location = New System.Drawing.Point(54, 325)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(35, 88)
        Label14.TabIndex = 426
        Label14.Text = "{"
        '
        'MenuStrip1
        '
        MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Save, ErrorCheck, ToolStripButton3, FileToolStripMenuItem, ToolStripButton1, Tipo_Tactica, Create_Alter_Tac, cbo_Templates, TA_REPORT})
        MenuStrip1.Location = New System.Drawing.Point(4, 4)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        MenuStrip1.Size = New System.Drawing.Size(396, 31)
        MenuStrip1.TabIndex = 424
        MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Save.Name = "Save"
        Save.Size = New System.Drawing.Size(24, 24)
        Save.Text = "Guardar"
        Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        ErrorCheck.Name = "ErrorCheck"
        ErrorCheck.Size = New System.Drawing.Size(24, 24)
        ErrorCheck.Text = "ToolStripButton3"
        ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'ToolStripButton3
        '
        ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton3.Name = "ToolStripButton3"
    End Sub

End Class
