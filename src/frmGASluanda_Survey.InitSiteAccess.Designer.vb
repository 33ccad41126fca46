Partial Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGASluanda_Survey))
        Me.GroupBox5.Text = "Tipo Esquina"
        Me.RadioButtonDORVANEX30.AutoSize = True
        Me.RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX30.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(6, 92)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(84, 28)
        Me.RadioButtonDORVANEX30.TabIndex = 480
        Me.RadioButtonDORVANEX30.TabStop = True
        Me.RadioButtonDORVANEX30.Tag = "2"
        Me.RadioButtonDORVANEX30.Text = "Lejana"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.AutoSize = True
        Me.RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(6, 60)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(99, 28)
        Me.RadioButtonDORVANEX31.TabIndex = 479
        Me.RadioButtonDORVANEX31.TabStop = True
        Me.RadioButtonDORVANEX31.Tag = "1"
        Me.RadioButtonDORVANEX31.Text = "Cercana"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.AutoSize = True
        Me.RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX32.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(7, 29)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(82, 28)
        Me.RadioButtonDORVANEX32.TabIndex = 478
        Me.RadioButtonDORVANEX32.TabStop = True
        Me.RadioButtonDORVANEX32.Tag = "0"
        Me.RadioButtonDORVANEX32.Text = "<N/A>"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(4, 236)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(25, 16)
        Me.Label109.TabIndex = 588
        Me.Label109.Text = "Dir"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(473, 234)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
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
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(512, 301)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(82, 24)
        Me.CheckBox47.TabIndex = 586
        Me.CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        Me.CheckBox47.Text = "3r Calle"
        Me.CheckBox47.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'Label103
        '
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(514, 244)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(69, 17)
        Me.Label103.TabIndex = 585
        Me.Label103.Text = "Acceso a:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(512, 269)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(76, 24)
        Me.CheckBox2.TabIndex = 580
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Princ"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(483, 273)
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
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(482, 305)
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
        Me.Label21.Location = New System.Drawing.Point(415, 236)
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
        Me.GroupBox15.Location = New System.Drawing.Point(267, 289)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(166, 36)
        Me.GroupBox15.TabIndex = 592
        Me.GroupBox15.TabStop = False
        '
        'RadioButtonDORVANEX79
        '
        Me.RadioButtonDORVANEX79.AutoSize = True
        Me.RadioButtonDORVANEX79.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX79.Location = New System.Drawing.Point(112, 11)
        Me.RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        Me.RadioButtonDORVANEX79.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX79.TabIndex = 479
        Me.RadioButtonDORVANEX79.TabStop = True
        Me.RadioButtonDORVANEX79.Tag = "1"
        Me.RadioButtonDORVANEX79.Text = "Tot"
        Me.RadioButtonDORVANEX79.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX72
        '
        Me.RadioButtonDORVANEX72.AutoSize = True
        Me.RadioButtonDORVANEX72.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX72.Location = New System.Drawing.Point(54, 11)
        Me.RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        Me.RadioButtonDORVANEX72.Size = New System.Drawing.Size(51, 24)
        Me.RadioButtonDORVANEX72.TabIndex = 480
        Me.RadioButtonDORVANEX72.TabStop = True
        Me.RadioButtonDORVANEX72.Tag = "2"
        Me.RadioButtonDORVANEX72.Text = "Par"
        Me.RadioButtonDORVANEX72.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX80
        '
        Me.RadioButtonDORVANEX80.AutoSize = True
        Me.RadioButtonDORVANEX80.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX80.Location = New System.Drawing.Point(3, 11)
        Me.RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        Me.RadioButtonDORVANEX80.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX80.TabIndex = 478
        Me.RadioButtonDORVANEX80.TabStop = True
        Me.RadioButtonDORVANEX80.Tag = "0"
        Me.RadioButtonDORVANEX80.Text = "Sin"
        Me.RadioButtonDORVANEX80.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(687, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 19)
        Me.Label2.TabIndex = 573
        Me.Label2.Text = "Fondo"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(595, 227)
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
        Me.GroupBox7.Location = New System.Drawing.Point(697, 240)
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
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(636, 457)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(62, 20)
        Me.Label56.TabIndex = 570
        Me.Label56.Text = "> 100M"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(638, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 20)
        Me.Label10.TabIndex = 564
        Me.Label10.Text = "<N/A>"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(633, 424)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 20)
        Me.Label47.TabIndex = 569
        Me.Label47.Text = "61-100M"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(639, 287)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 20)
        Me.Label16.TabIndex = 565
        Me.Label16.Text = "< 20M"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(636, 392)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 20)
        Me.Label46.TabIndex = 568
        Me.Label46.Text = "41-60M"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(636, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 20)
        Me.Label17.TabIndex = 566
        Me.Label17.Text = "21-30M"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(636, 356)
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
        Me.Label6.Location = New System.Drawing.Point(591, 206)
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
        Me.GroupBox6.Location = New System.Drawing.Point(600, 238)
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
        Me.RadioButtonDORVANEX29.Location = New System.Drawing.Point(9, 115)
        Me.RadioButtonDORVANEX29.Name = "RadioButtonDORVANEX29"
        Me.RadioButtonDORVANEX29.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX29.TabIndex = 481
        Me.RadioButtonDORVANEX29.TabStop = True
        Me.RadioButtonDORVANEX29.Tag = "3"
        Me.RadioButtonDORVANEX29.Text = " "
        Me.RadioButtonDORVANEX29.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX33
        '
        Me.RadioButtonDORVANEX33.AutoSize = True
        Me.RadioButtonDORVANEX33.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX33.Location = New System.Drawing.Point(9, 78)
        Me.RadioButtonDORVANEX33.Name = "RadioButtonDORVANEX33"
        Me.RadioButtonDORVANEX33.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX33.TabIndex = 480
        Me.RadioButtonDORVANEX33.TabStop = True
        Me.RadioButtonDORVANEX33.Tag = "2"
        Me.RadioButtonDORVANEX33.Text = " "
        Me.RadioButtonDORVANEX33.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX34
        '
        Me.RadioButtonDORVANEX34.AutoSize = True
        Me.RadioButtonDORVANEX34.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX34.Location = New System.Drawing.Point(9, 45)
        Me.RadioButtonDORVANEX34.Name = "RadioButtonDORVANEX34"
        Me.RadioButtonDORVANEX34.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX34.TabIndex = 479
        Me.RadioButtonDORVANEX34.TabStop = True
        Me.RadioButtonDORVANEX34.Tag = "1"
        Me.RadioButtonDORVANEX34.Text = " "
        Me.RadioButtonDORVANEX34.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX35
        '
        Me.RadioButtonDORVANEX35.AutoSize = True
        Me.RadioButtonDORVANEX35.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX35.Location = New System.Drawing.Point(9, 14)
        Me.RadioButtonDORVANEX35.Name = "RadioButtonDORVANEX35"
        Me.RadioButtonDORVANEX35.Size = New System.Drawing.Size(31, 24)
        Me.RadioButtonDORVANEX35.TabIndex = 478
        Me.RadioButtonDORVANEX35.TabStop = True
        Me.RadioButtonDORVANEX35.Tag = "0"
        Me.RadioButtonDORVANEX35.Text = " "
        Me.RadioButtonDORVANEX35.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX16)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX17)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX18)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX19)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX20)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX21)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(143, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(274, 165)
        Me.GroupBox3.TabIndex = 561
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Accesos"
        '
        'RadioButtonDORVANEX16
        '
        Me.RadioButtonDORVANEX16.AutoSize = True
        Me.RadioButtonDORVANEX16.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX16.Location = New System.Drawing.Point(152, 80)
        Me.RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        Me.RadioButtonDORVANEX16.Size = New System.Drawing.Size(64, 28)
        Me.RadioButtonDORVANEX16.TabIndex = 483
        Me.RadioButtonDORVANEX16.TabStop = True
        Me.RadioButtonDORVANEX16.Tag = "5"
        Me.RadioButtonDORVANEX16.Text = "Otro"
        Me.RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX17
        '
        Me.RadioButtonDORVANEX17.AutoSize = True
        Me.RadioButtonDORVANEX17.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX17.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX17.Location = New System.Drawing.Point(142, 16)
        Me.RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        Me.RadioButtonDORVANEX17.Size = New System.Drawing.Size(112, 52)
        Me.RadioButtonDORVANEX17.TabIndex = 482
        Me.RadioButtonDORVANEX17.TabStop = True
        Me.RadioButtonDORVANEX17.Tag = "4"
        Me.RadioButtonDORVANEX17.Text = "Esq. con" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 1 Acceso"
        Me.RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX18
        '
        Me.RadioButtonDORVANEX18.AutoSize = True
        Me.RadioButtonDORVANEX18.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX18.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX18.Location = New System.Drawing.Point(6, 123)
        Me.RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        Me.RadioButtonDORVANEX18.Size = New System.Drawing.Size(148, 28)
        Me.RadioButtonDORVANEX18.TabIndex = 481
        Me.RadioButtonDORVANEX18.TabStop = True
        Me.RadioButtonDORVANEX18.Tag = "3"
        Me.RadioButtonDORVANEX18.Text = "Interseccion-T"
        Me.RadioButtonDORVANEX18.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX19
        '
        Me.RadioButtonDORVANEX19.AutoSize = True
        Me.RadioButtonDORVANEX19.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX19.Location = New System.Drawing.Point(6, 89)
        Me.RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        Me.RadioButtonDORVANEX19.Size = New System.Drawing.Size(114, 28)
        Me.RadioButtonDORVANEX19.TabIndex = 480
        Me.RadioButtonDORVANEX19.TabStop = True
        Me.RadioButtonDORVANEX19.Tag = "2"
        Me.RadioButtonDORVANEX19.Text = "Esquinera"
        Me.RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX20
        '
        Me.RadioButtonDORVANEX20.AutoSize = True
        Me.RadioButtonDORVANEX20.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX20.Location = New System.Drawing.Point(6, 55)
        Me.RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        Me.RadioButtonDORVANEX20.Size = New System.Drawing.Size(118, 28)
        Me.RadioButtonDORVANEX20.TabIndex = 479
        Me.RadioButtonDORVANEX20.TabStop = True
        Me.RadioButtonDORVANEX20.Tag = "1"
        Me.RadioButtonDORVANEX20.Text = "Medianera"
        Me.RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX21
        '
        Me.RadioButtonDORVANEX21.AutoSize = True
        Me.RadioButtonDORVANEX21.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX21.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX21.Location = New System.Drawing.Point(7, 22)
        Me.RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        Me.RadioButtonDORVANEX21.Size = New System.Drawing.Size(82, 28)
        Me.RadioButtonDORVANEX21.TabIndex = 478
        Me.RadioButtonDORVANEX21.TabStop = True
        Me.RadioButtonDORVANEX21.Tag = "0"
        Me.RadioButtonDORVANEX21.Text = "<N/A>"
        Me.RadioButtonDORVANEX21.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label117.Location = New System.Drawing.Point(538, 45)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(30, 16)
        Me.Label117.TabIndex = 559
        Me.Label117.Text = "Lon"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(538, 13)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(26, 16)
        Me.Label93.TabIndex = 557
        Me.Label93.Text = "Lat"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(146, 10)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(64, 16)
        Me.Label110.TabIndex = 466
        Me.Label110.Text = "Cód DORVANEX"
        '
        'cboGASBrand
        '
        Me.cboGASBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboGASBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGASBrand.FormattingEnabled = True
        Me.cboGASBrand.Location = New System.Drawing.Point(4, 33)
        Me.cboGASBrand.Name = "cboGASBrand"
        Me.cboGASBrand.Size = New System.Drawing.Size(127, 28)
        Me.cboGASBrand.TabIndex = 462
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(235, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 464
        Me.Label8.Text = "Nombre Estación"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 16)
        Me.Label1.TabIndex = 463
        Me.Label1.Text = "Marca Gasolina"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButton5)
        Me.GroupBox10.Controls.Add(Me.RadioButton4)
        Me.GroupBox10.Controls.Add(Me.RadioButton3)
        Me.GroupBox10.Controls.Add(Me.RadioButton2)
        Me.GroupBox10.Controls.Add(Me.RadioButton1)
        Me.GroupBox10.Location = New System.Drawing.Point(104, 378)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(297, 32)
        Me.GroupBox10.TabIndex = 600
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Tag = "#ACCESSIBILITY_RATING"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButton5.Location = New System.Drawing.Point(260, 13)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButton4.Location = New System.Drawing.Point(201, 13)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButton3.Location = New System.Drawing.Point(143, 13)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButton2.Location = New System.Drawing.Point(81, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButton1.Location = New System.Drawing.Point(19, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(660, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 641
        Me.PictureBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(5, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(768, 840)
        Me.TabControl1.TabIndex = 1
        '
        'txtFindOUTL
        '
        Me.txtFindOUTL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOUTL.Location = New System.Drawing.Point(132, 6)
        Me.txtFindOUTL.Name = "txtFindOUTL"
        Me.txtFindOUTL.Size = New System.Drawing.Size(50, 26)
        Me.txtFindOUTL.TabIndex = 642
        Me.txtFindOUTL.Tag = ""
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(189, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 32)
        Me.Button1.TabIndex = 643
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmTabletGASluanda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(775, 882)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtFindOUTL)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.Form_Header)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTabletGASluanda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
