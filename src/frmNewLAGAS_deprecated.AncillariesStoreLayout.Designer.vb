Partial Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewLAGAS_deprecated))
        Me.Label123.Text = "Departamento"
        Me.cboMUNICIPIO.BackColor = System.Drawing.SystemColors.Window
        Me.cboMUNICIPIO.FormattingEnabled = True
        Me.cboMUNICIPIO.Location = New System.Drawing.Point(322, 66)
        Me.cboMUNICIPIO.Name = "cboMUNICIPIO"
        Me.cboMUNICIPIO.Size = New System.Drawing.Size(156, 21)
        Me.cboMUNICIPIO.TabIndex = 9
        Me.cboMUNICIPIO.Tag = "%MUNICIPIO"
        Me.cboDepto.BackColor = System.Drawing.SystemColors.Window
        Me.cboDepto.FormattingEnabled = True
        Me.cboDepto.Location = New System.Drawing.Point(103, 66)
        Me.cboDepto.Name = "cboDepto"
        Me.cboDepto.Size = New System.Drawing.Size(148, 21)
        Me.cboDepto.TabIndex = 8
        Me.cboDepto.Tag = "%DEPARTAMENTO"
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(682, 462)
        Me.ComboDORVANEX8.LookUp = "Disposicion_Islas1"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(88, 21)
        Me.ComboDORVANEX8.TabIndex = 54
        Me.ComboDORVANEX8.Tag = "Disposicion_Islas_GNV"
        Me.ComboDORVANEX7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(682, 391)
        Me.ComboDORVANEX7.LookUp = "FORECOURT_LAYOUT"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(88, 21)
        Me.ComboDORVANEX7.TabIndex = 52
        Me.ComboDORVANEX7.Tag = "FORECOURT_LAYOUT"
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(271, 90)
        Me.ComboDORVANEX6.LookUp = "TYPE_OF_OPERATION"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(102, 21)
        Me.ComboDORVANEX6.TabIndex = 12
        Me.ComboDORVANEX6.Tag = "TYPE_OF_OPERATION"
        Me.lblVolMC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblVolMC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVolMC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVolMC.Location = New System.Drawing.Point(8, 286)
        Me.lblVolMC.Name = "lblVolMC"
        Me.lblVolMC.Size = New System.Drawing.Size(75, 21)
        Me.lblVolMC.TabIndex = 479
        Me.lblVolMC.Text = "Vol Cautivo"
        Me.lblVolMC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtP1_VOL_MC.Location = New System.Drawing.Point(92, 286)
        Me.txtP1_VOL_MC.Name = "txtP1_VOL_MC"
        Me.txtP1_VOL_MC.Size = New System.Drawing.Size(75, 20)
        Me.txtP1_VOL_MC.TabIndex = 45
        Me.txtP1_VOL_MC.Tag = "#P1_VOL_CAPTIVE"
        Me.txtP1_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtP4_VOL_MC.Location = New System.Drawing.Point(251, 286)
        Me.txtP4_VOL_MC.Name = "txtP4_VOL_MC"
        Me.txtP4_VOL_MC.Size = New System.Drawing.Size(82, 20)
        Me.txtP4_VOL_MC.TabIndex = 47
        Me.txtP4_VOL_MC.Tag = "#P4_VOL_CAPTIVE"
        Me.txtP4_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtP2_VOL_MC.Location = New System.Drawing.Point(172, 286)
        Me.txtP2_VOL_MC.Name = "txtP2_VOL_MC"
        Me.txtP2_VOL_MC.Size = New System.Drawing.Size(72, 20)
        Me.txtP2_VOL_MC.TabIndex = 46
        Me.txtP2_VOL_MC.Tag = "#P2_VOL_CAPTIVE"
        Me.txtP2_VOL_MC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox80.Location = New System.Drawing.Point(73, 122)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(233, 20)
        Me.TextBox80.TabIndex = 16
        Me.TextBox80.Tag = "ADDRESS"
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(2, 123)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(61, 13)
        Me.Label111.TabIndex = 474
        Me.Label111.Text = "Direccion"
        Me.Label118.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(506, 222)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(81, 15)
        Me.Label118.TabIndex = 470
        Me.Label118.Text = "Aparien. P4"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(105, 5)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(63, 13)
        Me.Label110.TabIndex = 460
        Me.Label110.Text = "Cliente ID"
        Me.txtClienteId.Location = New System.Drawing.Point(103, 19)
        Me.txtClienteId.Name = "txtClienteId"
        Me.txtClienteId.Size = New System.Drawing.Size(85, 20)
        Me.txtClienteId.TabIndex = 2
        Me.txtClienteId.Tag = "CLIENT_ID"
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox54.Location = New System.Drawing.Point(542, 377)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox54.TabIndex = 458
        Me.CheckBox54.Tag = "GAS_SELF_OCT3_POST"
        Me.CheckBox54.UseVisualStyleBackColor = False
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(542, 355)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox57.TabIndex = 457
        Me.CheckBox57.Tag = "GAS_ATTD_OCT3_POSTED"
        Me.CheckBox57.UseVisualStyleBackColor = False
        Me.cboGNVBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboGNVBrand.FormattingEnabled = True
        Me.cboGNVBrand.Location = New System.Drawing.Point(489, 463)
        Me.cboGNVBrand.Name = "cboGNVBrand"
        Me.cboGNVBrand.Size = New System.Drawing.Size(115, 21)
        Me.cboGNVBrand.TabIndex = 91
        Me.cboGNVBrand.Tag = "%P4_BR_NAME"
        Me.TextBox52.BackColor = System.Drawing.Color.PowderBlue
        Me.TextBox52.Location = New System.Drawing.Point(567, 268)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(31, 20)
        Me.TextBox52.TabIndex = 48
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        Me.TextBox52.Text = " "
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox53.BackColor = System.Drawing.Color.PowderBlue
        Me.TextBox53.Location = New System.Drawing.Point(648, 268)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(31, 20)
        Me.TextBox53.TabIndex = 49
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox54.BackColor = System.Drawing.Color.PowderBlue
        Me.TextBox54.Location = New System.Drawing.Point(723, 268)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(31, 20)
        Me.TextBox54.TabIndex = 50
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label41.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(407, 269)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 18)
        Me.Label41.TabIndex = 452
        Me.Label41.Text = "Horas Operación:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label89.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(525, 269)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(36, 18)
        Me.Label89.TabIndex = 453
        Me.Label89.Text = "L-V"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label90.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(606, 269)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(36, 18)
        Me.Label90.TabIndex = 454
        Me.Label90.Text = "Sab"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label91.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(684, 269)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(36, 18)
        Me.Label91.TabIndex = 455
        Me.Label91.Text = "Dom"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label107.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(612, 443)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(159, 16)
        Me.Label107.TabIndex = 448
        Me.Label107.Text = "Disposición de Islas"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label106.BackColor = System.Drawing.Color.LightGray
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(338, 293)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(235, 18)
        Me.Label106.TabIndex = 447
        Me.Label106.Text = "Posiciones Simúl. Abastecimiento/ Precios"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label105.BackColor = System.Drawing.Color.LightGray
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(234, 308)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(109, 13)
        Me.Label105.TabIndex = 446
        Me.Label105.Text = "P. S. Abastecimiento"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label68.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(8, 262)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(75, 21)
        Me.Label68.TabIndex = 445
        Me.Label68.Text = "Ventas"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox71.Location = New System.Drawing.Point(92, 263)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(75, 20)
        Me.TextBox71.TabIndex = 42
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox66.Location = New System.Drawing.Point(251, 263)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(82, 20)
        Me.TextBox66.TabIndex = 44
        Me.TextBox66.Tag = "#P4_VOL"
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox65.Location = New System.Drawing.Point(172, 263)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(72, 20)
        Me.TextBox65.TabIndex = 43
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(546, 46)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(62, 19)
        Me.Label95.TabIndex = 438
        Me.Label95.Text = "Ciudad"
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(267, 48)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(47, 13)
        Me.Label93.TabIndex = 437
        Me.Label93.Text = "Region"
        Me.cbCity.BackColor = System.Drawing.SystemColors.Window
        Me.cbCity.FormattingEnabled = True
        Me.cbCity.Location = New System.Drawing.Point(615, 44)
        Me.cbCity.Name = "cbCity"
        Me.cbCity.Size = New System.Drawing.Size(156, 21)
        Me.cbCity.TabIndex = 7
        Me.cbCity.Tag = "%CITY"
        Me.cbRegion.BackColor = System.Drawing.SystemColors.Window
        Me.cbRegion.FormattingEnabled = True
        Me.cbRegion.Location = New System.Drawing.Point(323, 44)
        Me.cbRegion.Name = "cbRegion"
        Me.cbRegion.Size = New System.Drawing.Size(156, 21)
        Me.cbRegion.TabIndex = 6
        Me.cbRegion.Tag = "%REGION"
        Me.cboGASBrand.BackColor = System.Drawing.Color.OrangeRed
        Me.cboGASBrand.FormattingEnabled = True
        Me.cboGASBrand.Location = New System.Drawing.Point(103, 44)
        Me.cboGASBrand.Name = "cboGASBrand"
        Me.cboGASBrand.Size = New System.Drawing.Size(148, 21)
        Me.cboGASBrand.TabIndex = 5
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(16, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 433
        Me.Label27.Text = "Estacion ID"
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(568, 116)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 421
        Me.PictureBox1.TabStop = False
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.Controls.Add(Me.CheckBox60)
        Me.TabPage2.Controls.Add(Me.CheckBox12)
        Me.TabPage2.Controls.Add(Me.CheckBox59)
        Me.TabPage2.Controls.Add(Me.CheckBox58)
        Me.TabPage2.Controls.Add(Me.TextBox75)
        Me.TabPage2.Controls.Add(Me.TextBox76)
        Me.TabPage2.Controls.Add(Me.TextBox78)
        Me.TabPage2.Controls.Add(Me.TextBox82)
        Me.TabPage2.Controls.Add(Me.TextBox81)
        Me.TabPage2.Controls.Add(Me.TextBox83)
        Me.TabPage2.Controls.Add(Me.CheckBox53)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.CheckBox56)
        Me.TabPage2.Controls.Add(Me.CheckBox55)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.CheckBox52)
        Me.TabPage2.Controls.Add(Me.CheckBox51)
        Me.TabPage2.Controls.Add(Me.CheckBox50)
        Me.TabPage2.Controls.Add(Me.CheckBox49)
        Me.TabPage2.Controls.Add(Me.CheckBox48)
        Me.TabPage2.Controls.Add(Me.CheckBox44)
        Me.TabPage2.Controls.Add(Me.Label86)
        Me.TabPage2.Controls.Add(Me.TextBox77)
        Me.TabPage2.Controls.Add(Me.CheckBox43)
        Me.TabPage2.Controls.Add(Me.CheckBox41)
        Me.TabPage2.Controls.Add(Me.CheckBox42)
        Me.TabPage2.Controls.Add(Me.TextBox73)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.CheckBox30)
        Me.TabPage2.Controls.Add(Me.CheckBox29)
        Me.TabPage2.Controls.Add(Me.CheckBox28)
        Me.TabPage2.Controls.Add(Me.Label80)
        Me.TabPage2.Controls.Add(Me.CheckBox27)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.CheckBox26)
        Me.TabPage2.Controls.Add(Me.CheckBox25)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.CheckBox23)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.CheckBox22)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.CheckBox21)
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.TextBox70)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.TextBox69)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.CheckBox31)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.ComboBox21)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(774, 509)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ancillaries"
        Me.CheckBox60.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox60.Location = New System.Drawing.Point(436, 275)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox60.TabIndex = 595
        Me.CheckBox60.Tag = "RESTROOMS"
        Me.CheckBox60.Text = "Baños"
        Me.CheckBox60.UseVisualStyleBackColor = False
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(164, 68)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox12.TabIndex = 591
        Me.CheckBox12.Tag = "WSH_en_carpa"
        Me.CheckBox12.Text = "en carpa"
        Me.CheckBox12.UseVisualStyleBackColor = False
        Me.CheckBox59.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox59.Location = New System.Drawing.Point(436, 294)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox59.TabIndex = 475
        Me.CheckBox59.Tag = "SERV_OTHER"
        Me.CheckBox59.Text = "Otros"
        Me.CheckBox59.UseVisualStyleBackColor = False
        Me.CheckBox58.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(437, 256)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox58.TabIndex = 473
        Me.CheckBox58.Tag = "SERV_PARQUEO_MULAS"
        Me.CheckBox58.Text = "Parqueo Mulas"
        Me.CheckBox58.UseVisualStyleBackColor = False
        Me.TextBox75.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox75.Location = New System.Drawing.Point(668, 53)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(32, 20)
        Me.TextBox75.TabIndex = 467
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox76.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox76.Location = New System.Drawing.Point(703, 53)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(32, 20)
        Me.TextBox76.TabIndex = 468
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox78.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox78.Location = New System.Drawing.Point(668, 74)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(32, 20)
        Me.TextBox78.TabIndex = 469
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox82.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox82.Location = New System.Drawing.Point(668, 97)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(32, 20)
        Me.TextBox82.TabIndex = 471
        Me.TextBox82.Tag = "#GNV_CREDITO_PERCENT"
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox81.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox81.Location = New System.Drawing.Point(703, 97)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(32, 20)
        Me.TextBox81.TabIndex = 472
        Me.TextBox81.Tag = "#GNV_CREDITO_DIAS"
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox83.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox83.Location = New System.Drawing.Point(703, 75)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(32, 20)
        Me.TextBox83.TabIndex = 470
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox53.Location = New System.Drawing.Point(437, 213)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(124, 16)
        Me.CheckBox53.TabIndex = 458
        Me.CheckBox53.Tag = "SERV_AUTO_REPAIR_BAYS"
        Me.CheckBox53.Text = "Mecanica"
        Me.CheckBox53.UseVisualStyleBackColor = False
        Me.Label36.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(610, 259)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(147, 18)
        Me.Label36.TabIndex = 457
        Me.Label36.Text = "Operando"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox56.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox56.Location = New System.Drawing.Point(619, 215)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox56.TabIndex = 456
        Me.CheckBox56.Tag = "PMT_LOYALTY"
        Me.CheckBox56.Text = "Fidelizacion"
        Me.CheckBox56.UseVisualStyleBackColor = False
        Me.CheckBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox55.Location = New System.Drawing.Point(620, 237)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox55.TabIndex = 455
        Me.CheckBox55.Tag = "PMT_FLEETS"
        Me.CheckBox55.Text = "Flotas"
        Me.CheckBox55.UseVisualStyleBackColor = False
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(620, 123)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(121, 16)
        Me.Label70.TabIndex = 450
        Me.Label70.Text = "Lugar de Pago"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label69.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(611, 168)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(141, 18)
        Me.Label69.TabIndex = 447
        Me.Label69.Text = "Tarjetas a Crédito"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(41, 269)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox52.TabIndex = 446
        Me.CheckBox52.Tag = "WSH_AUTOSERVICE"
        Me.CheckBox52.Text = "Autoservicio"
        Me.CheckBox52.UseVisualStyleBackColor = False
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Location = New System.Drawing.Point(618, 299)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(43, 17)
        Me.CheckBox51.TabIndex = 445
        Me.CheckBox51.Tag = "P3_OFFR_ANS"
        Me.CheckBox51.Text = "T-C"
        Me.CheckBox51.UseVisualStyleBackColor = True
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Location = New System.Drawing.Point(690, 281)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox50.TabIndex = 444
        Me.CheckBox50.Tag = "P2_OFFR_ANS"
        Me.CheckBox50.Text = "Diesel"
        Me.CheckBox50.UseVisualStyleBackColor = True
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Location = New System.Drawing.Point(690, 300)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(39, 17)
        Me.CheckBox49.TabIndex = 443
        Me.CheckBox49.Tag = "P4_OFFR_ANS"
        Me.CheckBox49.Text = "P4"
        Me.CheckBox49.UseVisualStyleBackColor = True
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Location = New System.Drawing.Point(618, 280)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox48.TabIndex = 442
        Me.CheckBox48.Tag = "P1_OFFR_ANS"
        Me.CheckBox48.Text = "Gasolina"
        Me.CheckBox48.UseVisualStyleBackColor = True
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(41, 158)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox44.TabIndex = 441
        Me.CheckBox44.Tag = "WSH_TRUCKS"
        Me.CheckBox44.Text = "Lavado Camiones"
        Me.CheckBox44.UseVisualStyleBackColor = False
        Me.Label86.BackColor = System.Drawing.Color.Gainsboro
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(3, 401)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(768, 18)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(1, 423)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(767, 86)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "COMMENTS"
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(437, 169)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox43.TabIndex = 439
        Me.CheckBox43.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox43.Text = "Desc. Cheque"
        Me.CheckBox43.UseVisualStyleBackColor = False
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(41, 225)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox41.TabIndex = 438
        Me.CheckBox41.Tag = "WSH_BRUSHLESS"
        Me.CheckBox41.Text = "Autom. s/Cepillo"
        Me.CheckBox41.UseVisualStyleBackColor = False
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(41, 180)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox42.TabIndex = 437
        Me.CheckBox42.Tag = "WSH_DRYER"
        Me.CheckBox42.Text = "Secado Autom."
        Me.CheckBox42.UseVisualStyleBackColor = False
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(663, 37)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 15)
        Me.Label81.TabIndex = 382
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(704, 37)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 15)
        Me.Label82.TabIndex = 383
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX5.FormattingEnabled = True
        Me.ComboDORVANEX5.Location = New System.Drawing.Point(620, 143)
        Me.ComboDORVANEX5.LookUp = "PAYMENT_LOCATION"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Size = New System.Drawing.Size(121, 21)
        Me.ComboDORVANEX5.TabIndex = 477
        Me.ComboDORVANEX5.Tag = "PAYMENT_LOCATION"
        Me.TabPage3.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage3.Controls.Add(Me.CheckBox32)
        Me.TabPage3.Controls.Add(Me.CheckBox33)
        Me.TabPage3.Controls.Add(Me.TextBox63)
        Me.TabPage3.Controls.Add(Me.CheckBox34)
        Me.TabPage3.Controls.Add(Me.TextBox62)
        Me.TabPage3.Controls.Add(Me.CheckBox35)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.CheckBox36)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.TextBox68)
        Me.TabPage3.Controls.Add(Me.CheckBox37)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.CheckBox38)
        Me.TabPage3.Controls.Add(Me.CheckBox39)
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.TextBox64)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.CST_EXPRESSO_AMERICANO)
        Me.TabPage3.Controls.Add(Me.CST_FF_WINGS)
        Me.TabPage3.Controls.Add(Me.CheckBox19)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.cboCVSBrand)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.TextBox55)
        Me.TabPage3.Controls.Add(Me.ComboBox16)
        Me.TabPage3.Controls.Add(Me.ComboBox17)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label92)
        Me.TabPage3.Controls.Add(Me.TextBox86)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.TextBox56)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.ComboBox18)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.TextBox57)
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.TabPage3.Controls.Add(Me.ComboBox20)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.TextBox67)
        Me.TabPage3.Controls.Add(Me.Label116)
        Me.TabPage3.Controls.Add(Me.Label114)
        Me.TabPage3.Controls.Add(Me.Label113)
        Me.TabPage3.Controls.Add(Me.Label112)
        Me.TabPage3.Controls.Add(Me.Label78)
        Me.TabPage3.Controls.Add(Me.TextBox96)
        Me.TabPage3.Controls.Add(Me.TextBox97)
        Me.TabPage3.Controls.Add(Me.TextBox98)
        Me.TabPage3.Controls.Add(Me.TextBox99)
        Me.TabPage3.Controls.Add(Me.TextBox92)
        Me.TabPage3.Controls.Add(Me.TextBox93)
        Me.TabPage3.Controls.Add(Me.TextBox94)
        Me.TabPage3.Controls.Add(Me.TextBox95)
        Me.TabPage3.Controls.Add(Me.TextBox84)
        Me.TabPage3.Controls.Add(Me.TextBox85)
        Me.TabPage3.Controls.Add(Me.TextBox89)
        Me.TabPage3.Controls.Add(Me.TextBox91)
        Me.TabPage3.Controls.Add(Me.Label115)
        Me.TabPage3.Controls.Add(Me.TextBox72)
        Me.TabPage3.Controls.Add(Me.Label117)
        Me.TabPage3.Controls.Add(Me.TextBox100)
        Me.TabPage3.Controls.Add(Me.Label119)
        Me.TabPage3.Controls.Add(Me.TextBox101)
        Me.TabPage3.Controls.Add(Me.Label120)
        Me.TabPage3.Controls.Add(Me.TextBox102)
        Me.TabPage3.Controls.Add(Me.Label121)
        Me.TabPage3.Controls.Add(Me.MenuStrip2)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX11)
        Me.TabPage3.Controls.Add(Me.cboPrecios)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX4)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX3)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX2)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(774, 509)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tactics"
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(452, 363)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox32.TabIndex = 638
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(452, 386)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox33.TabIndex = 639
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        Me.TextBox63.Location = New System.Drawing.Point(538, 268)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(187, 20)
        Me.TextBox63.TabIndex = 637
        Me.TextBox63.Tag = "QSR_CHAIN2"
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(452, 409)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox34.TabIndex = 640
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        Me.TextBox62.Location = New System.Drawing.Point(538, 243)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(188, 20)
        Me.TextBox62.TabIndex = 636
        Me.TextBox62.Tag = "QSR_CHAIN1"
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(537, 363)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox35.TabIndex = 641
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        Me.Label64.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(452, 271)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(58, 18)
        Me.Label64.TabIndex = 635
        Me.Label64.Text = "Cadena 2"
        Me.Label72.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(452, 297)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(99, 18)
        Me.Label72.TabIndex = 651
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas mensuales"
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(537, 386)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox36.TabIndex = 642
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        Me.Label63.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(452, 244)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 18)
        Me.Label63.TabIndex = 634
        Me.Label63.Text = "Cadena 1"
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(559, 297)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 20)
        Me.TextBox68.TabIndex = 650
        Me.TextBox68.Tag = "#QSR_SALES"
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(537, 409)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox37.TabIndex = 643
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        Me.Label25.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(451, 218)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 18)
        Me.Label25.TabIndex = 633
        Me.Label25.Text = "Cadena(s) de Comida Rápida"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(618, 364)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox38.TabIndex = 644
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(618, 388)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox39.TabIndex = 645
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(618, 410)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox40.TabIndex = 646
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(451, 342)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(243, 18)
        Me.Label65.TabIndex = 647
        Me.Label65.Text = "Tipo de Comidas ofrecidas"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(568, 318)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(30, 20)
        Me.TextBox64.TabIndex = 648
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        Me.Label67.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(454, 319)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(80, 20)
        Me.Label67.TabIndex = 649
        Me.Label67.Text = "# de Sillas"
        Me.CST_EXPRESSO_AMERICANO.AutoSize = True
        Me.CST_EXPRESSO_AMERICANO.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CST_EXPRESSO_AMERICANO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CST_EXPRESSO_AMERICANO.Location = New System.Drawing.Point(14, 427)
        Me.CST_EXPRESSO_AMERICANO.Name = "CST_EXPRESSO_AMERICANO"
        Me.CST_EXPRESSO_AMERICANO.Size = New System.Drawing.Size(122, 17)
        Me.CST_EXPRESSO_AMERICANO.TabIndex = 632
        Me.CST_EXPRESSO_AMERICANO.Tag = "CST_EXPRESSO_AMERICANO"
        Me.CST_EXPRESSO_AMERICANO.Text = "Expresso Americano"
        Me.CST_EXPRESSO_AMERICANO.UseVisualStyleBackColor = False
        Me.CST_FF_WINGS.AutoSize = True
        Me.CST_FF_WINGS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CST_FF_WINGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CST_FF_WINGS.Location = New System.Drawing.Point(170, 386)
        Me.CST_FF_WINGS.Name = "CST_FF_WINGS"
        Me.CST_FF_WINGS.Size = New System.Drawing.Size(56, 17)
        Me.CST_FF_WINGS.TabIndex = 631
        Me.CST_FF_WINGS.Tag = "CST_FF_WINGS"
        Me.CST_FF_WINGS.Text = "Wings"
        Me.CST_FF_WINGS.UseVisualStyleBackColor = False
        Me.CheckBox19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(14, 447)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox19.TabIndex = 630
        Me.CheckBox19.Tag = "CST_loto"
        Me.CheckBox19.Text = "Loto"
        Me.CheckBox19.UseVisualStyleBackColor = False
        Me.Label75.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(16, 314)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(112, 18)
        Me.Label75.TabIndex = 629
        Me.Label75.Text = "Variedad SKU's"
        Me.CheckBox15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(14, 468)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox15.TabIndex = 628
        Me.CheckBox15.Tag = "CST_CIGARRETES"
        Me.CheckBox15.Text = "Cigarrillos"
        Me.CheckBox15.UseVisualStyleBackColor = False
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(135, 50)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(146, 21)
        Me.cboCVSBrand.TabIndex = 595
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        Me.Label51.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(16, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(267, 18)
        Me.Label51.TabIndex = 614
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Location = New System.Drawing.Point(135, 125)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(38, 20)
        Me.TextBox55.TabIndex = 598
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ComboBox16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(135, 75)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox16.TabIndex = 596
        Me.ComboBox16.Tag = "#CST_STORE_TYPE"
        Me.ComboBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(134, 146)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox17.TabIndex = 599
        Me.ComboBox17.Tag = "#CST_SELLING_AREA"
        Me.Label11.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(16, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 18)
        Me.Label11.TabIndex = 610
        Me.Label11.Text = "Marca"
        Me.Label66.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(169, 343)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(63, 20)
        Me.Label66.TabIndex = 626
        Me.Label66.Text = "# SILLAS"
        Me.Label19.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(16, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 18)
        Me.Label19.TabIndex = 611
        Me.Label19.Text = "Tipo Tienda"
        Me.Label92.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(16, 122)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(112, 18)
        Me.Label92.TabIndex = 627
        Me.Label92.Text = "Hrs Operacion"
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Location = New System.Drawing.Point(236, 343)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 609
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label48.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(16, 146)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(112, 18)
        Me.Label48.TabIndex = 612
        Me.Label48.Text = "Area M2"
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Location = New System.Drawing.Point(135, 196)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(34, 20)
        Me.TextBox27.TabIndex = 601
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(16, 365)
        Me.Label85.Name = "Label85"
    End Sub

End Class
