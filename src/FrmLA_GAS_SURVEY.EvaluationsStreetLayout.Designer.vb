Partial Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA_GAS_SURVEY))
        Me.Label83.Size = New System.Drawing.Size(50, 22)
        Me.Label83.TabIndex = 649
        Me.Label83.Text = "GAS"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(529, 404)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(43, 22)
        Me.Label82.TabIndex = 648
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(491, 404)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(34, 22)
        Me.Label81.TabIndex = 647
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox78.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox78.Location = New System.Drawing.Point(491, 456)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(32, 26)
        Me.TextBox78.TabIndex = 645
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox75.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox75.Location = New System.Drawing.Point(491, 427)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(32, 26)
        Me.TextBox75.TabIndex = 643
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label80.BackColor = System.Drawing.Color.Gainsboro
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(439, 375)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(142, 25)
        Me.Label80.TabIndex = 642
        Me.Label80.Text = "Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(71, 216)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(524, 26)
        Me.TextBox79.TabIndex = 589
        Me.TextBox79.Tag = "ADDRESS"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(36, 265)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(265, 26)
        Me.TextBox2.TabIndex = 575
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(38, 299)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(264, 26)
        Me.TextBox3.TabIndex = 576
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox5.Location = New System.Drawing.Point(523, 265)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(25, 26)
        Me.TextBox5.TabIndex = 577
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox6.Location = New System.Drawing.Point(524, 299)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(26, 26)
        Me.TextBox6.TabIndex = 578
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LONX_NUM
        '
        Me.LONX_NUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LONX_NUM.Location = New System.Drawing.Point(576, 39)
        Me.LONX_NUM.Name = "LONX_NUM"
        Me.LONX_NUM.Size = New System.Drawing.Size(180, 26)
        Me.LONX_NUM.TabIndex = 558
        Me.LONX_NUM.Tag = "#lonx_num"
        Me.LONX_NUM.Visible = False
        '
        'LATY_NUM
        '
        Me.LATY_NUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LATY_NUM.Location = New System.Drawing.Point(576, 10)
        Me.LATY_NUM.Name = "LATY_NUM"
        Me.LATY_NUM.Size = New System.Drawing.Size(180, 26)
        Me.LATY_NUM.TabIndex = 556
        Me.LATY_NUM.Tag = "#laty_num"
        Me.LATY_NUM.Visible = False
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOUTL_ID.Location = New System.Drawing.Point(142, 34)
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.Size = New System.Drawing.Size(85, 26)
        Me.txtOUTL_ID.TabIndex = 465
        Me.txtOUTL_ID.Tag = "#outl_ID"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(233, 34)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(290, 26)
        Me.TextBox7.TabIndex = 461
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX7)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX8)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX9)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX10)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX15)
        Me.GroupBox4.Location = New System.Drawing.Point(104, 518)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(297, 32)
        Me.GroupBox4.TabIndex = 605
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "#APPEARANCE_RATING"
        '
        'RadioButtonDORVANEX7
        '
        Me.RadioButtonDORVANEX7.AutoSize = True
        Me.RadioButtonDORVANEX7.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX7.Location = New System.Drawing.Point(262, 10)
        Me.RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        Me.RadioButtonDORVANEX7.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX7.TabIndex = 10
        Me.RadioButtonDORVANEX7.TabStop = True
        Me.RadioButtonDORVANEX7.Tag = "5"
        Me.RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX8
        '
        Me.RadioButtonDORVANEX8.AutoSize = True
        Me.RadioButtonDORVANEX8.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX8.Location = New System.Drawing.Point(203, 10)
        Me.RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        Me.RadioButtonDORVANEX8.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX8.TabIndex = 9
        Me.RadioButtonDORVANEX8.TabStop = True
        Me.RadioButtonDORVANEX8.Tag = "4"
        Me.RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX9
        '
        Me.RadioButtonDORVANEX9.AutoSize = True
        Me.RadioButtonDORVANEX9.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX9.Location = New System.Drawing.Point(145, 10)
        Me.RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        Me.RadioButtonDORVANEX9.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX9.TabIndex = 8
        Me.RadioButtonDORVANEX9.TabStop = True
        Me.RadioButtonDORVANEX9.Tag = "3"
        Me.RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX10
        '
        Me.RadioButtonDORVANEX10.AutoSize = True
        Me.RadioButtonDORVANEX10.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX10.Location = New System.Drawing.Point(83, 10)
        Me.RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        Me.RadioButtonDORVANEX10.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX10.TabIndex = 7
        Me.RadioButtonDORVANEX10.TabStop = True
        Me.RadioButtonDORVANEX10.Tag = "2"
        Me.RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX15
        '
        Me.RadioButtonDORVANEX15.AutoSize = True
        Me.RadioButtonDORVANEX15.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX15.Location = New System.Drawing.Point(21, 10)
        Me.RadioButtonDORVANEX15.Name = "RadioButtonDORVANEX15"
        Me.RadioButtonDORVANEX15.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX15.TabIndex = 6
        Me.RadioButtonDORVANEX15.TabStop = True
        Me.RadioButtonDORVANEX15.Tag = "1"
        Me.RadioButtonDORVANEX15.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label152.Location = New System.Drawing.Point(14, 527)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(84, 21)
        Me.Label152.TabIndex = 601
        Me.Label152.Text = "Apariencia"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX26)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX44)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX45)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX46)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX47)
        Me.GroupBox8.Location = New System.Drawing.Point(104, 472)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(297, 32)
        Me.GroupBox8.TabIndex = 608
        Me.GroupBox8.TabStop = False
        '
        'RadioButtonDORVANEX26
        '
        Me.RadioButtonDORVANEX26.AutoSize = True
        Me.RadioButtonDORVANEX26.BCGfield = "VISIBILITY_RATING"
        Me.RadioButtonDORVANEX26.Location = New System.Drawing.Point(262, 10)
        Me.RadioButtonDORVANEX26.Name = "RadioButtonDORVANEX26"
        Me.RadioButtonDORVANEX26.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX26.TabIndex = 10
        Me.RadioButtonDORVANEX26.TabStop = True
        Me.RadioButtonDORVANEX26.Tag = "5"
        Me.RadioButtonDORVANEX26.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX44
        '
        Me.RadioButtonDORVANEX44.AutoSize = True
        Me.RadioButtonDORVANEX44.BCGfield = "VISIBILITY_RATING"
        Me.RadioButtonDORVANEX44.Location = New System.Drawing.Point(203, 10)
        Me.RadioButtonDORVANEX44.Name = "RadioButtonDORVANEX44"
        Me.RadioButtonDORVANEX44.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX44.TabIndex = 9
        Me.RadioButtonDORVANEX44.TabStop = True
        Me.RadioButtonDORVANEX44.Tag = "4"
        Me.RadioButtonDORVANEX44.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX45
        '
        Me.RadioButtonDORVANEX45.AutoSize = True
        Me.RadioButtonDORVANEX45.BCGfield = "VISIBILITY_RATING"
        Me.RadioButtonDORVANEX45.Location = New System.Drawing.Point(145, 10)
        Me.RadioButtonDORVANEX45.Name = "RadioButtonDORVANEX45"
        Me.RadioButtonDORVANEX45.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX45.TabIndex = 8
        Me.RadioButtonDORVANEX45.TabStop = True
        Me.RadioButtonDORVANEX45.Tag = "3"
        Me.RadioButtonDORVANEX45.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX46
        '
        Me.RadioButtonDORVANEX46.AutoSize = True
        Me.RadioButtonDORVANEX46.BCGfield = "VISIBILITY_RATING"
        Me.RadioButtonDORVANEX46.Location = New System.Drawing.Point(83, 10)
        Me.RadioButtonDORVANEX46.Name = "RadioButtonDORVANEX46"
        Me.RadioButtonDORVANEX46.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX46.TabIndex = 7
        Me.RadioButtonDORVANEX46.TabStop = True
        Me.RadioButtonDORVANEX46.Tag = "2"
        Me.RadioButtonDORVANEX46.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX47
        '
        Me.RadioButtonDORVANEX47.AutoSize = True
        Me.RadioButtonDORVANEX47.BCGfield = "VISIBILITY_RATING"
        Me.RadioButtonDORVANEX47.Location = New System.Drawing.Point(21, 10)
        Me.RadioButtonDORVANEX47.Name = "RadioButtonDORVANEX47"
        Me.RadioButtonDORVANEX47.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX47.TabIndex = 6
        Me.RadioButtonDORVANEX47.TabStop = True
        Me.RadioButtonDORVANEX47.Tag = "1"
        Me.RadioButtonDORVANEX47.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(14, 481)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 21)
        Me.Label5.TabIndex = 603
        Me.Label5.Text = "Visibilidad"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX48)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX49)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX50)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX51)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX52)
        Me.GroupBox9.Location = New System.Drawing.Point(104, 424)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(297, 32)
        Me.GroupBox9.TabIndex = 607
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Tag = "#DSL_ACCESS_RATE"
        '
        'RadioButtonDORVANEX48
        '
        Me.RadioButtonDORVANEX48.AutoSize = True
        Me.RadioButtonDORVANEX48.BCGfield = "DSL_ACCESS_RATE"
        Me.RadioButtonDORVANEX48.Location = New System.Drawing.Point(262, 10)
        Me.RadioButtonDORVANEX48.Name = "RadioButtonDORVANEX48"
        Me.RadioButtonDORVANEX48.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX48.TabIndex = 10
        Me.RadioButtonDORVANEX48.TabStop = True
        Me.RadioButtonDORVANEX48.Tag = "5"
        Me.RadioButtonDORVANEX48.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX49
        '
        Me.RadioButtonDORVANEX49.AutoSize = True
        Me.RadioButtonDORVANEX49.BCGfield = "DSL_ACCESS_RATE"
        Me.RadioButtonDORVANEX49.Location = New System.Drawing.Point(203, 10)
        Me.RadioButtonDORVANEX49.Name = "RadioButtonDORVANEX49"
        Me.RadioButtonDORVANEX49.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX49.TabIndex = 9
        Me.RadioButtonDORVANEX49.TabStop = True
        Me.RadioButtonDORVANEX49.Tag = "4"
        Me.RadioButtonDORVANEX49.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX50
        '
        Me.RadioButtonDORVANEX50.AutoSize = True
        Me.RadioButtonDORVANEX50.BCGfield = "DSL_ACCESS_RATE"
        Me.RadioButtonDORVANEX50.Location = New System.Drawing.Point(145, 10)
        Me.RadioButtonDORVANEX50.Name = "RadioButtonDORVANEX50"
        Me.RadioButtonDORVANEX50.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX50.TabIndex = 8
        Me.RadioButtonDORVANEX50.TabStop = True
        Me.RadioButtonDORVANEX50.Tag = "3"
        Me.RadioButtonDORVANEX50.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX51
        '
        Me.RadioButtonDORVANEX51.AutoSize = True
        Me.RadioButtonDORVANEX51.BCGfield = "DSL_ACCESS_RATE"
        Me.RadioButtonDORVANEX51.Location = New System.Drawing.Point(83, 10)
        Me.RadioButtonDORVANEX51.Name = "RadioButtonDORVANEX51"
        Me.RadioButtonDORVANEX51.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX51.TabIndex = 7
        Me.RadioButtonDORVANEX51.TabStop = True
        Me.RadioButtonDORVANEX51.Tag = "2"
        Me.RadioButtonDORVANEX51.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX52
        '
        Me.RadioButtonDORVANEX52.AutoSize = True
        Me.RadioButtonDORVANEX52.BCGfield = "DSL_ACCESS_RATE"
        Me.RadioButtonDORVANEX52.Location = New System.Drawing.Point(21, 10)
        Me.RadioButtonDORVANEX52.Name = "RadioButtonDORVANEX52"
        Me.RadioButtonDORVANEX52.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX52.TabIndex = 6
        Me.RadioButtonDORVANEX52.TabStop = True
        Me.RadioButtonDORVANEX52.Tag = "1"
        Me.RadioButtonDORVANEX52.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(14, 433)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(84, 21)
        Me.Label108.TabIndex = 602
        Me.Label108.Text = "Acc. Dsl"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label139
        '
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label139.Location = New System.Drawing.Point(348, 363)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(61, 18)
        Me.Label139.TabIndex = 599
        Me.Label139.Text = "Superior"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label138
        '
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label138.Location = New System.Drawing.Point(283, 363)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(65, 18)
        Me.Label138.TabIndex = 598
        Me.Label138.Text = "> Prom"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label137
        '
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label137.Location = New System.Drawing.Point(222, 363)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(60, 18)
        Me.Label137.TabIndex = 597
        Me.Label137.Text = "Prom."
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label136
        '
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label136.Location = New System.Drawing.Point(158, 363)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(62, 18)
        Me.Label136.TabIndex = 596
        Me.Label136.Text = "< Prom"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label135
        '
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(104, 363)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(53, 18)
        Me.Label135.TabIndex = 595
        Me.Label135.Text = "Inferior"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(14, 387)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 21)
        Me.Label23.TabIndex = 593
        Me.Label23.Text = "Acc. Gas"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Gainsboro
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(23, 337)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(381, 23)
        Me.Label62.TabIndex = 594
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(311, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 21)
        Me.Label20.TabIndex = 581
        Me.Label20.Text = "Separador"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX77)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX76)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX78)
        Me.GroupBox14.Location = New System.Drawing.Point(309, 257)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(198, 32)
        Me.GroupBox14.TabIndex = 591
        Me.GroupBox14.TabStop = False
        '
        'RadioButtonDORVANEX77
        '
        Me.RadioButtonDORVANEX77.AutoSize = True
        Me.RadioButtonDORVANEX77.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX77.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX77.Location = New System.Drawing.Point(130, 9)
        Me.RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        Me.RadioButtonDORVANEX77.Size = New System.Drawing.Size(62, 24)
        Me.RadioButtonDORVANEX77.TabIndex = 479
        Me.RadioButtonDORVANEX77.TabStop = True
        Me.RadioButtonDORVANEX77.Tag = "1"
        Me.RadioButtonDORVANEX77.Text = "Total"
        Me.RadioButtonDORVANEX77.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX76
        '
        Me.RadioButtonDORVANEX76.AutoSize = True
        Me.RadioButtonDORVANEX76.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX76.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX76.Location = New System.Drawing.Point(54, 10)
        Me.RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        Me.RadioButtonDORVANEX76.Size = New System.Drawing.Size(74, 24)
        Me.RadioButtonDORVANEX76.TabIndex = 480
        Me.RadioButtonDORVANEX76.TabStop = True
        Me.RadioButtonDORVANEX76.Tag = "2"
        Me.RadioButtonDORVANEX76.Text = "Parcial"
        Me.RadioButtonDORVANEX76.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX78
        '
        Me.RadioButtonDORVANEX78.AutoSize = True
        Me.RadioButtonDORVANEX78.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX78.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX78.Location = New System.Drawing.Point(2, 10)
        Me.RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        Me.RadioButtonDORVANEX78.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX78.TabIndex = 478
        Me.RadioButtonDORVANEX78.TabStop = True
        Me.RadioButtonDORVANEX78.Tag = "0"
        Me.RadioButtonDORVANEX78.Text = "Sin"
        Me.RadioButtonDORVANEX78.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(475, 74)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(108, 124)
        Me.GroupBox5.TabIndex = 590
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo Esquina"
        '
        'RadioButtonDORVANEX30
        '
        Me.RadioButtonDORVANEX30.AutoSize = True
        Me.RadioButtonDORVANEX30.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(6, 92)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(75, 24)
        Me.RadioButtonDORVANEX30.TabIndex = 480
        Me.RadioButtonDORVANEX30.TabStop = True
        Me.RadioButtonDORVANEX30.Tag = "2"
        Me.RadioButtonDORVANEX30.Text = "Lejana"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.AutoSize = True
        Me.RadioButtonDORVANEX31.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(6, 60)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(87, 24)
        Me.RadioButtonDORVANEX31.TabIndex = 479
        Me.RadioButtonDORVANEX31.TabStop = True
        Me.RadioButtonDORVANEX31.Tag = "1"
        Me.RadioButtonDORVANEX31.Text = "Cercana"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.AutoSize = True
        Me.RadioButtonDORVANEX32.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(7, 29)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(71, 24)
        Me.RadioButtonDORVANEX32.TabIndex = 478
        Me.RadioButtonDORVANEX32.TabStop = True
        Me.RadioButtonDORVANEX32.Tag = "0"
        Me.RadioButtonDORVANEX32.Text = "<N/A>"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = False
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(7, 220)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(65, 16)
        Me.Label109.TabIndex = 588
        Me.Label109.Text = "Dirección"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(557, 243)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 29)
        Me.PictureBox1.TabIndex = 587
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(1, 267)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 574
        Me.Label3.Text = "C .P."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 304)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 16)
        Me.Label4.TabIndex = 579
        Me.Label4.Text = "C. S."
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(419, 337)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(164, 24)
        Me.CheckBox2.TabIndex = 580
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles Principales"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(567, 273)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 584
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(566, 305)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 583
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(499, 236)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 33)
        Me.Label21.TabIndex = 582
        Me.Label21.Text = "#Carr"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX79)
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX72)
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX80)
        Me.GroupBox15.Location = New System.Drawing.Point(309, 289)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(198, 36)
        Me.GroupBox15.TabIndex = 592
        Me.GroupBox15.TabStop = False
        '
        'RadioButtonDORVANEX79
        '
        Me.RadioButtonDORVANEX79.AutoSize = True
        Me.RadioButtonDORVANEX79.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX79.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX79.Location = New System.Drawing.Point(133, 11)
        Me.RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        Me.RadioButtonDORVANEX79.Size = New System.Drawing.Size(62, 24)
        Me.RadioButtonDORVANEX79.TabIndex = 479
        Me.RadioButtonDORVANEX79.TabStop = True
        Me.RadioButtonDORVANEX79.Tag = "1"
        Me.RadioButtonDORVANEX79.Text = "Total"
        Me.RadioButtonDORVANEX79.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX72
        '
        Me.RadioButtonDORVANEX72.AutoSize = True
        Me.RadioButtonDORVANEX72.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX72.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX72.Location = New System.Drawing.Point(54, 11)
        Me.RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        Me.RadioButtonDORVANEX72.Size = New System.Drawing.Size(74, 24)
        Me.RadioButtonDORVANEX72.TabIndex = 480
        Me.RadioButtonDORVANEX72.TabStop = True
        Me.RadioButtonDORVANEX72.Tag = "2"
        Me.RadioButtonDORVANEX72.Text = "Parcial"
        Me.RadioButtonDORVANEX72.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX80
        '
        Me.RadioButtonDORVANEX80.AutoSize = True
        Me.RadioButtonDORVANEX80.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX80.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX80.Location = New System.Drawing.Point(3, 11)
        Me.RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        Me.RadioButtonDORVANEX80.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX80.TabIndex = 478
        Me.RadioButtonDORVANEX80.TabStop = True
        Me.RadioButtonDORVANEX80.Tag = "0"
        Me.RadioButtonDORVANEX80.Text = "Sin"
        Me.RadioButtonDORVANEX80.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(687, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 19)
        Me.Label2.TabIndex = 573
        Me.Label2.Text = "Fondo"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(595, 94)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(60, 19)
        Me.Label75.TabIndex = 572
        Me.Label75.Text = "Frente"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX42)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX36)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX37)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX38)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX39)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX40)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX41)
        Me.GroupBox7.Location = New System.Drawing.Point(710, 107)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(32, 249)
        Me.GroupBox7.TabIndex = 563
        Me.GroupBox7.TabStop = False
        '
        'RadioButtonDORVANEX42
        '
        Me.RadioButtonDORVANEX42.AutoSize = True
        Me.RadioButtonDORVANEX42.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX42.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX42.Location = New System.Drawing.Point(-14, 217)
        Me.RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        Me.RadioButtonDORVANEX42.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX42.TabIndex = 484
        Me.RadioButtonDORVANEX42.TabStop = True
        Me.RadioButtonDORVANEX42.Tag = "6"
        Me.RadioButtonDORVANEX42.Text = "  "
        Me.RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX36
        '
        Me.RadioButtonDORVANEX36.AutoSize = True
        Me.RadioButtonDORVANEX36.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX36.Location = New System.Drawing.Point(-14, 183)
        Me.RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        Me.RadioButtonDORVANEX36.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX36.TabIndex = 483
        Me.RadioButtonDORVANEX36.TabStop = True
        Me.RadioButtonDORVANEX36.Tag = "5"
        Me.RadioButtonDORVANEX36.Text = "  "
        Me.RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX37
        '
        Me.RadioButtonDORVANEX37.AutoSize = True
        Me.RadioButtonDORVANEX37.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX37.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX37.Location = New System.Drawing.Point(-14, 147)
        Me.RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        Me.RadioButtonDORVANEX37.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX37.TabIndex = 482
        Me.RadioButtonDORVANEX37.TabStop = True
        Me.RadioButtonDORVANEX37.Tag = "4"
        Me.RadioButtonDORVANEX37.Text = "  "
        Me.RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX38
        '
        Me.RadioButtonDORVANEX38.AutoSize = True
        Me.RadioButtonDORVANEX38.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX38.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX38.Location = New System.Drawing.Point(-14, 113)
        Me.RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        Me.RadioButtonDORVANEX38.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX38.TabIndex = 481
        Me.RadioButtonDORVANEX38.TabStop = True
        Me.RadioButtonDORVANEX38.Tag = "3"
        Me.RadioButtonDORVANEX38.Text = "  "
        Me.RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX39
        '
        Me.RadioButtonDORVANEX39.AutoSize = True
        Me.RadioButtonDORVANEX39.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX39.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX39.Location = New System.Drawing.Point(-14, 80)
        Me.RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        Me.RadioButtonDORVANEX39.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX39.TabIndex = 480
        Me.RadioButtonDORVANEX39.TabStop = True
        Me.RadioButtonDORVANEX39.Tag = "2"
        Me.RadioButtonDORVANEX39.Text = "  "
        Me.RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX40
        '
        Me.RadioButtonDORVANEX40.AutoSize = True
        Me.RadioButtonDORVANEX40.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX40.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX40.Location = New System.Drawing.Point(-14, 45)
        Me.RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        Me.RadioButtonDORVANEX40.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX40.TabIndex = 479
        Me.RadioButtonDORVANEX40.TabStop = True
        Me.RadioButtonDORVANEX40.Tag = "1"
        Me.RadioButtonDORVANEX40.Text = "  "
        Me.RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX41
        '
        Me.RadioButtonDORVANEX41.AutoSize = True
        Me.RadioButtonDORVANEX41.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX41.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX41.Location = New System.Drawing.Point(-14, 8)
        Me.RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        Me.RadioButtonDORVANEX41.Size = New System.Drawing.Size(35, 24)
        Me.RadioButtonDORVANEX41.TabIndex = 478
        Me.RadioButtonDORVANEX41.TabStop = True
        Me.RadioButtonDORVANEX41.Tag = "0"
        Me.RadioButtonDORVANEX41.Text = "  "
        Me.RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(644, 324)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(62, 20)
        Me.Label56.TabIndex = 570
        Me.Label56.Text = "> 100M"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(646, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 20)
        Me.Label10.TabIndex = 564
        Me.Label10.Text = "<N/A>"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(641, 291)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 20)
        Me.Label47.TabIndex = 569
        Me.Label47.Text = "61-100M"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(647, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 20)
        Me.Label16.TabIndex = 565
        Me.Label16.Text = "< 20M"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(644, 259)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 20)
        Me.Label46.TabIndex = 568
        Me.Label46.Text = "41-60M"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(644, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 20)
        Me.Label17.TabIndex = 566
        Me.Label17.Text = "21-30M"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(644, 223)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 20)
        Me.Label18.TabIndex = 567
        Me.Label18.Text = "31-40M"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(591, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 20)
        Me.Label6.TabIndex = 562
        Me.Label6.Text = "Tamaño Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX43)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX27)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX28)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX29)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX33)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX34)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX35)
        Me.GroupBox6.Location = New System.Drawing.Point(600, 105)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(32, 251)
        Me.GroupBox6.TabIndex = 571
        Me.GroupBox6.TabStop = False
        '
        'RadioButtonDORVANEX43
        '
        Me.RadioButtonDORVANEX43.AutoSize = True
        Me.RadioButtonDORVANEX43.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX43.Location = New System.Drawing.Point(9, 217)
        Me.RadioButtonDORVANEX43.Name = "RadioButtonDORVANEX43"
        Me.RadioButtonDORVANEX43.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX43.TabIndex = 484
        Me.RadioButtonDORVANEX43.Tag = "6"
        Me.RadioButtonDORVANEX43.Text = " "
        Me.RadioButtonDORVANEX43.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX27
        '
        Me.RadioButtonDORVANEX27.AutoSize = True
        Me.RadioButtonDORVANEX27.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX27.Location = New System.Drawing.Point(9, 183)
        Me.RadioButtonDORVANEX27.Name = "RadioButtonDORVANEX27"
        Me.RadioButtonDORVANEX27.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX27.TabIndex = 483
        Me.RadioButtonDORVANEX27.TabStop = True
        Me.RadioButtonDORVANEX27.Tag = "5"
        Me.RadioButtonDORVANEX27.Text = " "
        Me.RadioButtonDORVANEX27.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX28
        '
        Me.RadioButtonDORVANEX28.AutoSize = True
        Me.RadioButtonDORVANEX28.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX28.Location = New System.Drawing.Point(9, 150)
        Me.RadioButtonDORVANEX28.Name = "RadioButtonDORVANEX28"
        Me.RadioButtonDORVANEX28.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX28.TabIndex = 482
        Me.RadioButtonDORVANEX28.TabStop = True
        Me.RadioButtonDORVANEX28.Tag = "4"
        Me.RadioButtonDORVANEX28.Text = " "
        Me.RadioButtonDORVANEX28.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX29
        '
        Me.RadioButtonDORVANEX29.AutoSize = True
        Me.RadioButtonDORVANEX29.BCGfield = "LOTFRONT"
    End Sub

End Class
