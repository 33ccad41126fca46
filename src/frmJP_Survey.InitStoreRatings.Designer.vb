Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.RadioButtonDORVANEX169.AutoSize = True
        Me.RadioButtonDORVANEX169.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX169.Location = New System.Drawing.Point(7, 117)
        Me.RadioButtonDORVANEX169.Name = "RadioButtonDORVANEX169"
        Me.RadioButtonDORVANEX169.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX169.TabIndex = 482
        Me.RadioButtonDORVANEX169.TabStop = True
        Me.RadioButtonDORVANEX169.Tag = "5"
        Me.RadioButtonDORVANEX169.Text = "4 SHELVES"
        Me.RadioButtonDORVANEX169.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX170
        '
        Me.RadioButtonDORVANEX170.AutoSize = True
        Me.RadioButtonDORVANEX170.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX170.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX170.Location = New System.Drawing.Point(7, 97)
        Me.RadioButtonDORVANEX170.Name = "RadioButtonDORVANEX170"
        Me.RadioButtonDORVANEX170.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX170.TabIndex = 481
        Me.RadioButtonDORVANEX170.TabStop = True
        Me.RadioButtonDORVANEX170.Tag = "4"
        Me.RadioButtonDORVANEX170.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX170.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX171
        '
        Me.RadioButtonDORVANEX171.AutoSize = True
        Me.RadioButtonDORVANEX171.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX171.Location = New System.Drawing.Point(7, 77)
        Me.RadioButtonDORVANEX171.Name = "RadioButtonDORVANEX171"
        Me.RadioButtonDORVANEX171.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX171.TabIndex = 480
        Me.RadioButtonDORVANEX171.TabStop = True
        Me.RadioButtonDORVANEX171.Tag = "3"
        Me.RadioButtonDORVANEX171.Text = "2 SHELVES"
        Me.RadioButtonDORVANEX171.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX172
        '
        Me.RadioButtonDORVANEX172.AutoSize = True
        Me.RadioButtonDORVANEX172.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX172.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX172.Location = New System.Drawing.Point(7, 57)
        Me.RadioButtonDORVANEX172.Name = "RadioButtonDORVANEX172"
        Me.RadioButtonDORVANEX172.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX172.TabIndex = 479
        Me.RadioButtonDORVANEX172.TabStop = True
        Me.RadioButtonDORVANEX172.Tag = "2"
        Me.RadioButtonDORVANEX172.Text = "1 OR LESS SHELVES"
        Me.RadioButtonDORVANEX172.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX173
        '
        Me.RadioButtonDORVANEX173.AutoSize = True
        Me.RadioButtonDORVANEX173.BCGfield = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.RadioButtonDORVANEX173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX173.Location = New System.Drawing.Point(7, 37)
        Me.RadioButtonDORVANEX173.Name = "RadioButtonDORVANEX173"
        Me.RadioButtonDORVANEX173.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX173.TabIndex = 478
        Me.RadioButtonDORVANEX173.TabStop = True
        Me.RadioButtonDORVANEX173.Tag = "1"
        Me.RadioButtonDORVANEX173.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX173.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox40.Controls.Add(Me.Label139)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX147)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX174)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX175)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX176)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX177)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX179)
        Me.GroupBox40.Controls.Add(Me.RadioButtonDORVANEX180)
        Me.GroupBox40.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox40.ForeColor = System.Drawing.Color.Black
        Me.GroupBox40.Location = New System.Drawing.Point(346, 332)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(149, 197)
        Me.GroupBox40.TabIndex = 6
        Me.GroupBox40.TabStop = False
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label139.Location = New System.Drawing.Point(2, 2)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(141, 24)
        Me.Label139.TabIndex = 488
        Me.Label139.Text = "Bento"
        '
        'RadioButtonDORVANEX147
        '
        Me.RadioButtonDORVANEX147.AutoSize = True
        Me.RadioButtonDORVANEX147.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX147.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX147.Location = New System.Drawing.Point(6, 157)
        Me.RadioButtonDORVANEX147.Name = "RadioButtonDORVANEX147"
        Me.RadioButtonDORVANEX147.Size = New System.Drawing.Size(99, 20)
        Me.RadioButtonDORVANEX147.TabIndex = 487
        Me.RadioButtonDORVANEX147.TabStop = True
        Me.RadioButtonDORVANEX147.Tag = "7"
        Me.RadioButtonDORVANEX147.Text = "5 OR MORE"
        Me.RadioButtonDORVANEX147.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX174
        '
        Me.RadioButtonDORVANEX174.AutoSize = True
        Me.RadioButtonDORVANEX174.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX174.Location = New System.Drawing.Point(6, 137)
        Me.RadioButtonDORVANEX174.Name = "RadioButtonDORVANEX174"
        Me.RadioButtonDORVANEX174.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX174.TabIndex = 484
        Me.RadioButtonDORVANEX174.TabStop = True
        Me.RadioButtonDORVANEX174.Tag = "6"
        Me.RadioButtonDORVANEX174.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX174.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX175
        '
        Me.RadioButtonDORVANEX175.AutoSize = True
        Me.RadioButtonDORVANEX175.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX175.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX175.Location = New System.Drawing.Point(6, 117)
        Me.RadioButtonDORVANEX175.Name = "RadioButtonDORVANEX175"
        Me.RadioButtonDORVANEX175.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX175.TabIndex = 483
        Me.RadioButtonDORVANEX175.TabStop = True
        Me.RadioButtonDORVANEX175.Tag = "5"
        Me.RadioButtonDORVANEX175.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX175.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX176
        '
        Me.RadioButtonDORVANEX176.AutoSize = True
        Me.RadioButtonDORVANEX176.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX176.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX176.Location = New System.Drawing.Point(6, 97)
        Me.RadioButtonDORVANEX176.Name = "RadioButtonDORVANEX176"
        Me.RadioButtonDORVANEX176.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX176.TabIndex = 482
        Me.RadioButtonDORVANEX176.TabStop = True
        Me.RadioButtonDORVANEX176.Tag = "4"
        Me.RadioButtonDORVANEX176.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX176.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX177
        '
        Me.RadioButtonDORVANEX177.AutoSize = True
        Me.RadioButtonDORVANEX177.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX177.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX177.Location = New System.Drawing.Point(6, 77)
        Me.RadioButtonDORVANEX177.Name = "RadioButtonDORVANEX177"
        Me.RadioButtonDORVANEX177.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX177.TabIndex = 481
        Me.RadioButtonDORVANEX177.TabStop = True
        Me.RadioButtonDORVANEX177.Tag = "3"
        Me.RadioButtonDORVANEX177.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX177.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX179
        '
        Me.RadioButtonDORVANEX179.AutoSize = True
        Me.RadioButtonDORVANEX179.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX179.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX179.Location = New System.Drawing.Point(6, 57)
        Me.RadioButtonDORVANEX179.Name = "RadioButtonDORVANEX179"
        Me.RadioButtonDORVANEX179.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX179.TabIndex = 479
        Me.RadioButtonDORVANEX179.TabStop = True
        Me.RadioButtonDORVANEX179.Tag = "2"
        Me.RadioButtonDORVANEX179.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX179.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX180
        '
        Me.RadioButtonDORVANEX180.AutoSize = True
        Me.RadioButtonDORVANEX180.BCGfield = "GONDOLA_SIZE_BENTO"
        Me.RadioButtonDORVANEX180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX180.Location = New System.Drawing.Point(6, 37)
        Me.RadioButtonDORVANEX180.Name = "RadioButtonDORVANEX180"
        Me.RadioButtonDORVANEX180.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX180.TabIndex = 478
        Me.RadioButtonDORVANEX180.TabStop = True
        Me.RadioButtonDORVANEX180.Tag = "1"
        Me.RadioButtonDORVANEX180.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX180.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox38.Controls.Add(Me.Label162)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX158)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX159)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX160)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX161)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX162)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX163)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX164)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX165)
        Me.GroupBox38.Controls.Add(Me.RadioButtonDORVANEX166)
        Me.GroupBox38.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox38.ForeColor = System.Drawing.Color.Black
        Me.GroupBox38.Location = New System.Drawing.Point(504, 296)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(174, 233)
        Me.GroupBox38.TabIndex = 7
        Me.GroupBox38.TabStop = False
        '
        'Label162
        '
        Me.Label162.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.Black
        Me.Label162.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label162.Location = New System.Drawing.Point(5, 3)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(162, 21)
        Me.Label162.TabIndex = 492
        Me.Label162.Text = "Fresh Meat"
        '
        'RadioButtonDORVANEX158
        '
        Me.RadioButtonDORVANEX158.AutoSize = True
        Me.RadioButtonDORVANEX158.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX158.Location = New System.Drawing.Point(5, 196)
        Me.RadioButtonDORVANEX158.Name = "RadioButtonDORVANEX158"
        Me.RadioButtonDORVANEX158.Size = New System.Drawing.Size(106, 20)
        Me.RadioButtonDORVANEX158.TabIndex = 488
        Me.RadioButtonDORVANEX158.TabStop = True
        Me.RadioButtonDORVANEX158.Tag = "9"
        Me.RadioButtonDORVANEX158.Text = "21 OR MORE"
        Me.RadioButtonDORVANEX158.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX159
        '
        Me.RadioButtonDORVANEX159.AutoSize = True
        Me.RadioButtonDORVANEX159.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX159.Location = New System.Drawing.Point(5, 175)
        Me.RadioButtonDORVANEX159.Name = "RadioButtonDORVANEX159"
        Me.RadioButtonDORVANEX159.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX159.TabIndex = 487
        Me.RadioButtonDORVANEX159.TabStop = True
        Me.RadioButtonDORVANEX159.Tag = "8"
        Me.RadioButtonDORVANEX159.Text = "16-20 GONDOLAS"
        Me.RadioButtonDORVANEX159.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX160
        '
        Me.RadioButtonDORVANEX160.AutoSize = True
        Me.RadioButtonDORVANEX160.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX160.Location = New System.Drawing.Point(5, 154)
        Me.RadioButtonDORVANEX160.Name = "RadioButtonDORVANEX160"
        Me.RadioButtonDORVANEX160.Size = New System.Drawing.Size(136, 20)
        Me.RadioButtonDORVANEX160.TabIndex = 484
        Me.RadioButtonDORVANEX160.TabStop = True
        Me.RadioButtonDORVANEX160.Tag = "7"
        Me.RadioButtonDORVANEX160.Text = "11-15 GONDOLAS"
        Me.RadioButtonDORVANEX160.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX161
        '
        Me.RadioButtonDORVANEX161.AutoSize = True
        Me.RadioButtonDORVANEX161.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX161.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX161.Location = New System.Drawing.Point(5, 134)
        Me.RadioButtonDORVANEX161.Name = "RadioButtonDORVANEX161"
        Me.RadioButtonDORVANEX161.Size = New System.Drawing.Size(129, 20)
        Me.RadioButtonDORVANEX161.TabIndex = 483
        Me.RadioButtonDORVANEX161.TabStop = True
        Me.RadioButtonDORVANEX161.Tag = "6"
        Me.RadioButtonDORVANEX161.Text = "6-10 GONDOLAS"
        Me.RadioButtonDORVANEX161.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX162
        '
        Me.RadioButtonDORVANEX162.AutoSize = True
        Me.RadioButtonDORVANEX162.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX162.Location = New System.Drawing.Point(5, 113)
        Me.RadioButtonDORVANEX162.Name = "RadioButtonDORVANEX162"
        Me.RadioButtonDORVANEX162.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX162.TabIndex = 482
        Me.RadioButtonDORVANEX162.TabStop = True
        Me.RadioButtonDORVANEX162.Tag = "5"
        Me.RadioButtonDORVANEX162.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX162.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX163
        '
        Me.RadioButtonDORVANEX163.AutoSize = True
        Me.RadioButtonDORVANEX163.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX163.Location = New System.Drawing.Point(5, 92)
        Me.RadioButtonDORVANEX163.Name = "RadioButtonDORVANEX163"
        Me.RadioButtonDORVANEX163.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX163.TabIndex = 481
        Me.RadioButtonDORVANEX163.TabStop = True
        Me.RadioButtonDORVANEX163.Tag = "4"
        Me.RadioButtonDORVANEX163.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX163.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX164
        '
        Me.RadioButtonDORVANEX164.AutoSize = True
        Me.RadioButtonDORVANEX164.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX164.Location = New System.Drawing.Point(5, 71)
        Me.RadioButtonDORVANEX164.Name = "RadioButtonDORVANEX164"
        Me.RadioButtonDORVANEX164.Size = New System.Drawing.Size(98, 20)
        Me.RadioButtonDORVANEX164.TabIndex = 480
        Me.RadioButtonDORVANEX164.TabStop = True
        Me.RadioButtonDORVANEX164.Tag = "3"
        Me.RadioButtonDORVANEX164.Text = "3 SHELVES"
        Me.RadioButtonDORVANEX164.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX165
        '
        Me.RadioButtonDORVANEX165.AutoSize = True
        Me.RadioButtonDORVANEX165.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX165.Location = New System.Drawing.Point(5, 51)
        Me.RadioButtonDORVANEX165.Name = "RadioButtonDORVANEX165"
        Me.RadioButtonDORVANEX165.Size = New System.Drawing.Size(158, 20)
        Me.RadioButtonDORVANEX165.TabIndex = 479
        Me.RadioButtonDORVANEX165.TabStop = True
        Me.RadioButtonDORVANEX165.Tag = "2"
        Me.RadioButtonDORVANEX165.Text = "1 OR LESS SHELVES"
        Me.RadioButtonDORVANEX165.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX166
        '
        Me.RadioButtonDORVANEX166.AutoSize = True
        Me.RadioButtonDORVANEX166.BCGfield = "GONDOLA_SIZE_FRESH_MEAT"
        Me.RadioButtonDORVANEX166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX166.Location = New System.Drawing.Point(5, 30)
        Me.RadioButtonDORVANEX166.Name = "RadioButtonDORVANEX166"
        Me.RadioButtonDORVANEX166.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX166.TabIndex = 478
        Me.RadioButtonDORVANEX166.TabStop = True
        Me.RadioButtonDORVANEX166.Tag = "1"
        Me.RadioButtonDORVANEX166.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX166.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX178)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX90)
        Me.GroupBox37.Controls.Add(Me.Label161)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX149)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX150)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX151)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX152)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX153)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX154)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX155)
        Me.GroupBox37.Controls.Add(Me.RadioButtonDORVANEX157)
        Me.GroupBox37.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox37.ForeColor = System.Drawing.Color.Black
        Me.GroupBox37.Location = New System.Drawing.Point(502, 43)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(178, 249)
        Me.GroupBox37.TabIndex = 8
        Me.GroupBox37.TabStop = False
        '
        'RadioButtonDORVANEX178
        '
        Me.RadioButtonDORVANEX178.AutoSize = True
        Me.RadioButtonDORVANEX178.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX178.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX178.Location = New System.Drawing.Point(4, 203)
        Me.RadioButtonDORVANEX178.Name = "RadioButtonDORVANEX178"
        Me.RadioButtonDORVANEX178.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX178.TabIndex = 494
        Me.RadioButtonDORVANEX178.TabStop = True
        Me.RadioButtonDORVANEX178.Tag = "9"
        Me.RadioButtonDORVANEX178.Text = "8 GONDOLAS"
        Me.RadioButtonDORVANEX178.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX90
        '
        Me.RadioButtonDORVANEX90.AutoSize = True
        Me.RadioButtonDORVANEX90.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX90.Location = New System.Drawing.Point(4, 183)
        Me.RadioButtonDORVANEX90.Name = "RadioButtonDORVANEX90"
        Me.RadioButtonDORVANEX90.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX90.TabIndex = 493
        Me.RadioButtonDORVANEX90.TabStop = True
        Me.RadioButtonDORVANEX90.Tag = "8"
        Me.RadioButtonDORVANEX90.Text = "7 GONDOLAS"
        Me.RadioButtonDORVANEX90.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.Color.Black
        Me.Label161.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label161.Location = New System.Drawing.Point(6, 7)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(167, 21)
        Me.Label161.TabIndex = 492
        Me.Label161.Text = "Bread"
        '
        'RadioButtonDORVANEX149
        '
        Me.RadioButtonDORVANEX149.AutoSize = True
        Me.RadioButtonDORVANEX149.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX149.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX149.Location = New System.Drawing.Point(4, 223)
        Me.RadioButtonDORVANEX149.Name = "RadioButtonDORVANEX149"
        Me.RadioButtonDORVANEX149.Size = New System.Drawing.Size(99, 20)
        Me.RadioButtonDORVANEX149.TabIndex = 488
        Me.RadioButtonDORVANEX149.TabStop = True
        Me.RadioButtonDORVANEX149.Tag = "10"
        Me.RadioButtonDORVANEX149.Text = "9 OR MORE"
        Me.RadioButtonDORVANEX149.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX150
        '
        Me.RadioButtonDORVANEX150.AutoSize = True
        Me.RadioButtonDORVANEX150.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX150.Location = New System.Drawing.Point(4, 163)
        Me.RadioButtonDORVANEX150.Name = "RadioButtonDORVANEX150"
        Me.RadioButtonDORVANEX150.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX150.TabIndex = 487
        Me.RadioButtonDORVANEX150.TabStop = True
        Me.RadioButtonDORVANEX150.Tag = "7"
        Me.RadioButtonDORVANEX150.Text = "6 GONDOLAS"
        Me.RadioButtonDORVANEX150.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX151
        '
        Me.RadioButtonDORVANEX151.AutoSize = True
        Me.RadioButtonDORVANEX151.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX151.Location = New System.Drawing.Point(4, 143)
        Me.RadioButtonDORVANEX151.Name = "RadioButtonDORVANEX151"
        Me.RadioButtonDORVANEX151.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX151.TabIndex = 484
        Me.RadioButtonDORVANEX151.TabStop = True
        Me.RadioButtonDORVANEX151.Tag = "6"
        Me.RadioButtonDORVANEX151.Text = "5 GONDOLAS"
        Me.RadioButtonDORVANEX151.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX152
        '
        Me.RadioButtonDORVANEX152.AutoSize = True
        Me.RadioButtonDORVANEX152.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX152.Location = New System.Drawing.Point(4, 123)
        Me.RadioButtonDORVANEX152.Name = "RadioButtonDORVANEX152"
        Me.RadioButtonDORVANEX152.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX152.TabIndex = 483
        Me.RadioButtonDORVANEX152.TabStop = True
        Me.RadioButtonDORVANEX152.Tag = "5"
        Me.RadioButtonDORVANEX152.Text = "4 GONDOLAS"
        Me.RadioButtonDORVANEX152.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX153
        '
        Me.RadioButtonDORVANEX153.AutoSize = True
        Me.RadioButtonDORVANEX153.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX153.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX153.Location = New System.Drawing.Point(4, 103)
        Me.RadioButtonDORVANEX153.Name = "RadioButtonDORVANEX153"
        Me.RadioButtonDORVANEX153.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX153.TabIndex = 482
        Me.RadioButtonDORVANEX153.TabStop = True
        Me.RadioButtonDORVANEX153.Tag = "4"
        Me.RadioButtonDORVANEX153.Text = "3 GONDOLAS"
        Me.RadioButtonDORVANEX153.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX154
        '
        Me.RadioButtonDORVANEX154.AutoSize = True
        Me.RadioButtonDORVANEX154.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX154.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX154.Location = New System.Drawing.Point(4, 83)
        Me.RadioButtonDORVANEX154.Name = "RadioButtonDORVANEX154"
        Me.RadioButtonDORVANEX154.Size = New System.Drawing.Size(111, 20)
        Me.RadioButtonDORVANEX154.TabIndex = 481
        Me.RadioButtonDORVANEX154.TabStop = True
        Me.RadioButtonDORVANEX154.Tag = "3"
        Me.RadioButtonDORVANEX154.Text = "2 GONDOLAS"
        Me.RadioButtonDORVANEX154.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX155
        '
        Me.RadioButtonDORVANEX155.AutoSize = True
        Me.RadioButtonDORVANEX155.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX155.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX155.Location = New System.Drawing.Point(4, 63)
        Me.RadioButtonDORVANEX155.Name = "RadioButtonDORVANEX155"
        Me.RadioButtonDORVANEX155.Size = New System.Drawing.Size(102, 20)
        Me.RadioButtonDORVANEX155.TabIndex = 480
        Me.RadioButtonDORVANEX155.TabStop = True
        Me.RadioButtonDORVANEX155.Tag = "2"
        Me.RadioButtonDORVANEX155.Text = "1 GONDOLA"
        Me.RadioButtonDORVANEX155.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX157
        '
        Me.RadioButtonDORVANEX157.AutoSize = True
        Me.RadioButtonDORVANEX157.BCGfield = "GONDOLA_SIZE_BREAD"
        Me.RadioButtonDORVANEX157.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX157.Location = New System.Drawing.Point(4, 43)
        Me.RadioButtonDORVANEX157.Name = "RadioButtonDORVANEX157"
        Me.RadioButtonDORVANEX157.Size = New System.Drawing.Size(122, 20)
        Me.RadioButtonDORVANEX157.TabIndex = 478
        Me.RadioButtonDORVANEX157.TabStop = True
        Me.RadioButtonDORVANEX157.Tag = "1"
        Me.RadioButtonDORVANEX157.Text = "NOT OFFERED"
        Me.RadioButtonDORVANEX157.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CuadroDeTexto9)
        Me.TabPage4.Controls.Add(Me.Label156)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label159)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.Label158)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label141)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label157)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label143)
        Me.TabPage4.Controls.Add(Me.GroupBox33)
        Me.TabPage4.Controls.Add(Me.GroupBox34)
        Me.TabPage4.Controls.Add(Me.Label145)
        Me.TabPage4.Controls.Add(Me.GroupBox51)
        Me.TabPage4.Controls.Add(Me.GroupBox43)
        Me.TabPage4.Controls.Add(Me.Label151)
        Me.TabPage4.Controls.Add(Me.Label155)
        Me.TabPage4.Controls.Add(Me.GroupBox50)
        Me.TabPage4.Controls.Add(Me.GroupBox44)
        Me.TabPage4.Controls.Add(Me.Label152)
        Me.TabPage4.Controls.Add(Me.Label146)
        Me.TabPage4.Controls.Add(Me.GroupBox49)
        Me.TabPage4.Controls.Add(Me.GroupBox45)
        Me.TabPage4.Controls.Add(Me.Label150)
        Me.TabPage4.Controls.Add(Me.Label154)
        Me.TabPage4.Controls.Add(Me.GroupBox48)
        Me.TabPage4.Controls.Add(Me.GroupBox46)
        Me.TabPage4.Controls.Add(Me.Label153)
        Me.TabPage4.Controls.Add(Me.Label149)
        Me.TabPage4.Controls.Add(Me.GroupBox47)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(871, 538)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ratings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CuadroDeTexto9
        '
        Me.CuadroDeTexto9.BackColor = System.Drawing.Color.White
        Me.CuadroDeTexto9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CuadroDeTexto9.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.CuadroDeTexto9.Location = New System.Drawing.Point(557, 206)
        Me.CuadroDeTexto9.Minimo = 0
        Me.CuadroDeTexto9.Modificado = False
        Me.CuadroDeTexto9.Multiline = True
        Me.CuadroDeTexto9.Name = "CuadroDeTexto9"
        Me.CuadroDeTexto9.Numerico_EsNumerico = False
        Me.CuadroDeTexto9.Numerico_NumeroDecimales = 0
        Me.CuadroDeTexto9.Numerico_SeparadorMiles = False
        Me.CuadroDeTexto9.Obligatorio = False
        Me.CuadroDeTexto9.Size = New System.Drawing.Size(307, 324)
        Me.CuadroDeTexto9.TabIndex = 871
        Me.CuadroDeTexto9.Tag = "COMMENT_TXT"
        Me.CuadroDeTexto9.ValorMaximo = 0.0R
        Me.CuadroDeTexto9.ValorMinimo = 0.0R
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label156.Location = New System.Drawing.Point(177, 3)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(559, 28)
        Me.Label156.TabIndex = 214
        Me.Label156.Text = "24. Store Ratings"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(560, 179)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(308, 28)
        Me.Label24.TabIndex = 215
        Me.Label24.Text = "25. Comments"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(637, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 26)
        Me.Label22.TabIndex = 870
        Me.Label22.Text = "SUPERIOR"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.Transparent
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Black
        Me.Label159.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label159.Location = New System.Drawing.Point(312, 33)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(118, 26)
        Me.Label159.TabIndex = 859
        Me.Label159.Text = "BELOW AVG"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(184, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 26)
        Me.Label20.TabIndex = 869
        Me.Label20.Text = "INFERIOR"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.Black
        Me.Label158.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label158.Location = New System.Drawing.Point(437, 33)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(89, 26)
        Me.Label158.TabIndex = 860
        Me.Label158.Text = "AVERAGE"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(435, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 26)
        Me.Label3.TabIndex = 868
        Me.Label3.Text = "ABOVE AVG"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label141
        '
        Me.Label141.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label141.Location = New System.Drawing.Point(15, 481)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 23)
        Me.Label141.TabIndex = 248
        Me.Label141.Text = "Toilets Cleannes"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(321, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 26)
        Me.Label4.TabIndex = 867
        Me.Label4.Text = "AVERAGE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label157.Location = New System.Drawing.Point(529, 33)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(111, 26)
        Me.Label157.TabIndex = 861
        Me.Label157.Text = "ABOVE AVG"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(180, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 26)
        Me.Label9.TabIndex = 866
        Me.Label9.Text = "BELOW AVG"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label143
        '
        Me.Label143.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label143.Location = New System.Drawing.Point(15, 404)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(160, 23)
        Me.Label143.TabIndex = 245
        Me.Label143.Text = "Out of Stock"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox33
        '
        Me.GroupBox33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox33.Controls.Add(Me.RadioButtonDORVANEX3)
        Me.GroupBox33.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox33.Controls.Add(Me.RadioButtonDORVANEX201)
        Me.GroupBox33.Controls.Add(Me.RadioButtonDORVANEX202)
        Me.GroupBox33.Controls.Add(Me.RadioButtonDORVANEX204)
        Me.GroupBox33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox33.Location = New System.Drawing.Point(177, 50)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(560, 39)
        Me.GroupBox33.TabIndex = 858
        Me.GroupBox33.TabStop = False
        '
        'RadioButtonDORVANEX3
        '
        Me.RadioButtonDORVANEX3.AutoSize = True
        Me.RadioButtonDORVANEX3.BCGfield = "ACC_RATE"
        Me.RadioButtonDORVANEX3.Location = New System.Drawing.Point(500, 18)
        Me.RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        Me.RadioButtonDORVANEX3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX3.TabIndex = 715
        Me.RadioButtonDORVANEX3.TabStop = True
        Me.RadioButtonDORVANEX3.Tag = "5"
        Me.RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.AutoSize = True
        Me.RadioButtonDORVANEX2.BCGfield = "ACC_RATE"
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(401, 18)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX2.TabIndex = 714
        Me.RadioButtonDORVANEX2.TabStop = True
        Me.RadioButtonDORVANEX2.Tag = "4"
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX201
        '
        Me.RadioButtonDORVANEX201.AutoSize = True
        Me.RadioButtonDORVANEX201.BCGfield = "ACC_RATE"
        Me.RadioButtonDORVANEX201.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX201.Name = "RadioButtonDORVANEX201"
        Me.RadioButtonDORVANEX201.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX201.TabIndex = 713
        Me.RadioButtonDORVANEX201.TabStop = True
        Me.RadioButtonDORVANEX201.Tag = "3"
        Me.RadioButtonDORVANEX201.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX202
        '
        Me.RadioButtonDORVANEX202.AutoSize = True
        Me.RadioButtonDORVANEX202.BCGfield = "ACC_RATE"
        Me.RadioButtonDORVANEX202.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX202.Name = "RadioButtonDORVANEX202"
        Me.RadioButtonDORVANEX202.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX202.TabIndex = 712
        Me.RadioButtonDORVANEX202.TabStop = True
        Me.RadioButtonDORVANEX202.Tag = "1"
        Me.RadioButtonDORVANEX202.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX204
        '
        Me.RadioButtonDORVANEX204.AutoSize = True
        Me.RadioButtonDORVANEX204.BCGfield = "ACC_RATE"
        Me.RadioButtonDORVANEX204.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX204.Name = "RadioButtonDORVANEX204"
        Me.RadioButtonDORVANEX204.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX204.TabIndex = 479
        Me.RadioButtonDORVANEX204.TabStop = True
        Me.RadioButtonDORVANEX204.Tag = "2"
        Me.RadioButtonDORVANEX204.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox34.Controls.Add(Me.RadioButtonDORVANEX55)
        Me.GroupBox34.Controls.Add(Me.RadioButtonDORVANEX15)
        Me.GroupBox34.Controls.Add(Me.RadioButtonDORVANEX203)
        Me.GroupBox34.Controls.Add(Me.RadioButtonDORVANEX205)
        Me.GroupBox34.Controls.Add(Me.RadioButtonDORVANEX206)
        Me.GroupBox34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox34.Location = New System.Drawing.Point(177, 90)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(560, 39)
        Me.GroupBox34.TabIndex = 859
        Me.GroupBox34.TabStop = False
        '
        'RadioButtonDORVANEX55
        '
        Me.RadioButtonDORVANEX55.AutoSize = True
        Me.RadioButtonDORVANEX55.BCGfield = "VIS_RATE"
        Me.RadioButtonDORVANEX55.Location = New System.Drawing.Point(500, 21)
        Me.RadioButtonDORVANEX55.Name = "RadioButtonDORVANEX55"
        Me.RadioButtonDORVANEX55.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX55.TabIndex = 715
        Me.RadioButtonDORVANEX55.TabStop = True
        Me.RadioButtonDORVANEX55.Tag = "5"
        Me.RadioButtonDORVANEX55.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX15
        '
        Me.RadioButtonDORVANEX15.AutoSize = True
        Me.RadioButtonDORVANEX15.BCGfield = "VIS_RATE"
        Me.RadioButtonDORVANEX15.Location = New System.Drawing.Point(401, 20)
        Me.RadioButtonDORVANEX15.Name = "RadioButtonDORVANEX15"
        Me.RadioButtonDORVANEX15.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX15.TabIndex = 714
        Me.RadioButtonDORVANEX15.TabStop = True
        Me.RadioButtonDORVANEX15.Tag = "4"
        Me.RadioButtonDORVANEX15.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX203
        '
        Me.RadioButtonDORVANEX203.AutoSize = True
        Me.RadioButtonDORVANEX203.BCGfield = "VIS_RATE"
        Me.RadioButtonDORVANEX203.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX203.Name = "RadioButtonDORVANEX203"
        Me.RadioButtonDORVANEX203.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX203.TabIndex = 713
        Me.RadioButtonDORVANEX203.TabStop = True
        Me.RadioButtonDORVANEX203.Tag = "3"
        Me.RadioButtonDORVANEX203.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX205
        '
        Me.RadioButtonDORVANEX205.AutoSize = True
        Me.RadioButtonDORVANEX205.BCGfield = "VIS_RATE"
        Me.RadioButtonDORVANEX205.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX205.Name = "RadioButtonDORVANEX205"
        Me.RadioButtonDORVANEX205.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX205.TabIndex = 712
        Me.RadioButtonDORVANEX205.TabStop = True
        Me.RadioButtonDORVANEX205.Tag = "1"
        Me.RadioButtonDORVANEX205.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX206
        '
        Me.RadioButtonDORVANEX206.AutoSize = True
        Me.RadioButtonDORVANEX206.BCGfield = "VIS_RATE"
        Me.RadioButtonDORVANEX206.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX206.Name = "RadioButtonDORVANEX206"
        Me.RadioButtonDORVANEX206.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX206.TabIndex = 479
        Me.RadioButtonDORVANEX206.TabStop = True
        Me.RadioButtonDORVANEX206.Tag = "2"
        Me.RadioButtonDORVANEX206.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label145.Location = New System.Drawing.Point(15, 443)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(160, 23)
        Me.Label145.TabIndex = 246
        Me.Label145.Text = "Inside Promotion"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox51
        '
        Me.GroupBox51.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox51.Controls.Add(Me.RadioButtonDORVANEX231)
        Me.GroupBox51.Controls.Add(Me.RadioButtonDORVANEX232)
        Me.GroupBox51.Controls.Add(Me.RadioButtonDORVANEX233)
        Me.GroupBox51.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox51.Location = New System.Drawing.Point(176, 469)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox51.TabIndex = 860
        Me.GroupBox51.TabStop = False
        '
        'RadioButtonDORVANEX231
        '
        Me.RadioButtonDORVANEX231.AutoSize = True
        Me.RadioButtonDORVANEX231.BCGfield = "TOILETS_CLEANNES_RATE"
        Me.RadioButtonDORVANEX231.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX231.Name = "RadioButtonDORVANEX231"
        Me.RadioButtonDORVANEX231.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX231.TabIndex = 713
        Me.RadioButtonDORVANEX231.TabStop = True
        Me.RadioButtonDORVANEX231.Tag = "3"
        Me.RadioButtonDORVANEX231.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX232
        '
        Me.RadioButtonDORVANEX232.AutoSize = True
        Me.RadioButtonDORVANEX232.BCGfield = "TOILETS_CLEANNES_RATE"
        Me.RadioButtonDORVANEX232.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX232.Name = "RadioButtonDORVANEX232"
        Me.RadioButtonDORVANEX232.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX232.TabIndex = 712
        Me.RadioButtonDORVANEX232.TabStop = True
        Me.RadioButtonDORVANEX232.Tag = "1"
        Me.RadioButtonDORVANEX232.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX233
        '
        Me.RadioButtonDORVANEX233.AutoSize = True
        Me.RadioButtonDORVANEX233.BCGfield = "TOILETS_CLEANNES_RATE"
        Me.RadioButtonDORVANEX233.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX233.Name = "RadioButtonDORVANEX233"
        Me.RadioButtonDORVANEX233.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX233.TabIndex = 479
        Me.RadioButtonDORVANEX233.TabStop = True
        Me.RadioButtonDORVANEX233.Tag = "2"
        Me.RadioButtonDORVANEX233.UseVisualStyleBackColor = True
        '
        'GroupBox43
        '
        Me.GroupBox43.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox43.Controls.Add(Me.RadioButtonDORVANEX57)
        Me.GroupBox43.Controls.Add(Me.RadioButtonDORVANEX56)
        Me.GroupBox43.Controls.Add(Me.RadioButtonDORVANEX207)
        Me.GroupBox43.Controls.Add(Me.RadioButtonDORVANEX208)
        Me.GroupBox43.Controls.Add(Me.RadioButtonDORVANEX209)
        Me.GroupBox43.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox43.Location = New System.Drawing.Point(176, 131)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(560, 39)
        Me.GroupBox43.TabIndex = 860
        Me.GroupBox43.TabStop = False
        '
        'RadioButtonDORVANEX57
        '
        Me.RadioButtonDORVANEX57.AutoSize = True
        Me.RadioButtonDORVANEX57.BCGfield = "BUILDING_APPEARANCE_RATE"
        Me.RadioButtonDORVANEX57.Location = New System.Drawing.Point(501, 17)
        Me.RadioButtonDORVANEX57.Name = "RadioButtonDORVANEX57"
        Me.RadioButtonDORVANEX57.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX57.TabIndex = 715
        Me.RadioButtonDORVANEX57.TabStop = True
        Me.RadioButtonDORVANEX57.Tag = "5"
        Me.RadioButtonDORVANEX57.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX56
        '
        Me.RadioButtonDORVANEX56.AutoSize = True
        Me.RadioButtonDORVANEX56.BCGfield = "BUILDING_APPEARANCE_RATE"
        Me.RadioButtonDORVANEX56.Location = New System.Drawing.Point(402, 17)
        Me.RadioButtonDORVANEX56.Name = "RadioButtonDORVANEX56"
        Me.RadioButtonDORVANEX56.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX56.TabIndex = 714
        Me.RadioButtonDORVANEX56.TabStop = True
        Me.RadioButtonDORVANEX56.Tag = "4"
        Me.RadioButtonDORVANEX56.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX207
        '
        Me.RadioButtonDORVANEX207.AutoSize = True
        Me.RadioButtonDORVANEX207.BCGfield = "BUILDING_APPEARANCE_RATE"
        Me.RadioButtonDORVANEX207.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX207.Name = "RadioButtonDORVANEX207"
        Me.RadioButtonDORVANEX207.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX207.TabIndex = 713
        Me.RadioButtonDORVANEX207.TabStop = True
        Me.RadioButtonDORVANEX207.Tag = "3"
        Me.RadioButtonDORVANEX207.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX208
        '
        Me.RadioButtonDORVANEX208.AutoSize = True
        Me.RadioButtonDORVANEX208.BCGfield = "BUILDING_APPEARANCE_RATE"
        Me.RadioButtonDORVANEX208.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX208.Name = "RadioButtonDORVANEX208"
        Me.RadioButtonDORVANEX208.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX208.TabIndex = 712
        Me.RadioButtonDORVANEX208.TabStop = True
        Me.RadioButtonDORVANEX208.Tag = "1"
        Me.RadioButtonDORVANEX208.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX209
        '
        Me.RadioButtonDORVANEX209.AutoSize = True
        Me.RadioButtonDORVANEX209.BCGfield = "BUILDING_APPEARANCE_RATE"
        Me.RadioButtonDORVANEX209.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX209.Name = "RadioButtonDORVANEX209"
        Me.RadioButtonDORVANEX209.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX209.TabIndex = 479
        Me.RadioButtonDORVANEX209.TabStop = True
        Me.RadioButtonDORVANEX209.Tag = "2"
        Me.RadioButtonDORVANEX209.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label151.Location = New System.Drawing.Point(15, 325)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(160, 23)
        Me.Label151.TabIndex = 242
        Me.Label151.Text = "Price Card Display"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label155
        '
        Me.Label155.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label155.Location = New System.Drawing.Point(15, 66)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(160, 23)
        Me.Label155.TabIndex = 227
        Me.Label155.Text = "Accessibility"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox50
        '
        Me.GroupBox50.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox50.Controls.Add(Me.RadioButtonDORVANEX228)
        Me.GroupBox50.Controls.Add(Me.RadioButtonDORVANEX229)
        Me.GroupBox50.Controls.Add(Me.RadioButtonDORVANEX230)
        Me.GroupBox50.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox50.Location = New System.Drawing.Point(176, 430)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox50.TabIndex = 865
        Me.GroupBox50.TabStop = False
        '
        'RadioButtonDORVANEX228
        '
        Me.RadioButtonDORVANEX228.AutoSize = True
        Me.RadioButtonDORVANEX228.BCGfield = "INSIDE_PROMO_MERCH_RATE"
        Me.RadioButtonDORVANEX228.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX228.Name = "RadioButtonDORVANEX228"
        Me.RadioButtonDORVANEX228.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX228.TabIndex = 713
        Me.RadioButtonDORVANEX228.TabStop = True
        Me.RadioButtonDORVANEX228.Tag = "3"
        Me.RadioButtonDORVANEX228.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX229
        '
        Me.RadioButtonDORVANEX229.AutoSize = True
        Me.RadioButtonDORVANEX229.BCGfield = "INSIDE_PROMO_MERCH_RATE"
        Me.RadioButtonDORVANEX229.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX229.Name = "RadioButtonDORVANEX229"
        Me.RadioButtonDORVANEX229.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX229.TabIndex = 712
        Me.RadioButtonDORVANEX229.TabStop = True
        Me.RadioButtonDORVANEX229.Tag = "1"
        Me.RadioButtonDORVANEX229.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX230
        '
        Me.RadioButtonDORVANEX230.AutoSize = True
        Me.RadioButtonDORVANEX230.BCGfield = "INSIDE_PROMO_MERCH_RATE"
        Me.RadioButtonDORVANEX230.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX230.Name = "RadioButtonDORVANEX230"
        Me.RadioButtonDORVANEX230.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX230.TabIndex = 479
        Me.RadioButtonDORVANEX230.TabStop = True
        Me.RadioButtonDORVANEX230.Tag = "2"
        Me.RadioButtonDORVANEX230.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox44.Controls.Add(Me.RadioButtonDORVANEX210)
        Me.GroupBox44.Controls.Add(Me.RadioButtonDORVANEX211)
        Me.GroupBox44.Controls.Add(Me.RadioButtonDORVANEX212)
        Me.GroupBox44.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox44.Location = New System.Drawing.Point(177, 199)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(374, 36)
        Me.GroupBox44.TabIndex = 862
        Me.GroupBox44.TabStop = False
        '
        'RadioButtonDORVANEX210
        '
        Me.RadioButtonDORVANEX210.AutoSize = True
        Me.RadioButtonDORVANEX210.BCGfield = "CLEANNESS_RATE"
        Me.RadioButtonDORVANEX210.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX210.Name = "RadioButtonDORVANEX210"
        Me.RadioButtonDORVANEX210.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX210.TabIndex = 713
        Me.RadioButtonDORVANEX210.TabStop = True
        Me.RadioButtonDORVANEX210.Tag = "3"
        Me.RadioButtonDORVANEX210.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX211
        '
        Me.RadioButtonDORVANEX211.AutoSize = True
        Me.RadioButtonDORVANEX211.BCGfield = "CLEANNESS_RATE"
        Me.RadioButtonDORVANEX211.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX211.Name = "RadioButtonDORVANEX211"
        Me.RadioButtonDORVANEX211.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX211.TabIndex = 712
        Me.RadioButtonDORVANEX211.TabStop = True
        Me.RadioButtonDORVANEX211.Tag = "1"
        Me.RadioButtonDORVANEX211.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX212
        '
        Me.RadioButtonDORVANEX212.AutoSize = True
        Me.RadioButtonDORVANEX212.BCGfield = "CLEANNESS_RATE"
        Me.RadioButtonDORVANEX212.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX212.Name = "RadioButtonDORVANEX212"
        Me.RadioButtonDORVANEX212.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX212.TabIndex = 479
        Me.RadioButtonDORVANEX212.TabStop = True
        Me.RadioButtonDORVANEX212.Tag = "2"
        Me.RadioButtonDORVANEX212.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label152.Location = New System.Drawing.Point(15, 142)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(160, 23)
        Me.Label152.TabIndex = 229
        Me.Label152.Text = "Building Appearance"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label146
        '
        Me.Label146.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label146.Location = New System.Drawing.Point(15, 249)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(160, 23)
        Me.Label146.TabIndex = 243
        Me.Label146.Text = "Apparatus"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox49
        '
        Me.GroupBox49.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox49.Controls.Add(Me.RadioButtonDORVANEX225)
        Me.GroupBox49.Controls.Add(Me.RadioButtonDORVANEX226)
        Me.GroupBox49.Controls.Add(Me.RadioButtonDORVANEX227)
        Me.GroupBox49.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox49.Location = New System.Drawing.Point(177, 391)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox49.TabIndex = 864
        Me.GroupBox49.TabStop = False
        '
        'RadioButtonDORVANEX225
        '
        Me.RadioButtonDORVANEX225.AutoSize = True
        Me.RadioButtonDORVANEX225.BCGfield = "OUT_OF_STOCK_RATING"
        Me.RadioButtonDORVANEX225.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX225.Name = "RadioButtonDORVANEX225"
        Me.RadioButtonDORVANEX225.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX225.TabIndex = 713
        Me.RadioButtonDORVANEX225.TabStop = True
        Me.RadioButtonDORVANEX225.Tag = "3"
        Me.RadioButtonDORVANEX225.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX226
        '
        Me.RadioButtonDORVANEX226.AutoSize = True
        Me.RadioButtonDORVANEX226.BCGfield = "OUT_OF_STOCK_RATING"
        Me.RadioButtonDORVANEX226.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX226.Name = "RadioButtonDORVANEX226"
        Me.RadioButtonDORVANEX226.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX226.TabIndex = 712
        Me.RadioButtonDORVANEX226.TabStop = True
        Me.RadioButtonDORVANEX226.Tag = "1"
        Me.RadioButtonDORVANEX226.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX227
        '
        Me.RadioButtonDORVANEX227.AutoSize = True
        Me.RadioButtonDORVANEX227.BCGfield = "OUT_OF_STOCK_RATING"
        Me.RadioButtonDORVANEX227.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX227.Name = "RadioButtonDORVANEX227"
        Me.RadioButtonDORVANEX227.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX227.TabIndex = 479
        Me.RadioButtonDORVANEX227.TabStop = True
        Me.RadioButtonDORVANEX227.Tag = "2"
        Me.RadioButtonDORVANEX227.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox45.Controls.Add(Me.RadioButtonDORVANEX213)
    End Sub

End Class
