Partial Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2analyzer))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.TextBox57.TabIndex = 100081
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(22, 223)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(94, 18)
        Me.Label57.TabIndex = 100084
        Me.Label57.Text = "Peatones"
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(23, 81)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(94, 18)
        Me.Label71.TabIndex = 100087
        Me.Label71.Text = "$/M"
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(22, 272)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(94, 18)
        Me.Label58.TabIndex = 100085
        Me.Label58.Text = "Precios"
        Me.txtP3_vol.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtP3_vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP3_vol.Location = New System.Drawing.Point(123, 81)
        Me.txtP3_vol.Name = "txtP3_vol"
        Me.txtP3_vol.Size = New System.Drawing.Size(83, 20)
        Me.txtP3_vol.TabIndex = 100086
        Me.txtP3_vol.Tag = "#P3_VOL"
        Me.txtP3_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(123, 314)
        Me.ComboDORVANEX10.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX10.TabIndex = 100182
        Me.ComboDORVANEX10.Tag = "CST_PROMOTION_RATE"
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(97, 494)
        Me.ComboDORVANEX8.LookUp = "COFFEE"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX8.TabIndex = 100180
        Me.ComboDORVANEX8.Tag = "CST_COFFEE"
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(123, 175)
        Me.ComboDORVANEX9.LookUp = "Evaluacion"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(115, 21)
        Me.ComboDORVANEX9.TabIndex = 100143
        Me.ComboDORVANEX9.Tag = "CST_MERCH_RATE"
        Me.cboPrecios.BackColor = System.Drawing.Color.Orange
        Me.cboPrecios.FormattingEnabled = True
        Me.cboPrecios.Location = New System.Drawing.Point(124, 269)
        Me.cboPrecios.LookUp = "CST_PRICE"
        Me.cboPrecios.Name = "cboPrecios"
        Me.cboPrecios.Size = New System.Drawing.Size(142, 21)
        Me.cboPrecios.TabIndex = 100093
        Me.cboPrecios.Tag = "CST_PRICE_RATE"
        Me.ComboBox16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(123, 58)
        Me.ComboBox16.LookUp = "STORE_TYPE"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(125, 21)
        Me.ComboBox16.TabIndex = 100063
        Me.ComboBox16.Tag = "CST_STORE_TYPE"
        Me.ComboBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(123, 127)
        Me.ComboBox17.LookUp = "SELLING_AREA"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox17.TabIndex = 100064
        Me.ComboBox17.Tag = "CST_SELLING_AREA"
        Me.ComboBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(123, 150)
        Me.ComboBox18.LookUp = "Evaluacion"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox18.TabIndex = 100075
        Me.ComboBox18.Tag = "CST_INSIDE_APPEARANCE"
        Me.ComboBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(171, 246)
        Me.ComboBox19.LookUp = "GONDOLAS_SIZE"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox19.TabIndex = 100082
        Me.ComboBox19.Tag = "CST_GONDOLAS_SIZE"
        Me.ComboBox20.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(123, 223)
        Me.ComboBox20.LookUp = "Pedestrian_RATE"
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(145, 21)
        Me.ComboBox20.TabIndex = 100083
        Me.ComboBox20.Tag = "CST_PED_RATE"
        Me.txtPrice3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice3.Location = New System.Drawing.Point(200, 270)
        Me.txtPrice3.Name = "txtPrice3"
        Me.txtPrice3.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice3.TabIndex = 100096
        Me.txtPrice3.Tag = "#CST_PRICE_3"
        Me.txtPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrice2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice2.Location = New System.Drawing.Point(149, 270)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(49, 20)
        Me.txtPrice2.TabIndex = 100097
        Me.txtPrice2.Tag = "#CST_PRICE_2"
        Me.txtPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrice1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice1.Location = New System.Drawing.Point(97, 269)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(50, 20)
        Me.txtPrice1.TabIndex = 100098
        Me.txtPrice1.Tag = "#CST_PRICE_1"
        Me.txtPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(4, 556)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.RowHeadersWidth = 45
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(775, 104)
        Me.DataGridView1.TabIndex = 428
        Me.ToolStripButton3.BackgroundImage = CType(resources.GetObject("ToolStripButton3.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton3.Text = "Map"
        Me.ToolStripButton3.ToolTipText = "VS Prev Year"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = CType(resources.GetObject("CaptionImage1.Image"), System.Drawing.Image)
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(782, 660)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmGasLatNew2analyzer"
        Me.ShowMaximizeBox = False
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
