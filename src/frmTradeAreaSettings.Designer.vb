<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTradeAreaSettings
    Inherits ZALLALIA.frmDORVANEXParent

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudDistancia = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboTransparencia = New System.Windows.Forms.ComboBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.rbMilles = New System.Windows.Forms.RadioButton()
        Me.rbKM = New System.Windows.Forms.RadioButton()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.butColor = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.nudDistancia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Distance"
        '
        'nudDistancia
        '
        Me.nudDistancia.DecimalPlaces = 1
        Me.nudDistancia.Location = New System.Drawing.Point(109, 20)
        Me.nudDistancia.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudDistancia.Name = "nudDistancia"
        Me.nudDistancia.Size = New System.Drawing.Size(78, 20)
        Me.nudDistancia.TabIndex = 1
        Me.nudDistancia.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(69, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Color"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Transparency"
        '
        'cboTransparencia
        '
        Me.cboTransparencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTransparencia.FormattingEnabled = True
        Me.cboTransparencia.Location = New System.Drawing.Point(109, 78)
        Me.cboTransparencia.Name = "cboTransparencia"
        Me.cboTransparencia.Size = New System.Drawing.Size(125, 21)
        Me.cboTransparencia.TabIndex = 8
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(116, 183)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(71, 25)
        Me.btn_Save.TabIndex = 9
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(39, 183)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 25)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "Reset"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'rbMilles
        '
        Me.rbMilles.AutoSize = True
        Me.rbMilles.Checked = True
        Me.rbMilles.Location = New System.Drawing.Point(243, 12)
        Me.rbMilles.Name = "rbMilles"
        Me.rbMilles.Size = New System.Drawing.Size(51, 17)
        Me.rbMilles.TabIndex = 12
        Me.rbMilles.TabStop = True
        Me.rbMilles.Text = "Milles"
        Me.rbMilles.UseVisualStyleBackColor = True
        '
        'rbKM
        '
        Me.rbKM.AutoSize = True
        Me.rbKM.Location = New System.Drawing.Point(243, 31)
        Me.rbKM.Name = "rbKM"
        Me.rbKM.Size = New System.Drawing.Size(41, 17)
        Me.rbKM.TabIndex = 13
        Me.rbKM.Text = "KM"
        Me.rbKM.UseVisualStyleBackColor = True
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.Location = New System.Drawing.Point(107, 107)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(125, 21)
        Me.cboSource.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Method"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(193, 183)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 23)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Summary Fields"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'butColor
        '
        Me.butColor.BackColor = System.Drawing.Color.LightGray
        Me.butColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butColor.ForeColor = System.Drawing.Color.Black
        Me.butColor.Location = New System.Drawing.Point(109, 47)
        Me.butColor.Name = "butColor"
        Me.butColor.Size = New System.Drawing.Size(77, 22)
        Me.butColor.TabIndex = 102
        Me.butColor.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(109, 143)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(167, 27)
        Me.Panel1.TabIndex = 105
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(104, 5)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox2.TabIndex = 106
        Me.CheckBox2.Text = "Review"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox1.TabIndex = 105
        Me.CheckBox1.Text = "Summary"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 106
        Me.Label4.Text = "Reports"
        '
        'frmTradeAreaSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 218)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.butColor)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbKM)
        Me.Controls.Add(Me.rbMilles)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.cboTransparencia)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudDistancia)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmTradeAreaSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Trade Area Settings"
        CType(Me.nudDistancia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents nudDistancia As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cboTransparencia As ComboBox
    Friend WithEvents btn_Save As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents rbMilles As RadioButton
    Friend WithEvents rbKM As RadioButton
    Friend WithEvents cboSource As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents butColor As Button
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label4 As Label
End Class
