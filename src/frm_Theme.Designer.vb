<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Theme
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.lbldesc0 = New System.Windows.Forms.Label()
        Me.lblRange0 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMaxRango5 = New System.Windows.Forms.TextBox()
        Me.txtMinRango5 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMaxRango4 = New System.Windows.Forms.TextBox()
        Me.txtMinRango4 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMaxRango3 = New System.Windows.Forms.TextBox()
        Me.txtMinRango3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMaxRango2 = New System.Windows.Forms.TextBox()
        Me.txtMinRango2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMaxRango1 = New System.Windows.Forms.TextBox()
        Me.txtMinRango1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblRange5 = New System.Windows.Forms.Label()
        Me.lblRange4 = New System.Windows.Forms.Label()
        Me.lblRange3 = New System.Windows.Forms.Label()
        Me.lblRange2 = New System.Windows.Forms.Label()
        Me.lblRange1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ckbx_IncludeZeros = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lbldesc0
        '
        Me.lbldesc0.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbldesc0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbldesc0.ForeColor = System.Drawing.Color.Black
        Me.lbldesc0.Location = New System.Drawing.Point(9, 179)
        Me.lbldesc0.Name = "lbldesc0"
        Me.lbldesc0.Size = New System.Drawing.Size(65, 23)
        Me.lbldesc0.TabIndex = 60
        Me.lbldesc0.Text = " Nothing"
        Me.lbldesc0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange0
        '
        Me.lblRange0.BackColor = System.Drawing.Color.Black
        Me.lblRange0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange0.ForeColor = System.Drawing.Color.White
        Me.lblRange0.Location = New System.Drawing.Point(95, 183)
        Me.lblRange0.Name = "lblRange0"
        Me.lblRange0.Size = New System.Drawing.Size(83, 15)
        Me.lblRange0.TabIndex = 59
        Me.lblRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(184, 154)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "<="
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(80, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "<"
        '
        'txtMaxRango5
        '
        Me.txtMaxRango5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMaxRango5.Location = New System.Drawing.Point(209, 150)
        Me.txtMaxRango5.Name = "txtMaxRango5"
        Me.txtMaxRango5.Size = New System.Drawing.Size(65, 23)
        Me.txtMaxRango5.TabIndex = 56
        '
        'txtMinRango5
        '
        Me.txtMinRango5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMinRango5.Location = New System.Drawing.Point(9, 150)
        Me.txtMinRango5.Name = "txtMinRango5"
        Me.txtMinRango5.Size = New System.Drawing.Size(65, 23)
        Me.txtMinRango5.TabIndex = 55
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(184, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 13)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "<="
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(80, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "<"
        '
        'txtMaxRango4
        '
        Me.txtMaxRango4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMaxRango4.Location = New System.Drawing.Point(209, 123)
        Me.txtMaxRango4.Name = "txtMaxRango4"
        Me.txtMaxRango4.Size = New System.Drawing.Size(65, 23)
        Me.txtMaxRango4.TabIndex = 52
        '
        'txtMinRango4
        '
        Me.txtMinRango4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMinRango4.Location = New System.Drawing.Point(9, 123)
        Me.txtMinRango4.Name = "txtMinRango4"
        Me.txtMinRango4.Size = New System.Drawing.Size(65, 23)
        Me.txtMinRango4.TabIndex = 51
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(184, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "<="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(80, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "<"
        '
        'txtMaxRango3
        '
        Me.txtMaxRango3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMaxRango3.Location = New System.Drawing.Point(209, 95)
        Me.txtMaxRango3.Name = "txtMaxRango3"
        Me.txtMaxRango3.Size = New System.Drawing.Size(65, 23)
        Me.txtMaxRango3.TabIndex = 48
        '
        'txtMinRango3
        '
        Me.txtMinRango3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMinRango3.Location = New System.Drawing.Point(9, 95)
        Me.txtMinRango3.Name = "txtMinRango3"
        Me.txtMinRango3.Size = New System.Drawing.Size(65, 23)
        Me.txtMinRango3.TabIndex = 47
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(184, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "<="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(80, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "<"
        '
        'txtMaxRango2
        '
        Me.txtMaxRango2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMaxRango2.Location = New System.Drawing.Point(209, 67)
        Me.txtMaxRango2.Name = "txtMaxRango2"
        Me.txtMaxRango2.Size = New System.Drawing.Size(65, 23)
        Me.txtMaxRango2.TabIndex = 44
        '
        'txtMinRango2
        '
        Me.txtMinRango2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMinRango2.Location = New System.Drawing.Point(9, 67)
        Me.txtMinRango2.Name = "txtMinRango2"
        Me.txtMinRango2.Size = New System.Drawing.Size(65, 23)
        Me.txtMinRango2.TabIndex = 43
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(184, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "<="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(80, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "<"
        '
        'txtMaxRango1
        '
        Me.txtMaxRango1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMaxRango1.Location = New System.Drawing.Point(209, 41)
        Me.txtMaxRango1.Name = "txtMaxRango1"
        Me.txtMaxRango1.Size = New System.Drawing.Size(65, 23)
        Me.txtMaxRango1.TabIndex = 40
        '
        'txtMinRango1
        '
        Me.txtMinRango1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtMinRango1.Location = New System.Drawing.Point(9, 41)
        Me.txtMinRango1.Name = "txtMinRango1"
        Me.txtMinRango1.Size = New System.Drawing.Size(65, 23)
        Me.txtMinRango1.TabIndex = 39
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(7, 211)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblRange5
        '
        Me.lblRange5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRange5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange5.ForeColor = System.Drawing.Color.White
        Me.lblRange5.Location = New System.Drawing.Point(95, 154)
        Me.lblRange5.Name = "lblRange5"
        Me.lblRange5.Size = New System.Drawing.Size(83, 15)
        Me.lblRange5.TabIndex = 37
        Me.lblRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange4
        '
        Me.lblRange4.BackColor = System.Drawing.Color.Lime
        Me.lblRange4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange4.ForeColor = System.Drawing.Color.Black
        Me.lblRange4.Location = New System.Drawing.Point(95, 126)
        Me.lblRange4.Name = "lblRange4"
        Me.lblRange4.Size = New System.Drawing.Size(83, 15)
        Me.lblRange4.TabIndex = 36
        Me.lblRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange3
        '
        Me.lblRange3.BackColor = System.Drawing.Color.Yellow
        Me.lblRange3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange3.Location = New System.Drawing.Point(95, 98)
        Me.lblRange3.Name = "lblRange3"
        Me.lblRange3.Size = New System.Drawing.Size(83, 15)
        Me.lblRange3.TabIndex = 35
        Me.lblRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange2
        '
        Me.lblRange2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRange2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange2.Location = New System.Drawing.Point(95, 70)
        Me.lblRange2.Name = "lblRange2"
        Me.lblRange2.Size = New System.Drawing.Size(83, 15)
        Me.lblRange2.TabIndex = 34
        Me.lblRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange1
        '
        Me.lblRange1.BackColor = System.Drawing.Color.Red
        Me.lblRange1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRange1.Location = New System.Drawing.Point(95, 44)
        Me.lblRange1.Name = "lblRange1"
        Me.lblRange1.Size = New System.Drawing.Size(83, 15)
        Me.lblRange1.TabIndex = 33
        Me.lblRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(9, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(172, 21)
        Me.ComboBox1.TabIndex = 61
        '
        'ckbx_IncludeZeros
        '
        Me.ckbx_IncludeZeros.AutoSize = True
        Me.ckbx_IncludeZeros.Checked = True
        Me.ckbx_IncludeZeros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbx_IncludeZeros.Location = New System.Drawing.Point(98, 217)
        Me.ckbx_IncludeZeros.Name = "ckbx_IncludeZeros"
        Me.ckbx_IncludeZeros.Size = New System.Drawing.Size(119, 17)
        Me.ckbx_IncludeZeros.TabIndex = 62
        Me.ckbx_IncludeZeros.Text = "Include Zeros/Nulls"
        Me.ckbx_IncludeZeros.UseVisualStyleBackColor = True
        '
        'frm_Theme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(297, 252)
        Me.Controls.Add(Me.ckbx_IncludeZeros)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.lbldesc0)
        Me.Controls.Add(Me.lblRange0)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtMaxRango5)
        Me.Controls.Add(Me.txtMinRango5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtMaxRango4)
        Me.Controls.Add(Me.txtMinRango4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtMaxRango3)
        Me.Controls.Add(Me.txtMinRango3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMaxRango2)
        Me.Controls.Add(Me.txtMinRango2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMaxRango1)
        Me.Controls.Add(Me.txtMinRango1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblRange5)
        Me.Controls.Add(Me.lblRange4)
        Me.Controls.Add(Me.lblRange3)
        Me.Controls.Add(Me.lblRange2)
        Me.Controls.Add(Me.lblRange1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frm_Theme"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbldesc0 As Label
    Friend WithEvents lblRange0 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtMaxRango5 As TextBox
    Friend WithEvents txtMinRango5 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtMaxRango4 As TextBox
    Friend WithEvents txtMinRango4 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txtMaxRango3 As TextBox
    Friend WithEvents txtMinRango3 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtMaxRango2 As TextBox
    Friend WithEvents txtMinRango2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMaxRango1 As TextBox
    Friend WithEvents txtMinRango1 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents lblRange5 As Label
    Friend WithEvents lblRange4 As Label
    Friend WithEvents lblRange3 As Label
    Friend WithEvents lblRange2 As Label
    Friend WithEvents lblRange1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ckbx_IncludeZeros As CheckBox
End Class
