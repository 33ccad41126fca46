Partial Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(63, 22)
        Me.RadioButtonDORVANEX67.TabIndex = 480
        Me.RadioButtonDORVANEX67.TabStop = True
        Me.RadioButtonDORVANEX67.Tag = "2"
        Me.RadioButtonDORVANEX67.Text = "41-80"
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX81
        '
        Me.RadioButtonDORVANEX81.AutoSize = True
        Me.RadioButtonDORVANEX81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX81.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX81.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX81.Location = New System.Drawing.Point(7, 51)
        Me.RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        Me.RadioButtonDORVANEX81.Size = New System.Drawing.Size(55, 22)
        Me.RadioButtonDORVANEX81.TabIndex = 479
        Me.RadioButtonDORVANEX81.TabStop = True
        Me.RadioButtonDORVANEX81.Tag = "1"
        Me.RadioButtonDORVANEX81.Text = "< 40"
        Me.RadioButtonDORVANEX81.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX82
        '
        Me.RadioButtonDORVANEX82.AutoSize = True
        Me.RadioButtonDORVANEX82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonDORVANEX82.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX82.Location = New System.Drawing.Point(7, 18)
        Me.RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        Me.RadioButtonDORVANEX82.Size = New System.Drawing.Size(71, 24)
        Me.RadioButtonDORVANEX82.TabIndex = 478
        Me.RadioButtonDORVANEX82.TabStop = True
        Me.RadioButtonDORVANEX82.Tag = "0"
        Me.RadioButtonDORVANEX82.Text = "<N/A>"
        Me.RadioButtonDORVANEX82.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(565, 66)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(177, 19)
        Me.Label40.TabIndex = 640
        Me.Label40.Text = "0        1         2         3         4        5"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(552, 317)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(49, 29)
        Me.TextBox27.TabIndex = 598
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(402, 318)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(147, 26)
        Me.Label50.TabIndex = 599
        Me.Label50.Text = "Estacionamientos"
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(548, 353)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 30)
        Me.Label53.TabIndex = 604
        Me.Label53.Text = "Cajas"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX96)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX88)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX91)
        Me.GroupBox20.Controls.Add(Me.RadioButtonDORVANEX92)
        Me.GroupBox20.Location = New System.Drawing.Point(615, 572)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(136, 92)
        Me.GroupBox20.TabIndex = 635
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Tag = "#CST_COFFEE"
        Me.GroupBox20.Text = "Café"
        '
        'RadioButtonDORVANEX96
        '
        Me.RadioButtonDORVANEX96.AutoSize = True
        Me.RadioButtonDORVANEX96.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX96.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX96.Location = New System.Drawing.Point(56, 18)
        Me.RadioButtonDORVANEX96.Name = "RadioButtonDORVANEX96"
        Me.RadioButtonDORVANEX96.Size = New System.Drawing.Size(49, 20)
        Me.RadioButtonDORVANEX96.TabIndex = 6
        Me.RadioButtonDORVANEX96.TabStop = True
        Me.RadioButtonDORVANEX96.Tag = "0"
        Me.RadioButtonDORVANEX96.Text = "N/A"
        Me.RadioButtonDORVANEX96.UseVisualStyleBackColor = False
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
        'RadioButtonDORVANEX91
        '
        Me.RadioButtonDORVANEX91.AutoSize = True
        Me.RadioButtonDORVANEX91.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX91.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX91.Location = New System.Drawing.Point(56, 70)
        Me.RadioButtonDORVANEX91.Name = "RadioButtonDORVANEX91"
        Me.RadioButtonDORVANEX91.Size = New System.Drawing.Size(68, 20)
        Me.RadioButtonDORVANEX91.TabIndex = 2
        Me.RadioButtonDORVANEX91.TabStop = True
        Me.RadioButtonDORVANEX91.Tag = "2"
        Me.RadioButtonDORVANEX91.Text = "Barista"
        Me.RadioButtonDORVANEX91.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX92
        '
        Me.RadioButtonDORVANEX92.AutoSize = True
        Me.RadioButtonDORVANEX92.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX92.BCGfield = "CST_COFFEE"
        Me.RadioButtonDORVANEX92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX92.Location = New System.Drawing.Point(56, 42)
        Me.RadioButtonDORVANEX92.Name = "RadioButtonDORVANEX92"
        Me.RadioButtonDORVANEX92.Size = New System.Drawing.Size(71, 20)
        Me.RadioButtonDORVANEX92.TabIndex = 1
        Me.RadioButtonDORVANEX92.TabStop = True
        Me.RadioButtonDORVANEX92.Tag = "1"
        Me.RadioButtonDORVANEX92.Text = "Clásico"
        Me.RadioButtonDORVANEX92.UseVisualStyleBackColor = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX95)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX83)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX84)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX85)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX86)
        Me.GroupBox19.Controls.Add(Me.RadioButtonDORVANEX87)
        Me.GroupBox19.Location = New System.Drawing.Point(563, 189)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(179, 47)
        Me.GroupBox19.TabIndex = 634
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Tag = "#CST_INSIDE_APPEARANCE"
        Me.GroupBox19.Text = "Apariencia"
        '
        'RadioButtonDORVANEX95
        '
        Me.RadioButtonDORVANEX95.AutoSize = True
        Me.RadioButtonDORVANEX95.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX95.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX95.Location = New System.Drawing.Point(3, 28)
        Me.RadioButtonDORVANEX95.Name = "RadioButtonDORVANEX95"
        Me.RadioButtonDORVANEX95.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX95.TabIndex = 6
        Me.RadioButtonDORVANEX95.TabStop = True
        Me.RadioButtonDORVANEX95.Tag = "0"
        Me.RadioButtonDORVANEX95.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX83
        '
        Me.RadioButtonDORVANEX83.AutoSize = True
        Me.RadioButtonDORVANEX83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX83.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX83.Location = New System.Drawing.Point(163, 28)
        Me.RadioButtonDORVANEX83.Name = "RadioButtonDORVANEX83"
        Me.RadioButtonDORVANEX83.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX83.TabIndex = 5
        Me.RadioButtonDORVANEX83.TabStop = True
        Me.RadioButtonDORVANEX83.Tag = "5"
        Me.RadioButtonDORVANEX83.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX84
        '
        Me.RadioButtonDORVANEX84.AutoSize = True
        Me.RadioButtonDORVANEX84.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX84.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX84.Location = New System.Drawing.Point(131, 28)
        Me.RadioButtonDORVANEX84.Name = "RadioButtonDORVANEX84"
        Me.RadioButtonDORVANEX84.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX84.TabIndex = 4
        Me.RadioButtonDORVANEX84.TabStop = True
        Me.RadioButtonDORVANEX84.Tag = "4"
        Me.RadioButtonDORVANEX84.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX85
        '
        Me.RadioButtonDORVANEX85.AutoSize = True
        Me.RadioButtonDORVANEX85.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX85.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX85.Location = New System.Drawing.Point(99, 28)
        Me.RadioButtonDORVANEX85.Name = "RadioButtonDORVANEX85"
        Me.RadioButtonDORVANEX85.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX85.TabIndex = 3
        Me.RadioButtonDORVANEX85.TabStop = True
        Me.RadioButtonDORVANEX85.Tag = "3"
        Me.RadioButtonDORVANEX85.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX86
        '
        Me.RadioButtonDORVANEX86.AutoSize = True
        Me.RadioButtonDORVANEX86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX86.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX86.Location = New System.Drawing.Point(67, 28)
        Me.RadioButtonDORVANEX86.Name = "RadioButtonDORVANEX86"
        Me.RadioButtonDORVANEX86.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX86.TabIndex = 2
        Me.RadioButtonDORVANEX86.TabStop = True
        Me.RadioButtonDORVANEX86.Tag = "2"
        Me.RadioButtonDORVANEX86.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX87
        '
        Me.RadioButtonDORVANEX87.AutoSize = True
        Me.RadioButtonDORVANEX87.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButtonDORVANEX87.BCGfield = "CST_INSIDE_APPEARANCE"
        Me.RadioButtonDORVANEX87.Location = New System.Drawing.Point(35, 28)
        Me.RadioButtonDORVANEX87.Name = "RadioButtonDORVANEX87"
        Me.RadioButtonDORVANEX87.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX87.TabIndex = 1
        Me.RadioButtonDORVANEX87.TabStop = True
        Me.RadioButtonDORVANEX87.Tag = "1"
        Me.RadioButtonDORVANEX87.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX94)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX23)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX24)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX25)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX53)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX54)
        Me.GroupBox16.Location = New System.Drawing.Point(563, 85)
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
        Me.RadioButtonDORVANEX94.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX94.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX94.Location = New System.Drawing.Point(3, 28)
        Me.RadioButtonDORVANEX94.Name = "RadioButtonDORVANEX94"
        Me.RadioButtonDORVANEX94.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX94.TabIndex = 6
        Me.RadioButtonDORVANEX94.TabStop = True
        Me.RadioButtonDORVANEX94.Tag = "0"
        Me.RadioButtonDORVANEX94.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX23
        '
        Me.RadioButtonDORVANEX23.AutoSize = True
        Me.RadioButtonDORVANEX23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX23.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX23.Location = New System.Drawing.Point(158, 27)
        Me.RadioButtonDORVANEX23.Name = "RadioButtonDORVANEX23"
        Me.RadioButtonDORVANEX23.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX23.TabIndex = 5
        Me.RadioButtonDORVANEX23.TabStop = True
        Me.RadioButtonDORVANEX23.Tag = "5"
        Me.RadioButtonDORVANEX23.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX24
        '
        Me.RadioButtonDORVANEX24.AutoSize = True
        Me.RadioButtonDORVANEX24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX24.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX24.Location = New System.Drawing.Point(127, 28)
        Me.RadioButtonDORVANEX24.Name = "RadioButtonDORVANEX24"
        Me.RadioButtonDORVANEX24.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX24.TabIndex = 4
        Me.RadioButtonDORVANEX24.TabStop = True
        Me.RadioButtonDORVANEX24.Tag = "4"
        Me.RadioButtonDORVANEX24.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX25
        '
        Me.RadioButtonDORVANEX25.AutoSize = True
        Me.RadioButtonDORVANEX25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX25.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX25.Location = New System.Drawing.Point(96, 28)
        Me.RadioButtonDORVANEX25.Name = "RadioButtonDORVANEX25"
        Me.RadioButtonDORVANEX25.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX25.TabIndex = 3
        Me.RadioButtonDORVANEX25.TabStop = True
        Me.RadioButtonDORVANEX25.Tag = "3"
        Me.RadioButtonDORVANEX25.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX53
        '
        Me.RadioButtonDORVANEX53.AutoSize = True
        Me.RadioButtonDORVANEX53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX53.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX53.Location = New System.Drawing.Point(65, 28)
        Me.RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        Me.RadioButtonDORVANEX53.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX53.TabIndex = 2
        Me.RadioButtonDORVANEX53.TabStop = True
        Me.RadioButtonDORVANEX53.Tag = "2"
        Me.RadioButtonDORVANEX53.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX54
        '
        Me.RadioButtonDORVANEX54.AutoSize = True
        Me.RadioButtonDORVANEX54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonDORVANEX54.BCGfield = "CST_PRICE_RATE"
        Me.RadioButtonDORVANEX54.Location = New System.Drawing.Point(34, 28)
        Me.RadioButtonDORVANEX54.Name = "RadioButtonDORVANEX54"
        Me.RadioButtonDORVANEX54.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX54.TabIndex = 1
        Me.RadioButtonDORVANEX54.TabStop = True
        Me.RadioButtonDORVANEX54.Tag = "1"
        Me.RadioButtonDORVANEX54.UseVisualStyleBackColor = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX93)
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX55)
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX56)
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX57)
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX62)
        Me.GroupBox17.Controls.Add(Me.RadioButtonDORVANEX63)
        Me.GroupBox17.Location = New System.Drawing.Point(563, 140)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(179, 46)
        Me.GroupBox17.TabIndex = 633
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Tag = "#CST_MERCH_RATE"
        Me.GroupBox17.Text = "Vari. de SKU's"
        '
        'RadioButtonDORVANEX93
        '
        Me.RadioButtonDORVANEX93.AutoSize = True
        Me.RadioButtonDORVANEX93.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX93.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX93.Location = New System.Drawing.Point(6, 29)
        Me.RadioButtonDORVANEX93.Name = "RadioButtonDORVANEX93"
        Me.RadioButtonDORVANEX93.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX93.TabIndex = 6
        Me.RadioButtonDORVANEX93.TabStop = True
        Me.RadioButtonDORVANEX93.Tag = "0"
        Me.RadioButtonDORVANEX93.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX55
        '
        Me.RadioButtonDORVANEX55.AutoSize = True
        Me.RadioButtonDORVANEX55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX55.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX55.Location = New System.Drawing.Point(156, 29)
        Me.RadioButtonDORVANEX55.Name = "RadioButtonDORVANEX55"
        Me.RadioButtonDORVANEX55.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX55.TabIndex = 5
        Me.RadioButtonDORVANEX55.TabStop = True
        Me.RadioButtonDORVANEX55.Tag = "5"
        Me.RadioButtonDORVANEX55.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX56
        '
        Me.RadioButtonDORVANEX56.AutoSize = True
        Me.RadioButtonDORVANEX56.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX56.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX56.Location = New System.Drawing.Point(126, 29)
        Me.RadioButtonDORVANEX56.Name = "RadioButtonDORVANEX56"
        Me.RadioButtonDORVANEX56.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX56.TabIndex = 4
        Me.RadioButtonDORVANEX56.TabStop = True
        Me.RadioButtonDORVANEX56.Tag = "4"
        Me.RadioButtonDORVANEX56.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX57
        '
        Me.RadioButtonDORVANEX57.AutoSize = True
        Me.RadioButtonDORVANEX57.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX57.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX57.Location = New System.Drawing.Point(96, 29)
        Me.RadioButtonDORVANEX57.Name = "RadioButtonDORVANEX57"
        Me.RadioButtonDORVANEX57.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX57.TabIndex = 3
        Me.RadioButtonDORVANEX57.TabStop = True
        Me.RadioButtonDORVANEX57.Tag = "3"
        Me.RadioButtonDORVANEX57.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX62
        '
        Me.RadioButtonDORVANEX62.AutoSize = True
        Me.RadioButtonDORVANEX62.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX62.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX62.Location = New System.Drawing.Point(66, 29)
        Me.RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        Me.RadioButtonDORVANEX62.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX62.TabIndex = 2
        Me.RadioButtonDORVANEX62.TabStop = True
        Me.RadioButtonDORVANEX62.Tag = "2"
        Me.RadioButtonDORVANEX62.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX63
        '
        Me.RadioButtonDORVANEX63.AutoSize = True
        Me.RadioButtonDORVANEX63.BackColor = System.Drawing.Color.LightSkyBlue
        Me.RadioButtonDORVANEX63.BCGfield = "CST_MERCH_RATE"
        Me.RadioButtonDORVANEX63.Location = New System.Drawing.Point(36, 29)
        Me.RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        Me.RadioButtonDORVANEX63.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX63.TabIndex = 1
        Me.RadioButtonDORVANEX63.TabStop = True
        Me.RadioButtonDORVANEX63.Tag = "1"
        Me.RadioButtonDORVANEX63.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gainsboro
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(0, 286)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(245, 26)
        Me.Label25.TabIndex = 486
        Me.Label25.Text = "Cadenas de C. Rápida (QSR)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX73)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX74)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX75)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 28)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(254, 32)
        Me.GroupBox13.TabIndex = 629
        Me.GroupBox13.TabStop = False
        '
        'RadioButtonDORVANEX73
        '
        Me.RadioButtonDORVANEX73.AutoSize = True
        Me.RadioButtonDORVANEX73.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX73.Location = New System.Drawing.Point(177, 5)
        Me.RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        Me.RadioButtonDORVANEX73.Size = New System.Drawing.Size(83, 28)
        Me.RadioButtonDORVANEX73.TabIndex = 480
        Me.RadioButtonDORVANEX73.TabStop = True
        Me.RadioButtonDORVANEX73.Tag = "2"
        Me.RadioButtonDORVANEX73.Text = "Autom"
        Me.RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX74
        '
        Me.RadioButtonDORVANEX74.AutoSize = True
        Me.RadioButtonDORVANEX74.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX74.Location = New System.Drawing.Point(76, 5)
        Me.RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        Me.RadioButtonDORVANEX74.Size = New System.Drawing.Size(90, 28)
        Me.RadioButtonDORVANEX74.TabIndex = 479
        Me.RadioButtonDORVANEX74.TabStop = True
        Me.RadioButtonDORVANEX74.Tag = "1"
        Me.RadioButtonDORVANEX74.Text = "Manual"
        Me.RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX75
        '
        Me.RadioButtonDORVANEX75.AutoSize = True
        Me.RadioButtonDORVANEX75.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX75.Location = New System.Drawing.Point(3, 5)
        Me.RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        Me.RadioButtonDORVANEX75.Size = New System.Drawing.Size(60, 28)
        Me.RadioButtonDORVANEX75.TabIndex = 478
        Me.RadioButtonDORVANEX75.TabStop = True
        Me.RadioButtonDORVANEX75.Tag = "0"
        Me.RadioButtonDORVANEX75.Text = "N/A"
        Me.RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(620, 458)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox12.TabIndex = 625
        Me.CheckBox12.Tag = "CST_CIGARRETES"
        Me.CheckBox12.Text = "Cigarrillos"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox51.Location = New System.Drawing.Point(404, 65)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(137, 24)
        Me.CheckBox51.TabIndex = 624
        Me.CheckBox51.Tag = "P3_OFFR_ANS"
        Me.CheckBox51.Text = "En Operación"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(470, 32)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(266, 32)
        Me.cboCVSBrand.TabIndex = 623
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(403, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(346, 26)
        Me.Label51.TabIndex = 600
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Location = New System.Drawing.Point(486, 131)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(38, 29)
        Me.TextBox55.TabIndex = 621
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Location = New System.Drawing.Point(488, 385)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(42, 29)
        Me.TextBox86.TabIndex = 619
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Location = New System.Drawing.Point(414, 385)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(42, 29)
        Me.TextBox34.TabIndex = 601
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Location = New System.Drawing.Point(562, 385)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(42, 29)
        Me.TextBox56.TabIndex = 603
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.GhostWhite
        Me.TextBox67.Location = New System.Drawing.Point(477, 94)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(83, 29)
        Me.TextBox67.TabIndex = 616
        Me.TextBox67.Tag = "#P3_VOL"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox73.Location = New System.Drawing.Point(353, 32)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(42, 29)
        Me.TextBox73.TabIndex = 520
        Me.TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox70.Location = New System.Drawing.Point(357, 71)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(38, 29)
        Me.TextBox70.TabIndex = 507
        Me.TextBox70.Tag = "#OIL_CHANGE_VOL"
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox62
        '
        Me.TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(91, 315)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(155, 24)
        Me.TextBox62.TabIndex = 489
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox69.Location = New System.Drawing.Point(210, 64)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(47, 29)
        Me.TextBox69.TabIndex = 505
        Me.TextBox69.Tag = "#WSH_VOL"
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox68.Location = New System.Drawing.Point(77, 353)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(47, 29)
        Me.TextBox68.TabIndex = 503
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(216, 353)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(27, 29)
        Me.TextBox64.TabIndex = 501
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox61.Location = New System.Drawing.Point(93, 65)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(35, 29)
        Me.TextBox61.TabIndex = 479
        Me.TextBox61.Tag = "#WSH_BAYS"
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(1, 695)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(768, 86)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "COMMENTS"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(402, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 26)
        Me.Label11.TabIndex = 595
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(479, 353)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(66, 30)
        Me.Label66.TabIndex = 620
        Me.Label66.Text = "#Sillas"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(399, 131)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(81, 29)
        Me.Label92.TabIndex = 622
        Me.Label92.Text = "Horas Abier"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(614, 317)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(140, 26)
        Me.Label85.TabIndex = 618
        Me.Label85.Text = "Productos"
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(403, 353)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(73, 30)
        Me.Label52.TabIndex = 602
        Me.Label52.Text = "Puertas Neveras"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(620, 430)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox9.TabIndex = 607
        Me.CheckBox9.Tag = "CST_BAKERY"
        Me.CheckBox9.Text = "Bakery      "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(409, 490)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(195, 24)
        Me.CheckBox13.TabIndex = 608
        Me.CheckBox13.Tag = "CST_FF_MODULE"
        Me.CheckBox13.Text = "Modulo C. Rápidas"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(620, 346)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(134, 24)
        Me.CheckBox14.TabIndex = 609
        Me.CheckBox14.Tag = "CST_HOT_DRINKS"
        Me.CheckBox14.Text = "Bebid. Caliente"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(401, 94)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(74, 26)
        Me.Label71.TabIndex = 617
        Me.Label71.Text = "Ventas"
        '
        'CheckBox59
        '
        Me.CheckBox59.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox59.Location = New System.Drawing.Point(253, 539)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox59.TabIndex = 528
        Me.CheckBox59.Tag = "SERV_FARMACY"
        Me.CheckBox59.Text = "Farmacia"
        Me.CheckBox59.UseVisualStyleBackColor = False
        '
        'CheckBox58
        '
        Me.CheckBox58.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox58.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(253, 502)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox58.TabIndex = 527
        Me.CheckBox58.Tag = "SERV_PARQUEO_MULAS"
        Me.CheckBox58.Text = "Estac. Camion"
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'CheckBox53
        '
        Me.CheckBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox53.Location = New System.Drawing.Point(253, 428)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox53.TabIndex = 526
        Me.CheckBox53.Tag = "SERV_AUTO_REPAIR_BAYS"
        Me.CheckBox53.Text = "Mecanica"
        Me.CheckBox53.UseVisualStyleBackColor = False
        '
        'CheckBox52
        '
        Me.CheckBox52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(52, 250)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(121, 24)
        Me.CheckBox52.TabIndex = 525
        Me.CheckBox52.Tag = "WSH_AUTOSERVICE"
        Me.CheckBox52.Text = "Autoservicio"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(23, 176)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox44.TabIndex = 524
        Me.CheckBox44.Tag = "WSH_TRUCKS"
        Me.CheckBox44.Text = "Camiones"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(253, 354)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox43.TabIndex = 523
        Me.CheckBox43.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox43.Text = "Desc. Cheque"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(143, 140)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(106, 24)
        Me.CheckBox41.TabIndex = 522
        Me.CheckBox41.Tag = "WSH_BRUSHLESS"
        Me.CheckBox41.Text = "Autom. s/Cepillo"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(23, 216)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox42.TabIndex = 521
        Me.CheckBox42.Tag = "WSH_DRYER"
        Me.CheckBox42.Text = "Secado Autom."
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(253, 176)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox30.TabIndex = 519
        Me.CheckBox30.Tag = "SERV_RESTAURANT"
        Me.CheckBox30.Text = "Restaurante"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(253, 280)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox29.TabIndex = 518
        Me.CheckBox29.Tag = "SERV_LUNCH_BAR"
        Me.CheckBox29.Text = "Café/Bar"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        Me.CheckBox28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(253, 391)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox28.TabIndex = 517
        Me.CheckBox28.Tag = "SERV_TBA"
        Me.CheckBox28.Text = "Llanta/Bat/Acc"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        Me.CheckBox27.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(253, 250)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox27.TabIndex = 516
        Me.CheckBox27.Tag = "SERV_TIRE_REPAIR"
        Me.CheckBox27.Text = "Rep. Llantas"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Gainsboro
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(261, 3)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(136, 26)
        Me.Label79.TabIndex = 510
        Me.Label79.Text = "Cambio Aceite"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(261, 105)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(133, 24)
        Me.CheckBox26.TabIndex = 515
        Me.CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        Me.CheckBox26.Text = "Camiones"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(253, 465)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox25.TabIndex = 514
        Me.CheckBox25.Tag = "SERV_HOTEL"
        Me.CheckBox25.Text = "Hotel"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(261, 34)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(86, 26)
        Me.Label77.TabIndex = 509
        Me.Label77.Text = "Lugares"
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(253, 317)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox23.TabIndex = 513
        Me.CheckBox23.Tag = "SERV_ATM"
        Me.CheckBox23.Text = "Cajero Autom"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'CheckBox22
        '
        Me.CheckBox22.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(253, 213)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(145, 24)
        Me.CheckBox22.TabIndex = 512
        Me.CheckBox22.Tag = "SERV_KIOSK"
        Me.CheckBox22.Text = "Kiosko  "
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Gainsboro
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(257, 147)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(139, 22)
        Me.Label42.TabIndex = 511
        Me.Label42.Text = "Otros Servic."
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(261, 71)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(96, 26)
        Me.Label74.TabIndex = 508
        Me.Label74.Text = "#Camb/M"
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(17, 425)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox32.TabIndex = 491
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(17, 462)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox33.TabIndex = 492
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(134, 65)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(75, 26)
        Me.Label73.TabIndex = 506
        Me.Label73.Text = "# Lav/m"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(17, 495)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox34.TabIndex = 493
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(144, 425)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox35.TabIndex = 494
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(5, 353)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 26)
        Me.Label72.TabIndex = 504
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas"
        '
        'CheckBox36
        '
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(144, 459)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox36.TabIndex = 495
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburger"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(2, 315)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(88, 26)
        Me.Label63.TabIndex = 487
        Me.Label63.Text = "Cadena 1"
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(144, 496)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox37.TabIndex = 496
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(144, 529)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox38.TabIndex = 497
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(8, 66)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(82, 26)
        Me.Label60.TabIndex = 484
        Me.Label60.Text = "Lugares"
        '
        'CheckBox39
        '
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(144, 563)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox39.TabIndex = 498
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(22, 100)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(105, 24)
        Me.CheckBox31.TabIndex = 483
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "A Mano"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(144, 599)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox40.TabIndex = 499
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(143, 176)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(106, 24)
        Me.CheckBox17.TabIndex = 482
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Autom. Cepillo"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(4, 391)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(241, 26)
        Me.Label65.TabIndex = 500
        Me.Label65.Text = "Tipo de Comidas/QSR"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox16
        '
        Me.CheckBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(23, 141)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(99, 24)
        Me.CheckBox16.TabIndex = 481
        Me.CheckBox16.Tag = "WSH_UNDERBODY"
        Me.CheckBox16.Text = "Chasis"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Gainsboro
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(3, 3)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(254, 26)
        Me.Label59.TabIndex = 477
        Me.Label59.Text = "Lavado"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(143, 100)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(106, 24)
        Me.CheckBox10.TabIndex = 480
        Me.CheckBox10.Tag = "WSH_WAX"
        Me.CheckBox10.Text = "Cera"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(129, 353)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(82, 26)
        Me.Label67.TabIndex = 502
        Me.Label67.Text = "# Sillas"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Gainsboro
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(3, 668)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(768, 22)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboDORVANEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.ItemHeight = 20
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(564, 281)
        Me.ComboDORVANEX1.LookUp = "Pedestrian_RATE"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
    End Sub

End Class
