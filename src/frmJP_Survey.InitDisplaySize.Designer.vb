Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.GroupBox61.Controls.Add(Me.GroupBox37)
        Me.GroupBox61.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(872, 539)
        Me.GroupBox61.TabIndex = 714
        Me.GroupBox61.TabStop = False
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox28.Controls.Add(Me.Label35)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX118)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX119)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX120)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX121)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX124)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX125)
        Me.GroupBox28.Controls.Add(Me.RadioButtonDORVANEX126)
        Me.GroupBox28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.ForeColor = System.Drawing.Color.Black
        Me.GroupBox28.Location = New System.Drawing.Point(2, 326)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(165, 202)
        Me.GroupBox28.TabIndex = 714
        Me.GroupBox28.TabStop = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(-1, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(166, 24)
        Me.Label35.TabIndex = 493
        Me.Label35.Text = "FROZEN FOODS"
        '
        'RadioButtonDORVANEX118
        '
        Me.RadioButtonDORVANEX118.AutoSize = True
        Me.RadioButtonDORVANEX118.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX118.Location = New System.Drawing.Point(7, 169)
        Me.RadioButtonDORVANEX118.Name = "RadioButtonDORVANEX118"
        Me.RadioButtonDORVANEX118.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX118.TabIndex = 484
        Me.RadioButtonDORVANEX118.TabStop = True
        Me.RadioButtonDORVANEX118.Tag = "7"
        Me.RadioButtonDORVANEX118.Text = "11 OR MORE"
        Me.RadioButtonDORVANEX118.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX119
        '
        Me.RadioButtonDORVANEX119.AutoSize = True
        Me.RadioButtonDORVANEX119.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX119.Location = New System.Drawing.Point(7, 148)
        Me.RadioButtonDORVANEX119.Name = "RadioButtonDORVANEX119"
        Me.RadioButtonDORVANEX119.Size = New System.Drawing.Size(103, 20)
        Me.RadioButtonDORVANEX119.TabIndex = 483
        Me.RadioButtonDORVANEX119.TabStop = True
        Me.RadioButtonDORVANEX119.Tag = "6"
        Me.RadioButtonDORVANEX119.Text = "5-10 DOORS"
        Me.RadioButtonDORVANEX119.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX120
        '
        Me.RadioButtonDORVANEX120.AutoSize = True
        Me.RadioButtonDORVANEX120.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX120.Location = New System.Drawing.Point(7, 126)
        Me.RadioButtonDORVANEX120.Name = "RadioButtonDORVANEX120"
        Me.RadioButtonDORVANEX120.Size = New System.Drawing.Size(85, 20)
        Me.RadioButtonDORVANEX120.TabIndex = 482
        Me.RadioButtonDORVANEX120.TabStop = True
        Me.RadioButtonDORVANEX120.Tag = "5"
        Me.RadioButtonDORVANEX120.Text = "4 DOORS"
        Me.RadioButtonDORVANEX120.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX121
        '
        Me.RadioButtonDORVANEX121.AutoSize = True
        Me.RadioButtonDORVANEX121.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX121.Location = New System.Drawing.Point(7, 104)
        Me.RadioButtonDORVANEX121.Name = "RadioButtonDORVANEX121"
        Me.RadioButtonDORVANEX121.Size = New System.Drawing.Size(85, 20)
        Me.RadioButtonDORVANEX121.TabIndex = 481
        Me.RadioButtonDORVANEX121.TabStop = True
        Me.RadioButtonDORVANEX121.Tag = "4"
        Me.RadioButtonDORVANEX121.Text = "3 DOORS"
        Me.RadioButtonDORVANEX121.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX124
        '
        Me.RadioButtonDORVANEX124.AutoSize = True
        Me.RadioButtonDORVANEX124.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX124.Location = New System.Drawing.Point(7, 81)
        Me.RadioButtonDORVANEX124.Name = "RadioButtonDORVANEX124"
        Me.RadioButtonDORVANEX124.Size = New System.Drawing.Size(85, 20)
        Me.RadioButtonDORVANEX124.TabIndex = 480
        Me.RadioButtonDORVANEX124.TabStop = True
        Me.RadioButtonDORVANEX124.Tag = "3"
        Me.RadioButtonDORVANEX124.Text = "2 DOORS"
        Me.RadioButtonDORVANEX124.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX125
        '
        Me.RadioButtonDORVANEX125.AutoSize = True
        Me.RadioButtonDORVANEX125.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX125.Location = New System.Drawing.Point(7, 58)
        Me.RadioButtonDORVANEX125.Name = "RadioButtonDORVANEX125"
        Me.RadioButtonDORVANEX125.Size = New System.Drawing.Size(145, 20)
        Me.RadioButtonDORVANEX125.TabIndex = 479
        Me.RadioButtonDORVANEX125.TabStop = True
        Me.RadioButtonDORVANEX125.Tag = "2"
        Me.RadioButtonDORVANEX125.Text = "1 OR LESS DOORS"
        Me.RadioButtonDORVANEX125.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX126
        '
        Me.RadioButtonDORVANEX126.AutoSize = True
        Me.RadioButtonDORVANEX126.BCGfield = "FROZEN_FOODS_DOORS"
        Me.RadioButtonDORVANEX126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX126.Location = New System.Drawing.Point(7, 35)
        Me.RadioButtonDORVANEX126.Name = "RadioButtonDORVANEX126"
        Me.RadioButtonDORVANEX126.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX126.TabIndex = 478
        Me.RadioButtonDORVANEX126.TabStop = True
        Me.RadioButtonDORVANEX126.Tag = "1"
        Me.RadioButtonDORVANEX126.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX126.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX68)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX69)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX72)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX76)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX77)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX111)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX112)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX113)
        Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox12.ForeColor = System.Drawing.Color.Black
        Me.GroupBox12.Location = New System.Drawing.Point(682, 43)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(178, 250)
        Me.GroupBox12.TabIndex = 4
        Me.GroupBox12.TabStop = False
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.AutoSize = True
        Me.RadioButtonDORVANEX66.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(4, 211)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX66.TabIndex = 494
        Me.RadioButtonDORVANEX66.TabStop = True
        Me.RadioButtonDORVANEX66.Tag = "9"
        Me.RadioButtonDORVANEX66.Text = "8 GONDOLAS"
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.AutoSize = True
        Me.RadioButtonDORVANEX67.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(4, 190)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX67.TabIndex = 493
        Me.RadioButtonDORVANEX67.TabStop = True
        Me.RadioButtonDORVANEX67.Tag = "8"
        Me.RadioButtonDORVANEX67.Text = "7 GONDOLAS"
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(0, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(172, 24)
        Me.Label26.TabIndex = 492
        Me.Label26.Text = "Fresh Fish"
        '
        'RadioButtonDORVANEX68
        '
        Me.RadioButtonDORVANEX68.AutoSize = True
        Me.RadioButtonDORVANEX68.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX68.Location = New System.Drawing.Point(4, 232)
        Me.RadioButtonDORVANEX68.Name = "RadioButtonDORVANEX68"
        Me.RadioButtonDORVANEX68.Size = New System.Drawing.Size(99, 20)
        Me.RadioButtonDORVANEX68.TabIndex = 488
        Me.RadioButtonDORVANEX68.TabStop = True
        Me.RadioButtonDORVANEX68.Tag = "10"
        Me.RadioButtonDORVANEX68.Text = "9 OR MORE"
        Me.RadioButtonDORVANEX68.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX69
        '
        Me.RadioButtonDORVANEX69.AutoSize = True
        Me.RadioButtonDORVANEX69.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX69.Location = New System.Drawing.Point(4, 169)
        Me.RadioButtonDORVANEX69.Name = "RadioButtonDORVANEX69"
        Me.RadioButtonDORVANEX69.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX69.TabIndex = 487
        Me.RadioButtonDORVANEX69.TabStop = True
        Me.RadioButtonDORVANEX69.Tag = "7"
        Me.RadioButtonDORVANEX69.Text = "6 GONDOLAS"
        Me.RadioButtonDORVANEX69.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX72
        '
        Me.RadioButtonDORVANEX72.AutoSize = True
        Me.RadioButtonDORVANEX72.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX72.Location = New System.Drawing.Point(4, 148)
        Me.RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        Me.RadioButtonDORVANEX72.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX72.TabIndex = 484
        Me.RadioButtonDORVANEX72.TabStop = True
        Me.RadioButtonDORVANEX72.Tag = "6"
        Me.RadioButtonDORVANEX72.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX72.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX76
        '
        Me.RadioButtonDORVANEX76.AutoSize = True
        Me.RadioButtonDORVANEX76.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX76.Location = New System.Drawing.Point(4, 127)
        Me.RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        Me.RadioButtonDORVANEX76.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX76.TabIndex = 483
        Me.RadioButtonDORVANEX76.TabStop = True
        Me.RadioButtonDORVANEX76.Tag = "5"
        Me.RadioButtonDORVANEX76.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX76.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX77
        '
        Me.RadioButtonDORVANEX77.AutoSize = True
        Me.RadioButtonDORVANEX77.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX77.Location = New System.Drawing.Point(4, 106)
        Me.RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        Me.RadioButtonDORVANEX77.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX77.TabIndex = 482
        Me.RadioButtonDORVANEX77.TabStop = True
        Me.RadioButtonDORVANEX77.Tag = "4"
        Me.RadioButtonDORVANEX77.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX77.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX111
        '
        Me.RadioButtonDORVANEX111.AutoSize = True
        Me.RadioButtonDORVANEX111.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX111.Location = New System.Drawing.Point(4, 85)
        Me.RadioButtonDORVANEX111.Name = "RadioButtonDORVANEX111"
        Me.RadioButtonDORVANEX111.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX111.TabIndex = 481
        Me.RadioButtonDORVANEX111.TabStop = True
        Me.RadioButtonDORVANEX111.Tag = "3"
        Me.RadioButtonDORVANEX111.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX111.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX112
        '
        Me.RadioButtonDORVANEX112.AutoSize = True
        Me.RadioButtonDORVANEX112.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX112.Location = New System.Drawing.Point(4, 64)
        Me.RadioButtonDORVANEX112.Name = "RadioButtonDORVANEX112"
        Me.RadioButtonDORVANEX112.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX112.TabIndex = 480
        Me.RadioButtonDORVANEX112.TabStop = True
        Me.RadioButtonDORVANEX112.Tag = "2"
        Me.RadioButtonDORVANEX112.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX112.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX113
        '
        Me.RadioButtonDORVANEX113.AutoSize = True
        Me.RadioButtonDORVANEX113.BCGfield = "GONDOLA_SIZE_FRESH_FISH"
        Me.RadioButtonDORVANEX113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX113.Location = New System.Drawing.Point(4, 43)
        Me.RadioButtonDORVANEX113.Name = "RadioButtonDORVANEX113"
        Me.RadioButtonDORVANEX113.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX113.TabIndex = 478
        Me.RadioButtonDORVANEX113.TabStop = True
        Me.RadioButtonDORVANEX113.Tag = "1"
        Me.RadioButtonDORVANEX113.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX113.UseVisualStyleBackColor = True
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.Color.Black
        Me.Label165.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label165.Location = New System.Drawing.Point(2, 14)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(855, 28)
        Me.Label165.TabIndex = 713
        Me.Label165.Text = "23. Display Size"
        '
        'GroupBox42
        '
        Me.GroupBox42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox42.Controls.Add(Me.Label140)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX181)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX192)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX193)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX194)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX195)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX196)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX197)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX198)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX199)
        Me.GroupBox42.Controls.Add(Me.RadioButtonDORVANEX200)
        Me.GroupBox42.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox42.ForeColor = System.Drawing.Color.Black
        Me.GroupBox42.Location = New System.Drawing.Point(682, 296)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(177, 233)
        Me.GroupBox42.TabIndex = 3
        Me.GroupBox42.TabStop = False
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label140.Location = New System.Drawing.Point(1, 2)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(176, 24)
        Me.Label140.TabIndex = 490
        Me.Label140.Text = "Deli"
        '
        'RadioButtonDORVANEX181
        '
        Me.RadioButtonDORVANEX181.AutoSize = True
        Me.RadioButtonDORVANEX181.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX181.Location = New System.Drawing.Point(8, 211)
        Me.RadioButtonDORVANEX181.Name = "RadioButtonDORVANEX181"
        Me.RadioButtonDORVANEX181.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX181.TabIndex = 489
        Me.RadioButtonDORVANEX181.TabStop = True
        Me.RadioButtonDORVANEX181.Tag = "10"
        Me.RadioButtonDORVANEX181.Text = "11 OR MORE"
        Me.RadioButtonDORVANEX181.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX192
        '
        Me.RadioButtonDORVANEX192.AutoSize = True
        Me.RadioButtonDORVANEX192.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX192.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX192.Location = New System.Drawing.Point(8, 190)
        Me.RadioButtonDORVANEX192.Name = "RadioButtonDORVANEX192"
        Me.RadioButtonDORVANEX192.Size = New System.Drawing.Size(129, 20)
        Me.RadioButtonDORVANEX192.TabIndex = 488
        Me.RadioButtonDORVANEX192.TabStop = True
        Me.RadioButtonDORVANEX192.Tag = "9"
        Me.RadioButtonDORVANEX192.Text = "6-10 GONDOLAS"
        Me.RadioButtonDORVANEX192.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX193
        '
        Me.RadioButtonDORVANEX193.AutoSize = True
        Me.RadioButtonDORVANEX193.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX193.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX193.Location = New System.Drawing.Point(8, 170)
        Me.RadioButtonDORVANEX193.Name = "RadioButtonDORVANEX193"
        Me.RadioButtonDORVANEX193.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX193.TabIndex = 487
        Me.RadioButtonDORVANEX193.TabStop = True
        Me.RadioButtonDORVANEX193.Tag = "8"
        Me.RadioButtonDORVANEX193.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX193.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX194
        '
        Me.RadioButtonDORVANEX194.AutoSize = True
        Me.RadioButtonDORVANEX194.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX194.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX194.Location = New System.Drawing.Point(8, 150)
        Me.RadioButtonDORVANEX194.Name = "RadioButtonDORVANEX194"
        Me.RadioButtonDORVANEX194.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX194.TabIndex = 484
        Me.RadioButtonDORVANEX194.TabStop = True
        Me.RadioButtonDORVANEX194.Tag = "7"
        Me.RadioButtonDORVANEX194.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX194.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX195
        '
        Me.RadioButtonDORVANEX195.AutoSize = True
        Me.RadioButtonDORVANEX195.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX195.Location = New System.Drawing.Point(8, 130)
        Me.RadioButtonDORVANEX195.Name = "RadioButtonDORVANEX195"
        Me.RadioButtonDORVANEX195.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX195.TabIndex = 483
        Me.RadioButtonDORVANEX195.TabStop = True
        Me.RadioButtonDORVANEX195.Tag = "6"
        Me.RadioButtonDORVANEX195.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX195.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX196
        '
        Me.RadioButtonDORVANEX196.AutoSize = True
        Me.RadioButtonDORVANEX196.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX196.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX196.Location = New System.Drawing.Point(8, 110)
        Me.RadioButtonDORVANEX196.Name = "RadioButtonDORVANEX196"
        Me.RadioButtonDORVANEX196.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX196.TabIndex = 482
        Me.RadioButtonDORVANEX196.TabStop = True
        Me.RadioButtonDORVANEX196.Tag = "5"
        Me.RadioButtonDORVANEX196.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX196.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX197
        '
        Me.RadioButtonDORVANEX197.AutoSize = True
        Me.RadioButtonDORVANEX197.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX197.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX197.Location = New System.Drawing.Point(8, 90)
        Me.RadioButtonDORVANEX197.Name = "RadioButtonDORVANEX197"
        Me.RadioButtonDORVANEX197.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX197.TabIndex = 481
        Me.RadioButtonDORVANEX197.TabStop = True
        Me.RadioButtonDORVANEX197.Tag = "4"
        Me.RadioButtonDORVANEX197.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX197.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX198
        '
        Me.RadioButtonDORVANEX198.AutoSize = True
        Me.RadioButtonDORVANEX198.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX198.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX198.Location = New System.Drawing.Point(8, 70)
        Me.RadioButtonDORVANEX198.Name = "RadioButtonDORVANEX198"
        Me.RadioButtonDORVANEX198.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX198.TabIndex = 480
        Me.RadioButtonDORVANEX198.TabStop = True
        Me.RadioButtonDORVANEX198.Tag = "3"
        Me.RadioButtonDORVANEX198.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX198.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX199
        '
        Me.RadioButtonDORVANEX199.AutoSize = True
        Me.RadioButtonDORVANEX199.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX199.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX199.Location = New System.Drawing.Point(8, 50)
        Me.RadioButtonDORVANEX199.Name = "RadioButtonDORVANEX199"
        Me.RadioButtonDORVANEX199.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX199.TabIndex = 479
        Me.RadioButtonDORVANEX199.TabStop = True
        Me.RadioButtonDORVANEX199.Tag = "2"
        Me.RadioButtonDORVANEX199.Text = "1 OR LESS SHELVES"
        Me.RadioButtonDORVANEX199.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX200
        '
        Me.RadioButtonDORVANEX200.AutoSize = True
        Me.RadioButtonDORVANEX200.BCGfield = "GONDOLA_SIZE_DELI"
        Me.RadioButtonDORVANEX200.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX200.Location = New System.Drawing.Point(8, 30)
        Me.RadioButtonDORVANEX200.Name = "RadioButtonDORVANEX200"
        Me.RadioButtonDORVANEX200.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX200.TabIndex = 478
        Me.RadioButtonDORVANEX200.TabStop = True
        Me.RadioButtonDORVANEX200.Tag = "1"
        Me.RadioButtonDORVANEX200.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX200.UseVisualStyleBackColor = True
        '
        'GroupBox41
        '
        Me.GroupBox41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX114)
        Me.GroupBox41.Controls.Add(Me.Label142)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX182)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX183)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX184)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX185)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX186)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX187)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX188)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX189)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX190)
        Me.GroupBox41.Controls.Add(Me.RadioButtonDORVANEX191)
        Me.GroupBox41.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox41.ForeColor = System.Drawing.Color.Black
        Me.GroupBox41.Location = New System.Drawing.Point(332, 43)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(167, 286)
        Me.GroupBox41.TabIndex = 2
        Me.GroupBox41.TabStop = False
        '
        'RadioButtonDORVANEX114
        '
        Me.RadioButtonDORVANEX114.AutoSize = True
        Me.RadioButtonDORVANEX114.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX114.Location = New System.Drawing.Point(6, 261)
        Me.RadioButtonDORVANEX114.Name = "RadioButtonDORVANEX114"
        Me.RadioButtonDORVANEX114.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX114.TabIndex = 492
        Me.RadioButtonDORVANEX114.TabStop = True
        Me.RadioButtonDORVANEX114.Tag = "11"
        Me.RadioButtonDORVANEX114.Text = "11 OR MORE"
        Me.RadioButtonDORVANEX114.UseVisualStyleBackColor = True
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Black
        Me.Label142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label142.Location = New System.Drawing.Point(2, 6)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(159, 24)
        Me.Label142.TabIndex = 491
        Me.Label142.Text = "Chilled Drinks"
        '
        'RadioButtonDORVANEX182
        '
        Me.RadioButtonDORVANEX182.AutoSize = True
        Me.RadioButtonDORVANEX182.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX182.Location = New System.Drawing.Point(6, 240)
        Me.RadioButtonDORVANEX182.Name = "RadioButtonDORVANEX182"
        Me.RadioButtonDORVANEX182.Size = New System.Drawing.Size(129, 20)
        Me.RadioButtonDORVANEX182.TabIndex = 489
        Me.RadioButtonDORVANEX182.TabStop = True
        Me.RadioButtonDORVANEX182.Tag = "10"
        Me.RadioButtonDORVANEX182.Text = "6-10 GONDOLAS"
        Me.RadioButtonDORVANEX182.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX183
        '
        Me.RadioButtonDORVANEX183.AutoSize = True
        Me.RadioButtonDORVANEX183.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX183.Location = New System.Drawing.Point(6, 218)
        Me.RadioButtonDORVANEX183.Name = "RadioButtonDORVANEX183"
        Me.RadioButtonDORVANEX183.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX183.TabIndex = 488
        Me.RadioButtonDORVANEX183.TabStop = True
        Me.RadioButtonDORVANEX183.Tag = "9"
        Me.RadioButtonDORVANEX183.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX183.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX184
        '
        Me.RadioButtonDORVANEX184.AutoSize = True
        Me.RadioButtonDORVANEX184.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX184.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX184.Location = New System.Drawing.Point(6, 196)
        Me.RadioButtonDORVANEX184.Name = "RadioButtonDORVANEX184"
        Me.RadioButtonDORVANEX184.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX184.TabIndex = 487
        Me.RadioButtonDORVANEX184.TabStop = True
        Me.RadioButtonDORVANEX184.Tag = "8"
        Me.RadioButtonDORVANEX184.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX184.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX185
        '
        Me.RadioButtonDORVANEX185.AutoSize = True
        Me.RadioButtonDORVANEX185.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX185.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX185.Location = New System.Drawing.Point(6, 174)
        Me.RadioButtonDORVANEX185.Name = "RadioButtonDORVANEX185"
        Me.RadioButtonDORVANEX185.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX185.TabIndex = 484
        Me.RadioButtonDORVANEX185.TabStop = True
        Me.RadioButtonDORVANEX185.Tag = "7"
        Me.RadioButtonDORVANEX185.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX185.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX186
        '
        Me.RadioButtonDORVANEX186.AutoSize = True
        Me.RadioButtonDORVANEX186.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX186.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX186.Location = New System.Drawing.Point(6, 152)
        Me.RadioButtonDORVANEX186.Name = "RadioButtonDORVANEX186"
        Me.RadioButtonDORVANEX186.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX186.TabIndex = 483
        Me.RadioButtonDORVANEX186.TabStop = True
        Me.RadioButtonDORVANEX186.Tag = "6"
        Me.RadioButtonDORVANEX186.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX186.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX187
        '
        Me.RadioButtonDORVANEX187.AutoSize = True
        Me.RadioButtonDORVANEX187.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX187.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX187.Location = New System.Drawing.Point(6, 130)
        Me.RadioButtonDORVANEX187.Name = "RadioButtonDORVANEX187"
        Me.RadioButtonDORVANEX187.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX187.TabIndex = 482
        Me.RadioButtonDORVANEX187.TabStop = True
        Me.RadioButtonDORVANEX187.Tag = "5"
        Me.RadioButtonDORVANEX187.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX187.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX188
        '
        Me.RadioButtonDORVANEX188.AutoSize = True
        Me.RadioButtonDORVANEX188.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX188.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX188.Location = New System.Drawing.Point(6, 108)
        Me.RadioButtonDORVANEX188.Name = "RadioButtonDORVANEX188"
        Me.RadioButtonDORVANEX188.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX188.TabIndex = 481
        Me.RadioButtonDORVANEX188.TabStop = True
        Me.RadioButtonDORVANEX188.Tag = "4"
        Me.RadioButtonDORVANEX188.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX188.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX189
        '
        Me.RadioButtonDORVANEX189.AutoSize = True
        Me.RadioButtonDORVANEX189.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX189.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX189.Location = New System.Drawing.Point(6, 86)
        Me.RadioButtonDORVANEX189.Name = "RadioButtonDORVANEX189"
        Me.RadioButtonDORVANEX189.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX189.TabIndex = 480
        Me.RadioButtonDORVANEX189.TabStop = True
        Me.RadioButtonDORVANEX189.Tag = "3"
        Me.RadioButtonDORVANEX189.Text = "2 SHELVES"
        Me.RadioButtonDORVANEX189.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX190
        '
        Me.RadioButtonDORVANEX190.AutoSize = True
        Me.RadioButtonDORVANEX190.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX190.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX190.Location = New System.Drawing.Point(6, 66)
        Me.RadioButtonDORVANEX190.Name = "RadioButtonDORVANEX190"
        Me.RadioButtonDORVANEX190.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX190.TabIndex = 479
        Me.RadioButtonDORVANEX190.TabStop = True
        Me.RadioButtonDORVANEX190.Tag = "2"
        Me.RadioButtonDORVANEX190.Text = "1 OR LESS SHELVES"
        Me.RadioButtonDORVANEX190.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX191
        '
        Me.RadioButtonDORVANEX191.AutoSize = True
        Me.RadioButtonDORVANEX191.BCGfield = "GONDOLA_SIZE_CHILLED_BEVERAGES"
        Me.RadioButtonDORVANEX191.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX191.Location = New System.Drawing.Point(6, 45)
        Me.RadioButtonDORVANEX191.Name = "RadioButtonDORVANEX191"
        Me.RadioButtonDORVANEX191.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX191.TabIndex = 478
        Me.RadioButtonDORVANEX191.TabStop = True
        Me.RadioButtonDORVANEX191.Tag = "1"
        Me.RadioButtonDORVANEX191.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX191.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX84)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX92)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX93)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX94)
        Me.GroupBox35.Controls.Add(Me.Label147)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX85)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX86)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX87)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX88)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX89)
        Me.GroupBox35.Controls.Add(Me.RadioButtonDORVANEX91)
        Me.GroupBox35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox35.ForeColor = System.Drawing.Color.Black
        Me.GroupBox35.Location = New System.Drawing.Point(0, 43)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(161, 280)
        Me.GroupBox35.TabIndex = 0
        Me.GroupBox35.TabStop = False
        '
        'RadioButtonDORVANEX84
        '
        Me.RadioButtonDORVANEX84.AutoSize = True
        Me.RadioButtonDORVANEX84.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX84.Location = New System.Drawing.Point(3, 232)
        Me.RadioButtonDORVANEX84.Name = "RadioButtonDORVANEX84"
        Me.RadioButtonDORVANEX84.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX84.TabIndex = 490
        Me.RadioButtonDORVANEX84.TabStop = True
        Me.RadioButtonDORVANEX84.Tag = "10"
        Me.RadioButtonDORVANEX84.Text = "31 OR MORE"
        Me.RadioButtonDORVANEX84.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX92
        '
        Me.RadioButtonDORVANEX92.AutoSize = True
        Me.RadioButtonDORVANEX92.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX92.Location = New System.Drawing.Point(3, 211)
        Me.RadioButtonDORVANEX92.Name = "RadioButtonDORVANEX92"
        Me.RadioButtonDORVANEX92.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX92.TabIndex = 489
        Me.RadioButtonDORVANEX92.TabStop = True
        Me.RadioButtonDORVANEX92.Tag = "9"
        Me.RadioButtonDORVANEX92.Text = "21-30 GONDOLAS"
        Me.RadioButtonDORVANEX92.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX93
        '
        Me.RadioButtonDORVANEX93.AutoSize = True
        Me.RadioButtonDORVANEX93.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX93.Location = New System.Drawing.Point(3, 190)
        Me.RadioButtonDORVANEX93.Name = "RadioButtonDORVANEX93"
        Me.RadioButtonDORVANEX93.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX93.TabIndex = 488
        Me.RadioButtonDORVANEX93.TabStop = True
        Me.RadioButtonDORVANEX93.Tag = "8"
        Me.RadioButtonDORVANEX93.Text = "11-20 GONDOLAS"
        Me.RadioButtonDORVANEX93.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX94
        '
        Me.RadioButtonDORVANEX94.AutoSize = True
        Me.RadioButtonDORVANEX94.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX94.Location = New System.Drawing.Point(3, 169)
        Me.RadioButtonDORVANEX94.Name = "RadioButtonDORVANEX94"
        Me.RadioButtonDORVANEX94.Size = New System.Drawing.Size(129, 20)
        Me.RadioButtonDORVANEX94.TabIndex = 487
        Me.RadioButtonDORVANEX94.TabStop = True
        Me.RadioButtonDORVANEX94.Tag = "7"
        Me.RadioButtonDORVANEX94.Text = "6-10 GONDOLAS"
        Me.RadioButtonDORVANEX94.UseVisualStyleBackColor = True
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.Black
        Me.Label147.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label147.Location = New System.Drawing.Point(-1, 6)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(155, 24)
        Me.Label147.TabIndex = 486
        Me.Label147.Text = "Room Temp Liquors"
        '
        'RadioButtonDORVANEX85
        '
        Me.RadioButtonDORVANEX85.AutoSize = True
        Me.RadioButtonDORVANEX85.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX85.Location = New System.Drawing.Point(3, 148)
        Me.RadioButtonDORVANEX85.Name = "RadioButtonDORVANEX85"
        Me.RadioButtonDORVANEX85.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX85.TabIndex = 484
        Me.RadioButtonDORVANEX85.TabStop = True
        Me.RadioButtonDORVANEX85.Tag = "6"
        Me.RadioButtonDORVANEX85.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX85.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX86
        '
        Me.RadioButtonDORVANEX86.AutoSize = True
        Me.RadioButtonDORVANEX86.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX86.Location = New System.Drawing.Point(3, 127)
        Me.RadioButtonDORVANEX86.Name = "RadioButtonDORVANEX86"
        Me.RadioButtonDORVANEX86.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX86.TabIndex = 483
        Me.RadioButtonDORVANEX86.TabStop = True
        Me.RadioButtonDORVANEX86.Tag = "5"
        Me.RadioButtonDORVANEX86.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX86.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX87
        '
        Me.RadioButtonDORVANEX87.AutoSize = True
        Me.RadioButtonDORVANEX87.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX87.Location = New System.Drawing.Point(3, 106)
        Me.RadioButtonDORVANEX87.Name = "RadioButtonDORVANEX87"
        Me.RadioButtonDORVANEX87.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX87.TabIndex = 482
        Me.RadioButtonDORVANEX87.TabStop = True
        Me.RadioButtonDORVANEX87.Tag = "4"
        Me.RadioButtonDORVANEX87.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX87.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX88
        '
        Me.RadioButtonDORVANEX88.AutoSize = True
        Me.RadioButtonDORVANEX88.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX88.Location = New System.Drawing.Point(3, 85)
        Me.RadioButtonDORVANEX88.Name = "RadioButtonDORVANEX88"
        Me.RadioButtonDORVANEX88.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX88.TabIndex = 481
        Me.RadioButtonDORVANEX88.TabStop = True
        Me.RadioButtonDORVANEX88.Tag = "3"
        Me.RadioButtonDORVANEX88.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX88.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX89
        '
        Me.RadioButtonDORVANEX89.AutoSize = True
        Me.RadioButtonDORVANEX89.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX89.Location = New System.Drawing.Point(3, 64)
        Me.RadioButtonDORVANEX89.Name = "RadioButtonDORVANEX89"
        Me.RadioButtonDORVANEX89.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX89.TabIndex = 480
        Me.RadioButtonDORVANEX89.TabStop = True
        Me.RadioButtonDORVANEX89.Tag = "2"
        Me.RadioButtonDORVANEX89.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX89.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX91
        '
        Me.RadioButtonDORVANEX91.AutoSize = True
        Me.RadioButtonDORVANEX91.BCGfield = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.RadioButtonDORVANEX91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX91.Location = New System.Drawing.Point(3, 43)
        Me.RadioButtonDORVANEX91.Name = "RadioButtonDORVANEX91"
        Me.RadioButtonDORVANEX91.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX91.TabIndex = 478
        Me.RadioButtonDORVANEX91.TabStop = True
        Me.RadioButtonDORVANEX91.Tag = "1"
        Me.RadioButtonDORVANEX91.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX91.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox36.Controls.Add(Me.Label148)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX95)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX96)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX133)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX134)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX140)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX141)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX142)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX143)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX144)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX145)
        Me.GroupBox36.Controls.Add(Me.RadioButtonDORVANEX146)
        Me.GroupBox36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox36.ForeColor = System.Drawing.Color.Black
        Me.GroupBox36.Location = New System.Drawing.Point(162, 43)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(168, 280)
        Me.GroupBox36.TabIndex = 1
        Me.GroupBox36.TabStop = False
        '
        'Label148
        '
        Me.Label148.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label148.Location = New System.Drawing.Point(4, 6)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(148, 24)
        Me.Label148.TabIndex = 491
        Me.Label148.Text = "Produce"
        '
        'RadioButtonDORVANEX95
        '
        Me.RadioButtonDORVANEX95.AutoSize = True
        Me.RadioButtonDORVANEX95.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX95.Location = New System.Drawing.Point(8, 252)
        Me.RadioButtonDORVANEX95.Name = "RadioButtonDORVANEX95"
        Me.RadioButtonDORVANEX95.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX95.TabIndex = 490
        Me.RadioButtonDORVANEX95.TabStop = True
        Me.RadioButtonDORVANEX95.Tag = "11"
        Me.RadioButtonDORVANEX95.Text = "31 OR MORE"
        Me.RadioButtonDORVANEX95.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX96
        '
        Me.RadioButtonDORVANEX96.AutoSize = True
        Me.RadioButtonDORVANEX96.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX96.Location = New System.Drawing.Point(8, 231)
        Me.RadioButtonDORVANEX96.Name = "RadioButtonDORVANEX96"
        Me.RadioButtonDORVANEX96.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX96.TabIndex = 489
        Me.RadioButtonDORVANEX96.TabStop = True
        Me.RadioButtonDORVANEX96.Tag = "10"
        Me.RadioButtonDORVANEX96.Text = "21-30 GONDOLAS"
        Me.RadioButtonDORVANEX96.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX133
        '
        Me.RadioButtonDORVANEX133.AutoSize = True
        Me.RadioButtonDORVANEX133.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX133.Location = New System.Drawing.Point(8, 210)
        Me.RadioButtonDORVANEX133.Name = "RadioButtonDORVANEX133"
        Me.RadioButtonDORVANEX133.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX133.TabIndex = 488
        Me.RadioButtonDORVANEX133.TabStop = True
        Me.RadioButtonDORVANEX133.Tag = "9"
        Me.RadioButtonDORVANEX133.Text = "11-20 GONDOLAS"
        Me.RadioButtonDORVANEX133.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX134
        '
        Me.RadioButtonDORVANEX134.AutoSize = True
        Me.RadioButtonDORVANEX134.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX134.Location = New System.Drawing.Point(8, 189)
        Me.RadioButtonDORVANEX134.Name = "RadioButtonDORVANEX134"
        Me.RadioButtonDORVANEX134.Size = New System.Drawing.Size(129, 20)
        Me.RadioButtonDORVANEX134.TabIndex = 487
        Me.RadioButtonDORVANEX134.TabStop = True
        Me.RadioButtonDORVANEX134.Tag = "8"
        Me.RadioButtonDORVANEX134.Text = "4-10 GONDOLAS"
        Me.RadioButtonDORVANEX134.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX140
        '
        Me.RadioButtonDORVANEX140.AutoSize = True
        Me.RadioButtonDORVANEX140.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX140.Location = New System.Drawing.Point(8, 168)
        Me.RadioButtonDORVANEX140.Name = "RadioButtonDORVANEX140"
        Me.RadioButtonDORVANEX140.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX140.TabIndex = 484
        Me.RadioButtonDORVANEX140.TabStop = True
        Me.RadioButtonDORVANEX140.Tag = "7"
        Me.RadioButtonDORVANEX140.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX140.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX141
        '
        Me.RadioButtonDORVANEX141.AutoSize = True
        Me.RadioButtonDORVANEX141.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX141.Location = New System.Drawing.Point(8, 147)
        Me.RadioButtonDORVANEX141.Name = "RadioButtonDORVANEX141"
        Me.RadioButtonDORVANEX141.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX141.TabIndex = 483
        Me.RadioButtonDORVANEX141.TabStop = True
        Me.RadioButtonDORVANEX141.Tag = "6"
        Me.RadioButtonDORVANEX141.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX141.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX142
        '
        Me.RadioButtonDORVANEX142.AutoSize = True
        Me.RadioButtonDORVANEX142.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX142.Location = New System.Drawing.Point(8, 126)
        Me.RadioButtonDORVANEX142.Name = "RadioButtonDORVANEX142"
        Me.RadioButtonDORVANEX142.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX142.TabIndex = 482
        Me.RadioButtonDORVANEX142.TabStop = True
        Me.RadioButtonDORVANEX142.Tag = "5"
        Me.RadioButtonDORVANEX142.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX142.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX143
        '
        Me.RadioButtonDORVANEX143.AutoSize = True
        Me.RadioButtonDORVANEX143.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX143.Location = New System.Drawing.Point(8, 105)
        Me.RadioButtonDORVANEX143.Name = "RadioButtonDORVANEX143"
        Me.RadioButtonDORVANEX143.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX143.TabIndex = 481
        Me.RadioButtonDORVANEX143.TabStop = True
        Me.RadioButtonDORVANEX143.Tag = "4"
        Me.RadioButtonDORVANEX143.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX143.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX144
        '
        Me.RadioButtonDORVANEX144.AutoSize = True
        Me.RadioButtonDORVANEX144.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX144.Location = New System.Drawing.Point(8, 84)
        Me.RadioButtonDORVANEX144.Name = "RadioButtonDORVANEX144"
        Me.RadioButtonDORVANEX144.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX144.TabIndex = 480
        Me.RadioButtonDORVANEX144.TabStop = True
        Me.RadioButtonDORVANEX144.Tag = "3"
        Me.RadioButtonDORVANEX144.Text = "2 SHELVES"
        Me.RadioButtonDORVANEX144.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX145
        '
        Me.RadioButtonDORVANEX145.AutoSize = True
        Me.RadioButtonDORVANEX145.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX145.Location = New System.Drawing.Point(8, 63)
        Me.RadioButtonDORVANEX145.Name = "RadioButtonDORVANEX145"
        Me.RadioButtonDORVANEX145.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX145.TabIndex = 479
        Me.RadioButtonDORVANEX145.TabStop = True
        Me.RadioButtonDORVANEX145.Tag = "2"
        Me.RadioButtonDORVANEX145.Text = "1 OR LESS SHELVES"
        Me.RadioButtonDORVANEX145.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX146
        '
        Me.RadioButtonDORVANEX146.AutoSize = True
        Me.RadioButtonDORVANEX146.BCGfield = "GONDOLA_SIZE_PRODUCE"
        Me.RadioButtonDORVANEX146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX146.Location = New System.Drawing.Point(8, 43)
        Me.RadioButtonDORVANEX146.Name = "RadioButtonDORVANEX146"
        Me.RadioButtonDORVANEX146.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX146.TabIndex = 478
        Me.RadioButtonDORVANEX146.TabStop = True
        Me.RadioButtonDORVANEX146.Tag = "1"
        Me.RadioButtonDORVANEX146.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX146.UseVisualStyleBackColor = True
        '
        'GroupBox39
        '
        Me.GroupBox39.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox39.Controls.Add(Me.Label144)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX148)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX167)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX168)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX169)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX170)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX171)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX172)
        Me.GroupBox39.Controls.Add(Me.RadioButtonDORVANEX173)
        Me.GroupBox39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox39.ForeColor = System.Drawing.Color.Black
        Me.GroupBox39.Location = New System.Drawing.Point(175, 328)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(165, 202)
        Me.GroupBox39.TabIndex = 5
        Me.GroupBox39.TabStop = False
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.Black
        Me.Label144.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label144.Location = New System.Drawing.Point(3, 2)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(166, 24)
        Me.Label144.TabIndex = 493
        Me.Label144.Text = "Cooked Noodles"
        '
        'RadioButtonDORVANEX148
        '
        Me.RadioButtonDORVANEX148.AutoSize = True
        Me.RadioButtonDORVANEX148.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX148.Location = New System.Drawing.Point(7, 177)
        Me.RadioButtonDORVANEX148.Name = "RadioButtonDORVANEX148"
        Me.RadioButtonDORVANEX148.Size = New System.Drawing.Size(99, 20)
        Me.RadioButtonDORVANEX148.TabIndex = 487
        Me.RadioButtonDORVANEX148.TabStop = True
        Me.RadioButtonDORVANEX148.Tag = "8"
        Me.RadioButtonDORVANEX148.Text = "3 OR MORE"
        Me.RadioButtonDORVANEX148.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX167
        '
        Me.RadioButtonDORVANEX167.AutoSize = True
        Me.RadioButtonDORVANEX167.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX167.Location = New System.Drawing.Point(7, 157)
        Me.RadioButtonDORVANEX167.Name = "RadioButtonDORVANEX167"
        Me.RadioButtonDORVANEX167.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX167.TabIndex = 484
        Me.RadioButtonDORVANEX167.TabStop = True
        Me.RadioButtonDORVANEX167.Tag = "7"
        Me.RadioButtonDORVANEX167.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX167.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX168
        '
        Me.RadioButtonDORVANEX168.AutoSize = True
        Me.RadioButtonDORVANEX168.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX168.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX168.Location = New System.Drawing.Point(7, 137)
        Me.RadioButtonDORVANEX168.Name = "RadioButtonDORVANEX168"
        Me.RadioButtonDORVANEX168.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX168.TabIndex = 483
        Me.RadioButtonDORVANEX168.TabStop = True
        Me.RadioButtonDORVANEX168.Tag = "6"
        Me.RadioButtonDORVANEX168.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX168.UseVisualStyleBackColor = True
    End Sub
End Class
