Partial Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX14)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX11)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX12)
        Me.GroupBox21.Controls.Add(Me.RadioButtonDORVANEX13)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox21.Location = New System.Drawing.Point(562, 719)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(204, 76)
        Me.GroupBox21.TabIndex = 843
        Me.GroupBox21.TabStop = False
        '
        'RadioButtonDORVANEX14
        '
        Me.RadioButtonDORVANEX14.AutoSize = True
        Me.RadioButtonDORVANEX14.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX14.Location = New System.Drawing.Point(10, 16)
        Me.RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        Me.RadioButtonDORVANEX14.Size = New System.Drawing.Size(53, 24)
        Me.RadioButtonDORVANEX14.TabIndex = 481
        Me.RadioButtonDORVANEX14.TabStop = True
        Me.RadioButtonDORVANEX14.Tag = "0"
        Me.RadioButtonDORVANEX14.Text = "N/A"
        Me.RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX11
        '
        Me.RadioButtonDORVANEX11.AutoSize = True
        Me.RadioButtonDORVANEX11.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX11.Location = New System.Drawing.Point(82, 49)
        Me.RadioButtonDORVANEX11.Name = "RadioButtonDORVANEX11"
        Me.RadioButtonDORVANEX11.Size = New System.Drawing.Size(91, 24)
        Me.RadioButtonDORVANEX11.TabIndex = 480
        Me.RadioButtonDORVANEX11.TabStop = True
        Me.RadioButtonDORVANEX11.Tag = "3"
        Me.RadioButtonDORVANEX11.Text = "Toll Gate"
        Me.RadioButtonDORVANEX11.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX12
        '
        Me.RadioButtonDORVANEX12.AutoSize = True
        Me.RadioButtonDORVANEX12.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX12.Location = New System.Drawing.Point(85, 16)
        Me.RadioButtonDORVANEX12.Name = "RadioButtonDORVANEX12"
        Me.RadioButtonDORVANEX12.Size = New System.Drawing.Size(106, 24)
        Me.RadioButtonDORVANEX12.TabIndex = 479
        Me.RadioButtonDORVANEX12.TabStop = True
        Me.RadioButtonDORVANEX12.Tag = "2"
        Me.RadioButtonDORVANEX12.Text = "4-6 Square"
        Me.RadioButtonDORVANEX12.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX13
        '
        Me.RadioButtonDORVANEX13.AutoSize = True
        Me.RadioButtonDORVANEX13.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX13.Location = New System.Drawing.Point(10, 47)
        Me.RadioButtonDORVANEX13.Name = "RadioButtonDORVANEX13"
        Me.RadioButtonDORVANEX13.Size = New System.Drawing.Size(58, 24)
        Me.RadioButtonDORVANEX13.TabIndex = 478
        Me.RadioButtonDORVANEX13.TabStop = True
        Me.RadioButtonDORVANEX13.Tag = "1"
        Me.RadioButtonDORVANEX13.Text = "Otro"
        Me.RadioButtonDORVANEX13.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(196, 713)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 25)
        Me.Label9.TabIndex = 847
        Me.Label9.Text = "c/Techo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(257, 715)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 21)
        Me.Label12.TabIndex = 848
        Me.Label12.Text = "S/Techo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(134, 713)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 25)
        Me.Label19.TabIndex = 846
        Me.Label19.Text = "Mangueras"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(80, 713)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(55, 25)
        Me.Label31.TabIndex = 845
        Me.Label31.Text = "Surtidores"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Gainsboro
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(572, 607)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(170, 22)
        Me.Label39.TabIndex = 841
        Me.Label39.Text = "Tipo Surtidor"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(680, 538)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(66, 26)
        Me.TextBox71.TabIndex = 844
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(680, 569)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(65, 26)
        Me.TextBox65.TabIndex = 843
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX6)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(590, 622)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(147, 101)
        Me.GroupBox1.TabIndex = 842
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.AutoSize = True
        Me.RadioButtonDORVANEX5.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(6, 71)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(62, 24)
        Me.RadioButtonDORVANEX5.TabIndex = 480
        Me.RadioButtonDORVANEX5.TabStop = True
        Me.RadioButtonDORVANEX5.Tag = "3"
        Me.RadioButtonDORVANEX5.Text = "MPD"
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX6
        '
        Me.RadioButtonDORVANEX6.AutoSize = True
        Me.RadioButtonDORVANEX6.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX6.Location = New System.Drawing.Point(6, 43)
        Me.RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        Me.RadioButtonDORVANEX6.Size = New System.Drawing.Size(106, 24)
        Me.RadioButtonDORVANEX6.TabIndex = 479
        Me.RadioButtonDORVANEX6.TabStop = True
        Me.RadioButtonDORVANEX6.Tag = "2"
        Me.RadioButtonDORVANEX6.Text = "Electronico"
        Me.RadioButtonDORVANEX6.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX1
        '
        Me.RadioButtonDORVANEX1.AutoSize = True
        Me.RadioButtonDORVANEX1.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX1.Location = New System.Drawing.Point(7, 13)
        Me.RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        Me.RadioButtonDORVANEX1.Size = New System.Drawing.Size(95, 24)
        Me.RadioButtonDORVANEX1.TabIndex = 478
        Me.RadioButtonDORVANEX1.TabStop = True
        Me.RadioButtonDORVANEX1.Tag = "1"
        Me.RadioButtonDORVANEX1.Text = "Mecanico"
        Me.RadioButtonDORVANEX1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(580, 569)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(94, 24)
        Me.Label35.TabIndex = 840
        Me.Label35.Text = "DIESEL"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(580, 538)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(94, 24)
        Me.Label37.TabIndex = 839
        Me.Label37.Text = "GAS"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Gainsboro
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(580, 497)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(166, 33)
        Me.Label29.TabIndex = 838
        Me.Label29.Text = "Vol (GAL/M):"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(406, 622)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(31, 9)
        Me.Label114.TabIndex = 837
        Me.Label114.Text = "Precios"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(366, 709)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(43, 22)
        Me.Label112.TabIndex = 836
        Me.Label112.Text = "<-P.S.A"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(372, 595)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(43, 22)
        Me.Label107.TabIndex = 833
        Me.Label107.Text = "<-P.S.A.->"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(453, 596)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 22)
        Me.Label106.TabIndex = 832
        Me.Label106.Text = "<-P.S.A."
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label106.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(336, 622)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(31, 9)
        Me.Label104.TabIndex = 831
        Me.Label104.Text = "Precios"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(482, 740)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(43, 22)
        Me.Label101.TabIndex = 830
        Me.Label101.Text = "<-Anuncia"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(479, 632)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 22)
        Me.Label27.TabIndex = 829
        Me.Label27.Text = "<-Anuncia"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(324, 556)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(184, 19)
        Me.Label96.TabIndex = 828
        Me.Label96.Text = "Posic. Simultanea Abast.  y Precios"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox45.Location = New System.Drawing.Point(463, 744)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox45.TabIndex = 826
        Me.CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        Me.CheckBox45.UseVisualStyleBackColor = False
        Me.CheckBox45.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.White
        Me.TextBox17.Location = New System.Drawing.Point(330, 634)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(45, 26)
        Me.TextBox17.TabIndex = 806
        Me.TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.White
        Me.TextBox18.Location = New System.Drawing.Point(412, 634)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(45, 26)
        Me.TextBox18.TabIndex = 807
        Me.TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.White
        Me.TextBox29.Location = New System.Drawing.Point(330, 741)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 26)
        Me.TextBox29.TabIndex = 810
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.White
        Me.TextBox28.Location = New System.Drawing.Point(410, 741)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 26)
        Me.TextBox28.TabIndex = 811
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        Me.TextBox28.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(380, 639)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 814
        Me.CheckBox6.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(464, 638)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 815
        Me.CheckBox7.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(380, 744)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 817
        Me.CheckBox11.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox41.Location = New System.Drawing.Point(414, 709)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 26)
        Me.TextBox41.TabIndex = 825
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox41.Visible = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox42.Location = New System.Drawing.Point(334, 709)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 26)
        Me.TextBox42.TabIndex = 824
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(325, 577)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 20)
        Me.Label28.TabIndex = 820
        Me.Label28.Text = "Corriente"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(414, 577)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 20)
        Me.Label30.TabIndex = 821
        Me.Label30.Text = "Extra"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox49.Location = New System.Drawing.Point(417, 596)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 26)
        Me.TextBox49.TabIndex = 823
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox48.Location = New System.Drawing.Point(334, 596)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 26)
        Me.TextBox48.TabIndex = 822
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(22, 743)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 20)
        Me.Label15.TabIndex = 805
        Me.Label15.Text = "Atendedor"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label157
        '
        Me.Label157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label157.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label157.Location = New System.Drawing.Point(20, 693)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(179, 20)
        Me.Label157.TabIndex = 803
        Me.Label157.Text = "DIESEL"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label156
        '
        Me.Label156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label156.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label156.Location = New System.Drawing.Point(20, 595)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(179, 20)
        Me.Label156.TabIndex = 802
        Me.Label156.Text = "GASOLINA"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label148.Location = New System.Drawing.Point(202, 694)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(109, 18)
        Me.Label148.TabIndex = 801
        Me.Label148.Text = "P. S. Abastecimiento"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(205, 555)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(118, 58)
        Me.Label105.TabIndex = 800
        Me.Label105.Text = "P. S. Abastecimiento"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(201, 612)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(63, 25)
        Me.Label43.TabIndex = 797
        Me.Label43.Text = "c/Techo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(262, 613)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 21)
        Me.Label44.TabIndex = 798
        Me.Label44.Text = "S/Techo"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Location = New System.Drawing.Point(156, 740)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 26)
        Me.TextBox30.TabIndex = 791
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(275, 740)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 26)
        Me.TextBox31.TabIndex = 790
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Location = New System.Drawing.Point(222, 740)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 26)
        Me.TextBox32.TabIndex = 789
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox33.Location = New System.Drawing.Point(102, 740)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 26)
        Me.TextBox33.TabIndex = 788
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(156, 634)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 26)
        Me.TextBox16.TabIndex = 781
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(104, 634)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 26)
        Me.TextBox13.TabIndex = 778
        Me.TextBox13.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(20, 636)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 20)
        Me.Label7.TabIndex = 799
        Me.Label7.Text = "Atendedor"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(139, 612)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 25)
        Me.Label26.TabIndex = 783
        Me.Label26.Text = "Mangueras"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(85, 612)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 25)
        Me.Label24.TabIndex = 782
        Me.Label24.Text = "Surtidores"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX3)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX22)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(9, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(121, 148)
        Me.GroupBox2.TabIndex = 703
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "T. Operación"
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.AutoSize = True
        Me.RadioButtonDORVANEX2.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(22, 115)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(95, 28)
        Me.RadioButtonDORVANEX2.TabIndex = 481
        Me.RadioButtonDORVANEX2.TabStop = True
        Me.RadioButtonDORVANEX2.Tag = "5"
        Me.RadioButtonDORVANEX2.Text = "Cerrada"
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX3
        '
        Me.RadioButtonDORVANEX3.AutoSize = True
        Me.RadioButtonDORVANEX3.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX3.Location = New System.Drawing.Point(22, 85)
        Me.RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        Me.RadioButtonDORVANEX3.Size = New System.Drawing.Size(84, 28)
        Me.RadioButtonDORVANEX3.TabIndex = 480
        Me.RadioButtonDORVANEX3.TabStop = True
        Me.RadioButtonDORVANEX3.Tag = "3"
        Me.RadioButtonDORVANEX3.Text = "DODO"
        Me.RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.AutoSize = True
        Me.RadioButtonDORVANEX4.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(22, 54)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(84, 28)
        Me.RadioButtonDORVANEX4.TabIndex = 479
        Me.RadioButtonDORVANEX4.TabStop = True
        Me.RadioButtonDORVANEX4.Tag = "1"
        Me.RadioButtonDORVANEX4.Text = "CODO"
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX22
        '
        Me.RadioButtonDORVANEX22.AutoSize = True
        Me.RadioButtonDORVANEX22.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX22.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX22.Location = New System.Drawing.Point(23, 22)
        Me.RadioButtonDORVANEX22.Name = "RadioButtonDORVANEX22"
        Me.RadioButtonDORVANEX22.Size = New System.Drawing.Size(84, 28)
        Me.RadioButtonDORVANEX22.TabIndex = 478
        Me.RadioButtonDORVANEX22.TabStop = True
        Me.RadioButtonDORVANEX22.Tag = "2"
        Me.RadioButtonDORVANEX22.Text = "COCO"
        Me.RadioButtonDORVANEX22.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(427, 183)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(46, 24)
        Me.Label91.TabIndex = 695
        Me.Label91.Text = "Dom"
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(427, 149)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(44, 24)
        Me.Label90.TabIndex = 694
        Me.Label90.Text = "Sab"
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(427, 115)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(43, 24)
        Me.Label89.TabIndex = 693
        Me.Label89.Text = "L-V"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Gainsboro
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(424, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 28)
        Me.Label41.TabIndex = 692
        Me.Label41.Text = "Horas Oper."
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox54.Location = New System.Drawing.Point(486, 182)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(39, 26)
        Me.TextBox54.TabIndex = 691
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox53.Location = New System.Drawing.Point(486, 145)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(38, 26)
        Me.TextBox53.TabIndex = 690
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox52.Location = New System.Drawing.Point(486, 112)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(38, 26)
        Me.TextBox52.TabIndex = 689
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(457, 473)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 26)
        Me.CheckBox1.TabIndex = 654
        Me.CheckBox1.Tag = "PMT_LOYALTY"
        Me.CheckBox1.Text = "Fidelidad"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(457, 535)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(96, 21)
        Me.CheckBox5.TabIndex = 653
        Me.CheckBox5.Tag = "PMT_FLEETS"
        Me.CheckBox5.Text = "Flotas"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(430, 450)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(140, 23)
        Me.Label36.TabIndex = 652
        Me.Label36.Text = "Tarjetas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(457, 506)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(95, 21)
        Me.CheckBox21.TabIndex = 651
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox83.Location = New System.Drawing.Point(520, 417)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(38, 26)
        Me.TextBox83.TabIndex = 646
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label84
        '
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(431, 418)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(45, 22)
        Me.Label84.TabIndex = 650
        Me.Label84.Text = "DSL"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(431, 388)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(45, 22)
        Me.Label83.TabIndex = 649
        Me.Label83.Text = "GAS"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(520, 364)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(41, 22)
        Me.Label82.TabIndex = 648
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(478, 364)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(39, 22)
        Me.Label81.TabIndex = 647
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox78.Location = New System.Drawing.Point(478, 416)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(38, 26)
        Me.TextBox78.TabIndex = 645
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox76.Location = New System.Drawing.Point(520, 387)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(38, 26)
        Me.TextBox76.TabIndex = 644
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox75.Location = New System.Drawing.Point(478, 387)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(38, 26)
        Me.TextBox75.TabIndex = 643
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Gainsboro
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(430, 337)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(142, 25)
        Me.Label80.TabIndex = 642
        Me.Label80.Text = "Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(36, 232)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(269, 26)
        Me.TextBox79.TabIndex = 589
        Me.TextBox79.Tag = "ADDRESS"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(36, 265)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(225, 26)
        Me.TextBox2.TabIndex = 575
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(38, 299)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(224, 26)
        Me.TextBox3.TabIndex = 576
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox5.Location = New System.Drawing.Point(439, 265)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(25, 26)
        Me.TextBox5.TabIndex = 577
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox6.Location = New System.Drawing.Point(440, 299)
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
        '
        'LATY_NUM
        '
        Me.LATY_NUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LATY_NUM.Location = New System.Drawing.Point(576, 10)
        Me.LATY_NUM.Name = "LATY_NUM"
        Me.LATY_NUM.Size = New System.Drawing.Size(180, 26)
        Me.LATY_NUM.TabIndex = 556
        Me.LATY_NUM.Tag = "#laty_num"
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
        Me.TextBox7.Size = New System.Drawing.Size(278, 26)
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
        Me.Label139.Size = New System.Drawing.Size(56, 18)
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
        Me.Label20.Location = New System.Drawing.Point(301, 243)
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
        Me.GroupBox14.Location = New System.Drawing.Point(267, 257)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(166, 32)
        Me.GroupBox14.TabIndex = 591
        Me.GroupBox14.TabStop = False
        '
        'RadioButtonDORVANEX77
        '
        Me.RadioButtonDORVANEX77.AutoSize = True
        Me.RadioButtonDORVANEX77.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX77.Location = New System.Drawing.Point(112, 9)
        Me.RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        Me.RadioButtonDORVANEX77.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX77.TabIndex = 479
        Me.RadioButtonDORVANEX77.TabStop = True
        Me.RadioButtonDORVANEX77.Tag = "1"
        Me.RadioButtonDORVANEX77.Text = "Tot"
        Me.RadioButtonDORVANEX77.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX76
        '
        Me.RadioButtonDORVANEX76.AutoSize = True
        Me.RadioButtonDORVANEX76.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX76.Location = New System.Drawing.Point(54, 10)
        Me.RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        Me.RadioButtonDORVANEX76.Size = New System.Drawing.Size(51, 24)
        Me.RadioButtonDORVANEX76.TabIndex = 480
        Me.RadioButtonDORVANEX76.TabStop = True
        Me.RadioButtonDORVANEX76.Tag = "2"
        Me.RadioButtonDORVANEX76.Text = "Par"
        Me.RadioButtonDORVANEX76.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX78
        '
        Me.RadioButtonDORVANEX78.AutoSize = True
        Me.RadioButtonDORVANEX78.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX78.Location = New System.Drawing.Point(2, 10)
        Me.RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        Me.RadioButtonDORVANEX78.Size = New System.Drawing.Size(50, 24)
        Me.RadioButtonDORVANEX78.TabIndex = 478
        Me.RadioButtonDORVANEX78.TabStop = True
        Me.RadioButtonDORVANEX78.Tag = "0"
        Me.RadioButtonDORVANEX78.Text = "Sin"
        Me.RadioButtonDORVANEX78.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(566, 74)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(164, 124)
        Me.GroupBox5.TabIndex = 590
        Me.GroupBox5.TabStop = False
    End Sub

End Class
