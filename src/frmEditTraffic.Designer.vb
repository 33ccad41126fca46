<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTraffic
    Inherits frmDORVANEXParent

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
        Dim CaptionImage3 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSite1 = New ComboIcon()
        Me.cboSite2 = New ComboIcon()
        Me.cboSite3 = New ComboIcon()
        Me.cboPrimSec1 = New System.Windows.Forms.ComboBox()
        Me.cboPrimSec2 = New System.Windows.Forms.ComboBox()
        Me.cboPrimSec3 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGNV = New System.Windows.Forms.Label()
        Me.txtGas = New System.Windows.Forms.TextBox()
        Me.txtDSL = New System.Windows.Forms.TextBox()
        Me.txtGNV = New System.Windows.Forms.TextBox()
        Me.butsave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtOrder = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTerritorio = New System.Windows.Forms.TextBox()
        Me.GNVOld = New System.Windows.Forms.TextBox()
        Me.DSLOLD = New System.Windows.Forms.TextBox()
        Me.gasOld = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCurrentYEAR = New System.Windows.Forms.TextBox()
        Me.txtPrevious_YEAR = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX1 = New ZALLALIA.ComboDORVANEX()
        Me.btn_Assign = New System.Windows.Forms.Button()
        Me.cboPrimSec4 = New System.Windows.Forms.ComboBox()
        Me.cboSite4 = New ComboIcon()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboDORVANEXSite1 = New ComboDORVANEX()
        Me.cboDORVANEXSite2 = New ComboDORVANEX()
        Me.cboDORVANEXSite3 = New ComboDORVANEX()
        Me.cboDORVANEXSite4 = New ComboDORVANEX()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Site 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Site 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(43, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Site 3"
        '
        'cboSite1
        '
        Me.cboSite1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite1.FormattingEnabled = True
        Me.cboSite1.Location = New System.Drawing.Point(81, 69)
        Me.cboSite1.Name = "cboSite1"
        Me.cboSite1.Size = New System.Drawing.Size(226, 21)
        Me.cboSite1.TabIndex = 1
        '
        'cboSite2
        '
        Me.cboSite2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite2.FormattingEnabled = True
        Me.cboSite2.Location = New System.Drawing.Point(81, 229)
        Me.cboSite2.Name = "cboSite2"
        Me.cboSite2.Size = New System.Drawing.Size(200, 21)
        Me.cboSite2.TabIndex = 7
        '
        'cboSite3
        '
        Me.cboSite3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite3.FormattingEnabled = True
        Me.cboSite3.Location = New System.Drawing.Point(81, 260)
        Me.cboSite3.Name = "cboSite3"
        Me.cboSite3.Size = New System.Drawing.Size(200, 21)
        Me.cboSite3.TabIndex = 9
        '
        'cboPrimSec1
        '
        Me.cboPrimSec1.FormattingEnabled = True
        Me.cboPrimSec1.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec1.Location = New System.Drawing.Point(313, 69)
        Me.cboPrimSec1.Name = "cboPrimSec1"
        Me.cboPrimSec1.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec1.TabIndex = 2
        '
        'cboPrimSec2
        '
        Me.cboPrimSec2.FormattingEnabled = True
        Me.cboPrimSec2.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec2.Location = New System.Drawing.Point(291, 229)
        Me.cboPrimSec2.Name = "cboPrimSec2"
        Me.cboPrimSec2.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec2.TabIndex = 8
        '
        'cboPrimSec3
        '
        Me.cboPrimSec3.FormattingEnabled = True
        Me.cboPrimSec3.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec3.Location = New System.Drawing.Point(291, 260)
        Me.cboPrimSec3.Name = "cboPrimSec3"
        Me.cboPrimSec3.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec3.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "GAS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "DSL"
        '
        'lblGNV
        '
        Me.lblGNV.AutoSize = True
        Me.lblGNV.Location = New System.Drawing.Point(57, 202)
        Me.lblGNV.Name = "lblGNV"
        Me.lblGNV.Size = New System.Drawing.Size(20, 13)
        Me.lblGNV.TabIndex = 61
        Me.lblGNV.Text = "P4"
        '
        'txtGas
        '
        Me.txtGas.Location = New System.Drawing.Point(95, 146)
        Me.txtGas.Name = "txtGas"
        Me.txtGas.Size = New System.Drawing.Size(80, 20)
        Me.txtGas.TabIndex = 4
        '
        'txtDSL
        '
        Me.txtDSL.Location = New System.Drawing.Point(94, 172)
        Me.txtDSL.Name = "txtDSL"
        Me.txtDSL.Size = New System.Drawing.Size(80, 20)
        Me.txtDSL.TabIndex = 6
        '
        'txtGNV
        '
        Me.txtGNV.Location = New System.Drawing.Point(95, 196)
        Me.txtGNV.Name = "txtGNV"
        Me.txtGNV.Size = New System.Drawing.Size(80, 20)
        Me.txtGNV.TabIndex = 5
        '
        'butsave
        '
        Me.butsave.Location = New System.Drawing.Point(122, 371)
        Me.butsave.Name = "butsave"
        Me.butsave.Size = New System.Drawing.Size(75, 23)
        Me.butsave.TabIndex = 12
        Me.butsave.Text = "Save"
        Me.butsave.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(320, 371)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(81, 99)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(304, 20)
        Me.txtStreet.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Street"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(41, 371)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 68
        Me.Button2.Text = "Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtOrder
        '
        Me.txtOrder.Location = New System.Drawing.Point(210, 331)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(80, 20)
        Me.txtOrder.TabIndex = 69
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 334)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Order"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 331)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Territory"
        '
        'txtTerritorio
        '
        Me.txtTerritorio.Location = New System.Drawing.Point(91, 328)
        Me.txtTerritorio.Name = "txtTerritorio"
        Me.txtTerritorio.Size = New System.Drawing.Size(80, 20)
        Me.txtTerritorio.TabIndex = 71
        '
        'GNVOld
        '
        Me.GNVOld.Location = New System.Drawing.Point(201, 196)
        Me.GNVOld.Name = "GNVOld"
        Me.GNVOld.Size = New System.Drawing.Size(80, 20)
        Me.GNVOld.TabIndex = 74
        '
        'DSLOLD
        '
        Me.DSLOLD.Location = New System.Drawing.Point(200, 172)
        Me.DSLOLD.Name = "DSLOLD"
        Me.DSLOLD.Size = New System.Drawing.Size(80, 20)
        Me.DSLOLD.TabIndex = 75
        '
        'gasOld
        '
        Me.gasOld.Location = New System.Drawing.Point(201, 146)
        Me.gasOld.Name = "gasOld"
        Me.gasOld.Size = New System.Drawing.Size(80, 20)
        Me.gasOld.TabIndex = 73
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(43, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "Type"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Year"
        '
        'txtCurrentYEAR
        '
        Me.txtCurrentYEAR.Location = New System.Drawing.Point(105, 123)
        Me.txtCurrentYEAR.Name = "txtCurrentYEAR"
        Me.txtCurrentYEAR.Size = New System.Drawing.Size(58, 20)
        Me.txtCurrentYEAR.TabIndex = 80
        '
        'txtPrevious_YEAR
        '
        Me.txtPrevious_YEAR.Location = New System.Drawing.Point(214, 123)
        Me.txtPrevious_YEAR.Name = "txtPrevious_YEAR"
        Me.txtPrevious_YEAR.Size = New System.Drawing.Size(54, 20)
        Me.txtPrevious_YEAR.TabIndex = 81
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(81, 15)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(80, 20)
        Me.txtID.TabIndex = 82
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(55, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "ID"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(365, 334)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 84
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(306, 331)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 26)
        Me.Label13.TabIndex = 85
        Me.Label13.Text = "Manual " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Requeried"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(305, 148)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 86
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(317, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = "New Total"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(81, 41)
        Me.ComboDORVANEX1.LookUp = ""
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(175, 21)
        Me.ComboDORVANEX1.TabIndex = 88
        '
        'btn_Assign
        '
        Me.btn_Assign.Location = New System.Drawing.Point(215, 371)
        Me.btn_Assign.Name = "btn_Assign"
        Me.btn_Assign.Size = New System.Drawing.Size(75, 23)
        Me.btn_Assign.TabIndex = 89
        Me.btn_Assign.Text = "Assign"
        Me.btn_Assign.UseVisualStyleBackColor = True
        '
        'cboPrimSec4
        '
        Me.cboPrimSec4.FormattingEnabled = True
        Me.cboPrimSec4.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec4.Location = New System.Drawing.Point(291, 292)
        Me.cboPrimSec4.Name = "cboPrimSec4"
        Me.cboPrimSec4.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec4.TabIndex = 92
        '
        'cboSite4
        '
        Me.cboSite4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite4.FormattingEnabled = True
        Me.cboSite4.Location = New System.Drawing.Point(81, 292)
        Me.cboSite4.Name = "cboSite4"
        Me.cboSite4.Size = New System.Drawing.Size(200, 21)
        Me.cboSite4.TabIndex = 91
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 300)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "Site 4"
        '
        'cboDORVANEXSite1
        '
        Me.cboDORVANEXSite1.FormattingEnabled = True
        Me.cboDORVANEXSite1.Location = New System.Drawing.Point(81, 69)
        Me.cboDORVANEXSite1.LookUp = ""
        Me.cboDORVANEXSite1.Name = "cboDORVANEXSite1"
        Me.cboDORVANEXSite1.Size = New System.Drawing.Size(200, 21)
        Me.cboDORVANEXSite1.TabIndex = 93
        Me.cboDORVANEXSite1.Visible = False
        '
        'cboDORVANEXSite2
        '
        Me.cboDORVANEXSite2.FormattingEnabled = True
        Me.cboDORVANEXSite2.Location = New System.Drawing.Point(83, 229)
        Me.cboDORVANEXSite2.LookUp = ""
        Me.cboDORVANEXSite2.Name = "cboDORVANEXSite2"
        Me.cboDORVANEXSite2.Size = New System.Drawing.Size(197, 21)
        Me.cboDORVANEXSite2.TabIndex = 94
        Me.cboDORVANEXSite2.Visible = False
        '
        'cboDORVANEXSite3
        '
        Me.cboDORVANEXSite3.FormattingEnabled = True
        Me.cboDORVANEXSite3.Location = New System.Drawing.Point(81, 260)
        Me.cboDORVANEXSite3.LookUp = ""
        Me.cboDORVANEXSite3.Name = "cboDORVANEXSite3"
        Me.cboDORVANEXSite3.Size = New System.Drawing.Size(197, 21)
        Me.cboDORVANEXSite3.TabIndex = 95
        Me.cboDORVANEXSite3.Visible = False
        '
        'cboDORVANEXSite4
        '
        Me.cboDORVANEXSite4.FormattingEnabled = True
        Me.cboDORVANEXSite4.Location = New System.Drawing.Point(81, 292)
        Me.cboDORVANEXSite4.LookUp = ""
        Me.cboDORVANEXSite4.Name = "cboDORVANEXSite4"
        Me.cboDORVANEXSite4.Size = New System.Drawing.Size(197, 21)
        Me.cboDORVANEXSite4.TabIndex = 96
        Me.cboDORVANEXSite4.Visible = False
        '
        'frmEditTraffic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage3.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage3.Location = New System.Drawing.Point(0, 0)
        CaptionImage3.Name = "CaptionImage1"
        CaptionImage3.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage3)
        Me.ClientSize = New System.Drawing.Size(396, 402)
        Me.Controls.Add(Me.cboDORVANEXSite4)
        Me.Controls.Add(Me.cboDORVANEXSite3)
        Me.Controls.Add(Me.cboDORVANEXSite2)
        Me.Controls.Add(Me.cboDORVANEXSite1)
        Me.Controls.Add(Me.cboPrimSec4)
        Me.Controls.Add(Me.cboSite4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btn_Assign)
        Me.Controls.Add(Me.ComboDORVANEX1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.txtPrevious_YEAR)
        Me.Controls.Add(Me.txtCurrentYEAR)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GNVOld)
        Me.Controls.Add(Me.DSLOLD)
        Me.Controls.Add(Me.gasOld)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTerritorio)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtOrder)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butsave)
        Me.Controls.Add(Me.txtGNV)
        Me.Controls.Add(Me.txtDSL)
        Me.Controls.Add(Me.txtGas)
        Me.Controls.Add(Me.lblGNV)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboPrimSec3)
        Me.Controls.Add(Me.cboPrimSec2)
        Me.Controls.Add(Me.cboPrimSec1)
        Me.Controls.Add(Me.cboSite3)
        Me.Controls.Add(Me.cboSite2)
        Me.Controls.Add(Me.cboSite1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmEditTraffic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EDIT Traffic"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cboSite1 As ComboIcon
    Friend WithEvents cboSite2 As ComboIcon
    Friend WithEvents cboSite3 As ComboIcon
    Friend WithEvents cboPrimSec1 As ComboBox
    Friend WithEvents cboPrimSec2 As ComboBox
    Friend WithEvents cboPrimSec3 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblGNV As Label
    Friend WithEvents txtGas As TextBox
    Friend WithEvents txtDSL As TextBox
    Friend WithEvents txtGNV As TextBox
    Friend WithEvents butsave As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents txtStreet As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents txtOrder As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTerritorio As TextBox
    Friend WithEvents GNVOld As TextBox
    Friend WithEvents DSLOLD As TextBox
    Friend WithEvents gasOld As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtCurrentYEAR As TextBox
    Friend WithEvents txtPrevious_YEAR As TextBox
    Friend WithEvents txtID As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ComboDORVANEX1 As ComboDORVANEX
    Friend WithEvents btn_Assign As Button
    Friend WithEvents cboPrimSec4 As ComboBox
    Friend WithEvents cboSite4 As ComboIcon
    Friend WithEvents Label6 As Label
    Friend WithEvents cboDORVANEXSite1 As ComboDORVANEX
    Friend WithEvents cboDORVANEXSite2 As ComboDORVANEX
    Friend WithEvents cboDORVANEXSite3 As ComboDORVANEX
    Friend WithEvents cboDORVANEXSite4 As ComboDORVANEX
End Class
