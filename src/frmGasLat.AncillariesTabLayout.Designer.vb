Partial Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLat))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.TabPage2.Controls.Add(Me.TextBox82)
        Me.TabPage2.Controls.Add(Me.CheckBox13)
        Me.TabPage2.Controls.Add(Me.TextBox81)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.TextBox83)
        Me.TabPage2.Controls.Add(Me.CheckBox14)
        Me.TabPage2.Controls.Add(Me.CheckBox32)
        Me.TabPage2.Controls.Add(Me.TextBox70)
        Me.TabPage2.Controls.Add(Me.CheckBox33)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.TextBox63)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.CheckBox34)
        Me.TabPage2.Controls.Add(Me.TextBox57)
        Me.TabPage2.Controls.Add(Me.TextBox62)
        Me.TabPage2.Controls.Add(Me.TextBox69)
        Me.TabPage2.Controls.Add(Me.CheckBox35)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.CheckBox36)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.TextBox68)
        Me.TabPage2.Controls.Add(Me.CheckBox37)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.CheckBox38)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.txtP3_vol)
        Me.TabPage2.Controls.Add(Me.CheckBox39)
        Me.TabPage2.Controls.Add(Me.CheckBox31)
        Me.TabPage2.Controls.Add(Me.CheckBox40)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.TabPage2.Controls.Add(Me.TextBox64)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX8)
        Me.TabPage2.Controls.Add(Me.cboPrice)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX4)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX3)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX2)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage2.Controls.Add(Me.ComboBox16)
        Me.TabPage2.Controls.Add(Me.ComboBox17)
        Me.TabPage2.Controls.Add(Me.ComboBox18)
        Me.TabPage2.Controls.Add(Me.ComboBox19)
        Me.TabPage2.Controls.Add(Me.ComboBox20)
        Me.TabPage2.Controls.Add(Me.ComboBox21)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(774, 517)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ancillaries/Overrides"
        '
        'cboCSTBrand
        '
        Me.cboCSTBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCSTBrand.FormattingEnabled = True
        Me.cboCSTBrand.Location = New System.Drawing.Point(100, 37)
        Me.cboCSTBrand.Name = "cboCSTBrand"
        Me.cboCSTBrand.Size = New System.Drawing.Size(127, 21)
        Me.cboCSTBrand.TabIndex = 100062
        Me.cboCSTBrand.Tag = "%P3_BR_NAME"
        '
        'CheckBox58
        '
        Me.CheckBox58.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(621, 224)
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
        Me.CheckBox60.Location = New System.Drawing.Point(475, 245)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox60.TabIndex = 598
        Me.CheckBox60.Tag = "RESTROOMS"
        Me.CheckBox60.Text = "Baños"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'CST_FF_WINGS
        '
        Me.CST_FF_WINGS.AutoSize = True
        Me.CST_FF_WINGS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CST_FF_WINGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CST_FF_WINGS.Location = New System.Drawing.Point(136, 384)
        Me.CST_FF_WINGS.Name = "CST_FF_WINGS"
        Me.CST_FF_WINGS.Size = New System.Drawing.Size(56, 17)
        Me.CST_FF_WINGS.TabIndex = 596
        Me.CST_FF_WINGS.Tag = "CST_FF_WINGS"
        Me.CST_FF_WINGS.Text = "Wings"
        Me.CST_FF_WINGS.UseVisualStyleBackColor = False
        '
        'CST_EXPRESSO_AMERICANO
        '
        Me.CST_EXPRESSO_AMERICANO.AutoSize = True
        Me.CST_EXPRESSO_AMERICANO.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CST_EXPRESSO_AMERICANO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CST_EXPRESSO_AMERICANO.Location = New System.Drawing.Point(15, 384)
        Me.CST_EXPRESSO_AMERICANO.Name = "CST_EXPRESSO_AMERICANO"
        Me.CST_EXPRESSO_AMERICANO.Size = New System.Drawing.Size(122, 17)
        Me.CST_EXPRESSO_AMERICANO.TabIndex = 597
        Me.CST_EXPRESSO_AMERICANO.Tag = "CST_EXPRESSO_AMERICANO"
        Me.CST_EXPRESSO_AMERICANO.Text = "Expresso Americano"
        Me.CST_EXPRESSO_AMERICANO.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(17, 320)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(87, 18)
        Me.Label85.TabIndex = 595
        Me.Label85.Text = "Productos"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(370, 68)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox20.TabIndex = 594
        Me.CheckBox20.Tag = "WSH_en_carpa"
        Me.CheckBox20.Text = "en carpa"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(136, 323)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(105, 16)
        Me.CheckBox15.TabIndex = 593
        Me.CheckBox15.Tag = "CST_loto"
        Me.CheckBox15.Text = "Loto"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(358, 311)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox12.TabIndex = 503
        Me.CheckBox12.Tag = "QSR_Drive_Up"
        Me.CheckBox12.Text = "Drive Up"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(16, 342)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(105, 18)
        Me.CheckBox19.TabIndex = 500
        Me.CheckBox19.Tag = "CST_CIGARRETES"
        Me.CheckBox19.Text = "Cigarrillos"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'txtPrice3
        '
        Me.txtPrice3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice3.Location = New System.Drawing.Point(195, 251)
        Me.txtPrice3.Name = "txtPrice3"
        Me.txtPrice3.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice3.TabIndex = 497
        Me.txtPrice3.Tag = "#CST_PRICE_3"
        Me.txtPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice2
        '
        Me.txtPrice2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice2.Location = New System.Drawing.Point(144, 251)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice2.TabIndex = 498
        Me.txtPrice2.Tag = "#CST_PRICE_2"
        Me.txtPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice1
        '
        Me.txtPrice1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice1.Location = New System.Drawing.Point(92, 250)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(50, 20)
        Me.txtPrice1.TabIndex = 499
        Me.txtPrice1.Tag = "#CST_PRICE_1"
        Me.txtPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(18, 276)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(73, 18)
        Me.Label75.TabIndex = 495
        Me.Label75.Text = "Variedad"
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Location = New System.Drawing.Point(486, 287)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(58, 18)
        Me.Label116.TabIndex = 489
        Me.Label116.Text = "CI Curve"
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label114.ForeColor = System.Drawing.Color.Black
        Me.Label114.Location = New System.Drawing.Point(564, 376)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(31, 18)
        Me.Label114.TabIndex = 488
        Me.Label114.Text = "P4"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(564, 350)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(31, 18)
        Me.Label113.TabIndex = 487
        Me.Label113.Text = "T-C"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Location = New System.Drawing.Point(564, 327)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(31, 18)
        Me.Label112.TabIndex = 486
        Me.Label112.Text = "DSL"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.Location = New System.Drawing.Point(564, 304)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(31, 18)
        Me.Label111.TabIndex = 485
        Me.Label111.Text = "GAS"
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.Color.DimGray
        Me.TextBox96.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox96.Location = New System.Drawing.Point(727, 373)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(36, 20)
        Me.TextBox96.TabIndex = 484
        Me.TextBox96.Tag = "#P4_O_OVRD"
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverrideAreaScore4
        '
        Me.txtOverrideAreaScore4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore4.Location = New System.Drawing.Point(685, 373)
        Me.txtOverrideAreaScore4.Name = "txtOverrideAreaScore4"
        Me.txtOverrideAreaScore4.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore4.TabIndex = 483
        Me.txtOverrideAreaScore4.Tag = "#P4_A_OVRD"
        Me.txtOverrideAreaScore4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.Color.Tomato
        Me.TextBox98.Location = New System.Drawing.Point(643, 373)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(36, 20)
        Me.TextBox98.TabIndex = 482
        Me.TextBox98.Tag = "#P4_GM_OVRD"
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.Color.Tomato
        Me.TextBox99.Location = New System.Drawing.Point(601, 373)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(36, 20)
        Me.TextBox99.TabIndex = 481
        Me.TextBox99.Tag = "#P4_PM_OVRD"
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.Color.DimGray
        Me.TextBox92.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox92.Location = New System.Drawing.Point(727, 349)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(36, 20)
        Me.TextBox92.TabIndex = 480
        Me.TextBox92.Tag = "#P3_O_OVRD"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverrideAreaScore3
        '
        Me.txtOverrideAreaScore3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore3.Location = New System.Drawing.Point(685, 349)
        Me.txtOverrideAreaScore3.Name = "txtOverrideAreaScore3"
        Me.txtOverrideAreaScore3.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore3.TabIndex = 479
        Me.txtOverrideAreaScore3.Tag = "#P3_A_OVRD"
        Me.txtOverrideAreaScore3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.Color.Tomato
        Me.TextBox94.Location = New System.Drawing.Point(643, 349)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(36, 20)
        Me.TextBox94.TabIndex = 478
        Me.TextBox94.Tag = "#P3_GM_OVRD"
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.Color.Tomato
        Me.TextBox95.Location = New System.Drawing.Point(601, 349)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 477
        Me.TextBox95.Tag = "#P3_PM_OVRD"
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.Color.DimGray
        Me.TextBox84.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox84.Location = New System.Drawing.Point(727, 325)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(36, 20)
        Me.TextBox84.TabIndex = 476
        Me.TextBox84.Tag = "#P2_O_OVRD"
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverrideAreaScore2
        '
        Me.txtOverrideAreaScore2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore2.Location = New System.Drawing.Point(685, 325)
        Me.txtOverrideAreaScore2.Name = "txtOverrideAreaScore2"
        Me.txtOverrideAreaScore2.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore2.TabIndex = 475
        Me.txtOverrideAreaScore2.Tag = "#P2_A_OVRD"
        Me.txtOverrideAreaScore2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.Color.Tomato
        Me.TextBox89.Location = New System.Drawing.Point(643, 326)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(36, 20)
        Me.TextBox89.TabIndex = 474
        Me.TextBox89.Tag = "#P2_GM_OVRD"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.Color.Tomato
        Me.TextBox91.Location = New System.Drawing.Point(601, 325)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(36, 20)
        Me.TextBox91.TabIndex = 473
        Me.TextBox91.Tag = "#P2_PM_OVRD"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(731, 285)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(37, 18)
        Me.Label110.TabIndex = 472
        Me.Label110.Text = "Oper."
        '
        'TextBox80
        '
        Me.TextBox80.BackColor = System.Drawing.Color.DimGray
        Me.TextBox80.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox80.Location = New System.Drawing.Point(727, 301)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(36, 20)
        Me.TextBox80.TabIndex = 471
        Me.TextBox80.Tag = "#P1_O_OVRD"
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label109.ForeColor = System.Drawing.Color.Black
        Me.Label109.Location = New System.Drawing.Point(686, 285)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(39, 18)
        Me.Label109.TabIndex = 470
        Me.Label109.Text = "Area"
        '
        'txtOverrideAreaScore1
        '
        Me.txtOverrideAreaScore1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore1.Location = New System.Drawing.Point(685, 301)
        Me.txtOverrideAreaScore1.Name = "txtOverrideAreaScore1"
        Me.txtOverrideAreaScore1.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore1.TabIndex = 469
        Me.txtOverrideAreaScore1.Tag = "#P1_A_OVRD"
        Me.txtOverrideAreaScore1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(646, 285)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(38, 18)
        Me.Label108.TabIndex = 468
        Me.Label108.Text = "G. M."
        '
        'TextBox74
        '
        Me.TextBox74.BackColor = System.Drawing.Color.Tomato
        Me.TextBox74.Location = New System.Drawing.Point(643, 301)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(36, 20)
        Me.TextBox74.TabIndex = 467
        Me.TextBox74.Tag = "#P1_GM_OVRD"
        Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(605, 285)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(35, 13)
        Me.Label95.TabIndex = 466
        Me.Label95.Text = "P. M."
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Tomato
        Me.TextBox1.Location = New System.Drawing.Point(601, 301)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(36, 20)
        Me.TextBox1.TabIndex = 465
        Me.TextBox1.Tag = "#P1_PM_OVRD"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(458, 264)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(307, 18)
        Me.Label93.TabIndex = 464
        Me.Label93.Text = "Overrides"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chbP3_offr_ans
        '
        Me.chbP3_offr_ans.AutoSize = True
        Me.chbP3_offr_ans.Location = New System.Drawing.Point(180, 116)
        Me.chbP3_offr_ans.Name = "chbP3_offr_ans"
        Me.chbP3_offr_ans.Size = New System.Drawing.Size(43, 17)
        Me.chbP3_offr_ans.TabIndex = 462
        Me.chbP3_offr_ans.Tag = "P3_OFFR_ANS"
        Me.chbP3_offr_ans.Text = "T-C"
        Me.chbP3_offr_ans.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox53.Location = New System.Drawing.Point(621, 203)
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
        Me.CheckBox56.Location = New System.Drawing.Point(575, 70)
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
        Me.CheckBox55.Location = New System.Drawing.Point(576, 95)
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
        Me.Label69.Location = New System.Drawing.Point(576, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(79, 18)
        Me.Label69.TabIndex = 447
        Me.Label69.Text = "Tarjetas"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(351, 182)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox52.TabIndex = 446
        Me.CheckBox52.Tag = "WSH_AUTOSERVICE"
        Me.CheckBox52.Text = "Autoservicio"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(246, 160)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(72, 17)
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
        Me.CheckBox43.Location = New System.Drawing.Point(621, 159)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox43.TabIndex = 439
        Me.CheckBox43.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox43.Text = "Desc. Cheque"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(351, 138)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox41.TabIndex = 438
        Me.CheckBox41.Tag = "WSH_BRUSHLESS"
        Me.CheckBox41.Text = "Auto. s/Cepillo"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(246, 182)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox42.TabIndex = 437
        Me.CheckBox42.Tag = "WSH_DRYER"
        Me.CheckBox42.Text = "Secado Autom."
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(98, 273)
        Me.ComboDORVANEX8.LookUp = "Evaluacion"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(142, 21)
        Me.ComboDORVANEX8.TabIndex = 496
        Me.ComboDORVANEX8.Tag = "CST_MERCH_RATE"
        '
        'cboPrice
        '
        Me.cboPrice.BackColor = System.Drawing.Color.Thistle
        Me.cboPrice.FormattingEnabled = True
        Me.cboPrice.Location = New System.Drawing.Point(96, 250)
        Me.cboPrice.LookUp = "CST_PRICE"
        Me.cboPrice.Name = "cboPrice"
        Me.cboPrice.Size = New System.Drawing.Size(142, 21)
        Me.cboPrice.TabIndex = 494
        Me.cboPrice.Tag = "CST_PRICE_RATE"
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(476, 371)
        Me.ComboDORVANEX4.LookUp = "CI_CURVE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX4.TabIndex = 493
        Me.ComboDORVANEX4.Tag = "P4_CI_CURVE"
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(476, 349)
        Me.ComboDORVANEX3.LookUp = "CI_CURVE"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX3.TabIndex = 492
        Me.ComboDORVANEX3.Tag = "P3_CI_CURVE"
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(476, 327)
        Me.ComboDORVANEX2.LookUp = "CI_CURVE"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX2.TabIndex = 491
        Me.ComboDORVANEX2.Tag = "P2_CI_CURVE"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(476, 305)
        Me.ComboDORVANEX1.LookUp = "CI_CURVE"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX1.TabIndex = 490
        Me.ComboDORVANEX1.Tag = "P1_CI_CURVE"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(99, 63)
        Me.ComboBox16.LookUp = "STORE_TYPE"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(125, 21)
        Me.ComboBox16.TabIndex = 201
        Me.ComboBox16.Tag = "CST_STORE_TYPE"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(98, 138)
        Me.ComboBox17.LookUp = "SELLING_AREA"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox17.TabIndex = 205
        Me.ComboBox17.Tag = "CST_SELLING_AREA"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(98, 162)
        Me.ComboBox18.LookUp = "Evaluacion"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox18.TabIndex = 233
        Me.ComboBox18.Tag = "CST_INSIDE_APPEARANCE"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(145, 227)
        Me.ComboBox19.LookUp = "GONDOLAS_SIZE"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox19.TabIndex = 253
        Me.ComboBox19.Tag = "CST_GONDOLAS_SIZE"
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(96, 205)
        Me.ComboBox20.LookUp = "Evaluacion"
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox20.TabIndex = 257
        Me.ComboBox20.Tag = "CST_PED_RATE"
        '
        'ComboBox21
        '
        Me.ComboBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(333, 40)
        Me.ComboBox21.LookUp = "WSH_FAC_TYPE"
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox21.TabIndex = 275
        Me.ComboBox21.Tag = "WSH_FAC_TYPE"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.Location = New System.Drawing.Point(4, 579)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(775, 81)
        Me.DataGridView1.TabIndex = 428
        '
        'butDORVANEXPrevious
        '
        Me.butDORVANEXPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butDORVANEXPrevious.ForeColor = System.Drawing.Color.Black
        Me.butDORVANEXPrevious.Location = New System.Drawing.Point(652, 28)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious"
        Me.butDORVANEXPrevious.Size = New System.Drawing.Size(62, 23)
        Me.butDORVANEXPrevious.TabIndex = 439
        Me.butDORVANEXPrevious.Text = "Previous"
        Me.butDORVANEXPrevious.UseVisualStyleBackColor = True
        '
        'butDORVANEXNext
        '
        Me.butDORVANEXNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butDORVANEXNext.ForeColor = System.Drawing.Color.Black
        Me.butDORVANEXNext.Location = New System.Drawing.Point(718, 28)
        Me.butDORVANEXNext.Name = "butDORVANEXNext"
        Me.butDORVANEXNext.Size = New System.Drawing.Size(62, 23)
        Me.butDORVANEXNext.TabIndex = 440
        Me.butDORVANEXNext.Text = "Next"
        Me.butDORVANEXNext.UseVisualStyleBackColor = True
        '
        'frmGasLat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(782, 659)
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmGasLat"
        Me.ShowMaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
