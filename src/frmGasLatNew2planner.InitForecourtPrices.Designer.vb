Partial Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2planner))
        Me.PriceSelf95.Size = New System.Drawing.Size(45, 20)
        Me.PriceSelf95.TabIndex = 199
        Me.PriceSelf95.Tag = "#GAS_SELF_GRD2_PRICE"
        Me.PriceSelf95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PriceSelf97
        '
        Me.PriceSelf97.BackColor = System.Drawing.Color.Orange
        Me.PriceSelf97.Location = New System.Drawing.Point(494, 369)
        Me.PriceSelf97.Name = "PriceSelf97"
        Me.PriceSelf97.Size = New System.Drawing.Size(45, 20)
        Me.PriceSelf97.TabIndex = 203
        Me.PriceSelf97.Tag = "#GAS_SELF_GRD3_PRICE"
        Me.PriceSelf97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(135, 417)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 20)
        Me.TextBox33.TabIndex = 204
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(241, 417)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 20)
        Me.TextBox32.TabIndex = 206
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(288, 416)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 20)
        Me.TextBox31.TabIndex = 209
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(187, 417)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 20)
        Me.TextBox30.TabIndex = 211
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.Orange
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(344, 417)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 20)
        Me.TextBox29.TabIndex = 213
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.Orange
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(416, 417)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 20)
        Me.TextBox28.TabIndex = 216
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(89, 343)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 20)
        Me.Label7.TabIndex = 376
        Me.Label7.Text = "Atend"
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(135, 443)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 20)
        Me.TextBox40.TabIndex = 219
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(241, 443)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 20)
        Me.TextBox39.TabIndex = 221
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(288, 442)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 20)
        Me.TextBox38.TabIndex = 226
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(187, 443)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 20)
        Me.TextBox37.TabIndex = 227
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.Orange
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(344, 443)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 20)
        Me.TextBox36.TabIndex = 230
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.Orange
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(416, 443)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(45, 20)
        Me.TextBox35.TabIndex = 232
        Me.TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(395, 345)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(471, 345)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 241
        Me.CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(395, 446)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 244
        Me.CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(395, 420)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 246
        Me.CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(422, 394)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 20)
        Me.TextBox41.TabIndex = 366
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(395, 374)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 249
        Me.CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(349, 394)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 20)
        Me.TextBox42.TabIndex = 365
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(473, 375)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 256
        Me.CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(331, 302)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 20)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = "93"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(476, 302)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 20)
        Me.Label29.TabIndex = 273
        Me.Label29.Text = "97"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(401, 302)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 20)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "95"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(281, 306)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 13)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "S/Techo"
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(135, 468)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(32, 20)
        Me.TextBox47.TabIndex = 277
        Me.TextBox47.Tag = "#CNG_PUMPS"
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(230, 303)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 20)
        Me.Label43.TabIndex = 346
        Me.Label43.Text = "Techo"
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(241, 468)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(32, 20)
        Me.TextBox46.TabIndex = 280
        Me.TextBox46.Tag = "#CNG_CANOPY_SFP"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(288, 468)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(32, 20)
        Me.TextBox45.TabIndex = 283
        Me.TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(187, 468)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(32, 20)
        Me.TextBox44.TabIndex = 285
        Me.TextBox44.Tag = "#CNG_NOZ"
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.Orange
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(344, 468)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(45, 20)
        Me.TextBox43.TabIndex = 289
        Me.TextBox43.Tag = "#CNG_PRICE"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(395, 471)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 295
        Me.CheckBox18.Tag = "CNG_PRICE_POST"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox50.Location = New System.Drawing.Point(500, 320)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(32, 20)
        Me.TextBox50.TabIndex = 323
        Me.TextBox50.Tag = "#GAS_OCT3_SFP"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(13, 366)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 20)
        Me.Label31.TabIndex = 302
        Me.Label31.Text = "GASOL."
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(422, 319)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 20)
        Me.TextBox49.TabIndex = 320
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(89, 368)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 20)
        Me.Label32.TabIndex = 306
        Me.Label32.Text = "Self"
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(349, 319)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 20)
        Me.TextBox48.TabIndex = 318
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(89, 419)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 20)
        Me.Label33.TabIndex = 308
        Me.Label33.Text = "Atend"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(13, 468)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 20)
        Me.Label38.TabIndex = 316
        Me.Label38.Text = "P4"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(89, 446)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 20)
        Me.Label34.TabIndex = 310
        Me.Label34.Text = "Self"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(13, 436)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 26)
        Me.Label37.TabIndex = 314
        Me.Label37.Text = "DIESEL"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(88, 468)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 20)
        Me.Label35.TabIndex = 311
        Me.Label35.Text = "Surtidor"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 19)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Marca Gasolina"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(685, 84)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 20)
        Me.Label104.TabIndex = 420
        Me.Label104.Text = "Esquina:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(2, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "C .Principal"
        '
        'chb3eraCalle
        '
        Me.chb3eraCalle.BackColor = System.Drawing.Color.LightGreen
        Me.chb3eraCalle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chb3eraCalle.Location = New System.Drawing.Point(604, 134)
        Me.chb3eraCalle.Name = "chb3eraCalle"
        Me.chb3eraCalle.Size = New System.Drawing.Size(71, 17)
        Me.chb3eraCalle.TabIndex = 25
        Me.chb3eraCalle.Tag = "ACCESS_TO_3RD_STREET"
        Me.chb3eraCalle.Text = "3ra Calle"
        Me.chb3eraCalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chb3eraCalle.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox2.Location = New System.Drawing.Point(65, 107)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(233, 23)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(606, 86)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(69, 17)
        Me.Label103.TabIndex = 418
        Me.Label103.Text = "Acceso a:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(2, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "C. Secund."
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(256, 182)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 18)
        Me.Label100.TabIndex = 417
        Me.Label100.Text = "P4"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox3.Location = New System.Drawing.Point(65, 132)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 23)
        Me.TextBox3.TabIndex = 18
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(555, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 19)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "Barrio"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(526, 107)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(33, 20)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(598, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 18)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Tamaño del Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(583, 59)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(56, 19)
        Me.Label94.TabIndex = 411
        Me.Label94.Text = "T. Hiper"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(526, 132)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 20)
        Me.TextBox6.TabIndex = 23
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox7.Location = New System.Drawing.Point(287, 33)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(263, 23)
        Me.TextBox7.TabIndex = 2
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(222, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 19)
        Me.Label8.TabIndex = 171
        Me.Label8.Text = "Nombre"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(199, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 19)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "Tipo Operación"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(388, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(60, 15)
        Me.Label10.TabIndex = 214
        Me.Label10.Text = "Accesos"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(92, 182)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(82, 18)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "Acces. GAS"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(174, 182)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(82, 18)
        Me.Label87.TabIndex = 303
        Me.Label87.Text = "Acces. DSL"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(420, 182)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 18)
        Me.Label49.TabIndex = 229
        Me.Label49.Text = "Aparien. LIQ"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(338, 182)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 18)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(93, 157)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(499, 18)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(677, 182)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 18)
        Me.Label47.TabIndex = 294
        Me.Label47.Text = "Fondo"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(598, 182)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 18)
        Me.Label46.TabIndex = 291
        Me.Label46.Text = "Frente"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(11, 201)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "Evaluaciones"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(604, 109)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles P"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(572, 110)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 16
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(572, 135)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 24
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(521, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 274
        Me.Label21.Text = "# Carriles"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(304, 80)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(154, 14)
        Me.Label56.TabIndex = 268
        Me.Label56.Text = "Promedio Flujo V. Diario (000) "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(464, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 271
        Me.Label20.Text = "Separador"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(364, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 11)
        Me.Label18.TabIndex = 265
        Me.Label18.Text = "GNV"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(309, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 11)
        Me.Label16.TabIndex = 261
        Me.Label16.Text = "GAS"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(418, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 11)
        Me.Label17.TabIndex = 264
        Me.Label17.Text = "DSL"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Symbol", 80.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label12.Location = New System.Drawing.Point(536, 296)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 163)
        Me.Label12.TabIndex = 425
        Me.Label12.Text = "}"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(54, 393)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 78)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "{"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(54, 325)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 88)
        Me.Label14.TabIndex = 426
        Me.Label14.Text = "{"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.ToolStripButton3, Me.FileToolStripMenuItem, Me.ToolStripButton1, Me.Tipo_Tactica, Me.Create_Alter_Tac, Me.cbo_Templates, Me.TS_mnu_Forecourt, Me.TS_mnu_Ancillaries, Me.TS_mnu_CSTORE, Me.TS_btn_Next, Me.TS_btn_Prev, Me.TA_REPORT})
        Me.MenuStrip1.Location = New System.Drawing.Point(4, 4)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(774, 31)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.Color.Transparent
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(24, 24)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Save data"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.BackColor = System.Drawing.Color.Transparent
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(24, 24)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton3.Text = "Show photo"
        Me.ToolStripButton3.ToolTipText = "Fotos"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 27)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Visible = False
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "Save as template"
        Me.ToolStripButton1.ToolTipText = "Create Template"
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
        Me.Create_Alter_Tac.Text = "Create Tactic"
        Me.Create_Alter_Tac.ToolTipText = "Create Tactic"
        '
        'cbo_Templates
        '
        Me.cbo_Templates.Name = "cbo_Templates"
        Me.cbo_Templates.Size = New System.Drawing.Size(121, 27)
        Me.cbo_Templates.ToolTipText = "Choose Template"
        '
        'TS_mnu_Forecourt
        '
        Me.TS_mnu_Forecourt.BackColor = System.Drawing.Color.Transparent
        Me.TS_mnu_Forecourt.Name = "TS_mnu_Forecourt"
        Me.TS_mnu_Forecourt.Size = New System.Drawing.Size(70, 27)
        Me.TS_mnu_Forecourt.Text = "Forecourt"
        Me.TS_mnu_Forecourt.ToolTipText = "Display forecourt attributes"
        '
        'TS_mnu_Ancillaries
        '
        Me.TS_mnu_Ancillaries.BackColor = System.Drawing.Color.Transparent
        Me.TS_mnu_Ancillaries.Name = "TS_mnu_Ancillaries"
        Me.TS_mnu_Ancillaries.Size = New System.Drawing.Size(73, 27)
        Me.TS_mnu_Ancillaries.Text = "Ancillaries"
        Me.TS_mnu_Ancillaries.ToolTipText = "Display ancillariy items"
        '
        'TS_mnu_CSTORE
        '
        Me.TS_mnu_CSTORE.BackColor = System.Drawing.Color.Transparent
        Me.TS_mnu_CSTORE.Name = "TS_mnu_CSTORE"
        Me.TS_mnu_CSTORE.Size = New System.Drawing.Size(65, 27)
        Me.TS_mnu_CSTORE.Text = "C-STORE"
        Me.TS_mnu_CSTORE.ToolTipText = "Display C-Store attributes"
        '
        'TS_btn_Next
        '
        Me.TS_btn_Next.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Next.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Next.Image = My.Resources.Resources.sign_right_icon
        Me.TS_btn_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Next.Name = "TS_btn_Next"
        Me.TS_btn_Next.Size = New System.Drawing.Size(24, 24)
        Me.TS_btn_Next.Text = "Guardar"
        Me.TS_btn_Next.ToolTipText = "Grabar"
        '
        'TS_btn_Prev
        '
        Me.TS_btn_Prev.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Prev.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_btn_Prev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Prev.Image = My.Resources.Resources.sign_left_icon
        Me.TS_btn_Prev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Prev.Name = "TS_btn_Prev"
        Me.TS_btn_Prev.Size = New System.Drawing.Size(24, 24)
        Me.TS_btn_Prev.Text = "Guardar"
        Me.TS_btn_Prev.ToolTipText = "Grabar"
        '
        'TA_REPORT
        '
        Me.TA_REPORT.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TA_REPORT.BackColor = System.Drawing.Color.Transparent
        Me.TA_REPORT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TA_REPORT.Image = CType(resources.GetObject("TA_REPORT.Image"), System.Drawing.Image)
        Me.TA_REPORT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TA_REPORT.Name = "TA_REPORT"
        Me.TA_REPORT.Size = New System.Drawing.Size(24, 24)
        Me.TA_REPORT.Text = "ToolStripButton3"
        Me.TA_REPORT.ToolTipText = "TA Inform"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(164, 99)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 502
        Me.Button1.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.Button1, "Clear all system items")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butTcClear
        '
        Me.butTcClear.Location = New System.Drawing.Point(302, 104)
        Me.butTcClear.Name = "butTcClear"
        Me.butTcClear.Size = New System.Drawing.Size(113, 23)
        Me.butTcClear.TabIndex = 100285
        Me.butTcClear.Text = "Clear C-St. data"
        Me.ToolTip1.SetToolTip(Me.butTcClear, "Clear all system items")
        Me.butTcClear.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(782, 543)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.cboGNVBrand)
        Me.TabPage1.Controls.Add(Me.cboGASBrand)
        Me.TabPage1.Controls.Add(Me.cboP5Islas)
        Me.TabPage1.Controls.Add(Me.lblP5_2)
        Me.TabPage1.Controls.Add(Me.LabelP5)
        Me.TabPage1.Controls.Add(Me.cbop5brand)
        Me.TabPage1.Controls.Add(Me.cbhp5)
        Me.TabPage1.Controls.Add(Me.txtp5precio)
        Me.TabPage1.Controls.Add(Me.txtP5manguera)
        Me.TabPage1.Controls.Add(Me.txtp5sintecho)
        Me.TabPage1.Controls.Add(Me.txtP5techo)
        Me.TabPage1.Controls.Add(Me.txtSurtidoorP5)
        Me.TabPage1.Controls.Add(Me.lnlp5brand)
        Me.TabPage1.Controls.Add(Me.Label117)
        Me.TabPage1.Controls.Add(Me.txtP1_VOL_MC)
        Me.TabPage1.Controls.Add(Me.txtP4_VOL_MC)
        Me.TabPage1.Controls.Add(Me.txtP2_VOL_MC)
        Me.TabPage1.Controls.Add(Me.Label76)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX6)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.cboSUBURB)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label118)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX5)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.TabPage1.Controls.Add(Me.TextBox100)
        Me.TabPage1.Controls.Add(Me.CheckBox54)
        Me.TabPage1.Controls.Add(Me.CheckBox57)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.chbP2_offr_ans)
        Me.TabPage1.Controls.Add(Me.chbP4_offr_ans)
        Me.TabPage1.Controls.Add(Me.chbP1_offr_ans)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.txtP1_vol)
        Me.TabPage1.Controls.Add(Me.txtP4_vol)
        Me.TabPage1.Controls.Add(Me.txtP2_vol)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TextBox90)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox13)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.ComboBox9)
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.ComboBox7)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
    End Sub


End Class
