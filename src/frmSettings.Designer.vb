<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits Syncfusion.Windows.Forms.MetroForm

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
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.txtIddesde = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIdHasta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ckbox_ShowCenter = New System.Windows.Forms.CheckBox()
        Me.Ckbx_LoadOUTLatStart = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckbx_showClosedSites = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_OUTL_FILTER = New System.Windows.Forms.TextBox()
        Me.TxtFolderMap = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_DRIVE_LETTER = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tbFotosWindows = New System.Windows.Forms.RadioButton()
        Me.tbFotosWeb = New System.Windows.Forms.RadioButton()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(158, 379)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 25)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Reset"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(312, 379)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 25)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(235, 379)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(71, 25)
        Me.btn_Save.TabIndex = 12
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(107, 15)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown1.TabIndex = 16
        Me.NumericUpDown1.ThousandsSeparator = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Label Zoom"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Language"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"English", "Español", "Português", "日本", "Française"})
        Me.ComboBox1.Location = New System.Drawing.Point(107, 47)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(105, 21)
        Me.ComboBox1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Public Folder"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(286, 82)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 23)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(107, 84)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(178, 20)
        Me.txtFolder.TabIndex = 21
        '
        'txtIddesde
        '
        Me.txtIddesde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtIddesde.Location = New System.Drawing.Point(107, 160)
        Me.txtIddesde.Name = "txtIddesde"
        Me.txtIddesde.Size = New System.Drawing.Size(51, 20)
        Me.txtIddesde.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "New Site ID Range"
        '
        'txtIdHasta
        '
        Me.txtIdHasta.Location = New System.Drawing.Point(214, 160)
        Me.txtIdHasta.Name = "txtIdHasta"
        Me.txtIdHasta.Size = New System.Drawing.Size(71, 20)
        Me.txtIdHasta.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(181, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "to"
        '
        'ckbox_ShowCenter
        '
        Me.ckbox_ShowCenter.AutoSize = True
        Me.ckbox_ShowCenter.Location = New System.Drawing.Point(107, 192)
        Me.ckbox_ShowCenter.Name = "ckbox_ShowCenter"
        Me.ckbox_ShowCenter.Size = New System.Drawing.Size(111, 17)
        Me.ckbox_ShowCenter.TabIndex = 29
        Me.ckbox_ShowCenter.Text = "Show Map Center"
        Me.ckbox_ShowCenter.UseVisualStyleBackColor = True
        '
        'Ckbx_LoadOUTLatStart
        '
        Me.Ckbx_LoadOUTLatStart.AutoSize = True
        Me.Ckbx_LoadOUTLatStart.Location = New System.Drawing.Point(107, 212)
        Me.Ckbx_LoadOUTLatStart.Name = "Ckbx_LoadOUTLatStart"
        Me.Ckbx_LoadOUTLatStart.Size = New System.Drawing.Size(166, 17)
        Me.Ckbx_LoadOUTLatStart.TabIndex = 30
        Me.Ckbx_LoadOUTLatStart.Text = "Show Sites at Startup (speed)"
        Me.Ckbx_LoadOUTLatStart.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(107, 258)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(273, 29)
        Me.Panel1.TabIndex = 31
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(205, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton3.TabIndex = 27
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Survey"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(107, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Small Form"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Large Form"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Choose form:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbx_showClosedSites
        '
        Me.ckbx_showClosedSites.AutoSize = True
        Me.ckbx_showClosedSites.Location = New System.Drawing.Point(107, 232)
        Me.ckbx_showClosedSites.Name = "ckbx_showClosedSites"
        Me.ckbx_showClosedSites.Size = New System.Drawing.Size(114, 17)
        Me.ckbx_showClosedSites.TabIndex = 33
        Me.ckbx_showClosedSites.Text = "Show Closed Sites"
        Me.ckbx_showClosedSites.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(2, 333)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Site Filter:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_OUTL_FILTER
        '
        Me.txt_OUTL_FILTER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txt_OUTL_FILTER.Location = New System.Drawing.Point(107, 326)
        Me.txt_OUTL_FILTER.Multiline = True
        Me.txt_OUTL_FILTER.Name = "txt_OUTL_FILTER"
        Me.txt_OUTL_FILTER.Size = New System.Drawing.Size(275, 49)
        Me.txt_OUTL_FILTER.TabIndex = 35
        '
        'TxtFolderMap
        '
        Me.TxtFolderMap.Location = New System.Drawing.Point(107, 121)
        Me.TxtFolderMap.Name = "TxtFolderMap"
        Me.TxtFolderMap.Size = New System.Drawing.Size(178, 20)
        Me.TxtFolderMap.TabIndex = 41
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(286, 119)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 23)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Local Folder"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(328, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Drive Letter"
        '
        'TXT_DRIVE_LETTER
        '
        Me.TXT_DRIVE_LETTER.Location = New System.Drawing.Point(339, 124)
        Me.TXT_DRIVE_LETTER.Name = "TXT_DRIVE_LETTER"
        Me.TXT_DRIVE_LETTER.Size = New System.Drawing.Size(31, 20)
        Me.TXT_DRIVE_LETTER.TabIndex = 43
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(2, 298)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Choose Photos:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tbFotosWindows)
        Me.Panel2.Controls.Add(Me.tbFotosWeb)
        Me.Panel2.Location = New System.Drawing.Point(107, 291)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(273, 29)
        Me.Panel2.TabIndex = 44
        '
        'tbFotosWindows
        '
        Me.tbFotosWindows.AutoSize = True
        Me.tbFotosWindows.Location = New System.Drawing.Point(105, 3)
        Me.tbFotosWindows.Name = "tbFotosWindows"
        Me.tbFotosWindows.Size = New System.Drawing.Size(69, 17)
        Me.tbFotosWindows.TabIndex = 26
        Me.tbFotosWindows.Text = "Windows"
        Me.tbFotosWindows.UseVisualStyleBackColor = True
        '
        'tbFotosWeb
        '
        Me.tbFotosWeb.AutoSize = True
        Me.tbFotosWeb.Checked = True
        Me.tbFotosWeb.Location = New System.Drawing.Point(3, 3)
        Me.tbFotosWeb.Name = "tbFotosWeb"
        Me.tbFotosWeb.Size = New System.Drawing.Size(48, 17)
        Me.tbFotosWeb.TabIndex = 25
        Me.tbFotosWeb.TabStop = True
        Me.tbFotosWeb.Text = "Web"
        Me.tbFotosWeb.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(397, 405)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TXT_DRIVE_LETTER)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtFolderMap)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_OUTL_FILTER)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ckbx_showClosedSites)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ckbx_LoadOUTLatStart)
        Me.Controls.Add(Me.ckbox_ShowCenter)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtIdHasta)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtIddesde)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_Save)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmSettings"
        Me.Text = "Application Settings"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_Save As Button
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents txtFolder As TextBox
    Friend WithEvents txtIddesde As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtIdHasta As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ckbox_ShowCenter As CheckBox
    Friend WithEvents Ckbx_LoadOUTLatStart As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents ckbx_showClosedSites As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_OUTL_FILTER As TextBox
    Friend WithEvents TxtFolderMap As TextBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents TXT_DRIVE_LETTER As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents tbFotosWindows As RadioButton
    Friend WithEvents tbFotosWeb As RadioButton
End Class
