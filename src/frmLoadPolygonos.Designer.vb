<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLoadPolygonos
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.cboAreas = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.chbReport4 = New System.Windows.Forms.CheckBox()
        Me.chbReport3 = New System.Windows.Forms.CheckBox()
        Me.but_Load = New System.Windows.Forms.Button()
        Me.but_Edit = New System.Windows.Forms.Button()
        Me.but_Delete = New System.Windows.Forms.Button()
        Me.but_Close = New System.Windows.Forms.Button()
        Me.Update_Bnt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cboAreas
        '
        Me.cboAreas.BackColor = System.Drawing.Color.White
        Me.cboAreas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboAreas.FormattingEnabled = True
        Me.cboAreas.Location = New System.Drawing.Point(43, 50)
        Me.cboAreas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboAreas.Name = "cboAreas"
        Me.cboAreas.Size = New System.Drawing.Size(393, 28)
        Me.cboAreas.TabIndex = 62
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(107, 6)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 21)
        Me.RadioButton2.TabIndex = 66
        Me.RadioButton2.Text = "AREAS"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(24, 6)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(67, 21)
        Me.RadioButton1.TabIndex = 65
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "OUTL"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(196, 6)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(123, 21)
        Me.RadioButton3.TabIndex = 68
        Me.RadioButton3.Text = "SUBMARKETS"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(40, 48)
        Me.CheckedListBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(396, 361)
        Me.CheckedListBox1.TabIndex = 70
        Me.CheckedListBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(56, 494)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 27)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Select All"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(149, 494)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 27)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Unselect All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(336, 6)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 21)
        Me.RadioButton4.TabIndex = 73
        Me.RadioButton4.Text = "DEMOGRAPHICS"
        Me.RadioButton4.UseVisualStyleBackColor = False
        Me.RadioButton4.Visible = False
        '
        'chbReport4
        '
        Me.chbReport4.AutoSize = True
        Me.chbReport4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbReport4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbReport4.ForeColor = System.Drawing.Color.Black
        Me.chbReport4.Location = New System.Drawing.Point(488, 78)
        Me.chbReport4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chbReport4.Name = "chbReport4"
        Me.chbReport4.Size = New System.Drawing.Size(121, 21)
        Me.chbReport4.TabIndex = 75
        Me.chbReport4.Text = "Quad Analisys"
        Me.chbReport4.UseVisualStyleBackColor = False
        '
        'chbReport3
        '
        Me.chbReport3.AutoSize = True
        Me.chbReport3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbReport3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbReport3.ForeColor = System.Drawing.Color.Black
        Me.chbReport3.Location = New System.Drawing.Point(488, 48)
        Me.chbReport3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chbReport3.Name = "chbReport3"
        Me.chbReport3.Size = New System.Drawing.Size(109, 21)
        Me.chbReport3.TabIndex = 74
        Me.chbReport3.Text = "Area Review"
        Me.chbReport3.UseVisualStyleBackColor = False
        '
        'but_Load
        '
        Me.but_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.but_Load.ForeColor = System.Drawing.Color.Black
        Me.but_Load.Location = New System.Drawing.Point(9, 118)
        Me.but_Load.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Load.Name = "but_Load"
        Me.but_Load.Size = New System.Drawing.Size(83, 27)
        Me.but_Load.TabIndex = 63
        Me.but_Load.Text = "Load"
        Me.but_Load.UseVisualStyleBackColor = True
        '
        'but_Edit
        '
        Me.but_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.but_Edit.ForeColor = System.Drawing.Color.Black
        Me.but_Edit.Location = New System.Drawing.Point(105, 118)
        Me.but_Edit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Edit.Name = "but_Edit"
        Me.but_Edit.Size = New System.Drawing.Size(83, 27)
        Me.but_Edit.TabIndex = 69
        Me.but_Edit.Text = "Edit"
        Me.but_Edit.UseVisualStyleBackColor = True
        '
        'but_Delete
        '
        Me.but_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.but_Delete.ForeColor = System.Drawing.Color.Black
        Me.but_Delete.Location = New System.Drawing.Point(219, 118)
        Me.but_Delete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Delete.Name = "but_Delete"
        Me.but_Delete.Size = New System.Drawing.Size(83, 27)
        Me.but_Delete.TabIndex = 67
        Me.but_Delete.Text = "Delete"
        Me.but_Delete.UseVisualStyleBackColor = True
        '
        'but_Close
        '
        Me.but_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.but_Close.ForeColor = System.Drawing.Color.Black
        Me.but_Close.Location = New System.Drawing.Point(460, 118)
        Me.but_Close.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Close.Name = "but_Close"
        Me.but_Close.Size = New System.Drawing.Size(83, 27)
        Me.but_Close.TabIndex = 64
        Me.but_Close.Text = "Close"
        Me.but_Close.UseVisualStyleBackColor = True
        '
        'Update_Bnt
        '
        Me.Update_Bnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Update_Bnt.ForeColor = System.Drawing.Color.Black
        Me.Update_Bnt.Location = New System.Drawing.Point(320, 118)
        Me.Update_Bnt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Update_Bnt.Name = "Update_Bnt"
        Me.Update_Bnt.Size = New System.Drawing.Size(127, 27)
        Me.Update_Bnt.TabIndex = 76
        Me.Update_Bnt.Text = "Update Outl's"
        Me.Update_Bnt.UseVisualStyleBackColor = True
        '
        'frmLoadPolygonos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 231)
        Me.Controls.Add(Me.Update_Bnt)
        Me.Controls.Add(Me.chbReport4)
        Me.Controls.Add(Me.chbReport3)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.but_Edit)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.but_Delete)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.but_Close)
        Me.Controls.Add(Me.but_Load)
        Me.Controls.Add(Me.cboAreas)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmLoadPolygonos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboAreas As ComboBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents chbReport4 As CheckBox
    Friend WithEvents chbReport3 As CheckBox
    Friend WithEvents but_Load As Button
    Friend WithEvents but_Edit As Button
    Friend WithEvents but_Delete As Button
    Friend WithEvents but_Close As Button
    Friend WithEvents Update_Bnt As Button
End Class
