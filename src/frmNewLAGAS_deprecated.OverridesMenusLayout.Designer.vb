Partial Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewLAGAS_deprecated))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim cptImgActualizacion As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Label85.Size = New System.Drawing.Size(248, 18)
        Me.Label85.TabIndex = 625
        Me.Label85.Text = "Productos ofrecidos:"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(16, 194)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(112, 18)
        Me.Label50.TabIndex = 613
        Me.Label50.Text = "# Parking"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Location = New System.Drawing.Point(136, 342)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 608
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(16, 338)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(111, 20)
        Me.Label52.TabIndex = 615
        Me.Label52.Text = "Puertas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Location = New System.Drawing.Point(134, 218)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(34, 20)
        Me.TextBox56.TabIndex = 602
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(17, 218)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(112, 18)
        Me.Label53.TabIndex = 616
        Me.Label53.Text = "Registradoras"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(134, 168)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox18.TabIndex = 600
        Me.ComboBox18.Tag = "#CST_INSIDE_APPEARANCE"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(16, 170)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(112, 18)
        Me.Label54.TabIndex = 617
        Me.Label54.Text = "Apariencia"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(14, 488)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox9.TabIndex = 618
        Me.CheckBox9.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox9.Text = "Licor / Vino        "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(15, 386)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox13.TabIndex = 619
        Me.CheckBox13.Tag = "CST_FF_MODULE"
        Me.CheckBox13.Text = "Comidas Rápidas"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(15, 407)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox14.TabIndex = 620
        Me.CheckBox14.Tag = "CST_HOT_DRINKS"
        Me.CheckBox14.Text = "Bebidas Caliente"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(16, 266)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(112, 18)
        Me.Label55.TabIndex = 621
        Me.Label55.Text = "Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Location = New System.Drawing.Point(135, 266)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(40, 20)
        Me.TextBox57.TabIndex = 604
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(182, 265)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox19.TabIndex = 605
        Me.ComboBox19.Tag = "#CST_GONDOLAS_SIZE"
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(134, 240)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox20.TabIndex = 603
        Me.ComboBox20.Tag = "#CST_PED_RATE"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(16, 242)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(112, 18)
        Me.Label57.TabIndex = 622
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(16, 98)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(112, 18)
        Me.Label71.TabIndex = 624
        Me.Label71.Text = "Ventas Mensuales ($)"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(16, 290)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(112, 18)
        Me.Label58.TabIndex = 623
        Me.Label58.Text = "Precios"
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox67.Location = New System.Drawing.Point(134, 98)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(83, 20)
        Me.TextBox67.TabIndex = 597
        Me.TextBox67.Tag = "#P3_VOL"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Location = New System.Drawing.Point(350, 50)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(112, 18)
        Me.Label116.TabIndex = 515
        Me.Label116.Text = "Type of Curve"
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Black
        Me.Label114.Location = New System.Drawing.Point(462, 145)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(75, 18)
        Me.Label114.TabIndex = 514
        Me.Label114.Text = "GNV"
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(462, 119)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(75, 18)
        Me.Label113.TabIndex = 513
        Me.Label113.Text = "TIENDA-CONV"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Location = New System.Drawing.Point(462, 96)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(75, 18)
        Me.Label112.TabIndex = 512
        Me.Label112.Text = "DIESEL"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(462, 73)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(75, 18)
        Me.Label78.TabIndex = 511
        Me.Label78.Text = "GASOLINA"
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.Color.DimGray
        Me.TextBox96.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox96.Location = New System.Drawing.Point(680, 142)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(36, 20)
        Me.TextBox96.TabIndex = 510
        Me.TextBox96.Tag = "#P4_O_OVRD"
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.Color.SkyBlue
        Me.TextBox97.Location = New System.Drawing.Point(635, 142)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(36, 20)
        Me.TextBox97.TabIndex = 509
        Me.TextBox97.Tag = "#P4_A_OVRD"
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.Color.Tomato
        Me.TextBox98.Location = New System.Drawing.Point(589, 142)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(36, 20)
        Me.TextBox98.TabIndex = 508
        Me.TextBox98.Tag = "#P4_GM_OVRD"
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.Color.Tomato
        Me.TextBox99.Location = New System.Drawing.Point(547, 142)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(36, 20)
        Me.TextBox99.TabIndex = 507
        Me.TextBox99.Tag = "#P4_PM_OVRD"
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.Color.DimGray
        Me.TextBox92.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox92.Location = New System.Drawing.Point(680, 118)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(36, 20)
        Me.TextBox92.TabIndex = 506
        Me.TextBox92.Tag = "#P3_O_OVRD"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox93
        '
        Me.TextBox93.BackColor = System.Drawing.Color.SkyBlue
        Me.TextBox93.Location = New System.Drawing.Point(635, 118)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(36, 20)
        Me.TextBox93.TabIndex = 505
        Me.TextBox93.Tag = "#P3_A_OVRD"
        Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.Color.Tomato
        Me.TextBox94.Location = New System.Drawing.Point(589, 122)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(36, 20)
        Me.TextBox94.TabIndex = 504
        Me.TextBox94.Tag = "#P3_GM_OVRD"
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.Color.Tomato
        Me.TextBox95.Location = New System.Drawing.Point(547, 118)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 503
        Me.TextBox95.Tag = "#P3_PM_OVRD"
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.Color.DimGray
        Me.TextBox84.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox84.Location = New System.Drawing.Point(680, 94)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(36, 20)
        Me.TextBox84.TabIndex = 502
        Me.TextBox84.Tag = "#P2_O_OVRD"
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.Color.SkyBlue
        Me.TextBox85.Location = New System.Drawing.Point(635, 94)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(36, 20)
        Me.TextBox85.TabIndex = 501
        Me.TextBox85.Tag = "#P2_A_OVRD"
        Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.Color.Tomato
        Me.TextBox89.Location = New System.Drawing.Point(589, 95)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(36, 20)
        Me.TextBox89.TabIndex = 500
        Me.TextBox89.Tag = "#P2_GM_OVRD"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.Color.Tomato
        Me.TextBox91.Location = New System.Drawing.Point(547, 94)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(36, 20)
        Me.TextBox91.TabIndex = 499
        Me.TextBox91.Tag = "#P2_PM_OVRD"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Location = New System.Drawing.Point(684, 49)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(40, 18)
        Me.Label115.TabIndex = 498
        Me.Label115.Text = "Oper."
        '
        'TextBox72
        '
        Me.TextBox72.BackColor = System.Drawing.Color.DimGray
        Me.TextBox72.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox72.Location = New System.Drawing.Point(680, 70)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(36, 20)
        Me.TextBox72.TabIndex = 497
        Me.TextBox72.Tag = "#P1_O_OVRD"
        Me.TextBox72.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.Location = New System.Drawing.Point(634, 49)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(40, 18)
        Me.Label117.TabIndex = 496
        Me.Label117.Text = "Area"
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.Color.SkyBlue
        Me.TextBox100.Location = New System.Drawing.Point(635, 70)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(36, 20)
        Me.TextBox100.TabIndex = 495
        Me.TextBox100.Tag = "#P1_A_OVRD"
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Black
        Me.Label119.Location = New System.Drawing.Point(590, 49)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(40, 18)
        Me.Label119.TabIndex = 494
        Me.Label119.Text = "G. M."
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.Color.Tomato
        Me.TextBox101.Location = New System.Drawing.Point(589, 70)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(36, 20)
        Me.TextBox101.TabIndex = 493
        Me.TextBox101.Tag = "#P1_GM_OVRD"
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.Black
        Me.Label120.Location = New System.Drawing.Point(545, 49)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(40, 18)
        Me.Label120.TabIndex = 492
        Me.Label120.Text = "P. M."
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.Color.Tomato
        Me.TextBox102.Location = New System.Drawing.Point(547, 70)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(36, 20)
        Me.TextBox102.TabIndex = 491
        Me.TextBox102.Tag = "#P1_PM_OVRD"
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(350, 26)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(380, 18)
        Me.Label121.TabIndex = 490
        Me.Label121.Text = "Score Overrides & Competitive  Curves"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.Tipo_Tactica, Me.Create_Alter_Tac, Me.cbo_Templates, Me.TA_REPORT})
        Me.MenuStrip2.Location = New System.Drawing.Point(146, 482)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(326, 31)
        Me.MenuStrip2.TabIndex = 425
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton4.Text = "Guardar"
        Me.ToolStripButton4.ToolTipText = "Create Template"
        '
        'Tipo_Tactica
        '
        Me.Tipo_Tactica.Name = "Tipo_Tactica"
        Me.Tipo_Tactica.Size = New System.Drawing.Size(121, 27)
        Me.Tipo_Tactica.Tag = "TAC_TYPE"
        Me.Tipo_Tactica.ToolTipText = "Selecionar táctica"
        '
        'Create_Alter_Tac
        '
        Me.Create_Alter_Tac.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Create_Alter_Tac.Image = CType(resources.GetObject("Create_Alter_Tac.Image"), System.Drawing.Image)
        Me.Create_Alter_Tac.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Create_Alter_Tac.Name = "Create_Alter_Tac"
        Me.Create_Alter_Tac.Size = New System.Drawing.Size(24, 24)
        Me.Create_Alter_Tac.Text = "Guardar"
        Me.Create_Alter_Tac.ToolTipText = "Create Táctic"
        '
        'cbo_Templates
        '
        Me.cbo_Templates.Name = "cbo_Templates"
        Me.cbo_Templates.Size = New System.Drawing.Size(121, 27)
        Me.cbo_Templates.ToolTipText = "Choose Template"
        '
        'TA_REPORT
        '
        Me.TA_REPORT.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TA_REPORT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TA_REPORT.Image = CType(resources.GetObject("TA_REPORT.Image"), System.Drawing.Image)
        Me.TA_REPORT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TA_REPORT.Name = "TA_REPORT"
        Me.TA_REPORT.Size = New System.Drawing.Size(24, 24)
        Me.TA_REPORT.Text = "ToolStripButton3"
        Me.TA_REPORT.ToolTipText = "TA Inform"
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX11.FormattingEnabled = True
        Me.ComboDORVANEX11.Location = New System.Drawing.Point(135, 309)
        Me.ComboDORVANEX11.LookUp = "Evaluacion"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Size = New System.Drawing.Size(130, 21)
        Me.ComboDORVANEX11.TabIndex = 607
        Me.ComboDORVANEX11.Tag = "CST_MERCH_RATE"
        '
        'cboPrecios
        '
        Me.cboPrecios.BackColor = System.Drawing.Color.Orange
        Me.cboPrecios.FormattingEnabled = True
        Me.cboPrecios.Location = New System.Drawing.Point(135, 287)
        Me.cboPrecios.LookUp = "CST_PRICE"
        Me.cboPrecios.Name = "cboPrecios"
        Me.cboPrecios.Size = New System.Drawing.Size(130, 21)
        Me.cboPrecios.TabIndex = 606
        Me.cboPrecios.Tag = "CST_PRICE_RATE"
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(350, 141)
        Me.ComboDORVANEX4.LookUp = ""
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX4.TabIndex = 519
        Me.ComboDORVANEX4.Tag = "P4_CI_CURVE"
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(350, 117)
        Me.ComboDORVANEX3.LookUp = ""
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(110, 21)
        Me.ComboDORVANEX3.TabIndex = 518
        Me.ComboDORVANEX3.Tag = "P3_CI_CURVE"
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(350, 93)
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
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView1.Location = New System.Drawing.Point(0, 567)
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
        Me.DataGridView1.Size = New System.Drawing.Size(854, 38)
        Me.DataGridView1.TabIndex = 428
        '
        'txtNAme
        '
        Me.txtNAme.Location = New System.Drawing.Point(194, 19)
        Me.txtNAme.Name = "txtNAme"
        Me.txtNAme.Size = New System.Drawing.Size(278, 20)
        Me.txtNAme.TabIndex = 3
        Me.txtNAme.Tag = "OUTL_NAME"
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.panel2.Controls.Add(Me.Create_TAC)
        Me.panel2.Controls.Add(Me.Btn_Ancillarries)
        Me.panel2.Controls.Add(Me.Btn_C_STORE)
        Me.panel2.Controls.Add(Me.BTN_LAYOUT)
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.panel2.Location = New System.Drawing.Point(0, 0)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(72, 567)
        Me.panel2.TabIndex = 443
        '
        'Create_TAC
        '
        Me.Create_TAC.Location = New System.Drawing.Point(0, 318)
        Me.Create_TAC.Name = "Create_TAC"
        Me.Create_TAC.Size = New System.Drawing.Size(63, 37)
        Me.Create_TAC.TabIndex = 10
        Me.Create_TAC.Text = "Create Tactic"
        Me.Create_TAC.UseVisualStyleBackColor = True
        '
        'Btn_Ancillarries
        '
        Me.Btn_Ancillarries.Location = New System.Drawing.Point(2, 265)
        Me.Btn_Ancillarries.Name = "Btn_Ancillarries"
        Me.Btn_Ancillarries.Size = New System.Drawing.Size(63, 22)
        Me.Btn_Ancillarries.TabIndex = 9
        Me.Btn_Ancillarries.Text = "Ancillaries"
        Me.Btn_Ancillarries.UseVisualStyleBackColor = True
        '
        'Btn_C_STORE
        '
        Me.Btn_C_STORE.Location = New System.Drawing.Point(2, 181)
        Me.Btn_C_STORE.Name = "Btn_C_STORE"
        Me.Btn_C_STORE.Size = New System.Drawing.Size(63, 22)
        Me.Btn_C_STORE.TabIndex = 8
        Me.Btn_C_STORE.Text = "C-Store"
        Me.Btn_C_STORE.UseVisualStyleBackColor = True
        '
        'BTN_LAYOUT
        '
        Me.BTN_LAYOUT.Location = New System.Drawing.Point(2, 99)
        Me.BTN_LAYOUT.Name = "BTN_LAYOUT"
        Me.BTN_LAYOUT.Size = New System.Drawing.Size(63, 22)
        Me.BTN_LAYOUT.TabIndex = 7
        Me.BTN_LAYOUT.Text = "Forecourt"
        Me.BTN_LAYOUT.UseVisualStyleBackColor = True
        '
        'LeftTopPanel
        '
        Me.LeftTopPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.LeftTopPanel.Controls.Add(Me.PictureBox5)
        Me.LeftTopPanel.Controls.Add(Me.PictureBox4)
        Me.LeftTopPanel.Controls.Add(Me.MenuStrip1)
        Me.LeftTopPanel.Controls.Add(Me.PictureBox3)
        Me.LeftTopPanel.Location = New System.Drawing.Point(2, 0)
        Me.LeftTopPanel.Name = "LeftTopPanel"
        Me.LeftTopPanel.Size = New System.Drawing.Size(850, 44)
        Me.LeftTopPanel.TabIndex = 444
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.Image = My.Resources.Resources.icons8_minimize_window_24
        Me.PictureBox5.Location = New System.Drawing.Point(775, 12)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(27, 21)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 444
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Image = My.Resources.Resources.icons8_close_window_24
        Me.PictureBox4.Location = New System.Drawing.Point(808, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(27, 21)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 443
        Me.PictureBox4.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.tsbPhoto, Me.ToolStripButton1, Me.TS_STREETVIEW, Me.InfoToolStripMenuItem, Me.TS_cbo_TAC_TYPE, Me.FileToolStripMenuItem, Me.TS_btn_Next, Me.TS_BTN_Previous, Me.TS_OUTL_ID, Me.TS_btn_Find_OUTL})
        Me.MenuStrip1.Location = New System.Drawing.Point(138, 5)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(503, 31)
        Me.MenuStrip1.TabIndex = 425
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(24, 24)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(24, 24)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'tsbPhoto
        '
        Me.tsbPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsbPhoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPhoto.Image = My.Resources.Resources.camara
        Me.tsbPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Size = New System.Drawing.Size(24, 24)
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(35, 24)
        Me.ToolStripButton1.Text = "Map"
        Me.ToolStripButton1.ToolTipText = "Photo"
        '
        'TS_STREETVIEW
        '
        Me.TS_STREETVIEW.BackgroundImage = CType(resources.GetObject("TS_STREETVIEW.BackgroundImage"), System.Drawing.Image)
        Me.TS_STREETVIEW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_STREETVIEW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_STREETVIEW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_STREETVIEW.Name = "TS_STREETVIEW"
        Me.TS_STREETVIEW.Size = New System.Drawing.Size(23, 24)
        Me.TS_STREETVIEW.Text = "Photo"
        Me.TS_STREETVIEW.ToolTipText = "Photo"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = CType(resources.GetObject("InfoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(32, 27)
        Me.InfoToolStripMenuItem.ToolTipText = "Get Info"
        '
        'TS_cbo_TAC_TYPE
        '
        Me.TS_cbo_TAC_TYPE.Items.AddRange(New Object() {"Browse", "Alter", "New Build", "Close"})
        Me.TS_cbo_TAC_TYPE.Name = "TS_cbo_TAC_TYPE"
        Me.TS_cbo_TAC_TYPE.Size = New System.Drawing.Size(121, 27)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 27)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        '
        'TS_btn_Next
        '
        Me.TS_btn_Next.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Next.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Next.Image = My.Resources.Resources.RightArrow
        Me.TS_btn_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Next.Name = "TS_btn_Next"
        Me.TS_btn_Next.Size = New System.Drawing.Size(24, 24)
        Me.TS_btn_Next.Text = "Photo"
        Me.TS_btn_Next.ToolTipText = "Photo"
        '
        'TS_BTN_Previous
        '
        Me.TS_BTN_Previous.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_BTN_Previous.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_BTN_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_Previous.Image = My.Resources.Resources.images
        Me.TS_BTN_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_Previous.Name = "TS_BTN_Previous"
        Me.TS_BTN_Previous.Size = New System.Drawing.Size(24, 24)
        Me.TS_BTN_Previous.Text = "Previous"
        Me.TS_BTN_Previous.ToolTipText = "Photo"
        '
        'TS_OUTL_ID
        '
        Me.TS_OUTL_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.TS_OUTL_ID.Name = "TS_OUTL_ID"
        Me.TS_OUTL_ID.Size = New System.Drawing.Size(100, 27)
        '
        'TS_btn_Find_OUTL
        '
        Me.TS_btn_Find_OUTL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_btn_Find_OUTL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Find_OUTL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Find_OUTL.Name = "TS_btn_Find_OUTL"
        Me.TS_btn_Find_OUTL.Size = New System.Drawing.Size(23, 24)
        Me.TS_btn_Find_OUTL.Text = "Photo"
        Me.TS_btn_Find_OUTL.ToolTipText = "Photo"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.DORVANEX_transp
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Image = My.Resources.Resources.Planner
        Me.PictureBox3.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(72, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'frmNewLAGAS_
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        cptImgActualizacion.Location = New System.Drawing.Point(0, 0)
        cptImgActualizacion.Name = "CaptionImage1"
        cptImgActualizacion.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(cptImgActualizacion)
        Me.ClientSize = New System.Drawing.Size(854, 605)
        Me.Controls.Add(Me.LeftTopPanel)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Btn_CSTORE)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(854, 605)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(794, 605)
        Me.Name = "frmNewLAGAS_"
        Me.ShowMaximizeBox = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Retail Outlet Form"
        Me.Btn_CSTORE.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        Me.LeftTopPanel.ResumeLayout(False)
        Me.LeftTopPanel.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
