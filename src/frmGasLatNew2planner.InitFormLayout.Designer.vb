Partial Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2planner))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox99.BackColor = System.Drawing.Color.Tomato
        Me.TextBox99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.Location = New System.Drawing.Point(585, 359)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(36, 20)
        Me.TextBox99.TabIndex = 100123
        Me.TextBox99.Tag = "#P4_PM_OVRD"
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox92.BackColor = System.Drawing.Color.DimGray
        Me.TextBox92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox92.Location = New System.Drawing.Point(711, 335)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(36, 20)
        Me.TextBox92.TabIndex = 100122
        Me.TextBox92.Tag = "#P3_O_OVRD"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOverrideAreaScore3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideAreaScore3.Location = New System.Drawing.Point(669, 335)
        Me.txtOverrideAreaScore3.Name = "txtOverrideAreaScore3"
        Me.txtOverrideAreaScore3.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore3.TabIndex = 100121
        Me.txtOverrideAreaScore3.Tag = "#P3_A_OVRD"
        Me.txtOverrideAreaScore3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox94.BackColor = System.Drawing.Color.Tomato
        Me.TextBox94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.Location = New System.Drawing.Point(627, 335)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(36, 20)
        Me.TextBox94.TabIndex = 100120
        Me.TextBox94.Tag = "#P3_GM_OVRD"
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox95.BackColor = System.Drawing.Color.Tomato
        Me.TextBox95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.Location = New System.Drawing.Point(585, 335)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 100119
        Me.TextBox95.Tag = "#P3_PM_OVRD"
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox84.BackColor = System.Drawing.Color.DimGray
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox84.Location = New System.Drawing.Point(711, 311)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(36, 20)
        Me.TextBox84.TabIndex = 100118
        Me.TextBox84.Tag = "#P2_O_OVRD"
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOverrideAreaScore2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideAreaScore2.Location = New System.Drawing.Point(669, 311)
        Me.txtOverrideAreaScore2.Name = "txtOverrideAreaScore2"
        Me.txtOverrideAreaScore2.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore2.TabIndex = 100117
        Me.txtOverrideAreaScore2.Tag = "#P2_A_OVRD"
        Me.txtOverrideAreaScore2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox89.BackColor = System.Drawing.Color.Tomato
        Me.TextBox89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox89.Location = New System.Drawing.Point(627, 312)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(36, 20)
        Me.TextBox89.TabIndex = 100116
        Me.TextBox89.Tag = "#P2_GM_OVRD"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox91.BackColor = System.Drawing.Color.Tomato
        Me.TextBox91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.Location = New System.Drawing.Point(585, 311)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(36, 20)
        Me.TextBox91.TabIndex = 100115
        Me.TextBox91.Tag = "#P2_PM_OVRD"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(715, 271)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(37, 18)
        Me.Label110.TabIndex = 100114
        Me.Label110.Text = "Oper."
        Me.TextBox80.BackColor = System.Drawing.Color.DimGray
        Me.TextBox80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.ForeColor = System.Drawing.SystemColors.Window
        Me.TextBox80.Location = New System.Drawing.Point(711, 287)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(36, 20)
        Me.TextBox80.TabIndex = 100113
        Me.TextBox80.Tag = "#P1_O_OVRD"
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label109.ForeColor = System.Drawing.Color.Black
        Me.Label109.Location = New System.Drawing.Point(670, 271)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(39, 18)
        Me.Label109.TabIndex = 100112
        Me.Label109.Text = "Area"
        Me.txtOverrideAreaScore1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtOverrideAreaScore1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideAreaScore1.Location = New System.Drawing.Point(669, 287)
        Me.txtOverrideAreaScore1.Name = "txtOverrideAreaScore1"
        Me.txtOverrideAreaScore1.Size = New System.Drawing.Size(36, 20)
        Me.txtOverrideAreaScore1.TabIndex = 100111
        Me.txtOverrideAreaScore1.Tag = "#P1_A_OVRD"
        Me.txtOverrideAreaScore1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(630, 271)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(38, 18)
        Me.Label108.TabIndex = 100110
        Me.Label108.Text = "G. M."
        Me.TextBox74.BackColor = System.Drawing.Color.Tomato
        Me.TextBox74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox74.Location = New System.Drawing.Point(627, 287)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(36, 20)
        Me.TextBox74.TabIndex = 100109
        Me.TextBox74.Tag = "#P1_GM_OVRD"
        Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(589, 271)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(35, 13)
        Me.Label95.TabIndex = 100108
        Me.Label95.Text = "P. M."
        Me.TextBox1.BackColor = System.Drawing.Color.Tomato
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(585, 287)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(36, 20)
        Me.TextBox1.TabIndex = 100107
        Me.TextBox1.Tag = "#P1_PM_OVRD"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(511, 250)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(234, 18)
        Me.Label93.TabIndex = 100106
        Me.Label93.Text = "Variable Overrides"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(621, 486)
        Me.ComboDORVANEX4.LookUp = "CI_CURVE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(93, 21)
        Me.ComboDORVANEX4.TabIndex = 100135
        Me.ComboDORVANEX4.Tag = "P4_CI_CURVE"
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(621, 464)
        Me.ComboDORVANEX3.LookUp = "CI_CURVE"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(93, 21)
        Me.ComboDORVANEX3.TabIndex = 100134
        Me.ComboDORVANEX3.Tag = "P3_CI_CURVE"
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(621, 442)
        Me.ComboDORVANEX2.LookUp = "CI_CURVE"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(93, 21)
        Me.ComboDORVANEX2.TabIndex = 100133
        Me.ComboDORVANEX2.Tag = "P2_CI_CURVE"
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(621, 420)
        Me.ComboDORVANEX1.LookUp = "CI_CURVE"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(93, 21)
        Me.ComboDORVANEX1.TabIndex = 100132
        Me.ComboDORVANEX1.Tag = "P1_CI_CURVE"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(8, 580)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(775, 79)
        Me.DataGridView1.TabIndex = 428
        '
        'frmGasLatNew2planner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(782, 660)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmGasLatNew2planner"
        Me.ShowMaximizeBox = False
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
