<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStart
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CaptionLabel1 As Syncfusion.Windows.Forms.CaptionLabel = New Syncfusion.Windows.Forms.CaptionLabel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStart))
        Me.Login = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ChkBx_Istablet = New System.Windows.Forms.CheckBox()
        Me.cboProducts = New System.Windows.Forms.ComboBox()
        Me.butconfig = New System.Windows.Forms.Button()
        Me.chbLocalServer = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.cboModels = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonCancelar = New System.Windows.Forms.Button()
        Me.ButtonIngresar = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.dlgFolderBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.Login.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Login
        '
        Me.Login.BackColor = System.Drawing.Color.AliceBlue
        Me.Login.Controls.Add(Me.Panel1)
        Me.Login.Controls.Add(Me.ChkBx_Istablet)
        Me.Login.Controls.Add(Me.cboProducts)
        Me.Login.Controls.Add(Me.butconfig)
        Me.Login.Controls.Add(Me.chbLocalServer)
        Me.Login.Controls.Add(Me.Label4)
        Me.Login.Controls.Add(Me.lblModel)
        Me.Login.Controls.Add(Me.cboModels)
        Me.Login.Controls.Add(Me.PictureBox1)
        Me.Login.Controls.Add(Me.ButtonCancelar)
        Me.Login.Controls.Add(Me.ButtonIngresar)
        Me.Login.Controls.Add(Me.txtPassword)
        Me.Login.Controls.Add(Me.txtLogin)
        Me.Login.Controls.Add(Me.lblPassword)
        Me.Login.Controls.Add(Me.lblLogin)
        Me.Login.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Login.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Login.Location = New System.Drawing.Point(0, 0)
        Me.Login.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Login.Name = "Login"
        Me.Login.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Login.Size = New System.Drawing.Size(576, 250)
        Me.Login.TabIndex = 8
        Me.Login.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Location = New System.Drawing.Point(78, 189)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(208, 42)
        Me.Panel1.TabIndex = 7
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(21, 11)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(55, 20)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "1"
        Me.RadioButton1.Text = "Web"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(126, 11)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Tag = "2"
        Me.RadioButton2.Text = "Local"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'ChkBx_Istablet
        '
        Me.ChkBx_Istablet.AutoSize = True
        Me.ChkBx_Istablet.Location = New System.Drawing.Point(24, 155)
        Me.ChkBx_Istablet.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkBx_Istablet.Name = "ChkBx_Istablet"
        Me.ChkBx_Istablet.Size = New System.Drawing.Size(66, 20)
        Me.ChkBx_Istablet.TabIndex = 18
        Me.ChkBx_Istablet.Text = "Tablet"
        Me.ChkBx_Istablet.UseVisualStyleBackColor = True
        Me.ChkBx_Istablet.Visible = False
        '
        'cboProducts
        '
        Me.cboProducts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProducts.FormattingEnabled = True
        Me.cboProducts.Location = New System.Drawing.Point(10, 57)
        Me.cboProducts.Margin = New System.Windows.Forms.Padding(4)
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(315, 24)
        Me.cboProducts.TabIndex = 3
        Me.cboProducts.Visible = False
        '
        'butconfig
        '
        Me.butconfig.Location = New System.Drawing.Point(192, 25)
        Me.butconfig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.butconfig.Name = "butconfig"
        Me.butconfig.Size = New System.Drawing.Size(68, 25)
        Me.butconfig.TabIndex = 10
        Me.butconfig.Text = "Config"
        Me.butconfig.Visible = False
        '
        'chbLocalServer
        '
        Me.chbLocalServer.AutoSize = True
        Me.chbLocalServer.Location = New System.Drawing.Point(24, 26)
        Me.chbLocalServer.Margin = New System.Windows.Forms.Padding(4)
        Me.chbLocalServer.Name = "chbLocalServer"
        Me.chbLocalServer.Size = New System.Drawing.Size(141, 20)
        Me.chbLocalServer.TabIndex = 8
        Me.chbLocalServer.Text = "Local Server Setup"
        Me.chbLocalServer.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(352, 209)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 33)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Northfield Advisory Partners"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblModel
        '
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.Location = New System.Drawing.Point(82, 53)
        Me.lblModel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(88, 27)
        Me.lblModel.TabIndex = 12
        Me.lblModel.Text = "Markets"
        Me.lblModel.Visible = False
        '
        'cboModels
        '
        Me.cboModels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModels.FormattingEnabled = True
        Me.cboModels.Location = New System.Drawing.Point(8, 113)
        Me.cboModels.Margin = New System.Windows.Forms.Padding(4)
        Me.cboModels.Name = "cboModels"
        Me.cboModels.Size = New System.Drawing.Size(315, 24)
        Me.cboModels.TabIndex = 4
        Me.cboModels.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.DORVANEX
        Me.PictureBox1.Location = New System.Drawing.Point(352, 26)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(208, 172)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'ButtonCancelar
        '
        Me.ButtonCancelar.Location = New System.Drawing.Point(192, 150)
        Me.ButtonCancelar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonCancelar.Name = "ButtonCancelar"
        Me.ButtonCancelar.Size = New System.Drawing.Size(80, 31)
        Me.ButtonCancelar.TabIndex = 6
        Me.ButtonCancelar.Text = "Cancel"
        Me.ButtonCancelar.UseVisualStyleBackColor = True
        '
        'ButtonIngresar
        '
        Me.ButtonIngresar.Location = New System.Drawing.Point(106, 150)
        Me.ButtonIngresar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonIngresar.Name = "ButtonIngresar"
        Me.ButtonIngresar.Size = New System.Drawing.Size(87, 31)
        Me.ButtonIngresar.TabIndex = 5
        Me.ButtonIngresar.Text = "Log In"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(106, 105)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(175, 22)
        Me.txtPassword.TabIndex = 2
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(108, 70)
        Me.txtLogin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(175, 22)
        Me.txtLogin.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(7, 109)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(106, 27)
        Me.lblPassword.TabIndex = 1
        Me.lblPassword.Text = "Password"
        '
        'lblLogin
        '
        Me.lblLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.Location = New System.Drawing.Point(7, 70)
        Me.lblLogin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(96, 27)
        Me.lblLogin.TabIndex = 0
        Me.lblLogin.Text = "User ID"
        '
        'FrmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionBarHeight = 30
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionLabel1.Location = New System.Drawing.Point(5, 4)
        CaptionLabel1.Name = "CaptionLabel1"
        CaptionLabel1.Size = New System.Drawing.Size(140, 24)
        CaptionLabel1.Text = "DORVANEX SOLUTIONS"
        Me.CaptionLabels.Add(CaptionLabel1)
        Me.ClientSize = New System.Drawing.Size(576, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.Login)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimizeBox = False
        Me.Name = "FrmStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.Login.ResumeLayout(False)
        Me.Login.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Login As GroupBox
    Friend WithEvents ButtonIngresar As Button
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents txtLogin As TextBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents lblLogin As Label
    Friend WithEvents ButtonCancelar As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblModel As Label
    Friend WithEvents cboModels As ComboBox
    Friend WithEvents dlgFolderBrowse As FolderBrowserDialog
    Friend WithEvents Label4 As Label
    Friend WithEvents chbLocalServer As CheckBox
    Friend WithEvents butconfig As Button
    Friend WithEvents cboProducts As ComboBox
    Friend WithEvents ChkBx_Istablet As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
End Class
