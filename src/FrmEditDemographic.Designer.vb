<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditDemographic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditDemographic))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAUTO_CNT = New System.Windows.Forms.TextBox()
        Me.txtPOPULATION_CNT = New System.Windows.Forms.TextBox()
        Me.txtHSEHLD_CNT = New System.Windows.Forms.TextBox()
        Me.Save_btn = New System.Windows.Forms.Button()
        Me.Close_Btn = New System.Windows.Forms.Button()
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
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX1 = New ZALLALIA.ComboDORVANEX()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(67, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "AUTOS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "POPULATION"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "HOUSE HOLDS"
        '
        'txtAUTO_CNT
        '
        Me.txtAUTO_CNT.Location = New System.Drawing.Point(117, 227)
        Me.txtAUTO_CNT.Name = "txtAUTO_CNT"
        Me.txtAUTO_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtAUTO_CNT.TabIndex = 7
        '
        'txtPOPULATION_CNT
        '
        Me.txtPOPULATION_CNT.Location = New System.Drawing.Point(118, 170)
        Me.txtPOPULATION_CNT.Name = "txtPOPULATION_CNT"
        Me.txtPOPULATION_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtPOPULATION_CNT.TabIndex = 5
        '
        'txtHSEHLD_CNT
        '
        Me.txtHSEHLD_CNT.Location = New System.Drawing.Point(119, 142)
        Me.txtHSEHLD_CNT.Name = "txtHSEHLD_CNT"
        Me.txtHSEHLD_CNT.Size = New System.Drawing.Size(80, 20)
        Me.txtHSEHLD_CNT.TabIndex = 4
        '
        'Save_btn
        '
        Me.Save_btn.Location = New System.Drawing.Point(260, 261)
        Me.Save_btn.Name = "Save_btn"
        Me.Save_btn.Size = New System.Drawing.Size(75, 23)
        Me.Save_btn.TabIndex = 12
        Me.Save_btn.Text = "Save"
        Me.Save_btn.UseVisualStyleBackColor = True
        '
        'Close_Btn
        '
        Me.Close_Btn.Location = New System.Drawing.Point(341, 261)
        Me.Close_Btn.Name = "Close_Btn"
        Me.Close_Btn.Size = New System.Drawing.Size(75, 23)
        Me.Close_Btn.TabIndex = 12
        Me.Close_Btn.Text = "Close"
        Me.Close_Btn.UseVisualStyleBackColor = True
        '
        'txtDMD_TXT
        '
        Me.txtDMD_TXT.Location = New System.Drawing.Point(118, 112)
        Me.txtDMD_TXT.Name = "txtDMD_TXT"
        Me.txtDMD_TXT.Size = New System.Drawing.Size(281, 20)
        Me.txtDMD_TXT.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "DMD Description"
        '
        'Delete_Btn
        '
        Me.Delete_Btn.Location = New System.Drawing.Point(179, 261)
        Me.Delete_Btn.Name = "Delete_Btn"
        Me.Delete_Btn.Size = New System.Drawing.Size(75, 23)
        Me.Delete_Btn.TabIndex = 68
        Me.Delete_Btn.Text = "Delete"
        Me.Delete_Btn.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "MED HH INCOME"
        '
        'txtMED_HH_INC_AMT
        '
        Me.txtMED_HH_INC_AMT.Location = New System.Drawing.Point(117, 200)
        Me.txtMED_HH_INC_AMT.Name = "txtMED_HH_INC_AMT"
        Me.txtMED_HH_INC_AMT.Size = New System.Drawing.Size(80, 20)
        Me.txtMED_HH_INC_AMT.TabIndex = 6
        '
        'txtMuni
        '
        Me.txtMuni.Location = New System.Drawing.Point(118, 86)
        Me.txtMuni.Name = "txtMuni"
        Me.txtMuni.Size = New System.Drawing.Size(281, 20)
        Me.txtMuni.TabIndex = 73
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Municipio"
        '
        'txtDepto
        '
        Me.txtDepto.Location = New System.Drawing.Point(118, 60)
        Me.txtDepto.Name = "txtDepto"
        Me.txtDepto.Size = New System.Drawing.Size(281, 20)
        Me.txtDepto.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Departamento"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(93, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "ID"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(118, 7)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(160, 20)
        Me.txtID.TabIndex = 90
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(80, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "Type"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(118, 33)
        Me.ComboDORVANEX1.LookUp = ""
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(200, 21)
        Me.ComboDORVANEX1.TabIndex = 92
        '
        'FrmEditDemographic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(418, 286)
        Me.Controls.Add(Me.ComboDORVANEX1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtID)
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
        Me.Controls.Add(Me.Close_Btn)
        Me.Controls.Add(Me.Save_btn)
        Me.Controls.Add(Me.txtHSEHLD_CNT)
        Me.Controls.Add(Me.txtPOPULATION_CNT)
        Me.Controls.Add(Me.txtAUTO_CNT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "FrmEditDemographic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Demographic Area Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtPOPULATION_CNT As TextBox
    Friend WithEvents txtHSEHLD_CNT As TextBox
    Friend WithEvents Save_btn As Button
    Friend WithEvents Close_Btn As Button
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
    Friend WithEvents txtID As TextBox
    Friend WithEvents Label12 As Label
End Class
