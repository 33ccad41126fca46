Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.RadioButtonDORVANEX29.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX29.Location = New System.Drawing.Point(10, 92)
        Me.RadioButtonDORVANEX29.Name = "RadioButtonDORVANEX29"
        Me.RadioButtonDORVANEX29.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX29.TabIndex = 481
        Me.RadioButtonDORVANEX29.TabStop = True
        Me.RadioButtonDORVANEX29.Tag = "4"
        Me.RadioButtonDORVANEX29.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX33
        '
        Me.RadioButtonDORVANEX33.AutoSize = True
        Me.RadioButtonDORVANEX33.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX33.Location = New System.Drawing.Point(10, 67)
        Me.RadioButtonDORVANEX33.Name = "RadioButtonDORVANEX33"
        Me.RadioButtonDORVANEX33.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX33.TabIndex = 480
        Me.RadioButtonDORVANEX33.TabStop = True
        Me.RadioButtonDORVANEX33.Tag = "3"
        Me.RadioButtonDORVANEX33.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX34
        '
        Me.RadioButtonDORVANEX34.AutoSize = True
        Me.RadioButtonDORVANEX34.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX34.Location = New System.Drawing.Point(10, 42)
        Me.RadioButtonDORVANEX34.Name = "RadioButtonDORVANEX34"
        Me.RadioButtonDORVANEX34.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX34.TabIndex = 479
        Me.RadioButtonDORVANEX34.TabStop = True
        Me.RadioButtonDORVANEX34.Tag = "2"
        Me.RadioButtonDORVANEX34.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX35
        '
        Me.RadioButtonDORVANEX35.AutoSize = True
        Me.RadioButtonDORVANEX35.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX35.Location = New System.Drawing.Point(10, 14)
        Me.RadioButtonDORVANEX35.Name = "RadioButtonDORVANEX35"
        Me.RadioButtonDORVANEX35.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX35.TabIndex = 478
        Me.RadioButtonDORVANEX35.TabStop = True
        Me.RadioButtonDORVANEX35.Tag = "1"
        Me.RadioButtonDORVANEX35.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(54, 131)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 20)
        Me.Label18.TabIndex = 871
        Me.Label18.Text = "21-25M"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(54, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 20)
        Me.Label17.TabIndex = 870
        Me.Label17.Text = "16-20M"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(54, 157)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 20)
        Me.Label46.TabIndex = 872
        Me.Label46.Text = "26-30M"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(54, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 20)
        Me.Label16.TabIndex = 869
        Me.Label16.Text = "11-15M"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(54, 183)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(63, 20)
        Me.Label47.TabIndex = 873
        Me.Label47.Text = "31-40M"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(57, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 20)
        Me.Label10.TabIndex = 868
        Me.Label10.Text = "< 10 M"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(54, 207)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(63, 20)
        Me.Label56.TabIndex = 874
        Me.Label56.Text = "41-50M"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX110)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX108)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX107)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX106)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX42)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX36)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX37)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX38)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX39)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX40)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX41)
        Me.GroupBox7.Location = New System.Drawing.Point(126, 41)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(32, 308)
        Me.GroupBox7.TabIndex = 867
        Me.GroupBox7.TabStop = False
        '
        'RadioButtonDORVANEX110
        '
        Me.RadioButtonDORVANEX110.AutoSize = True
        Me.RadioButtonDORVANEX110.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX110.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX110.Location = New System.Drawing.Point(8, 273)
        Me.RadioButtonDORVANEX110.Name = "RadioButtonDORVANEX110"
        Me.RadioButtonDORVANEX110.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX110.TabIndex = 488
        Me.RadioButtonDORVANEX110.TabStop = True
        Me.RadioButtonDORVANEX110.Tag = "11"
        Me.RadioButtonDORVANEX110.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX108
        '
        Me.RadioButtonDORVANEX108.AutoSize = True
        Me.RadioButtonDORVANEX108.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX108.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX108.Location = New System.Drawing.Point(8, 247)
        Me.RadioButtonDORVANEX108.Name = "RadioButtonDORVANEX108"
        Me.RadioButtonDORVANEX108.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX108.TabIndex = 487
        Me.RadioButtonDORVANEX108.TabStop = True
        Me.RadioButtonDORVANEX108.Tag = "10"
        Me.RadioButtonDORVANEX108.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX107
        '
        Me.RadioButtonDORVANEX107.AutoSize = True
        Me.RadioButtonDORVANEX107.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX107.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX107.Location = New System.Drawing.Point(8, 223)
        Me.RadioButtonDORVANEX107.Name = "RadioButtonDORVANEX107"
        Me.RadioButtonDORVANEX107.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX107.TabIndex = 486
        Me.RadioButtonDORVANEX107.TabStop = True
        Me.RadioButtonDORVANEX107.Tag = "9"
        Me.RadioButtonDORVANEX107.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX106
        '
        Me.RadioButtonDORVANEX106.AutoSize = True
        Me.RadioButtonDORVANEX106.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX106.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX106.Location = New System.Drawing.Point(8, 194)
        Me.RadioButtonDORVANEX106.Name = "RadioButtonDORVANEX106"
        Me.RadioButtonDORVANEX106.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX106.TabIndex = 485
        Me.RadioButtonDORVANEX106.TabStop = True
        Me.RadioButtonDORVANEX106.Tag = "8"
        Me.RadioButtonDORVANEX106.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX42
        '
        Me.RadioButtonDORVANEX42.AutoSize = True
        Me.RadioButtonDORVANEX42.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX42.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX42.Location = New System.Drawing.Point(8, 167)
        Me.RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        Me.RadioButtonDORVANEX42.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX42.TabIndex = 484
        Me.RadioButtonDORVANEX42.TabStop = True
        Me.RadioButtonDORVANEX42.Tag = "7"
        Me.RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX36
        '
        Me.RadioButtonDORVANEX36.AutoSize = True
        Me.RadioButtonDORVANEX36.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX36.Location = New System.Drawing.Point(8, 142)
        Me.RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        Me.RadioButtonDORVANEX36.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX36.TabIndex = 483
        Me.RadioButtonDORVANEX36.TabStop = True
        Me.RadioButtonDORVANEX36.Tag = "6"
        Me.RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX37
        '
        Me.RadioButtonDORVANEX37.AutoSize = True
        Me.RadioButtonDORVANEX37.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX37.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX37.Location = New System.Drawing.Point(8, 117)
        Me.RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        Me.RadioButtonDORVANEX37.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX37.TabIndex = 482
        Me.RadioButtonDORVANEX37.TabStop = True
        Me.RadioButtonDORVANEX37.Tag = "5"
        Me.RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX38
        '
        Me.RadioButtonDORVANEX38.AutoSize = True
        Me.RadioButtonDORVANEX38.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX38.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX38.Location = New System.Drawing.Point(8, 92)
        Me.RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        Me.RadioButtonDORVANEX38.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX38.TabIndex = 481
        Me.RadioButtonDORVANEX38.TabStop = True
        Me.RadioButtonDORVANEX38.Tag = "4"
        Me.RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX39
        '
        Me.RadioButtonDORVANEX39.AutoSize = True
        Me.RadioButtonDORVANEX39.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX39.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX39.Location = New System.Drawing.Point(8, 67)
        Me.RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        Me.RadioButtonDORVANEX39.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX39.TabIndex = 480
        Me.RadioButtonDORVANEX39.TabStop = True
        Me.RadioButtonDORVANEX39.Tag = "3"
        Me.RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX40
        '
        Me.RadioButtonDORVANEX40.AutoSize = True
        Me.RadioButtonDORVANEX40.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX40.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX40.Location = New System.Drawing.Point(8, 42)
        Me.RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        Me.RadioButtonDORVANEX40.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX40.TabIndex = 479
        Me.RadioButtonDORVANEX40.TabStop = True
        Me.RadioButtonDORVANEX40.Tag = "2"
        Me.RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX41
        '
        Me.RadioButtonDORVANEX41.AutoSize = True
        Me.RadioButtonDORVANEX41.BCGfield = "LOT_DEPTH_RANGE_LK"
        Me.RadioButtonDORVANEX41.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX41.Location = New System.Drawing.Point(8, 14)
        Me.RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        Me.RadioButtonDORVANEX41.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX41.TabIndex = 478
        Me.RadioButtonDORVANEX41.TabStop = True
        Me.RadioButtonDORVANEX41.Tag = "1"
        Me.RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(54, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 20)
        Me.Label7.TabIndex = 878
        Me.Label7.Text = "51-75M"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(49, 263)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 20)
        Me.Label12.TabIndex = 879
        Me.Label12.Text = "76-100M"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(45, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 20)
        Me.Label13.TabIndex = 880
        Me.Label13.Text = "101-150M"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(57, 315)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 20)
        Me.Label19.TabIndex = 881
        Me.Label19.Text = ">150M"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(328, 96)
        Me.TextBox3.Minimo = 0
        Me.TextBox3.Modificado = False
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Numerico_EsNumerico = False
        Me.TextBox3.Numerico_NumeroDecimales = 0
        Me.TextBox3.Numerico_SeparadorMiles = False
        Me.TextBox3.Obligatorio = False
        Me.TextBox3.Size = New System.Drawing.Size(204, 22)
        Me.TextBox3.TabIndex = 922
        Me.TextBox3.Tag = "ADDRESS_KANA_2"
        Me.TextBox3.ValorMaximo = 0R
        Me.TextBox3.ValorMinimo = 0R
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(111, 95)
        Me.TextBox4.Minimo = 0
        Me.TextBox4.Modificado = False
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Numerico_EsNumerico = False
        Me.TextBox4.Numerico_NumeroDecimales = 0
        Me.TextBox4.Numerico_SeparadorMiles = False
        Me.TextBox4.Obligatorio = False
        Me.TextBox4.Size = New System.Drawing.Size(211, 22)
        Me.TextBox4.TabIndex = 921
        Me.TextBox4.Tag = "ADDRESS_KANA_1"
        Me.TextBox4.ValorMaximo = 0R
        Me.TextBox4.ValorMinimo = 0R
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label166.Location = New System.Drawing.Point(9, 98)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(93, 16)
        Me.Label166.TabIndex = 920
        Me.Label166.Text = "Address Kana"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(328, 64)
        Me.TextBox1.Minimo = 0
        Me.TextBox1.Modificado = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Numerico_EsNumerico = False
        Me.TextBox1.Numerico_NumeroDecimales = 0
        Me.TextBox1.Numerico_SeparadorMiles = False
        Me.TextBox1.Obligatorio = False
        Me.TextBox1.Size = New System.Drawing.Size(204, 22)
        Me.TextBox1.TabIndex = 919
        Me.TextBox1.Tag = "ADDRESS_2"
        Me.TextBox1.ValorMaximo = 0R
        Me.TextBox1.ValorMinimo = 0R
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RadioButtonDORVANEX6)
        Me.GroupBox23.Controls.Add(Me.RadioButtonDORVANEX10)
        Me.GroupBox23.Controls.Add(Me.Label39)
        Me.GroupBox23.Controls.Add(Me.RadioButtonDORVANEX1)
        Me.GroupBox23.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox23.Location = New System.Drawing.Point(184, 329)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(180, 118)
        Me.GroupBox23.TabIndex = 844
        Me.GroupBox23.TabStop = False
        '
        'RadioButtonDORVANEX6
        '
        Me.RadioButtonDORVANEX6.AutoSize = True
        Me.RadioButtonDORVANEX6.BCGfield = "CURB_PARKING_RATE"
        Me.RadioButtonDORVANEX6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX6.Location = New System.Drawing.Point(8, 76)
        Me.RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        Me.RadioButtonDORVANEX6.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX6.TabIndex = 484
        Me.RadioButtonDORVANEX6.TabStop = True
        Me.RadioButtonDORVANEX6.Tag = "2"
        Me.RadioButtonDORVANEX6.Text = "TURN SIDEWALK"
        Me.RadioButtonDORVANEX6.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX10
        '
        Me.RadioButtonDORVANEX10.AutoSize = True
        Me.RadioButtonDORVANEX10.BCGfield = "CURB_PARKING_RATE"
        Me.RadioButtonDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX10.Location = New System.Drawing.Point(8, 98)
        Me.RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        Me.RadioButtonDORVANEX10.Size = New System.Drawing.Size(91, 20)
        Me.RadioButtonDORVANEX10.TabIndex = 483
        Me.RadioButtonDORVANEX10.TabStop = True
        Me.RadioButtonDORVANEX10.Tag = "3"
        Me.RadioButtonDORVANEX10.Text = "POSSIBLE"
        Me.RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(3, 11)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(172, 20)
        Me.Label39.TabIndex = 482
        Me.Label39.Text = "9. Parking Convenience"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonDORVANEX1
        '
        Me.RadioButtonDORVANEX1.AutoSize = True
        Me.RadioButtonDORVANEX1.BCGfield = "CURB_PARKING_RATE"
        Me.RadioButtonDORVANEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX1.Location = New System.Drawing.Point(8, 32)
        Me.RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        Me.RadioButtonDORVANEX1.Size = New System.Drawing.Size(165, 20)
        Me.RadioButtonDORVANEX1.TabIndex = 481
        Me.RadioButtonDORVANEX1.TabStop = True
        Me.RadioButtonDORVANEX1.Tag = "0"
        Me.RadioButtonDORVANEX1.Text = "NO PARKING SPACES"
        Me.RadioButtonDORVANEX1.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.AutoSize = True
        Me.RadioButtonDORVANEX5.BCGfield = "CURB_PARKING_RATE"
        Me.RadioButtonDORVANEX5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(8, 54)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(170, 20)
        Me.RadioButtonDORVANEX5.TabIndex = 479
        Me.RadioButtonDORVANEX5.TabStop = True
        Me.RadioButtonDORVANEX5.Tag = "1"
        Me.RadioButtonDORVANEX5.Text = "TURNING IMPOSSIBLE"
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.TextBox42)
        Me.GroupBox1.Controls.Add(Me.TextBox43)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 331)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 116)
        Me.GroupBox1.TabIndex = 912
        Me.GroupBox1.TabStop = False
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(2, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(172, 20)
        Me.Label69.TabIndex = 913
        Me.Label69.Text = "8. Parking Information"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.White
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(115, 88)
        Me.TextBox42.Minimo = 0
        Me.TextBox42.Modificado = False
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Numerico_EsNumerico = True
        Me.TextBox42.Numerico_NumeroDecimales = 0
        Me.TextBox42.Numerico_SeparadorMiles = False
        Me.TextBox42.Obligatorio = False
        Me.TextBox42.Size = New System.Drawing.Size(45, 22)
        Me.TextBox42.TabIndex = 35
        Me.TextBox42.Tag = "#DEDICATED_PARKING_CNT"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox42.ValorMaximo = 0R
        Me.TextBox42.ValorMinimo = 0R
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.White
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(117, 51)
        Me.TextBox43.Minimo = 0
        Me.TextBox43.Modificado = False
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Numerico_EsNumerico = True
        Me.TextBox43.Numerico_NumeroDecimales = 0
        Me.TextBox43.Numerico_SeparadorMiles = False
        Me.TextBox43.Obligatorio = False
        Me.TextBox43.Size = New System.Drawing.Size(43, 22)
        Me.TextBox43.TabIndex = 34
        Me.TextBox43.Tag = "#PARKING_ENTRANCES_CNT"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox43.ValorMaximo = 0R
        Me.TextBox43.ValorMinimo = 0R
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(19, 91)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 16)
        Me.Label54.TabIndex = 196
        Me.Label54.Text = "No of Parking"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(16, 55)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(92, 16)
        Me.Label76.TabIndex = 195
        Me.Label76.Text = "No. Entrances"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox25)
        Me.GroupBox9.Controls.Add(Me.LocaResidential)
        Me.GroupBox9.Controls.Add(Me.LocaShooping)
        Me.GroupBox9.Controls.Add(Me.LocaCorner)
        Me.GroupBox9.Controls.Add(Me.LocaInterse)
        Me.GroupBox9.Controls.Add(Me.LocaInside)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Location = New System.Drawing.Point(537, 195)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(162, 152)
        Me.GroupBox9.TabIndex = 910
        Me.GroupBox9.TabStop = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Location = New System.Drawing.Point(290, 8)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(292, 119)
        Me.GroupBox25.TabIndex = 911
        Me.GroupBox25.TabStop = False
        '
        'LocaResidential
        '
        Me.LocaResidential.BackColor = System.Drawing.Color.Transparent
        Me.LocaResidential.BCGfield = "LOCATION"
        Me.LocaResidential.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaResidential.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaResidential.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LocaResidential.Location = New System.Drawing.Point(21, 50)
        Me.LocaResidential.Name = "LocaResidential"
        Me.LocaResidential.Size = New System.Drawing.Size(126, 24)
        Me.LocaResidential.TabIndex = 30
        Me.LocaResidential.Tag = "2"
        Me.LocaResidential.Text = "Residential"
        Me.LocaResidential.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaResidential.UseVisualStyleBackColor = False
        '
        'LocaShooping
        '
        Me.LocaShooping.BackColor = System.Drawing.Color.Transparent
        Me.LocaShooping.BCGfield = "LOCATION"
        Me.LocaShooping.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaShooping.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaShooping.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LocaShooping.Location = New System.Drawing.Point(11, 25)
        Me.LocaShooping.Name = "LocaShooping"
        Me.LocaShooping.Size = New System.Drawing.Size(136, 24)
        Me.LocaShooping.TabIndex = 29
        Me.LocaShooping.Tag = "1"
        Me.LocaShooping.Text = "Shopping"
        Me.LocaShooping.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaShooping.UseVisualStyleBackColor = False
        '
        'LocaCorner
        '
        Me.LocaCorner.BackColor = System.Drawing.Color.Transparent
        Me.LocaCorner.BCGfield = "LOCATION"
        Me.LocaCorner.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaCorner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaCorner.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LocaCorner.Location = New System.Drawing.Point(21, 98)
        Me.LocaCorner.Name = "LocaCorner"
        Me.LocaCorner.Size = New System.Drawing.Size(126, 24)
        Me.LocaCorner.TabIndex = 28
        Me.LocaCorner.Tag = "4"
        Me.LocaCorner.Text = "Corner"
        Me.LocaCorner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaCorner.UseVisualStyleBackColor = False
        '
        'LocaInterse
        '
        Me.LocaInterse.BackColor = System.Drawing.Color.Transparent
        Me.LocaInterse.BCGfield = "LOCATION"
        Me.LocaInterse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaInterse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaInterse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LocaInterse.Location = New System.Drawing.Point(21, 75)
        Me.LocaInterse.Name = "LocaInterse"
        Me.LocaInterse.Size = New System.Drawing.Size(126, 24)
        Me.LocaInterse.TabIndex = 27
        Me.LocaInterse.Tag = "3"
        Me.LocaInterse.Text = "T-Intersection"
        Me.LocaInterse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaInterse.UseVisualStyleBackColor = False
        '
        'LocaInside
        '
        Me.LocaInside.BackColor = System.Drawing.Color.Transparent
        Me.LocaInside.BCGfield = "LOCATION"
        Me.LocaInside.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaInside.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaInside.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LocaInside.Location = New System.Drawing.Point(11, 123)
        Me.LocaInside.Name = "LocaInside"
        Me.LocaInside.Size = New System.Drawing.Size(136, 24)
        Me.LocaInside.TabIndex = 26
        Me.LocaInside.Tag = "5"
        Me.LocaInside.Text = "Inside/Other"
        Me.LocaInside.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocaInside.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(3, 1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(155, 20)
        Me.Label41.TabIndex = 188
        Me.Label41.Text = "6. Location"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboEX_KANJI_BRAND
        '
        Me.cboEX_KANJI_BRAND.BackColor = System.Drawing.SystemColors.Window
        Me.cboEX_KANJI_BRAND.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEX_KANJI_BRAND.FormattingEnabled = True
        Me.cboEX_KANJI_BRAND.Location = New System.Drawing.Point(328, 33)
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND"
        Me.cboEX_KANJI_BRAND.Size = New System.Drawing.Size(204, 24)
        Me.cboEX_KANJI_BRAND.TabIndex = 5
        Me.cboEX_KANJI_BRAND.Tag = "%EX_KANJI_BRAND"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(375, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(138, 20)
        Me.Label14.TabIndex = 858
        Me.Label14.Text = "Japanese Brand"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX22)
        Me.GroupBox2.Controls.Add(Me.Label160)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(702, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 78)
        Me.GroupBox2.TabIndex = 703
        Me.GroupBox2.TabStop = False
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.AutoSize = True
        Me.RadioButtonDORVANEX4.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(15, 50)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(103, 20)
        Me.RadioButtonDORVANEX4.TabIndex = 479
        Me.RadioButtonDORVANEX4.TabStop = True
        Me.RadioButtonDORVANEX4.Tag = "2"
        Me.RadioButtonDORVANEX4.Text = "FRANCHISE"
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX22
        '
        Me.RadioButtonDORVANEX22.AutoSize = True
        Me.RadioButtonDORVANEX22.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX22.Location = New System.Drawing.Point(15, 28)
        Me.RadioButtonDORVANEX22.Name = "RadioButtonDORVANEX22"
        Me.RadioButtonDORVANEX22.Size = New System.Drawing.Size(124, 20)
        Me.RadioButtonDORVANEX22.TabIndex = 478
        Me.RadioButtonDORVANEX22.TabStop = True
        Me.RadioButtonDORVANEX22.Tag = "1"
        Me.RadioButtonDORVANEX22.Text = "INDEPENDENT"
        Me.RadioButtonDORVANEX22.UseVisualStyleBackColor = True
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label160.Location = New System.Drawing.Point(6, 3)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(150, 20)
        Me.Label160.TabIndex = 916
        Me.Label160.Text = "2. Type Operation"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox79
        '
        Me.TextBox79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.Location = New System.Drawing.Point(111, 63)
        Me.TextBox79.Minimo = 0
        Me.TextBox79.Modificado = False
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Numerico_EsNumerico = False
        Me.TextBox79.Numerico_NumeroDecimales = 0
        Me.TextBox79.Numerico_SeparadorMiles = False
        Me.TextBox79.Obligatorio = False
        Me.TextBox79.Size = New System.Drawing.Size(211, 22)
        Me.TextBox79.TabIndex = 6
        Me.TextBox79.Tag = "ADDRESS_1"
        Me.TextBox79.ValorMaximo = 0R
        Me.TextBox79.ValorMinimo = 0R
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.BackColor = System.Drawing.Color.White
        Me.txtOUTL_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOUTL_ID.Location = New System.Drawing.Point(8, 33)
        Me.txtOUTL_ID.Minimo = 0
        Me.txtOUTL_ID.Modificado = False
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.Numerico_EsNumerico = True
        Me.txtOUTL_ID.Numerico_NumeroDecimales = 0
        Me.txtOUTL_ID.Numerico_SeparadorMiles = False
        Me.txtOUTL_ID.Obligatorio = False
        Me.txtOUTL_ID.Size = New System.Drawing.Size(85, 22)
        Me.txtOUTL_ID.TabIndex = 1
        Me.txtOUTL_ID.Tag = "#outl_ID"
        Me.txtOUTL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOUTL_ID.ValorMaximo = 0R
        Me.txtOUTL_ID.ValorMinimo = 0R
        '
        'txtOutlName
        '
        Me.txtOutlName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlName.Location = New System.Drawing.Point(111, 33)
        Me.txtOutlName.Minimo = 0
        Me.txtOutlName.Modificado = False
        Me.txtOutlName.Name = "txtOutlName"
        Me.txtOutlName.Numerico_EsNumerico = False
        Me.txtOutlName.Numerico_NumeroDecimales = 0
        Me.txtOutlName.Numerico_SeparadorMiles = False
        Me.txtOutlName.Obligatorio = False
        Me.txtOutlName.Size = New System.Drawing.Size(211, 22)
        Me.txtOutlName.TabIndex = 2
        Me.txtOutlName.Tag = "OUTL_NAME"
        Me.txtOutlName.ValorMaximo = 0R
        Me.txtOutlName.ValorMinimo = 0R
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX115)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX102)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox5.Controls.Add(Me.Label164)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(537, 58)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(162, 136)
        Me.GroupBox5.TabIndex = 590
        Me.GroupBox5.TabStop = False
        '
        'RadioButtonDORVANEX115
        '
        Me.RadioButtonDORVANEX115.AutoSize = True
        Me.RadioButtonDORVANEX115.BCGfield = "STREET_TYPE_LK"
        Me.RadioButtonDORVANEX115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX115.Location = New System.Drawing.Point(27, 114)
        Me.RadioButtonDORVANEX115.Name = "RadioButtonDORVANEX115"
        Me.RadioButtonDORVANEX115.Size = New System.Drawing.Size(116, 20)
        Me.RadioButtonDORVANEX115.TabIndex = 919
        Me.RadioButtonDORVANEX115.TabStop = True
        Me.RadioButtonDORVANEX115.Tag = "5"
        Me.RadioButtonDORVANEX115.Text = "OTHER ROAD"
        Me.RadioButtonDORVANEX115.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.AutoSize = True
        Me.RadioButtonDORVANEX32.BCGfield = "STREET_TYPE_LK"
        Me.RadioButtonDORVANEX32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(27, 93)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(112, 20)
        Me.RadioButtonDORVANEX32.TabIndex = 482
        Me.RadioButtonDORVANEX32.TabStop = True
        Me.RadioButtonDORVANEX32.Tag = "4"
        Me.RadioButtonDORVANEX32.Text = "MINOR ROAD"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX102
        '
        Me.RadioButtonDORVANEX102.AutoSize = True
        Me.RadioButtonDORVANEX102.BCGfield = "STREET_TYPE_LK"
        Me.RadioButtonDORVANEX102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX102.Location = New System.Drawing.Point(27, 72)
        Me.RadioButtonDORVANEX102.Name = "RadioButtonDORVANEX102"
        Me.RadioButtonDORVANEX102.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX102.TabIndex = 481
        Me.RadioButtonDORVANEX102.TabStop = True
        Me.RadioButtonDORVANEX102.Tag = "3"
        Me.RadioButtonDORVANEX102.Text = "SECONDARY"
        Me.RadioButtonDORVANEX102.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX30
        '
        Me.RadioButtonDORVANEX30.AutoSize = True
        Me.RadioButtonDORVANEX30.BCGfield = "STREET_TYPE_LK"
        Me.RadioButtonDORVANEX30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(27, 51)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(87, 20)
        Me.RadioButtonDORVANEX30.TabIndex = 480
        Me.RadioButtonDORVANEX30.TabStop = True
        Me.RadioButtonDORVANEX30.Tag = "2"
        Me.RadioButtonDORVANEX30.Text = "PRIMARY"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.AutoSize = True
        Me.RadioButtonDORVANEX31.BCGfield = "STREET_TYPE_LK"
        Me.RadioButtonDORVANEX31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(27, 30)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(95, 20)
        Me.RadioButtonDORVANEX31.TabIndex = 479
        Me.RadioButtonDORVANEX31.TabStop = True
        Me.RadioButtonDORVANEX31.Tag = "1"
        Me.RadioButtonDORVANEX31.Text = "PRINCIPAL"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label164.Location = New System.Drawing.Point(3, 6)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(149, 20)
        Me.Label164.TabIndex = 918
        Me.Label164.Text = "3. Street Type"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(9, 66)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(91, 16)
        Me.Label109.TabIndex = 588
        Me.Label109.Text = "Address Kanji"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX79)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX80)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX97)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX98)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX99)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX100)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX101)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX78)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX21)
        Me.GroupBox3.Controls.Add(Me.Label163)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX16)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX17)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX18)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX19)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX20)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 115)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(306, 214)
        Me.GroupBox3.TabIndex = 561
        Me.GroupBox3.TabStop = False
        '
        'RadioButtonDORVANEX79
        '
        Me.RadioButtonDORVANEX79.AutoSize = True
        Me.RadioButtonDORVANEX79.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX79.Location = New System.Drawing.Point(167, 180)
        Me.RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        Me.RadioButtonDORVANEX79.Size = New System.Drawing.Size(125, 20)
        Me.RadioButtonDORVANEX79.TabIndex = 492
        Me.RadioButtonDORVANEX79.TabStop = True
        Me.RadioButtonDORVANEX79.Tag = "14"
        Me.RadioButtonDORVANEX79.Text = "HOME CENTER"
        Me.RadioButtonDORVANEX79.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX80
        '
        Me.RadioButtonDORVANEX80.AutoSize = True
        Me.RadioButtonDORVANEX80.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX80.Location = New System.Drawing.Point(167, 156)
        Me.RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        Me.RadioButtonDORVANEX80.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonDORVANEX80.TabIndex = 491
        Me.RadioButtonDORVANEX80.TabStop = True
        Me.RadioButtonDORVANEX80.Tag = "13"
        Me.RadioButtonDORVANEX80.Text = "DRUG"
        Me.RadioButtonDORVANEX80.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX97
        '
        Me.RadioButtonDORVANEX97.AutoSize = True
        Me.RadioButtonDORVANEX97.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX97.Location = New System.Drawing.Point(167, 132)
        Me.RadioButtonDORVANEX97.Name = "RadioButtonDORVANEX97"
        Me.RadioButtonDORVANEX97.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX97.TabIndex = 490
        Me.RadioButtonDORVANEX97.TabStop = True
        Me.RadioButtonDORVANEX97.Tag = "12"
        Me.RadioButtonDORVANEX97.Text = "FAST FOOD"
        Me.RadioButtonDORVANEX97.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX98
        '
        Me.RadioButtonDORVANEX98.AutoSize = True
        Me.RadioButtonDORVANEX98.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX98.Location = New System.Drawing.Point(167, 108)
        Me.RadioButtonDORVANEX98.Name = "RadioButtonDORVANEX98"
        Me.RadioButtonDORVANEX98.Size = New System.Drawing.Size(90, 20)
        Me.RadioButtonDORVANEX98.TabIndex = 489
        Me.RadioButtonDORVANEX98.TabStop = True
        Me.RadioButtonDORVANEX98.Tag = "11"
        Me.RadioButtonDORVANEX98.Text = "GENERAL"
        Me.RadioButtonDORVANEX98.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX99
        '
        Me.RadioButtonDORVANEX99.AutoSize = True
        Me.RadioButtonDORVANEX99.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX99.Location = New System.Drawing.Point(166, 84)
        Me.RadioButtonDORVANEX99.Name = "RadioButtonDORVANEX99"
        Me.RadioButtonDORVANEX99.Size = New System.Drawing.Size(137, 20)
        Me.RadioButtonDORVANEX99.TabIndex = 488
        Me.RadioButtonDORVANEX99.TabStop = True
        Me.RadioButtonDORVANEX99.Tag = "10"
        Me.RadioButtonDORVANEX99.Text = "DISCOUNT FOOD"
        Me.RadioButtonDORVANEX99.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX100
        '
        Me.RadioButtonDORVANEX100.AutoSize = True
        Me.RadioButtonDORVANEX100.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX100.Location = New System.Drawing.Point(167, 60)
        Me.RadioButtonDORVANEX100.Name = "RadioButtonDORVANEX100"
        Me.RadioButtonDORVANEX100.Size = New System.Drawing.Size(121, 20)
        Me.RadioButtonDORVANEX100.TabIndex = 487
        Me.RadioButtonDORVANEX100.TabStop = True
        Me.RadioButtonDORVANEX100.Tag = "9"
        Me.RadioButtonDORVANEX100.Text = "DEPARTMENT"
        Me.RadioButtonDORVANEX100.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX101
        '
        Me.RadioButtonDORVANEX101.AutoSize = True
        Me.RadioButtonDORVANEX101.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX101.Location = New System.Drawing.Point(167, 36)
        Me.RadioButtonDORVANEX101.Name = "RadioButtonDORVANEX101"
        Me.RadioButtonDORVANEX101.Size = New System.Drawing.Size(57, 20)
        Me.RadioButtonDORVANEX101.TabIndex = 486
        Me.RadioButtonDORVANEX101.TabStop = True
        Me.RadioButtonDORVANEX101.Tag = "8"
        Me.RadioButtonDORVANEX101.Text = "RICE"
        Me.RadioButtonDORVANEX101.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX78
        '
        Me.RadioButtonDORVANEX78.AutoSize = True
        Me.RadioButtonDORVANEX78.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX78.Location = New System.Drawing.Point(8, 180)
        Me.RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        Me.RadioButtonDORVANEX78.Size = New System.Drawing.Size(76, 20)
        Me.RadioButtonDORVANEX78.TabIndex = 485
        Me.RadioButtonDORVANEX78.TabStop = True
        Me.RadioButtonDORVANEX78.Tag = "7"
        Me.RadioButtonDORVANEX78.Text = "LIQUOR"
        Me.RadioButtonDORVANEX78.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX21
        '
        Me.RadioButtonDORVANEX21.AutoSize = True
        Me.RadioButtonDORVANEX21.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX21.Location = New System.Drawing.Point(8, 156)
        Me.RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        Me.RadioButtonDORVANEX21.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonDORVANEX21.TabIndex = 484
        Me.RadioButtonDORVANEX21.TabStop = True
        Me.RadioButtonDORVANEX21.Tag = "6"
        Me.RadioButtonDORVANEX21.Text = "TABBACO STORE"
        Me.RadioButtonDORVANEX21.UseVisualStyleBackColor = True
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label163.Location = New System.Drawing.Point(2, 10)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(298, 20)
        Me.Label163.TabIndex = 917
        Me.Label163.Text = "4. Type of Business"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonDORVANEX16
        '
        Me.RadioButtonDORVANEX16.AutoSize = True
        Me.RadioButtonDORVANEX16.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX16.Location = New System.Drawing.Point(8, 132)
        Me.RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        Me.RadioButtonDORVANEX16.Size = New System.Drawing.Size(69, 20)
        Me.RadioButtonDORVANEX16.TabIndex = 483
        Me.RadioButtonDORVANEX16.TabStop = True
        Me.RadioButtonDORVANEX16.Tag = "5"
        Me.RadioButtonDORVANEX16.Text = "ICHIBA"
        Me.RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX17
        '
        Me.RadioButtonDORVANEX17.AutoSize = True
        Me.RadioButtonDORVANEX17.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX17.Location = New System.Drawing.Point(8, 108)
        Me.RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        Me.RadioButtonDORVANEX17.Size = New System.Drawing.Size(95, 20)
        Me.RadioButtonDORVANEX17.TabIndex = 482
        Me.RadioButtonDORVANEX17.TabStop = True
        Me.RadioButtonDORVANEX17.Tag = "4"
        Me.RadioButtonDORVANEX17.Text = "MINI MART"
        Me.RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX18
        '
        Me.RadioButtonDORVANEX18.AutoSize = True
        Me.RadioButtonDORVANEX18.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX18.Location = New System.Drawing.Point(7, 84)
        Me.RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        Me.RadioButtonDORVANEX18.Size = New System.Drawing.Size(93, 20)
        Me.RadioButtonDORVANEX18.TabIndex = 481
        Me.RadioButtonDORVANEX18.TabStop = True
        Me.RadioButtonDORVANEX18.Tag = "3"
        Me.RadioButtonDORVANEX18.Text = "GROCERY"
        Me.RadioButtonDORVANEX18.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX19
        '
        Me.RadioButtonDORVANEX19.AutoSize = True
        Me.RadioButtonDORVANEX19.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX19.Location = New System.Drawing.Point(8, 60)
        Me.RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        Me.RadioButtonDORVANEX19.Size = New System.Drawing.Size(112, 20)
        Me.RadioButtonDORVANEX19.TabIndex = 480
        Me.RadioButtonDORVANEX19.TabStop = True
        Me.RadioButtonDORVANEX19.Tag = "2"
        Me.RadioButtonDORVANEX19.Text = "HYPERMART"
        Me.RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX20
        '
        Me.RadioButtonDORVANEX20.AutoSize = True
        Me.RadioButtonDORVANEX20.BCGfield = "TYPE_BUSINESS_LK"
        Me.RadioButtonDORVANEX20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX20.Location = New System.Drawing.Point(8, 36)
        Me.RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        Me.RadioButtonDORVANEX20.Size = New System.Drawing.Size(53, 20)
        Me.RadioButtonDORVANEX20.TabIndex = 479
        Me.RadioButtonDORVANEX20.TabStop = True
        Me.RadioButtonDORVANEX20.Tag = "1"
        Me.RadioButtonDORVANEX20.Text = "CVS"
        Me.RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(12, 8)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(56, 16)
        Me.Label110.TabIndex = 466
        Me.Label110.Text = "Store ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(161, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 464
        Me.Label8.Text = "Store Name"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(879, 571)
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.Tag = "fresh_Lunch_box_OFFR"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox61)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(871, 538)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Display Size"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.GroupBox28)
        Me.GroupBox61.Controls.Add(Me.GroupBox12)
        Me.GroupBox61.Controls.Add(Me.Label165)
        Me.GroupBox61.Controls.Add(Me.GroupBox42)
        Me.GroupBox61.Controls.Add(Me.GroupBox41)
        Me.GroupBox61.Controls.Add(Me.GroupBox35)
        Me.GroupBox61.Controls.Add(Me.GroupBox36)
        Me.GroupBox61.Controls.Add(Me.GroupBox39)
        Me.GroupBox61.Controls.Add(Me.GroupBox40)
        Me.GroupBox61.Controls.Add(Me.GroupBox38)
    End Sub

End Class
