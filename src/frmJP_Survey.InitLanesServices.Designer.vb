Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'CuadroDeTexto3
        '
        Me.CuadroDeTexto3.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto3.Obligatorio = True
        Me.CuadroDeTexto3.Size = New System.Drawing.Size(41, 22)
        Me.CuadroDeTexto3.TabIndex = 200
        Me.CuadroDeTexto3.Tag = "#OPEN_CASE_WIDTH"
        Me.CuadroDeTexto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto3.ValorMaximo = 500.0R
        Me.CuadroDeTexto3.ValorMinimo = 0R
        '
        'CuadroDeTexto2
        '
        Me.CuadroDeTexto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto2.Location = New System.Drawing.Point(109, 76)
        Me.CuadroDeTexto2.Minimo = 0
        Me.CuadroDeTexto2.Modificado = False
        Me.CuadroDeTexto2.Name = "CuadroDeTexto2"
        Me.CuadroDeTexto2.Numerico_EsNumerico = True
        Me.CuadroDeTexto2.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto2.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto2.Obligatorio = True
        Me.CuadroDeTexto2.Size = New System.Drawing.Size(41, 22)
        Me.CuadroDeTexto2.TabIndex = 199
        Me.CuadroDeTexto2.Tag = "#REFRIGERATOR_DOOR_CNT"
        Me.CuadroDeTexto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto2.ValorMaximo = 99.0R
        Me.CuadroDeTexto2.ValorMinimo = 0R
        '
        'CuadroDeTexto1
        '
        Me.CuadroDeTexto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto1.Location = New System.Drawing.Point(110, 42)
        Me.CuadroDeTexto1.Minimo = 0
        Me.CuadroDeTexto1.Modificado = False
        Me.CuadroDeTexto1.Name = "CuadroDeTexto1"
        Me.CuadroDeTexto1.Numerico_EsNumerico = True
        Me.CuadroDeTexto1.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto1.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto1.Obligatorio = True
        Me.CuadroDeTexto1.Size = New System.Drawing.Size(41, 22)
        Me.CuadroDeTexto1.TabIndex = 198
        Me.CuadroDeTexto1.Tag = "#FREEZER_DOOR_CNT"
        Me.CuadroDeTexto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto1.ValorMaximo = 99.0R
        Me.CuadroDeTexto1.ValorMinimo = 0R
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(7, 102)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(99, 32)
        Me.Label59.TabIndex = 197
        Me.Label59.Text = "Open Case Width"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(7, 79)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(99, 26)
        Me.Label60.TabIndex = 196
        Me.Label60.Text = "No. of Cooler Doors"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(7, 33)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(99, 39)
        Me.Label63.TabIndex = 195
        Me.Label63.Text = "No. of Freezer Doors"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(3, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(182, 22)
        Me.Label65.TabIndex = 188
        Me.Label65.Text = "14. Special Fixtures "
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.CheckBox37)
        Me.GroupBox17.Controls.Add(Me.CheckBox33)
        Me.GroupBox17.Controls.Add(Me.CheckBox32)
        Me.GroupBox17.Controls.Add(Me.Label106)
        Me.GroupBox17.Controls.Add(Me.CheckBox31)
        Me.GroupBox17.Controls.Add(Me.CheckBox30)
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.GroupBox17.Controls.Add(Me.Label67)
        Me.GroupBox17.Controls.Add(Me.Label71)
        Me.GroupBox17.Controls.Add(Me.Label72)
        Me.GroupBox17.Controls.Add(Me.Label73)
        Me.GroupBox17.Location = New System.Drawing.Point(315, 144)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(168, 175)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox37.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(126, 144)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox37.TabIndex = 233
        Me.CheckBox37.Tag = "service_ticket_sales"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox33.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(127, 117)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox33.TabIndex = 53
        Me.CheckBox33.Tag = "MAILBOX_OFFR"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox32.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(127, 90)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox32.TabIndex = 52
        Me.CheckBox32.Tag = "ATM_OFFR"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(7, 133)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(106, 40)
        Me.Label106.TabIndex = 234
        Me.Label106.Text = "Service " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ticket Sales"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox31.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(127, 63)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox31.TabIndex = 51
        Me.CheckBox31.Tag = "UTILITY_PMT_OFFR"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(127, 36)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox30.TabIndex = 50
        Me.CheckBox30.Tag = "MULTIMEDIA_STATION_OFFR"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(11, 107)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(103, 26)
        Me.Label66.TabIndex = 201
        Me.Label66.Text = "Mailbox"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(11, 81)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(103, 26)
        Me.Label67.TabIndex = 197
        Me.Label67.Text = "ATM"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(11, 55)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(103, 26)
        Me.Label71.TabIndex = 196
        Me.Label71.Text = "Utility Payment"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(11, 29)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(103, 26)
        Me.Label72.TabIndex = 195
        Me.Label72.Text = "Multimedia Station"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(3, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(157, 21)
        Me.Label73.TabIndex = 188
        Me.Label73.Text = "18.Special Services"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto11)
        Me.GroupBox19.Controls.Add(Me.Label15)
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto7)
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto4)
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto5)
        Me.GroupBox19.Controls.Add(Me.CuadroDeTexto6)
        Me.GroupBox19.Controls.Add(Me.Label80)
        Me.GroupBox19.Controls.Add(Me.Label81)
        Me.GroupBox19.Controls.Add(Me.Label83)
        Me.GroupBox19.Controls.Add(Me.Label84)
        Me.GroupBox19.Controls.Add(Me.Label86)
        Me.GroupBox19.Location = New System.Drawing.Point(156, 146)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(158, 173)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        '
        'CuadroDeTexto11
        '
        Me.CuadroDeTexto11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto11.Location = New System.Drawing.Point(92, 134)
        Me.CuadroDeTexto11.Minimo = 0
        Me.CuadroDeTexto11.Modificado = False
        Me.CuadroDeTexto11.Name = "CuadroDeTexto11"
        Me.CuadroDeTexto11.Numerico_EsNumerico = True
        Me.CuadroDeTexto11.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto11.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto11.Obligatorio = True
        Me.CuadroDeTexto11.Size = New System.Drawing.Size(58, 22)
        Me.CuadroDeTexto11.TabIndex = 207
        Me.CuadroDeTexto11.Tag = "#PLASTIC_BOTTLE_TEA"
        Me.CuadroDeTexto11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto11.ValorMaximo = 500.0R
        Me.CuadroDeTexto11.ValorMinimo = 0R
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(5, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 29)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "500ml Plastic Bottle Tea"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CuadroDeTexto7
        '
        Me.CuadroDeTexto7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto7.Location = New System.Drawing.Point(92, 105)
        Me.CuadroDeTexto7.Minimo = 0
        Me.CuadroDeTexto7.Modificado = False
        Me.CuadroDeTexto7.Name = "CuadroDeTexto7"
        Me.CuadroDeTexto7.Numerico_EsNumerico = True
        Me.CuadroDeTexto7.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto7.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto7.Obligatorio = True
        Me.CuadroDeTexto7.Size = New System.Drawing.Size(58, 22)
        Me.CuadroDeTexto7.TabIndex = 205
        Me.CuadroDeTexto7.Tag = "#PRICE_RICE"
        Me.CuadroDeTexto7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto7.ValorMaximo = 10000.0R
        Me.CuadroDeTexto7.ValorMinimo = 0R
        '
        'CuadroDeTexto4
        '
        Me.CuadroDeTexto4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto4.Location = New System.Drawing.Point(92, 80)
        Me.CuadroDeTexto4.Minimo = 0
        Me.CuadroDeTexto4.Modificado = False
        Me.CuadroDeTexto4.Name = "CuadroDeTexto4"
        Me.CuadroDeTexto4.Numerico_EsNumerico = True
        Me.CuadroDeTexto4.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto4.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto4.Obligatorio = True
        Me.CuadroDeTexto4.Size = New System.Drawing.Size(58, 22)
        Me.CuadroDeTexto4.TabIndex = 204
        Me.CuadroDeTexto4.Tag = "#PRICE_BREAD"
        Me.CuadroDeTexto4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto4.ValorMaximo = 500.0R
        Me.CuadroDeTexto4.ValorMinimo = 0R
        '
        'CuadroDeTexto5
        '
        Me.CuadroDeTexto5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto5.Location = New System.Drawing.Point(92, 55)
        Me.CuadroDeTexto5.Minimo = 0
        Me.CuadroDeTexto5.Modificado = False
        Me.CuadroDeTexto5.Name = "CuadroDeTexto5"
        Me.CuadroDeTexto5.Numerico_EsNumerico = True
        Me.CuadroDeTexto5.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto5.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto5.Obligatorio = True
        Me.CuadroDeTexto5.Size = New System.Drawing.Size(58, 22)
        Me.CuadroDeTexto5.TabIndex = 203
        Me.CuadroDeTexto5.Tag = "#PRICE_MILK"
        Me.CuadroDeTexto5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto5.ValorMaximo = 500.0R
        Me.CuadroDeTexto5.ValorMinimo = 0R
        '
        'CuadroDeTexto6
        '
        Me.CuadroDeTexto6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CuadroDeTexto6.Location = New System.Drawing.Point(92, 29)
        Me.CuadroDeTexto6.Minimo = 0
        Me.CuadroDeTexto6.Modificado = False
        Me.CuadroDeTexto6.Name = "CuadroDeTexto6"
        Me.CuadroDeTexto6.Numerico_EsNumerico = True
        Me.CuadroDeTexto6.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto6.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto6.Obligatorio = True
        Me.CuadroDeTexto6.Size = New System.Drawing.Size(58, 22)
        Me.CuadroDeTexto6.TabIndex = 202
        Me.CuadroDeTexto6.Tag = "#PRICE_EGG"
        Me.CuadroDeTexto6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CuadroDeTexto6.ValorMaximo = 500.0R
        Me.CuadroDeTexto6.ValorMinimo = 0R
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(5, 104)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(83, 26)
        Me.Label80.TabIndex = 201
        Me.Label80.Text = "Rice - 10 Kil"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(3, 76)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(86, 26)
        Me.Label81.TabIndex = 197
        Me.Label81.Text = "Sliced Bread"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(9, 51)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(80, 26)
        Me.Label83.TabIndex = 196
        Me.Label83.Text = "Milk"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(9, 28)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(79, 26)
        Me.Label84.TabIndex = 195
        Me.Label84.Text = "Egg"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(5, 5)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(153, 21)
        Me.Label86.TabIndex = 188
        Me.Label86.Text = "17. Product Lowest Prices"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cboGASBrand)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.LONX_NUM)
        Me.TabPage1.Controls.Add(Me.LATY_NUM)
        Me.TabPage1.Controls.Add(Me.GroupBox55)
        Me.TabPage1.Controls.Add(Me.GroupBox52)
        Me.TabPage1.Controls.Add(Me.GroupBox24)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.GroupBox56)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox23)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.TextBox79)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.TabPage1.Controls.Add(Me.txtOutlName)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(871, 538)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Location-Parking"
        '
        'cboGASBrand
        '
        Me.cboGASBrand.BackColor = System.Drawing.Color.LightSalmon
        Me.cboGASBrand.FormattingEnabled = True
        Me.cboGASBrand.Location = New System.Drawing.Point(278, 3)
        Me.cboGASBrand.Name = "cboGASBrand"
        Me.cboGASBrand.Size = New System.Drawing.Size(70, 28)
        Me.cboGASBrand.TabIndex = 928
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        Me.cboGASBrand.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox14.Controls.Add(Me.ComboDORVANEX1)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.GroupBox14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox14.ForeColor = System.Drawing.Color.Black
        Me.GroupBox14.Location = New System.Drawing.Point(537, 3)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(161, 56)
        Me.GroupBox14.TabIndex = 917
        Me.GroupBox14.TabStop = False
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(9, 25)
        Me.ComboDORVANEX1.LookUp = "NEW_ALTER_CLOSE"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(140, 28)
        Me.ComboDORVANEX1.TabIndex = 917
        Me.ComboDORVANEX1.Tag = "NEW_ALTER_CLOSE_LK"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(6, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(151, 20)
        Me.Label27.TabIndex = 916
        Me.Label27.Text = "1. New,closed, rehabed"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LONX_NUM
        '
        Me.LONX_NUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LONX_NUM.Location = New System.Drawing.Point(346, 3)
        Me.LONX_NUM.Minimo = 0
        Me.LONX_NUM.Modificado = False
        Me.LONX_NUM.Name = "LONX_NUM"
        Me.LONX_NUM.Numerico_EsNumerico = False
        Me.LONX_NUM.Numerico_NumeroDecimales = 0
        Me.LONX_NUM.Numerico_SeparadorMiles = False
        Me.LONX_NUM.Obligatorio = False
        Me.LONX_NUM.Size = New System.Drawing.Size(43, 26)
        Me.LONX_NUM.TabIndex = 927
        Me.LONX_NUM.Tag = "#lonx_num"
        Me.LONX_NUM.ValorMaximo = 0R
        Me.LONX_NUM.ValorMinimo = 0R
        Me.LONX_NUM.Visible = False
        '
        'LATY_NUM
        '
        Me.LATY_NUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LATY_NUM.Location = New System.Drawing.Point(492, 5)
        Me.LATY_NUM.Minimo = 0
        Me.LATY_NUM.Modificado = False
        Me.LATY_NUM.Name = "LATY_NUM"
        Me.LATY_NUM.Numerico_EsNumerico = False
        Me.LATY_NUM.Numerico_NumeroDecimales = 0
        Me.LATY_NUM.Numerico_SeparadorMiles = False
        Me.LATY_NUM.Obligatorio = False
        Me.LATY_NUM.Size = New System.Drawing.Size(43, 26)
        Me.LATY_NUM.TabIndex = 926
        Me.LATY_NUM.Tag = "#laty_num"
        Me.LATY_NUM.ValorMaximo = 0R
        Me.LATY_NUM.ValorMinimo = 0R
        Me.LATY_NUM.Visible = False
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label23)
        Me.GroupBox55.Controls.Add(Me.Label5)
        Me.GroupBox55.Controls.Add(Me.Label68)
        Me.GroupBox55.Controls.Add(Me.Label64)
        Me.GroupBox55.Controls.Add(Me.Label62)
        Me.GroupBox55.Controls.Add(Me.Label61)
        Me.GroupBox55.Controls.Add(Me.Label58)
        Me.GroupBox55.Controls.Add(Me.Label57)
        Me.GroupBox55.Controls.Add(Me.Label55)
        Me.GroupBox55.Controls.Add(Me.GroupBox8)
        Me.GroupBox55.Controls.Add(Me.GroupBox4)
        Me.GroupBox55.Location = New System.Drawing.Point(318, 118)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(217, 211)
        Me.GroupBox55.TabIndex = 924
        Me.GroupBox55.TabStop = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(8, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 19)
        Me.Label23.TabIndex = 908
        Me.Label23.Text = "Front"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(128, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 19)
        Me.Label5.TabIndex = 909
        Me.Label5.Text = "Side"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(3, 9)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(213, 20)
        Me.Label68.TabIndex = 898
        Me.Label68.Text = "5. Number of Lanes"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(43, 139)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(138, 20)
        Me.Label64.TabIndex = 903
        Me.Label64.Text = "2 LANES"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(43, 112)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(138, 20)
        Me.Label62.TabIndex = 902
        Me.Label62.Text = "1 LANE"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(43, 165)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(138, 20)
        Me.Label61.TabIndex = 904
        Me.Label61.Text = "3 LANES"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(43, 86)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(138, 20)
        Me.Label58.TabIndex = 901
        Me.Label58.Text = "NO MIDDLE LINE"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(43, 191)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(138, 20)
        Me.Label57.TabIndex = 905
        Me.Label57.Text = "4 LANES"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(43, 59)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(138, 20)
        Me.Label55.TabIndex = 900
        Me.Label55.Text = "NO SIDESTREET"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX50)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX135)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX136)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX137)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX138)
        Me.GroupBox8.Controls.Add(Me.RadioButtonDORVANEX139)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(181, 46)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(32, 165)
        Me.GroupBox8.TabIndex = 899
        Me.GroupBox8.TabStop = False
        '
        'RadioButtonDORVANEX50
        '
        Me.RadioButtonDORVANEX50.AutoSize = True
        Me.RadioButtonDORVANEX50.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX50.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX50.Location = New System.Drawing.Point(8, 13)
        Me.RadioButtonDORVANEX50.Name = "RadioButtonDORVANEX50"
        Me.RadioButtonDORVANEX50.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX50.TabIndex = 487
        Me.RadioButtonDORVANEX50.TabStop = True
        Me.RadioButtonDORVANEX50.Tag = "0"
        Me.RadioButtonDORVANEX50.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX135
        '
        Me.RadioButtonDORVANEX135.AutoSize = True
        Me.RadioButtonDORVANEX135.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX135.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX135.Location = New System.Drawing.Point(8, 146)
        Me.RadioButtonDORVANEX135.Name = "RadioButtonDORVANEX135"
        Me.RadioButtonDORVANEX135.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX135.TabIndex = 482
        Me.RadioButtonDORVANEX135.TabStop = True
        Me.RadioButtonDORVANEX135.Tag = "5"
        Me.RadioButtonDORVANEX135.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX136
        '
        Me.RadioButtonDORVANEX136.AutoSize = True
        Me.RadioButtonDORVANEX136.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX136.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX136.Location = New System.Drawing.Point(8, 119)
        Me.RadioButtonDORVANEX136.Name = "RadioButtonDORVANEX136"
        Me.RadioButtonDORVANEX136.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX136.TabIndex = 481
        Me.RadioButtonDORVANEX136.TabStop = True
        Me.RadioButtonDORVANEX136.Tag = "4"
        Me.RadioButtonDORVANEX136.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX137
        '
        Me.RadioButtonDORVANEX137.AutoSize = True
        Me.RadioButtonDORVANEX137.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX137.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX137.Location = New System.Drawing.Point(8, 93)
        Me.RadioButtonDORVANEX137.Name = "RadioButtonDORVANEX137"
        Me.RadioButtonDORVANEX137.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX137.TabIndex = 480
        Me.RadioButtonDORVANEX137.TabStop = True
        Me.RadioButtonDORVANEX137.Tag = "3"
        Me.RadioButtonDORVANEX137.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX138
        '
        Me.RadioButtonDORVANEX138.AutoSize = True
        Me.RadioButtonDORVANEX138.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX138.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX138.Location = New System.Drawing.Point(8, 68)
        Me.RadioButtonDORVANEX138.Name = "RadioButtonDORVANEX138"
        Me.RadioButtonDORVANEX138.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX138.TabIndex = 479
        Me.RadioButtonDORVANEX138.TabStop = True
        Me.RadioButtonDORVANEX138.Tag = "2"
        Me.RadioButtonDORVANEX138.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX139
        '
        Me.RadioButtonDORVANEX139.AutoSize = True
        Me.RadioButtonDORVANEX139.BCGfield = "SIDE_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX139.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX139.Location = New System.Drawing.Point(8, 42)
        Me.RadioButtonDORVANEX139.Name = "RadioButtonDORVANEX139"
        Me.RadioButtonDORVANEX139.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX139.TabIndex = 478
        Me.RadioButtonDORVANEX139.TabStop = True
        Me.RadioButtonDORVANEX139.Tag = "1"
        Me.RadioButtonDORVANEX139.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX8)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX44)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX45)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX46)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX47)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX48)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(11, 45)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(32, 166)
        Me.GroupBox4.TabIndex = 907
        Me.GroupBox4.TabStop = False
        '
        'RadioButtonDORVANEX8
        '
        Me.RadioButtonDORVANEX8.AutoSize = True
        Me.RadioButtonDORVANEX8.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX8.Location = New System.Drawing.Point(9, 17)
        Me.RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        Me.RadioButtonDORVANEX8.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX8.TabIndex = 487
        Me.RadioButtonDORVANEX8.TabStop = True
        Me.RadioButtonDORVANEX8.Tag = "0"
        Me.RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX44
        '
        Me.RadioButtonDORVANEX44.AutoSize = True
        Me.RadioButtonDORVANEX44.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX44.Location = New System.Drawing.Point(10, 145)
        Me.RadioButtonDORVANEX44.Name = "RadioButtonDORVANEX44"
        Me.RadioButtonDORVANEX44.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX44.TabIndex = 482
        Me.RadioButtonDORVANEX44.TabStop = True
        Me.RadioButtonDORVANEX44.Tag = "5"
        Me.RadioButtonDORVANEX44.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX45
        '
        Me.RadioButtonDORVANEX45.AutoSize = True
        Me.RadioButtonDORVANEX45.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX45.Location = New System.Drawing.Point(10, 119)
        Me.RadioButtonDORVANEX45.Name = "RadioButtonDORVANEX45"
        Me.RadioButtonDORVANEX45.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX45.TabIndex = 481
        Me.RadioButtonDORVANEX45.TabStop = True
        Me.RadioButtonDORVANEX45.Tag = "4"
        Me.RadioButtonDORVANEX45.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX46
        '
        Me.RadioButtonDORVANEX46.AutoSize = True
        Me.RadioButtonDORVANEX46.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX46.Location = New System.Drawing.Point(10, 94)
        Me.RadioButtonDORVANEX46.Name = "RadioButtonDORVANEX46"
        Me.RadioButtonDORVANEX46.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX46.TabIndex = 480
        Me.RadioButtonDORVANEX46.TabStop = True
        Me.RadioButtonDORVANEX46.Tag = "3"
        Me.RadioButtonDORVANEX46.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX47
        '
        Me.RadioButtonDORVANEX47.AutoSize = True
        Me.RadioButtonDORVANEX47.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX47.Location = New System.Drawing.Point(10, 70)
        Me.RadioButtonDORVANEX47.Name = "RadioButtonDORVANEX47"
        Me.RadioButtonDORVANEX47.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX47.TabIndex = 479
        Me.RadioButtonDORVANEX47.TabStop = True
        Me.RadioButtonDORVANEX47.Tag = "2"
        Me.RadioButtonDORVANEX47.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX48
        '
        Me.RadioButtonDORVANEX48.AutoSize = True
        Me.RadioButtonDORVANEX48.BCGfield = "FRONT_STREET_LANE_CNT"
        Me.RadioButtonDORVANEX48.Location = New System.Drawing.Point(10, 44)
        Me.RadioButtonDORVANEX48.Name = "RadioButtonDORVANEX48"
        Me.RadioButtonDORVANEX48.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX48.TabIndex = 478
        Me.RadioButtonDORVANEX48.TabStop = True
        Me.RadioButtonDORVANEX48.Tag = "1"
        Me.RadioButtonDORVANEX48.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.GroupBox53)
        Me.GroupBox52.Controls.Add(Me.Label44)
        Me.GroupBox52.Controls.Add(Me.GroupBox21)
        Me.GroupBox52.Controls.Add(Me.GroupBox10)
        Me.GroupBox52.Location = New System.Drawing.Point(497, 344)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(202, 100)
        Me.GroupBox52.TabIndex = 912
        Me.GroupBox52.TabStop = False
        '
        'GroupBox53
        '
        Me.GroupBox53.Location = New System.Drawing.Point(290, 8)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(292, 119)
        Me.GroupBox53.TabIndex = 911
        Me.GroupBox53.TabStop = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(6, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(191, 20)
        Me.Label44.TabIndex = 188
        Me.Label44.Text = "11. Entrance to Lot"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX14)
        Me.GroupBox21.Controls.Add(Me.Label48)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX12)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox21.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(195, 41)
        Me.GroupBox21.TabIndex = 843
        Me.GroupBox21.TabStop = False
        '
        'RadioButtonDORVANEX14
        '
        Me.RadioButtonDORVANEX14.AutoSize = True
        Me.RadioButtonDORVANEX14.BCGfield = "PARKING_ACCESS_FRONT_CODE"
        Me.RadioButtonDORVANEX14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX14.Location = New System.Drawing.Point(65, 16)
        Me.RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        Me.RadioButtonDORVANEX14.Size = New System.Drawing.Size(46, 20)
        Me.RadioButtonDORVANEX14.TabIndex = 481
        Me.RadioButtonDORVANEX14.TabStop = True
        Me.RadioButtonDORVANEX14.Tag = "1"
        Me.RadioButtonDORVANEX14.Text = "NO"
        Me.RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(4, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 20)
        Me.Label48.TabIndex = 213
        Me.Label48.Text = "Front"
        '
        'RadioButtonDORVANEX12
        '
        Me.RadioButtonDORVANEX12.AutoSize = True
        Me.RadioButtonDORVANEX12.BCGfield = "PARKING_ACCESS_FRONT_CODE"
        Me.RadioButtonDORVANEX12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX12.Location = New System.Drawing.Point(128, 16)
        Me.RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        Me.RadioButtonDORVANEX12.Size = New System.Drawing.Size(53, 20)
        Me.RadioButtonDORVANEX12.TabIndex = 479
        Me.RadioButtonDORVANEX12.TabStop = True
        Me.RadioButtonDORVANEX12.Tag = "2"
        Me.RadioButtonDORVANEX12.Text = "YES"
        Me.RadioButtonDORVANEX12.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX7)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX9)
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox10.Location = New System.Drawing.Point(4, 59)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(197, 47)
        Me.GroupBox10.TabIndex = 844
        Me.GroupBox10.TabStop = False
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(4, 18)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(57, 20)
        Me.Label70.TabIndex = 482
        Me.Label70.Text = "Side"
        '
        'RadioButtonDORVANEX7
        '
        Me.RadioButtonDORVANEX7.AutoSize = True
        Me.RadioButtonDORVANEX7.BCGfield = "PARKING_ACCESS_SIDE_CODE"
        Me.RadioButtonDORVANEX7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX7.Location = New System.Drawing.Point(67, 16)
        Me.RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        Me.RadioButtonDORVANEX7.Size = New System.Drawing.Size(46, 20)
        Me.RadioButtonDORVANEX7.TabIndex = 481
        Me.RadioButtonDORVANEX7.TabStop = True
        Me.RadioButtonDORVANEX7.Tag = "1"
        Me.RadioButtonDORVANEX7.Text = "NO"
        Me.RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX9
        '
        Me.RadioButtonDORVANEX9.AutoSize = True
        Me.RadioButtonDORVANEX9.BCGfield = "PARKING_ACCESS_SIDE_CODE"
        Me.RadioButtonDORVANEX9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX9.Location = New System.Drawing.Point(130, 16)
        Me.RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        Me.RadioButtonDORVANEX9.Size = New System.Drawing.Size(53, 20)
        Me.RadioButtonDORVANEX9.TabIndex = 479
        Me.RadioButtonDORVANEX9.TabStop = True
        Me.RadioButtonDORVANEX9.Tag = "2"
        Me.RadioButtonDORVANEX9.Text = "YES"
        Me.RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.RadioButtonDORVANEX11)
        Me.GroupBox24.Controls.Add(Me.RadioButtonDORVANEX13)
        Me.GroupBox24.Controls.Add(Me.Label78)
        Me.GroupBox24.Controls.Add(Me.RadioButtonDORVANEX26)
        Me.GroupBox24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox24.Location = New System.Drawing.Point(367, 337)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(128, 110)
        Me.GroupBox24.TabIndex = 913
        Me.GroupBox24.TabStop = False
        '
        'RadioButtonDORVANEX11
        '
        Me.RadioButtonDORVANEX11.AutoSize = True
        Me.RadioButtonDORVANEX11.BCGfield = "PARKING_CONVENIENCE_RATE"
        Me.RadioButtonDORVANEX11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX11.Location = New System.Drawing.Point(9, 55)
        Me.RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        Me.RadioButtonDORVANEX11.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX11.TabIndex = 484
        Me.RadioButtonDORVANEX11.TabStop = True
        Me.RadioButtonDORVANEX11.Tag = "2"
        Me.RadioButtonDORVANEX11.Text = "SOMETIMES"
        Me.RadioButtonDORVANEX11.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX13
        '
        Me.RadioButtonDORVANEX13.AutoSize = True
        Me.RadioButtonDORVANEX13.BCGfield = "PARKING_CONVENIENCE_RATE"
        Me.RadioButtonDORVANEX13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX13.Location = New System.Drawing.Point(9, 75)
        Me.RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        Me.RadioButtonDORVANEX13.Size = New System.Drawing.Size(82, 20)
        Me.RadioButtonDORVANEX13.TabIndex = 483
        Me.RadioButtonDORVANEX13.TabStop = True
        Me.RadioButtonDORVANEX13.Tag = "3"
        Me.RadioButtonDORVANEX13.Text = "ALWAYS"
        Me.RadioButtonDORVANEX13.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(-1, 3)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(131, 20)
        Me.Label78.TabIndex = 482
        Me.Label78.Text = "10. On-St Parking"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonDORVANEX26
        '
        Me.RadioButtonDORVANEX26.AutoSize = True
        Me.RadioButtonDORVANEX26.BCGfield = "PARKING_CONVENIENCE_RATE"
        Me.RadioButtonDORVANEX26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX26.Location = New System.Drawing.Point(9, 35)
        Me.RadioButtonDORVANEX26.Name = "RadioButtonDORVANEX26"
        Me.RadioButtonDORVANEX26.Size = New System.Drawing.Size(46, 20)
        Me.RadioButtonDORVANEX26.TabIndex = 479
        Me.RadioButtonDORVANEX26.TabStop = True
        Me.RadioButtonDORVANEX26.Tag = "1"
        Me.RadioButtonDORVANEX26.Text = "NO"
        Me.RadioButtonDORVANEX26.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.Label75)
        Me.GroupBox56.Controls.Add(Me.Label2)
        Me.GroupBox56.Controls.Add(Me.Label6)
        Me.GroupBox56.Controls.Add(Me.GroupBox6)
        Me.GroupBox56.Controls.Add(Me.Label18)
        Me.GroupBox56.Controls.Add(Me.Label17)
        Me.GroupBox56.Controls.Add(Me.Label46)
        Me.GroupBox56.Controls.Add(Me.Label16)
        Me.GroupBox56.Controls.Add(Me.Label47)
        Me.GroupBox56.Controls.Add(Me.Label10)
        Me.GroupBox56.Controls.Add(Me.Label56)
        Me.GroupBox56.Controls.Add(Me.GroupBox7)
        Me.GroupBox56.Controls.Add(Me.Label7)
        Me.GroupBox56.Controls.Add(Me.Label12)
        Me.GroupBox56.Controls.Add(Me.Label13)
        Me.GroupBox56.Controls.Add(Me.Label19)
        Me.GroupBox56.Location = New System.Drawing.Point(702, 90)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(167, 357)
        Me.GroupBox56.TabIndex = 925
        Me.GroupBox56.TabStop = False
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(7, 27)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(60, 19)
        Me.Label75.TabIndex = 876
        Me.Label75.Text = "Front"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(102, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 19)
        Me.Label2.TabIndex = 877
        Me.Label2.Text = "Depth"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(2, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 20)
        Me.Label6.TabIndex = 866
        Me.Label6.Text = "7. Lot Size"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX109)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX105)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX104)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX103)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX43)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX27)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX28)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX29)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX33)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX34)
        Me.GroupBox6.Controls.Add(Me.RadioButtonDORVANEX35)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(32, 309)
        Me.GroupBox6.TabIndex = 875
        Me.GroupBox6.TabStop = False
        '
        'RadioButtonDORVANEX109
        '
        Me.RadioButtonDORVANEX109.AutoSize = True
        Me.RadioButtonDORVANEX109.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX109.Location = New System.Drawing.Point(10, 274)
        Me.RadioButtonDORVANEX109.Name = "RadioButtonDORVANEX109"
        Me.RadioButtonDORVANEX109.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX109.TabIndex = 488
        Me.RadioButtonDORVANEX109.Tag = "11"
        Me.RadioButtonDORVANEX109.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX105
        '
        Me.RadioButtonDORVANEX105.AutoSize = True
        Me.RadioButtonDORVANEX105.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX105.Location = New System.Drawing.Point(10, 247)
        Me.RadioButtonDORVANEX105.Name = "RadioButtonDORVANEX105"
        Me.RadioButtonDORVANEX105.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX105.TabIndex = 487
        Me.RadioButtonDORVANEX105.Tag = "10"
        Me.RadioButtonDORVANEX105.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX104
        '
        Me.RadioButtonDORVANEX104.AutoSize = True
        Me.RadioButtonDORVANEX104.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX104.Location = New System.Drawing.Point(10, 223)
        Me.RadioButtonDORVANEX104.Name = "RadioButtonDORVANEX104"
        Me.RadioButtonDORVANEX104.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX104.TabIndex = 486
        Me.RadioButtonDORVANEX104.Tag = "9"
        Me.RadioButtonDORVANEX104.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX103
        '
        Me.RadioButtonDORVANEX103.AutoSize = True
        Me.RadioButtonDORVANEX103.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX103.Location = New System.Drawing.Point(10, 194)
        Me.RadioButtonDORVANEX103.Name = "RadioButtonDORVANEX103"
        Me.RadioButtonDORVANEX103.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX103.TabIndex = 485
        Me.RadioButtonDORVANEX103.Tag = "8"
        Me.RadioButtonDORVANEX103.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX43
        '
        Me.RadioButtonDORVANEX43.AutoSize = True
        Me.RadioButtonDORVANEX43.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX43.Location = New System.Drawing.Point(10, 167)
        Me.RadioButtonDORVANEX43.Name = "RadioButtonDORVANEX43"
        Me.RadioButtonDORVANEX43.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX43.TabIndex = 484
        Me.RadioButtonDORVANEX43.Tag = "7"
        Me.RadioButtonDORVANEX43.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX27
        '
        Me.RadioButtonDORVANEX27.AutoSize = True
        Me.RadioButtonDORVANEX27.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX27.Location = New System.Drawing.Point(10, 142)
        Me.RadioButtonDORVANEX27.Name = "RadioButtonDORVANEX27"
        Me.RadioButtonDORVANEX27.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX27.TabIndex = 483
        Me.RadioButtonDORVANEX27.TabStop = True
        Me.RadioButtonDORVANEX27.Tag = "6"
        Me.RadioButtonDORVANEX27.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX28
        '
        Me.RadioButtonDORVANEX28.AutoSize = True
        Me.RadioButtonDORVANEX28.BCGfield = "LOT_FRONT_RANGE_LK"
        Me.RadioButtonDORVANEX28.Location = New System.Drawing.Point(10, 117)
        Me.RadioButtonDORVANEX28.Name = "RadioButtonDORVANEX28"
        Me.RadioButtonDORVANEX28.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX28.TabIndex = 482
        Me.RadioButtonDORVANEX28.TabStop = True
        Me.RadioButtonDORVANEX28.Tag = "5"
        Me.RadioButtonDORVANEX28.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX29
        '
        Me.RadioButtonDORVANEX29.AutoSize = True
    End Sub

End Class
