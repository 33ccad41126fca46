Partial Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJP_Survey))
        Me.GroupBox45.Controls.Add(Me.RadioButtonDORVANEX214)
        Me.GroupBox45.Controls.Add(Me.RadioButtonDORVANEX215)
        Me.GroupBox45.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox45.Location = New System.Drawing.Point(177, 236)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox45.TabIndex = 860
        Me.GroupBox45.TabStop = False
        '
        'RadioButtonDORVANEX213
        '
        Me.RadioButtonDORVANEX213.AutoSize = True
        Me.RadioButtonDORVANEX213.BCGfield = "APPARATUS_UTENSIL_RATE"
        Me.RadioButtonDORVANEX213.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX213.Name = "RadioButtonDORVANEX213"
        Me.RadioButtonDORVANEX213.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX213.TabIndex = 713
        Me.RadioButtonDORVANEX213.TabStop = True
        Me.RadioButtonDORVANEX213.Tag = "3"
        Me.RadioButtonDORVANEX213.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX214
        '
        Me.RadioButtonDORVANEX214.AutoSize = True
        Me.RadioButtonDORVANEX214.BCGfield = "APPARATUS_UTENSIL_RATE"
        Me.RadioButtonDORVANEX214.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX214.Name = "RadioButtonDORVANEX214"
        Me.RadioButtonDORVANEX214.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX214.TabIndex = 712
        Me.RadioButtonDORVANEX214.TabStop = True
        Me.RadioButtonDORVANEX214.Tag = "1"
        Me.RadioButtonDORVANEX214.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX215
        '
        Me.RadioButtonDORVANEX215.AutoSize = True
        Me.RadioButtonDORVANEX215.BCGfield = "APPARATUS_UTENSIL_RATE"
        Me.RadioButtonDORVANEX215.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX215.Name = "RadioButtonDORVANEX215"
        Me.RadioButtonDORVANEX215.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX215.TabIndex = 479
        Me.RadioButtonDORVANEX215.TabStop = True
        Me.RadioButtonDORVANEX215.Tag = "2"
        Me.RadioButtonDORVANEX215.UseVisualStyleBackColor = True
        '
        'Label150
        '
        Me.Label150.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label150.Location = New System.Drawing.Point(15, 286)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(160, 23)
        Me.Label150.TabIndex = 241
        Me.Label150.Text = "Clerk Service Rating"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label154
        '
        Me.Label154.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label154.Location = New System.Drawing.Point(15, 103)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(160, 23)
        Me.Label154.TabIndex = 228
        Me.Label154.Text = "Visibility"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox48
        '
        Me.GroupBox48.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox48.Controls.Add(Me.RadioButtonDORVANEX222)
        Me.GroupBox48.Controls.Add(Me.RadioButtonDORVANEX223)
        Me.GroupBox48.Controls.Add(Me.RadioButtonDORVANEX224)
        Me.GroupBox48.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox48.Location = New System.Drawing.Point(176, 352)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox48.TabIndex = 863
        Me.GroupBox48.TabStop = False
        '
        'RadioButtonDORVANEX222
        '
        Me.RadioButtonDORVANEX222.AutoSize = True
        Me.RadioButtonDORVANEX222.BCGfield = "NEATNESS_OF_ITEM_DISPLAY_RATE"
        Me.RadioButtonDORVANEX222.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX222.Name = "RadioButtonDORVANEX222"
        Me.RadioButtonDORVANEX222.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX222.TabIndex = 713
        Me.RadioButtonDORVANEX222.TabStop = True
        Me.RadioButtonDORVANEX222.Tag = "3"
        Me.RadioButtonDORVANEX222.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX223
        '
        Me.RadioButtonDORVANEX223.AutoSize = True
        Me.RadioButtonDORVANEX223.BCGfield = "NEATNESS_OF_ITEM_DISPLAY_RATE"
        Me.RadioButtonDORVANEX223.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX223.Name = "RadioButtonDORVANEX223"
        Me.RadioButtonDORVANEX223.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX223.TabIndex = 712
        Me.RadioButtonDORVANEX223.TabStop = True
        Me.RadioButtonDORVANEX223.Tag = "1"
        Me.RadioButtonDORVANEX223.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX224
        '
        Me.RadioButtonDORVANEX224.AutoSize = True
        Me.RadioButtonDORVANEX224.BCGfield = "NEATNESS_OF_ITEM_DISPLAY_RATE"
        Me.RadioButtonDORVANEX224.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX224.Name = "RadioButtonDORVANEX224"
        Me.RadioButtonDORVANEX224.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX224.TabIndex = 479
        Me.RadioButtonDORVANEX224.TabStop = True
        Me.RadioButtonDORVANEX224.Tag = "2"
        Me.RadioButtonDORVANEX224.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox46.Controls.Add(Me.RadioButtonDORVANEX216)
        Me.GroupBox46.Controls.Add(Me.RadioButtonDORVANEX217)
        Me.GroupBox46.Controls.Add(Me.RadioButtonDORVANEX218)
        Me.GroupBox46.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox46.Location = New System.Drawing.Point(176, 274)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox46.TabIndex = 860
        Me.GroupBox46.TabStop = False
        '
        'RadioButtonDORVANEX216
        '
        Me.RadioButtonDORVANEX216.AutoSize = True
        Me.RadioButtonDORVANEX216.BCGfield = "CLERK_SERVICE_RATE"
        Me.RadioButtonDORVANEX216.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX216.Name = "RadioButtonDORVANEX216"
        Me.RadioButtonDORVANEX216.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX216.TabIndex = 713
        Me.RadioButtonDORVANEX216.TabStop = True
        Me.RadioButtonDORVANEX216.Tag = "3"
        Me.RadioButtonDORVANEX216.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX217
        '
        Me.RadioButtonDORVANEX217.AutoSize = True
        Me.RadioButtonDORVANEX217.BCGfield = "CLERK_SERVICE_RATE"
        Me.RadioButtonDORVANEX217.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX217.Name = "RadioButtonDORVANEX217"
        Me.RadioButtonDORVANEX217.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX217.TabIndex = 712
        Me.RadioButtonDORVANEX217.TabStop = True
        Me.RadioButtonDORVANEX217.Tag = "1"
        Me.RadioButtonDORVANEX217.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX218
        '
        Me.RadioButtonDORVANEX218.AutoSize = True
        Me.RadioButtonDORVANEX218.BCGfield = "CLERK_SERVICE_RATE"
        Me.RadioButtonDORVANEX218.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX218.Name = "RadioButtonDORVANEX218"
        Me.RadioButtonDORVANEX218.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX218.TabIndex = 479
        Me.RadioButtonDORVANEX218.TabStop = True
        Me.RadioButtonDORVANEX218.Tag = "2"
        Me.RadioButtonDORVANEX218.UseVisualStyleBackColor = True
        '
        'Label153
        '
        Me.Label153.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label153.Location = New System.Drawing.Point(15, 210)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(160, 23)
        Me.Label153.TabIndex = 230
        Me.Label153.Text = "Store Cleannes"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label149
        '
        Me.Label149.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label149.Location = New System.Drawing.Point(15, 363)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(160, 23)
        Me.Label149.TabIndex = 244
        Me.Label149.Text = "Neatness of Item"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox47
        '
        Me.GroupBox47.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox47.Controls.Add(Me.RadioButtonDORVANEX219)
        Me.GroupBox47.Controls.Add(Me.RadioButtonDORVANEX220)
        Me.GroupBox47.Controls.Add(Me.RadioButtonDORVANEX221)
        Me.GroupBox47.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox47.Location = New System.Drawing.Point(177, 313)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(374, 39)
        Me.GroupBox47.TabIndex = 860
        Me.GroupBox47.TabStop = False
        '
        'RadioButtonDORVANEX219
        '
        Me.RadioButtonDORVANEX219.AutoSize = True
        Me.RadioButtonDORVANEX219.BCGfield = "PRICE_CARD_DISPLAY_RATE"
        Me.RadioButtonDORVANEX219.Location = New System.Drawing.Point(303, 18)
        Me.RadioButtonDORVANEX219.Name = "RadioButtonDORVANEX219"
        Me.RadioButtonDORVANEX219.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX219.TabIndex = 713
        Me.RadioButtonDORVANEX219.TabStop = True
        Me.RadioButtonDORVANEX219.Tag = "3"
        Me.RadioButtonDORVANEX219.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX220
        '
        Me.RadioButtonDORVANEX220.AutoSize = True
        Me.RadioButtonDORVANEX220.BCGfield = "PRICE_CARD_DISPLAY_RATE"
        Me.RadioButtonDORVANEX220.Location = New System.Drawing.Point(53, 19)
        Me.RadioButtonDORVANEX220.Name = "RadioButtonDORVANEX220"
        Me.RadioButtonDORVANEX220.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX220.TabIndex = 712
        Me.RadioButtonDORVANEX220.TabStop = True
        Me.RadioButtonDORVANEX220.Tag = "1"
        Me.RadioButtonDORVANEX220.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX221
        '
        Me.RadioButtonDORVANEX221.AutoSize = True
        Me.RadioButtonDORVANEX221.BCGfield = "PRICE_CARD_DISPLAY_RATE"
        Me.RadioButtonDORVANEX221.Location = New System.Drawing.Point(176, 18)
        Me.RadioButtonDORVANEX221.Name = "RadioButtonDORVANEX221"
        Me.RadioButtonDORVANEX221.Size = New System.Drawing.Size(14, 13)
        Me.RadioButtonDORVANEX221.TabIndex = 479
        Me.RadioButtonDORVANEX221.TabStop = True
        Me.RadioButtonDORVANEX221.Tag = "2"
        Me.RadioButtonDORVANEX221.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(185, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 26)
        Me.Button1.TabIndex = 643
        Me.Button1.Text = "Search"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(741, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 644
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(799, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(76, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 641
        Me.PictureBox2.TabStop = False
        '
        'txtFindOUTL
        '
        Me.txtFindOUTL.BackColor = System.Drawing.Color.White
        Me.txtFindOUTL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOUTL.Location = New System.Drawing.Point(131, 4)
        Me.txtFindOUTL.Minimo = 0
        Me.txtFindOUTL.Modificado = False
        Me.txtFindOUTL.Name = "txtFindOUTL"
        Me.txtFindOUTL.Numerico_EsNumerico = True
        Me.txtFindOUTL.Numerico_NumeroDecimales = 0
        Me.txtFindOUTL.Numerico_SeparadorMiles = False
        Me.txtFindOUTL.Obligatorio = False
        Me.txtFindOUTL.Size = New System.Drawing.Size(50, 26)
        Me.txtFindOUTL.TabIndex = 642
        Me.txtFindOUTL.Tag = ""
        Me.txtFindOUTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFindOUTL.ValorMaximo = 0R
        Me.txtFindOUTL.ValorMinimo = 0R
        Me.txtFindOUTL.Visible = False
        '
        'txtTodoCorrecto
        '
        Me.txtTodoCorrecto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTodoCorrecto.Location = New System.Drawing.Point(215, 4)
        Me.txtTodoCorrecto.Minimo = 0
        Me.txtTodoCorrecto.Modificado = False
        Me.txtTodoCorrecto.Name = "txtTodoCorrecto"
        Me.txtTodoCorrecto.Numerico_EsNumerico = True
        Me.txtTodoCorrecto.Numerico_NumeroDecimales = 0
        Me.txtTodoCorrecto.Numerico_SeparadorMiles = False
        Me.txtTodoCorrecto.Obligatorio = False
        Me.txtTodoCorrecto.Size = New System.Drawing.Size(19, 20)
        Me.txtTodoCorrecto.TabIndex = 644
        Me.txtTodoCorrecto.Tag = ""
        Me.txtTodoCorrecto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTodoCorrecto.ValorMaximo = 0.0R
        Me.txtTodoCorrecto.ValorMinimo = 0.0R
        '
        'frmJP_Survey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(879, 611)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtFindOUTL)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.Form_Header)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtTodoCorrecto)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmJP_Survey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
