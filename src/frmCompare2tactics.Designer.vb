<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompare2tactics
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
        Dim CaptionImage2 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage
        Me.statusstripex1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripLabel1 = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.cboProduct = New System.Windows.Forms.ToolStripComboBox()
        Me.cboTactic1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cboTactic2 = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_TA = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StatusStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.rbVols_Vars = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.rbShares = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.StatusStripButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton2 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton3 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton4 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton5 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton6 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton7 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton8 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton9 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton10 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton11 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripButton12 = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.StatusStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.StatusStripPanelItem4 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.statusstripex1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'statusstripex1
        '
        Me.statusstripex1.AutoSize = False
        Me.statusstripex1.BackColor = System.Drawing.Color.AliceBlue
        Me.statusstripex1.BackgroundImage = My.Resources.Resources.refresh
        Me.statusstripex1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.statusstripex1.BeforeTouchSize = New System.Drawing.Size(1303, 35)
        Me.statusstripex1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.statusstripex1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripLabel1, Me.StatusStripPanelItem1, Me.Button1, Me.StatusStripPanelItem2, Me.StatusStripButton1, Me.StatusStripButton2, Me.StatusStripButton3, Me.StatusStripButton4, Me.StatusStripButton5, Me.StatusStripButton6, Me.StatusStripButton7, Me.StatusStripButton8, Me.StatusStripButton9, Me.StatusStripButton10, Me.StatusStripButton11, Me.StatusStripButton12, Me.StatusStripPanelItem3, Me.StatusStripPanelItem4})
        Me.statusstripex1.Location = New System.Drawing.Point(0, 0)
        Me.statusstripex1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.statusstripex1.Name = "statusstripex1"
        Me.statusstripex1.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.statusstripex1.Size = New System.Drawing.Size(1303, 35)
        Me.statusstripex1.TabIndex = 44
        Me.statusstripex1.Text = "StatusStripEx2"
        '
        'StatusStripLabel1
        '
        Me.StatusStripLabel1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripLabel1.Name = "StatusStripLabel1"
        Me.StatusStripLabel1.Size = New System.Drawing.Size(49, 15)
        Me.StatusStripLabel1.Text = "Product"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboProduct, Me.cboTactic1, Me.ToolStripLabel1, Me.cboTactic2, Me.TS_btn_TA})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(1044, 35)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'cboProduct
        '
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(121, 31)
        '
        'cboTactic1
        '
        Me.cboTactic1.Name = "cboTactic1"
        Me.cboTactic1.Size = New System.Drawing.Size(421, 31)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 28)
        Me.ToolStripLabel1.Text = "  VS.  "
        '
        'cboTactic2
        '
        Me.cboTactic2.Name = "cboTactic2"
        Me.cboTactic2.Size = New System.Drawing.Size(421, 31)
        '
        'TS_btn_TA
        '
        Me.TS_btn_TA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_TA.Image = My.Resources.Resources.TA
        Me.TS_btn_TA.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_btn_TA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_TA.Name = "TS_btn_TA"
        Me.TS_btn_TA.Size = New System.Drawing.Size(34, 28)
        '
        'Button1
        '
        Me.Button1.AutoSize = False
        Me.Button1.Image = My.Resources.Resources.refresh
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 30)
        '
        'StatusStripPanelItem2
        '
        Me.StatusStripPanelItem2.CausesValidation = False
        Me.StatusStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rbVols_Vars, Me.rbShares})
        Me.StatusStripPanelItem2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem2.Name = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Size = New System.Drawing.Size(138, 26)
        Me.StatusStripPanelItem2.Text = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Transparent = True
        Me.StatusStripPanelItem2.UseStandardLayout = True
        '
        'rbVols_Vars
        '
        Me.rbVols_Vars.Checked = True
        Me.rbVols_Vars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbVols_Vars.Name = "rbVols_Vars"
        Me.rbVols_Vars.Size = New System.Drawing.Size(73, 19)
        Me.rbVols_Vars.Text = "Vols & Vars"
        Me.rbVols_Vars.ToolTipText = "Volumes and variable comparison"
        '
        'rbShares
        '
        Me.rbShares.Name = "rbShares"
        Me.rbShares.Size = New System.Drawing.Size(59, 19)
        Me.rbShares.Text = "Shares"
        Me.rbShares.ToolTipText = "Shares comparison"
        '
        'StatusStripButton1
        '
        Me.StatusStripButton1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton1.Name = "StatusStripButton1"
        Me.StatusStripButton1.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton1.Text = "StatusStripButton1"
        '
        'StatusStripButton2
        '
        Me.StatusStripButton2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton2.Name = "StatusStripButton2"
        Me.StatusStripButton2.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton2.Text = "StatusStripButton2"
        '
        'StatusStripButton3
        '
        Me.StatusStripButton3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton3.Name = "StatusStripButton3"
        Me.StatusStripButton3.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton3.Text = "StatusStripButton3"
        '
        'StatusStripButton4
        '
        Me.StatusStripButton4.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton4.Name = "StatusStripButton4"
        Me.StatusStripButton4.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton4.Text = "StatusStripButton4"
        '
        'StatusStripButton5
        '
        Me.StatusStripButton5.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton5.Name = "StatusStripButton5"
        Me.StatusStripButton5.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton5.Text = "StatusStripButton5"
        '
        'StatusStripButton6
        '
        Me.StatusStripButton6.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton6.Name = "StatusStripButton6"
        Me.StatusStripButton6.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton6.Text = "StatusStripButton6"
        '
        'StatusStripButton7
        '
        Me.StatusStripButton7.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton7.Name = "StatusStripButton7"
        Me.StatusStripButton7.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton7.Text = "StatusStripButton7"
        '
        'StatusStripButton8
        '
        Me.StatusStripButton8.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton8.Name = "StatusStripButton8"
        Me.StatusStripButton8.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton8.Text = "StatusStripButton8"
        '
        'StatusStripButton9
        '
        Me.StatusStripButton9.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton9.Name = "StatusStripButton9"
        Me.StatusStripButton9.Size = New System.Drawing.Size(109, 19)
        Me.StatusStripButton9.Text = "StatusStripButton9"
        '
        'StatusStripButton10
        '
        Me.StatusStripButton10.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton10.Name = "StatusStripButton10"
        Me.StatusStripButton10.Size = New System.Drawing.Size(115, 19)
        Me.StatusStripButton10.Text = "StatusStripButton10"
        '
        'StatusStripButton11
        '
        Me.StatusStripButton11.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton11.Name = "StatusStripButton11"
        Me.StatusStripButton11.Size = New System.Drawing.Size(115, 19)
        Me.StatusStripButton11.Text = "StatusStripButton11"
        '
        'StatusStripButton12
        '
        Me.StatusStripButton12.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripButton12.Name = "StatusStripButton12"
        Me.StatusStripButton12.Size = New System.Drawing.Size(115, 19)
        Me.StatusStripButton12.Text = "StatusStripButton12"
        '
        'StatusStripPanelItem3
        '
        Me.StatusStripPanelItem3.CausesValidation = False
        Me.StatusStripPanelItem3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem3.Name = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem3.Text = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Transparent = True
        '
        'StatusStripPanelItem4
        '
        Me.StatusStripPanelItem4.CausesValidation = False
        Me.StatusStripPanelItem4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem4.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem4.Name = "StatusStripPanelItem4"
        Me.StatusStripPanelItem4.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem4.Text = "StatusStripPanelItem4"
        Me.StatusStripPanelItem4.Transparent = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 35)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1303, 280)
        Me.DataGridView1.TabIndex = 45
        '
        'frmCompare2tactics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage2.Image = My.Resources.Resources.Planner
        CaptionImage2.Location = New System.Drawing.Point(0, 0)
        CaptionImage2.Name = "CaptionImage1"
        CaptionImage2.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage2)
        Me.ClientSize = New System.Drawing.Size(1303, 315)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.statusstripex1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmCompare2tactics"
        Me.Text = "Tactic Compare"
        Me.statusstripex1.ResumeLayout(False)
        Me.statusstripex1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statusstripex1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripLabel1 As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents cboTactic1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboTactic2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents rbVols_Vars As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents rbShares As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cboProduct As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TS_btn_TA As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStripButton1 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton2 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton3 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton4 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton5 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton6 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton7 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton8 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton9 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton10 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton11 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripButton12 As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem4 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
End Class
