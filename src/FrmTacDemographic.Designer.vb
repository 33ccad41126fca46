<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTacDemographic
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTacDemographic))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAUTO_CNT = New System.Windows.Forms.TextBox()
        Me.txtPOPULATION_CNT = New System.Windows.Forms.TextBox()
        Me.txtHSEHLD_CNT = New System.Windows.Forms.TextBox()
        Me.Update_btn = New System.Windows.Forms.Button()
        Me.txtDMD_TXT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Delete_Btn = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMED_HH_INC_AMT = New System.Windows.Forms.TextBox()
        Me.txtMuni = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDepto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn_create = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cbo_DMD_ID = New ZALLALIA.ComboDORVANEX()
        Me.ComboDORVANEX1 = New ZALLALIA.ComboDORVANEX()
        Me.txt_lat = New System.Windows.Forms.TextBox()
        Me.txt_lon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Tac_Description = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(289, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "AUTOS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "POPULATION"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(53, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "HOUSE HOLDS"
        '
        'txtAUTO_CNT
        '
        Me.txtAUTO_CNT.Location = New System.Drawing.Point(339, 201)
        Me.txtAUTO_CNT.Name = "txtAUTO_CNT"
        Me.txtAUTO_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtAUTO_CNT.TabIndex = 7
        '
        'txtPOPULATION_CNT
        '
        Me.txtPOPULATION_CNT.Location = New System.Drawing.Point(138, 202)
        Me.txtPOPULATION_CNT.Name = "txtPOPULATION_CNT"
        Me.txtPOPULATION_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtPOPULATION_CNT.TabIndex = 5
        '
        'txtHSEHLD_CNT
        '
        Me.txtHSEHLD_CNT.Location = New System.Drawing.Point(139, 174)
        Me.txtHSEHLD_CNT.Name = "txtHSEHLD_CNT"
        Me.txtHSEHLD_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtHSEHLD_CNT.TabIndex = 4
        '
        'Update_btn
        '
        Me.Update_btn.Location = New System.Drawing.Point(182, 280)
        Me.Update_btn.Name = "Update_btn"
        Me.Update_btn.Size = New System.Drawing.Size(75, 23)
        Me.Update_btn.TabIndex = 12
        Me.Update_btn.Text = "Update"
        Me.Update_btn.UseVisualStyleBackColor = True
        '
        'txtDMD_TXT
        '
        Me.txtDMD_TXT.Location = New System.Drawing.Point(138, 144)
        Me.txtDMD_TXT.Name = "txtDMD_TXT"
        Me.txtDMD_TXT.Size = New System.Drawing.Size(281, 20)
        Me.txtDMD_TXT.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(43, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Growth Description"
        '
        'Delete_Btn
        '
        Me.Delete_Btn.Location = New System.Drawing.Point(263, 280)
        Me.Delete_Btn.Name = "Delete_Btn"
        Me.Delete_Btn.Size = New System.Drawing.Size(75, 23)
        Me.Delete_Btn.TabIndex = 68
        Me.Delete_Btn.Text = "Delete"
        Me.Delete_Btn.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(239, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "MED HH INCOME"
        '
        'txtMED_HH_INC_AMT
        '
        Me.txtMED_HH_INC_AMT.Location = New System.Drawing.Point(339, 174)
        Me.txtMED_HH_INC_AMT.Name = "txtMED_HH_INC_AMT"
        Me.txtMED_HH_INC_AMT.Size = New System.Drawing.Size(80, 20)
        Me.txtMED_HH_INC_AMT.TabIndex = 6
        '
        'txtMuni
        '
        Me.txtMuni.Location = New System.Drawing.Point(138, 118)
        Me.txtMuni.Name = "txtMuni"
        Me.txtMuni.Size = New System.Drawing.Size(281, 20)
        Me.txtMuni.TabIndex = 73
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Municipio"
        '
        'txtDepto
        '
        Me.txtDepto.Location = New System.Drawing.Point(138, 92)
        Me.txtDepto.Name = "txtDepto"
        Me.txtDepto.Size = New System.Drawing.Size(281, 20)
        Me.txtDepto.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Departamento"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(79, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "DMD ID"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(100, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "Type"
        '
        'btn_create
        '
        Me.btn_create.Location = New System.Drawing.Point(344, 280)
        Me.btn_create.Name = "btn_create"
        Me.btn_create.Size = New System.Drawing.Size(75, 23)
        Me.btn_create.TabIndex = 95
        Me.btn_create.Text = "Create"
        Me.btn_create.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.RichTextBox1.Location = New System.Drawing.Point(-1, 330)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(465, 122)
        Me.RichTextBox1.TabIndex = 97
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'cbo_DMD_ID
        '
        Me.cbo_DMD_ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DMD_ID.FormattingEnabled = True
        Me.cbo_DMD_ID.Location = New System.Drawing.Point(138, 38)
        Me.cbo_DMD_ID.LookUp = ""
        Me.cbo_DMD_ID.Name = "cbo_DMD_ID"
        Me.cbo_DMD_ID.Size = New System.Drawing.Size(159, 21)
        Me.cbo_DMD_ID.TabIndex = 96
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(138, 65)
        Me.ComboDORVANEX1.LookUp = ""
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(200, 21)
        Me.ComboDORVANEX1.TabIndex = 92
        '
        'txt_lat
        '
        Me.txt_lat.Location = New System.Drawing.Point(138, 231)
        Me.txt_lat.Name = "txt_lat"
        Me.txt_lat.Size = New System.Drawing.Size(80, 20)
        Me.txt_lat.TabIndex = 98
        '
        'txt_lon
        '
        Me.txt_lon.Location = New System.Drawing.Point(339, 230)
        Me.txt_lon.Name = "txt_lon"
        Me.txt_lon.Size = New System.Drawing.Size(80, 20)
        Me.txt_lon.TabIndex = 99
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "LATITUDE"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(268, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "LONGITUDE"
        '
        'txt_Tac_Description
        '
        Me.txt_Tac_Description.Location = New System.Drawing.Point(16, 12)
        Me.txt_Tac_Description.Name = "txt_Tac_Description"
        Me.txt_Tac_Description.Size = New System.Drawing.Size(427, 20)
        Me.txt_Tac_Description.TabIndex = 102
        '
        'FrmTacDemographic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = CType(resources.GetObject("CaptionImage1.Image"), System.Drawing.Image)
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(468, 459)
        Me.Controls.Add(Me.txt_Tac_Description)
        Me.Controls.Add(Me.txt_lat)
        Me.Controls.Add(Me.txt_lon)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cbo_DMD_ID)
        Me.Controls.Add(Me.btn_create)
        Me.Controls.Add(Me.ComboDORVANEX1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDepto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMuni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMED_HH_INC_AMT)
        Me.Controls.Add(Me.Delete_Btn)
        Me.Controls.Add(Me.txtDMD_TXT)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Update_btn)
        Me.Controls.Add(Me.txtHSEHLD_CNT)
        Me.Controls.Add(Me.txtPOPULATION_CNT)
        Me.Controls.Add(Me.txtAUTO_CNT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "FrmTacDemographic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Growth Areas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtPOPULATION_CNT As TextBox
    Friend WithEvents txtHSEHLD_CNT As TextBox
    Friend WithEvents Update_btn As Button
    Friend WithEvents txtDMD_TXT As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Delete_Btn As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents txtMED_HH_INC_AMT As TextBox
    Private WithEvents txtAUTO_CNT As TextBox
    Friend WithEvents txtMuni As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDepto As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboDORVANEX1 As ComboDORVANEX
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents btn_create As Button
    Friend WithEvents cbo_DMD_ID As ComboDORVANEX
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents txt_lat As TextBox
    Private WithEvents txt_lon As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_Tac_Description As TextBox
End Class
