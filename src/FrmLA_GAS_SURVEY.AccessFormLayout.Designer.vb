Partial Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA_GAS_SURVEY))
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
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX18)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX19)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX20)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX21)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(247, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(100, 140)
        Me.GroupBox3.TabIndex = 561
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "#SITE_LOCATION"
        Me.GroupBox3.Text = "Accesos"
        '
        'RadioButtonDORVANEX18
        '
        Me.RadioButtonDORVANEX18.AutoSize = True
        Me.RadioButtonDORVANEX18.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX18.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX18.Location = New System.Drawing.Point(6, 106)
        Me.RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        Me.RadioButtonDORVANEX18.Size = New System.Drawing.Size(95, 22)
        Me.RadioButtonDORVANEX18.TabIndex = 481
        Me.RadioButtonDORVANEX18.TabStop = True
        Me.RadioButtonDORVANEX18.Tag = "3"
        Me.RadioButtonDORVANEX18.Text = "3 accesos"
        Me.RadioButtonDORVANEX18.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX19
        '
        Me.RadioButtonDORVANEX19.AutoSize = True
        Me.RadioButtonDORVANEX19.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX19.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX19.Location = New System.Drawing.Point(6, 77)
        Me.RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        Me.RadioButtonDORVANEX19.Size = New System.Drawing.Size(95, 22)
        Me.RadioButtonDORVANEX19.TabIndex = 480
        Me.RadioButtonDORVANEX19.TabStop = True
        Me.RadioButtonDORVANEX19.Tag = "2"
        Me.RadioButtonDORVANEX19.Text = "2 accesos"
        Me.RadioButtonDORVANEX19.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX20
        '
        Me.RadioButtonDORVANEX20.AutoSize = True
        Me.RadioButtonDORVANEX20.BackColor = System.Drawing.Color.YellowGreen
        Me.RadioButtonDORVANEX20.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX20.Location = New System.Drawing.Point(6, 48)
        Me.RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        Me.RadioButtonDORVANEX20.Size = New System.Drawing.Size(87, 22)
        Me.RadioButtonDORVANEX20.TabIndex = 479
        Me.RadioButtonDORVANEX20.TabStop = True
        Me.RadioButtonDORVANEX20.Tag = "1"
        Me.RadioButtonDORVANEX20.Text = "1 acceso"
        Me.RadioButtonDORVANEX20.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX21
        '
        Me.RadioButtonDORVANEX21.AutoSize = True
        Me.RadioButtonDORVANEX21.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDORVANEX21.Location = New System.Drawing.Point(7, 22)
        Me.RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        Me.RadioButtonDORVANEX21.Size = New System.Drawing.Size(68, 22)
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
        Me.Label117.Location = New System.Drawing.Point(500, 15)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(39, 16)
        Me.Label117.TabIndex = 559
        Me.Label117.Text = "CRE:"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(146, 10)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(73, 18)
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
        Me.cboGASBrand.Size = New System.Drawing.Size(131, 28)
        Me.cboGASBrand.TabIndex = 462
        Me.cboGASBrand.Tag = "%P1_BR_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(235, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 18)
        Me.Label8.TabIndex = 464
        Me.Label8.Text = "Nombre Estación"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 18)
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
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TabControl1.ItemSize = New System.Drawing.Size(80, 32)
        Me.TabControl1.Location = New System.Drawing.Point(5, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(767, 840)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'frmLA_GAS_SURVEY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(795, 882)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLA_GAS_SURVEY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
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
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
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
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
