Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(6, 83)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(167, 26)
        Me.Label94.TabIndex = 201
        Me.Label94.Text = "Fried Chicken, Fries"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox58
        '
        Me.GroupBox58.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox58.Controls.Add(Me.Label11)
        Me.GroupBox58.Controls.Add(Me.TextBox15)
        Me.GroupBox58.Controls.Add(Me.Label34)
        Me.GroupBox58.Controls.Add(Me.GroupBox11)
        Me.GroupBox58.Controls.Add(Me.Label33)
        Me.GroupBox58.Controls.Add(Me.Label25)
        Me.GroupBox58.Controls.Add(Me.TextBox13)
        Me.GroupBox58.Controls.Add(Me.TextBox14)
        Me.GroupBox58.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(147, 438)
        Me.GroupBox58.TabIndex = 1
        Me.GroupBox58.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(16, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 26)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Sunday"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(89, 109)
        Me.TextBox15.Minimo = 0
        Me.TextBox15.Modificado = False
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Numerico_EsNumerico = True
        Me.TextBox15.Numerico_NumeroDecimales = 0
        Me.TextBox15.Numerico_SeparadorMiles = False
        Me.TextBox15.Obligatorio = False
        Me.TextBox15.Size = New System.Drawing.Size(45, 22)
        Me.TextBox15.TabIndex = 200
        Me.TextBox15.Tag = "#SUN_HOURS"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox15.ValorMaximo = 24.0R
        Me.TextBox15.ValorMinimo = 0.0R
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(3, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(146, 24)
        Me.Label34.TabIndex = 201
        Me.Label34.Text = "12. Hours Open"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox11.Controls.Add(Me.Label168)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX54)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX23)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX24)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX25)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX49)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX51)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX52)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX53)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox11.ForeColor = System.Drawing.Color.Black
        Me.GroupBox11.Location = New System.Drawing.Point(7, 144)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(135, 288)
        Me.GroupBox11.TabIndex = 704
        Me.GroupBox11.TabStop = False
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label168.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label168.Location = New System.Drawing.Point(7, 15)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(144, 26)
        Me.Label168.TabIndex = 705
        Me.Label168.Text = "Day Closed"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonDORVANEX54
        '
        Me.RadioButtonDORVANEX54.AutoSize = True
        Me.RadioButtonDORVANEX54.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX54.Location = New System.Drawing.Point(15, 42)
        Me.RadioButtonDORVANEX54.Name = "RadioButtonDORVANEX54"
        Me.RadioButtonDORVANEX54.Size = New System.Drawing.Size(65, 20)
        Me.RadioButtonDORVANEX54.TabIndex = 0
        Me.RadioButtonDORVANEX54.TabStop = True
        Me.RadioButtonDORVANEX54.Tag = "0"
        Me.RadioButtonDORVANEX54.Text = "NONE"
        Me.RadioButtonDORVANEX54.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX23
        '
        Me.RadioButtonDORVANEX23.AutoSize = True
        Me.RadioButtonDORVANEX23.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX23.Location = New System.Drawing.Point(15, 250)
        Me.RadioButtonDORVANEX23.Name = "RadioButtonDORVANEX23"
        Me.RadioButtonDORVANEX23.Size = New System.Drawing.Size(83, 20)
        Me.RadioButtonDORVANEX23.TabIndex = 7
        Me.RadioButtonDORVANEX23.TabStop = True
        Me.RadioButtonDORVANEX23.Tag = "7"
        Me.RadioButtonDORVANEX23.Text = "SUNDAY"
        Me.RadioButtonDORVANEX23.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX24
        '
        Me.RadioButtonDORVANEX24.AutoSize = True
        Me.RadioButtonDORVANEX24.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX24.Location = New System.Drawing.Point(15, 220)
        Me.RadioButtonDORVANEX24.Name = "RadioButtonDORVANEX24"
        Me.RadioButtonDORVANEX24.Size = New System.Drawing.Size(101, 20)
        Me.RadioButtonDORVANEX24.TabIndex = 6
        Me.RadioButtonDORVANEX24.TabStop = True
        Me.RadioButtonDORVANEX24.Tag = "6"
        Me.RadioButtonDORVANEX24.Text = "SATURDAY"
        Me.RadioButtonDORVANEX24.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX25
        '
        Me.RadioButtonDORVANEX25.AutoSize = True
        Me.RadioButtonDORVANEX25.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX25.Location = New System.Drawing.Point(15, 190)
        Me.RadioButtonDORVANEX25.Name = "RadioButtonDORVANEX25"
        Me.RadioButtonDORVANEX25.Size = New System.Drawing.Size(75, 20)
        Me.RadioButtonDORVANEX25.TabIndex = 5
        Me.RadioButtonDORVANEX25.TabStop = True
        Me.RadioButtonDORVANEX25.Tag = "5"
        Me.RadioButtonDORVANEX25.Text = "FRIDAY"
        Me.RadioButtonDORVANEX25.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX49
        '
        Me.RadioButtonDORVANEX49.AutoSize = True
        Me.RadioButtonDORVANEX49.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX49.Location = New System.Drawing.Point(15, 160)
        Me.RadioButtonDORVANEX49.Name = "RadioButtonDORVANEX49"
        Me.RadioButtonDORVANEX49.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX49.TabIndex = 4
        Me.RadioButtonDORVANEX49.TabStop = True
        Me.RadioButtonDORVANEX49.Tag = "4"
        Me.RadioButtonDORVANEX49.Text = "THURSDAY"
        Me.RadioButtonDORVANEX49.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX51
        '
        Me.RadioButtonDORVANEX51.AutoSize = True
        Me.RadioButtonDORVANEX51.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX51.Location = New System.Drawing.Point(15, 130)
        Me.RadioButtonDORVANEX51.Name = "RadioButtonDORVANEX51"
        Me.RadioButtonDORVANEX51.Size = New System.Drawing.Size(114, 20)
        Me.RadioButtonDORVANEX51.TabIndex = 3
        Me.RadioButtonDORVANEX51.TabStop = True
        Me.RadioButtonDORVANEX51.Tag = "3"
        Me.RadioButtonDORVANEX51.Text = "WEDNESDAY"
        Me.RadioButtonDORVANEX51.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX52
        '
        Me.RadioButtonDORVANEX52.AutoSize = True
        Me.RadioButtonDORVANEX52.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX52.Location = New System.Drawing.Point(15, 100)
        Me.RadioButtonDORVANEX52.Name = "RadioButtonDORVANEX52"
        Me.RadioButtonDORVANEX52.Size = New System.Drawing.Size(91, 20)
        Me.RadioButtonDORVANEX52.TabIndex = 2
        Me.RadioButtonDORVANEX52.TabStop = True
        Me.RadioButtonDORVANEX52.Tag = "2"
        Me.RadioButtonDORVANEX52.Text = "TUESDAY"
        Me.RadioButtonDORVANEX52.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX53
        '
        Me.RadioButtonDORVANEX53.AutoSize = True
        Me.RadioButtonDORVANEX53.BCGfield = "DAY_CLOSED_PER_WEEK"
        Me.RadioButtonDORVANEX53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX53.Location = New System.Drawing.Point(15, 70)
        Me.RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        Me.RadioButtonDORVANEX53.Size = New System.Drawing.Size(85, 20)
        Me.RadioButtonDORVANEX53.TabIndex = 1
        Me.RadioButtonDORVANEX53.TabStop = True
        Me.RadioButtonDORVANEX53.Tag = "1"
        Me.RadioButtonDORVANEX53.Text = "MONDAY"
        Me.RadioButtonDORVANEX53.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(16, 46)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(65, 26)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Mon - Fri"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(16, 79)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 26)
        Me.Label25.TabIndex = 203
        Me.Label25.Text = "Saturday"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(89, 43)
        Me.TextBox13.Minimo = 0
        Me.TextBox13.Modificado = False
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Numerico_EsNumerico = True
        Me.TextBox13.Numerico_NumeroDecimales = 0
        Me.TextBox13.Numerico_SeparadorMiles = False
        Me.TextBox13.Obligatorio = False
        Me.TextBox13.Size = New System.Drawing.Size(45, 22)
        Me.TextBox13.TabIndex = 198
        Me.TextBox13.Tag = "#MON_FRI_HOURS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox13.ValorMaximo = 24.0R
        Me.TextBox13.ValorMinimo = 0.0R
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(89, 76)
        Me.TextBox14.Minimo = 0
        Me.TextBox14.Modificado = False
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Numerico_EsNumerico = True
        Me.TextBox14.Numerico_NumeroDecimales = 0
        Me.TextBox14.Numerico_SeparadorMiles = False
        Me.TextBox14.Obligatorio = False
        Me.TextBox14.Size = New System.Drawing.Size(45, 22)
        Me.TextBox14.TabIndex = 0
        Me.TextBox14.Tag = "#SAT_HOURS"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox14.ValorMaximo = 24.0R
        Me.TextBox14.ValorMinimo = 0.0R
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.Label98)
        Me.GroupBox57.Controls.Add(Me.Label100)
        Me.GroupBox57.Controls.Add(Me.GroupBox30)
        Me.GroupBox57.Controls.Add(Me.Label99)
        Me.GroupBox57.Controls.Add(Me.Label97)
        Me.GroupBox57.Controls.Add(Me.GroupBox29)
        Me.GroupBox57.Controls.Add(Me.Label96)
        Me.GroupBox57.Controls.Add(Me.Label102)
        Me.GroupBox57.Controls.Add(Me.Label103)
        Me.GroupBox57.Controls.Add(Me.GroupBox27)
        Me.GroupBox57.Controls.Add(Me.Label104)
        Me.GroupBox57.Controls.Add(Me.GroupBox26)
        Me.GroupBox57.Controls.Add(Me.Label105)
        Me.GroupBox57.Location = New System.Drawing.Point(157, 331)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(530, 199)
        Me.GroupBox57.TabIndex = 6
        Me.GroupBox57.TabStop = False
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(143, 6)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(386, 21)
        Me.Label98.TabIndex = 213
        Me.Label98.Text = "21. Outlet Proximity To: "
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(130, 98)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(166, 24)
        Me.Label100.TabIndex = 211
        Me.Label100.Text = "School ( not Elem / Mid)"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.RadioButtonDORVANEX75)
        Me.GroupBox30.Controls.Add(Me.RadioButtonDORVANEX81)
        Me.GroupBox30.Controls.Add(Me.RadioButtonDORVANEX82)
        Me.GroupBox30.Controls.Add(Me.RadioButtonDORVANEX83)
        Me.GroupBox30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox30.Location = New System.Drawing.Point(304, 159)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(208, 39)
        Me.GroupBox30.TabIndex = 854
        Me.GroupBox30.TabStop = False
        '
        'RadioButtonDORVANEX75
        '
        Me.RadioButtonDORVANEX75.AutoSize = True
        Me.RadioButtonDORVANEX75.BCGfield = "PROXIMITY_OTHER_RATE"
        Me.RadioButtonDORVANEX75.Location = New System.Drawing.Point(174, 18)
        Me.RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        Me.RadioButtonDORVANEX75.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX75.TabIndex = 713
        Me.RadioButtonDORVANEX75.TabStop = True
        Me.RadioButtonDORVANEX75.Tag = "3"
        Me.RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX81
        '
        Me.RadioButtonDORVANEX81.AutoSize = True
        Me.RadioButtonDORVANEX81.BCGfield = "PROXIMITY_OTHER_RATE"
        Me.RadioButtonDORVANEX81.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        Me.RadioButtonDORVANEX81.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX81.TabIndex = 712
        Me.RadioButtonDORVANEX81.TabStop = True
        Me.RadioButtonDORVANEX81.Tag = "1"
        Me.RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX82
        '
        Me.RadioButtonDORVANEX82.AutoSize = True
        Me.RadioButtonDORVANEX82.BCGfield = "PROXIMITY_OTHER_RATE"
        Me.RadioButtonDORVANEX82.Location = New System.Drawing.Point(9, 18)
        Me.RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        Me.RadioButtonDORVANEX82.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX82.TabIndex = 481
        Me.RadioButtonDORVANEX82.TabStop = True
        Me.RadioButtonDORVANEX82.Tag = "0"
        Me.RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX83
        '
        Me.RadioButtonDORVANEX83.AutoSize = True
        Me.RadioButtonDORVANEX83.BCGfield = "PROXIMITY_OTHER_RATE"
        Me.RadioButtonDORVANEX83.Location = New System.Drawing.Point(110, 18)
        Me.RadioButtonDORVANEX83.Name = "RadioButtonDORVANEX83"
        Me.RadioButtonDORVANEX83.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX83.TabIndex = 479
        Me.RadioButtonDORVANEX83.TabStop = True
        Me.RadioButtonDORVANEX83.Tag = "2"
        Me.RadioButtonDORVANEX83.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(130, 65)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(166, 24)
        Me.Label99.TabIndex = 209
        Me.Label99.Text = "Subway / Jr / Private Rail"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(130, 160)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(166, 47)
        Me.Label97.TabIndex = 217
        Me.Label97.Text = "Other"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.RadioButtonDORVANEX70)
        Me.GroupBox29.Controls.Add(Me.RadioButtonDORVANEX71)
        Me.GroupBox29.Controls.Add(Me.RadioButtonDORVANEX73)
        Me.GroupBox29.Controls.Add(Me.RadioButtonDORVANEX74)
        Me.GroupBox29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox29.Location = New System.Drawing.Point(304, 123)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(208, 39)
        Me.GroupBox29.TabIndex = 854
        Me.GroupBox29.TabStop = False
        '
        'RadioButtonDORVANEX70
        '
        Me.RadioButtonDORVANEX70.AutoSize = True
        Me.RadioButtonDORVANEX70.BCGfield = "PROXIMITY_MAJOR_PARKING_RATE"
        Me.RadioButtonDORVANEX70.Location = New System.Drawing.Point(174, 18)
        Me.RadioButtonDORVANEX70.Name = "RadioButtonDORVANEX70"
        Me.RadioButtonDORVANEX70.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX70.TabIndex = 713
        Me.RadioButtonDORVANEX70.TabStop = True
        Me.RadioButtonDORVANEX70.Tag = "3"
        Me.RadioButtonDORVANEX70.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX71
        '
        Me.RadioButtonDORVANEX71.AutoSize = True
        Me.RadioButtonDORVANEX71.BCGfield = "PROXIMITY_MAJOR_PARKING_RATE"
        Me.RadioButtonDORVANEX71.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX71.Name = "RadioButtonDORVANEX71"
        Me.RadioButtonDORVANEX71.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX71.TabIndex = 712
        Me.RadioButtonDORVANEX71.TabStop = True
        Me.RadioButtonDORVANEX71.Tag = "1"
        Me.RadioButtonDORVANEX71.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX73
        '
        Me.RadioButtonDORVANEX73.AutoSize = True
        Me.RadioButtonDORVANEX73.BCGfield = "PROXIMITY_MAJOR_PARKING_RATE"
        Me.RadioButtonDORVANEX73.Location = New System.Drawing.Point(9, 18)
        Me.RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        Me.RadioButtonDORVANEX73.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX73.TabIndex = 481
        Me.RadioButtonDORVANEX73.TabStop = True
        Me.RadioButtonDORVANEX73.Tag = "0"
        Me.RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX74
        '
        Me.RadioButtonDORVANEX74.AutoSize = True
        Me.RadioButtonDORVANEX74.BCGfield = "PROXIMITY_MAJOR_PARKING_RATE"
        Me.RadioButtonDORVANEX74.Location = New System.Drawing.Point(110, 18)
        Me.RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        Me.RadioButtonDORVANEX74.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX74.TabIndex = 479
        Me.RadioButtonDORVANEX74.TabStop = True
        Me.RadioButtonDORVANEX74.Tag = "2"
        Me.RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(130, 134)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(166, 24)
        Me.Label96.TabIndex = 215
        Me.Label96.Text = "Major Parking Facility "
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(301, 34)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(42, 17)
        Me.Label102.TabIndex = 714
        Me.Label102.Text = "None"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(346, 34)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(42, 17)
        Me.Label103.TabIndex = 854
        Me.Label103.Text = "1-50 M"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.RadioButtonDORVANEX62)
        Me.GroupBox27.Controls.Add(Me.RadioButtonDORVANEX63)
        Me.GroupBox27.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox27.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox27.Location = New System.Drawing.Point(304, 87)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(208, 39)
        Me.GroupBox27.TabIndex = 854
        Me.GroupBox27.TabStop = False
        '
        'RadioButtonDORVANEX62
        '
        Me.RadioButtonDORVANEX62.AutoSize = True
        Me.RadioButtonDORVANEX62.BCGfield = "PROXIMITY_SCHOOLS_RATE"
        Me.RadioButtonDORVANEX62.Location = New System.Drawing.Point(174, 18)
        Me.RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        Me.RadioButtonDORVANEX62.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX62.TabIndex = 713
        Me.RadioButtonDORVANEX62.TabStop = True
        Me.RadioButtonDORVANEX62.Tag = "3"
        Me.RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX63
        '
        Me.RadioButtonDORVANEX63.AutoSize = True
        Me.RadioButtonDORVANEX63.BCGfield = "PROXIMITY_SCHOOLS_RATE"
        Me.RadioButtonDORVANEX63.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        Me.RadioButtonDORVANEX63.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX63.TabIndex = 712
        Me.RadioButtonDORVANEX63.TabStop = True
        Me.RadioButtonDORVANEX63.Tag = "1"
        Me.RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.AutoSize = True
        Me.RadioButtonDORVANEX64.BCGfield = "PROXIMITY_SCHOOLS_RATE"
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(9, 18)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX64.TabIndex = 481
        Me.RadioButtonDORVANEX64.TabStop = True
        Me.RadioButtonDORVANEX64.Tag = "0"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.AutoSize = True
        Me.RadioButtonDORVANEX65.BCGfield = "PROXIMITY_SCHOOLS_RATE"
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(110, 18)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX65.TabIndex = 479
        Me.RadioButtonDORVANEX65.TabStop = True
        Me.RadioButtonDORVANEX65.Tag = "2"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(402, 34)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(42, 19)
        Me.Label104.TabIndex = 855
        Me.Label104.Text = "51-100 M"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.RadioButtonDORVANEX61)
        Me.GroupBox26.Controls.Add(Me.RadioButtonDORVANEX58)
        Me.GroupBox26.Controls.Add(Me.RadioButtonDORVANEX59)
        Me.GroupBox26.Controls.Add(Me.RadioButtonDORVANEX60)
        Me.GroupBox26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox26.Location = New System.Drawing.Point(304, 48)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(208, 43)
        Me.GroupBox26.TabIndex = 853
        Me.GroupBox26.TabStop = False
        '
        'RadioButtonDORVANEX61
        '
        Me.RadioButtonDORVANEX61.AutoSize = True
        Me.RadioButtonDORVANEX61.BCGfield = "PROX_SUBWAY_RAIL_RATE"
        Me.RadioButtonDORVANEX61.Location = New System.Drawing.Point(174, 18)
        Me.RadioButtonDORVANEX61.Name = "RadioButtonDORVANEX61"
        Me.RadioButtonDORVANEX61.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX61.TabIndex = 713
        Me.RadioButtonDORVANEX61.TabStop = True
        Me.RadioButtonDORVANEX61.Tag = "3"
        Me.RadioButtonDORVANEX61.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX58
        '
        Me.RadioButtonDORVANEX58.AutoSize = True
        Me.RadioButtonDORVANEX58.BCGfield = "PROX_SUBWAY_RAIL_RATE"
        Me.RadioButtonDORVANEX58.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX58.Name = "RadioButtonDORVANEX58"
        Me.RadioButtonDORVANEX58.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX58.TabIndex = 712
        Me.RadioButtonDORVANEX58.TabStop = True
        Me.RadioButtonDORVANEX58.Tag = "1"
        Me.RadioButtonDORVANEX58.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX59
        '
        Me.RadioButtonDORVANEX59.AutoSize = True
        Me.RadioButtonDORVANEX59.BCGfield = "PROX_SUBWAY_RAIL_RATE"
        Me.RadioButtonDORVANEX59.Location = New System.Drawing.Point(9, 18)
        Me.RadioButtonDORVANEX59.Name = "RadioButtonDORVANEX59"
        Me.RadioButtonDORVANEX59.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX59.TabIndex = 481
        Me.RadioButtonDORVANEX59.TabStop = True
        Me.RadioButtonDORVANEX59.Tag = "0"
        Me.RadioButtonDORVANEX59.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX60
        '
        Me.RadioButtonDORVANEX60.AutoSize = True
        Me.RadioButtonDORVANEX60.BCGfield = "PROX_SUBWAY_RAIL_RATE"
        Me.RadioButtonDORVANEX60.Location = New System.Drawing.Point(110, 18)
        Me.RadioButtonDORVANEX60.Name = "RadioButtonDORVANEX60"
        Me.RadioButtonDORVANEX60.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX60.TabIndex = 479
        Me.RadioButtonDORVANEX60.TabStop = True
        Me.RadioButtonDORVANEX60.Tag = "2"
        Me.RadioButtonDORVANEX60.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(456, 34)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(67, 17)
        Me.Label105.TabIndex = 856
        Me.Label105.Text = "101-300M"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label82)
        Me.GroupBox32.Controls.Add(Me.Label130)
        Me.GroupBox32.Controls.Add(Me.TextBox71)
        Me.GroupBox32.Controls.Add(Me.ComboDORVANEX3)
        Me.GroupBox32.Controls.Add(Me.TXTpERSONA)
        Me.GroupBox32.Controls.Add(Me.Label133)
        Me.GroupBox32.Controls.Add(Me.Label128)
        Me.GroupBox32.Location = New System.Drawing.Point(692, 379)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(174, 150)
        Me.GroupBox32.TabIndex = 7
        Me.GroupBox32.TabStop = False
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(30, 94)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(124, 16)
        Me.Label82.TabIndex = 916
        Me.Label82.Text = "Surveyor"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label130
        '
        Me.Label130.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label130.Location = New System.Drawing.Point(26, 483)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(88, 20)
        Me.Label130.TabIndex = 244
        Me.Label130.Text = "Decay curve"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox71
        '
        Me.TextBox71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox71.Location = New System.Drawing.Point(16, 59)
        Me.TextBox71.Minimo = 0
        Me.TextBox71.Modificado = False
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Numerico_EsNumerico = False
        Me.TextBox71.Numerico_NumeroDecimales = 0
        Me.TextBox71.Numerico_SeparadorMiles = False
        Me.TextBox71.Obligatorio = False
        Me.TextBox71.Size = New System.Drawing.Size(148, 22)
        Me.TextBox71.TabIndex = 142
        Me.TextBox71.Tag = "SRVY_DATE"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox71.ValorMaximo = 0.0R
        Me.TextBox71.ValorMinimo = 0.0R
        '
        'TXTpERSONA
        '
        Me.TXTpERSONA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTpERSONA.Location = New System.Drawing.Point(18, 113)
        Me.TXTpERSONA.Minimo = 0
        Me.TXTpERSONA.Modificado = False
        Me.TXTpERSONA.Name = "TXTpERSONA"
        Me.TXTpERSONA.Numerico_EsNumerico = False
        Me.TXTpERSONA.Numerico_NumeroDecimales = 0
        Me.TXTpERSONA.Numerico_SeparadorMiles = False
        Me.TXTpERSONA.Obligatorio = False
        Me.TXTpERSONA.Size = New System.Drawing.Size(148, 22)
        Me.TXTpERSONA.TabIndex = 915
        Me.TXTpERSONA.Tag = "SURVEYOR"
        Me.TXTpERSONA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTpERSONA.ValorMaximo = 0.0R
        Me.TXTpERSONA.ValorMinimo = 0.0R
        '
        'Label133
        '
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label133.Location = New System.Drawing.Point(27, 37)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(127, 19)
        Me.Label133.TabIndex = 239
        Me.Label133.Text = "Date"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(6, 11)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(184, 23)
        Me.Label128.TabIndex = 230
        Me.Label128.Text = "22. Survey"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox31.Controls.Add(Me.CheckBox6)
        Me.GroupBox31.Controls.Add(Me.Label1)
        Me.GroupBox31.Controls.Add(Me.CheckBox36)
        Me.GroupBox31.Controls.Add(Me.CheckBox35)
        Me.GroupBox31.Controls.Add(Me.Label74)
        Me.GroupBox31.Controls.Add(Me.Label77)
        Me.GroupBox31.Controls.Add(Me.CheckBox22)
        Me.GroupBox31.Controls.Add(Me.CheckBox21)
        Me.GroupBox31.Controls.Add(Me.CheckBox20)
        Me.GroupBox31.Controls.Add(Me.CheckBox19)
        Me.GroupBox31.Controls.Add(Me.CheckBox18)
        Me.GroupBox31.Controls.Add(Me.CheckBox16)
        Me.GroupBox31.Controls.Add(Me.CheckBox15)
        Me.GroupBox31.Controls.Add(Me.CheckBox14)
        Me.GroupBox31.Controls.Add(Me.CheckBox10)
        Me.GroupBox31.Controls.Add(Me.Label114)
        Me.GroupBox31.Controls.Add(Me.Label115)
        Me.GroupBox31.Controls.Add(Me.Label116)
        Me.GroupBox31.Controls.Add(Me.Label118)
        Me.GroupBox31.Controls.Add(Me.Label119)
        Me.GroupBox31.Controls.Add(Me.Label120)
        Me.GroupBox31.Controls.Add(Me.Label121)
        Me.GroupBox31.Controls.Add(Me.Label122)
        Me.GroupBox31.Controls.Add(Me.Label123)
        Me.GroupBox31.Controls.Add(Me.Label124)
        Me.GroupBox31.Location = New System.Drawing.Point(692, 8)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(170, 371)
        Me.GroupBox31.TabIndex = 853
        Me.GroupBox31.TabStop = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(138, 258)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 223
        Me.CheckBox6.Tag = "DAIRY_OFFR"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(10, 257)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 16)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "Dairy Products"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(139, 342)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox36.TabIndex = 61
        Me.CheckBox36.Tag = "LICENSE_LIQUOR"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox35.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(139, 314)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox35.TabIndex = 60
        Me.CheckBox35.Tag = "LICENSE_TOBACCO"
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(10, 341)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(114, 16)
        Me.Label74.TabIndex = 197
        Me.Label74.Text = "Liquor"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(10, 313)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(114, 16)
        Me.Label77.TabIndex = 196
        Me.Label77.Text = "Tobacco"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox22.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(138, 286)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22.TabIndex = 108
        Me.CheckBox22.Tag = "MISC_GOODS_OFFR"
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox21.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(138, 230)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21.TabIndex = 107
        Me.CheckBox21.Tag = "LUXURY_GOODS_OFFR"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(138, 202)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20.TabIndex = 106
        Me.CheckBox20.Tag = "SEAWEEDS_OFFR"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox19.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(138, 174)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19.TabIndex = 105
        Me.CheckBox19.Tag = "SPICES_OFFR"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox18.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(138, 146)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 103
        Me.CheckBox18.Tag = "SWEETS_OFFR"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(138, 118)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox16.TabIndex = 101
        Me.CheckBox16.Tag = "BEVERAGES_OFFR"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(138, 90)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 100
        Me.CheckBox15.Tag = "ICECREAM_OFFR"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(138, 62)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox14.TabIndex = 99
        Me.CheckBox14.Tag = "ICE_OFFR"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(138, 34)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 95
        Me.CheckBox10.Tag = "RAW_NOODLES_OFFR"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(10, 285)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(114, 16)
        Me.Label114.TabIndex = 218
        Me.Label114.Text = "Miscellaneous"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label115.Location = New System.Drawing.Point(10, 229)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(114, 16)
        Me.Label115.TabIndex = 222
        Me.Label115.Text = "Luxury Goods"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(10, 201)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(114, 16)
        Me.Label116.TabIndex = 217
        Me.Label116.Text = "Seaweeds"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label118
        '
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(10, 145)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(114, 16)
        Me.Label118.TabIndex = 216
        Me.Label118.Text = "Sweets"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(10, 173)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(114, 16)
        Me.Label119.TabIndex = 209
        Me.Label119.Text = "Spices"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label120.Location = New System.Drawing.Point(8, 117)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(118, 16)
        Me.Label120.TabIndex = 214
        Me.Label120.Text = "Beverages, Water"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(10, 89)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(114, 16)
        Me.Label121.TabIndex = 205
        Me.Label121.Text = "Ice Cream"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(10, 61)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(114, 16)
        Me.Label122.TabIndex = 204
        Me.Label122.Text = "Ice"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label123
        '
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(10, 33)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(114, 16)
        Me.Label123.TabIndex = 199
        Me.Label123.Text = "Raw Noodles"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(3, 4)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(155, 25)
        Me.Label124.TabIndex = 188
        Me.Label124.Text = "16. Products Offered"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox13.Controls.Add(Me.TextBox17)
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.GroupBox13.Controls.Add(Me.TextBox18)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Location = New System.Drawing.Point(156, 4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(135, 136)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(71, 83)
        Me.TextBox17.Minimo = 0
        Me.TextBox17.Modificado = False
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Numerico_EsNumerico = True
        Me.TextBox17.Numerico_NumeroDecimales = 0
        Me.TextBox17.Numerico_SeparadorMiles = False
        Me.TextBox17.Obligatorio = False
        Me.TextBox17.Size = New System.Drawing.Size(40, 22)
        Me.TextBox17.TabIndex = 48
        Me.TextBox17.Tag = "#EXPRESS_REGISTER_CNT"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox17.ValorMaximo = 0.0R
        Me.TextBox17.ValorMinimo = 0.0R
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(1, 79)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(64, 28)
        Me.Label51.TabIndex = 237
        Me.Label51.Text = "Express"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(70, 42)
        Me.TextBox18.Minimo = 0
        Me.TextBox18.Modificado = False
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Numerico_EsNumerico = True
        Me.TextBox18.Numerico_NumeroDecimales = 0
        Me.TextBox18.Numerico_SeparadorMiles = False
        Me.TextBox18.Obligatorio = False
        Me.TextBox18.Size = New System.Drawing.Size(40, 22)
        Me.TextBox18.TabIndex = 47
        Me.TextBox18.Tag = "#REGULAR_REGISTER_CNT"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox18.ValorMaximo = 0.0R
        Me.TextBox18.ValorMinimo = 0.0R
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(1, 41)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(66, 28)
        Me.Label52.TabIndex = 195
        Me.Label52.Text = "Regular"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(3, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(124, 22)
        Me.Label53.TabIndex = 188
        Me.Label53.Text = "13.No. of Registers"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox16.Controls.Add(Me.Label30)
        Me.GroupBox16.Controls.Add(Me.Label29)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto3)
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto2)
        Me.GroupBox16.Controls.Add(Me.CuadroDeTexto1)
        Me.GroupBox16.Controls.Add(Me.Label59)
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.GroupBox16.Controls.Add(Me.Label65)
        Me.GroupBox16.Location = New System.Drawing.Point(294, 3)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(189, 137)
        Me.GroupBox16.TabIndex = 848
        Me.GroupBox16.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(158, 112)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 13)
        Me.Label30.TabIndex = 203
        Me.Label30.Text = "m"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(154, 81)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(30, 12)
        Me.Label29.TabIndex = 202
        Me.Label29.Text = "Doors"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(154, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 12)
        Me.Label21.TabIndex = 201
        Me.Label21.Text = "Doors"
        '
        'CuadroDeTexto3
        '
        Me.CuadroDeTexto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto3.Location = New System.Drawing.Point(109, 106)
        Me.CuadroDeTexto3.Minimo = 0
        Me.CuadroDeTexto3.Modificado = False
        Me.CuadroDeTexto3.Name = "CuadroDeTexto3"
        Me.CuadroDeTexto3.Numerico_EsNumerico = True
        Me.CuadroDeTexto3.Numerico_NumeroDecimales = 0
    End Sub

End Class
