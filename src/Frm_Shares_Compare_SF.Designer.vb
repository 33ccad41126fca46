<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Shares_Compare_SF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Shares_Compare_SF))
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_PROD = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_TAC1 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_CBO_TAC2 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TS_CKBX_LOGOS = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_btn_Excel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripCheckBox1 = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.SfToolTip1 = New Syncfusion.Windows.Forms.SfToolTip(Me.components)
        Me.GridGroupingControl1 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
        Me.ToolStripEx2 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cbo_folder2 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.cbo_subfolder2 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.cbo_Folder1 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.cbo_Subfolder1 = New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx()
        Me.ToolStripEx1.SuspendLayout()
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_cbo_PROD, Me.ToolStripLabel2, Me.TS_CBO_TAC1, Me.ToolStripTextBox1, Me.TS_CBO_TAC2, Me.ToolStripButton1, Me.TS_CKBX_LOGOS, Me.TS_btn_Excel, Me.ToolStripCheckBox1})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(1289, 37)
        Me.ToolStripEx1.TabIndex = 0
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(62, 34)
        Me.ToolStripLabel1.Text = "Product(s)"
        '
        'TS_cbo_PROD
        '
        Me.TS_cbo_PROD.AutoSize = False
        Me.TS_cbo_PROD.Name = "TS_cbo_PROD"
        Me.TS_cbo_PROD.Size = New System.Drawing.Size(60, 23)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(109, 34)
        Me.ToolStripLabel2.Text = "Compare - Tactic 1:"
        '
        'TS_CBO_TAC1
        '
        Me.TS_CBO_TAC1.AutoSize = False
        Me.TS_CBO_TAC1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_CBO_TAC1.MaxLength = 32767
        Me.TS_CBO_TAC1.Name = "TS_CBO_TAC1"
        Me.TS_CBO_TAC1.Size = New System.Drawing.Size(350, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 37)
        Me.ToolStripTextBox1.Text = "  Vs.  Tactic 2:"
        Me.ToolStripTextBox1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TS_CBO_TAC2
        '
        Me.TS_CBO_TAC2.AutoSize = False
        Me.TS_CBO_TAC2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_CBO_TAC2.MaxLength = 32767
        Me.TS_CBO_TAC2.Name = "TS_CBO_TAC2"
        Me.TS_CBO_TAC2.Size = New System.Drawing.Size(350, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(34, 34)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'TS_CKBX_LOGOS
        '
        Me.TS_CKBX_LOGOS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_CKBX_LOGOS.Checked = True
        Me.TS_CKBX_LOGOS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_CKBX_LOGOS.Name = "TS_CKBX_LOGOS"
        Me.TS_CKBX_LOGOS.Size = New System.Drawing.Size(58, 34)
        Me.TS_CKBX_LOGOS.Text = "Logos"
        '
        'TS_btn_Excel
        '
        Me.TS_btn_Excel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Excel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Excel.Image = CType(resources.GetObject("TS_btn_Excel.Image"), System.Drawing.Image)
        Me.TS_btn_Excel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Excel.Name = "TS_btn_Excel"
        Me.TS_btn_Excel.Size = New System.Drawing.Size(34, 34)
        Me.TS_btn_Excel.Text = "ToolStripButton2"
        '
        'ToolStripCheckBox1
        '
        Me.ToolStripCheckBox1.Name = "ToolStripCheckBox1"
        Me.ToolStripCheckBox1.Size = New System.Drawing.Size(60, 34)
        Me.ToolStripCheckBox1.Text = "Shares"
        Me.ToolStripCheckBox1.ToolTipText = "Choose either outlet or by brand"
        '
        'GridGroupingControl1
        '
        Me.GridGroupingControl1.AlphaBlendSelectionColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridGroupingControl1.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupingControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGroupingControl1.Location = New System.Drawing.Point(0, 37)
        Me.GridGroupingControl1.Name = "GridGroupingControl1"
        Me.GridGroupingControl1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.GridGroupingControl1.Size = New System.Drawing.Size(1289, 436)
        Me.GridGroupingControl1.TabIndex = 1
        Me.GridGroupingControl1.Text = "GridGroupingControl1"
        Me.GridGroupingControl1.UseRightToLeftCompatibleTextBox = True
        Me.GridGroupingControl1.VersionInfo = "17.3400.0.14"
        '
        'ToolStripEx2
        '
        Me.ToolStripEx2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx2.Image = Nothing
        Me.ToolStripEx2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.cbo_Folder1, Me.cbo_Subfolder1, Me.cbo_subfolder2, Me.cbo_folder2, Me.ToolStripLabel4})
        Me.ToolStripEx2.Location = New System.Drawing.Point(0, 448)
        Me.ToolStripEx2.Name = "ToolStripEx2"
        Me.ToolStripEx2.Office12Mode = False
        Me.ToolStripEx2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx2.Size = New System.Drawing.Size(1289, 25)
        Me.ToolStripEx2.TabIndex = 2
        Me.ToolStripEx2.Text = "Tactic 1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripLabel3.Text = "Tactic 1 Folders:"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripLabel4.Text = "Tactic 2 Folders:"
        '
        'cbo_folder2
        '
        Me.cbo_folder2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cbo_folder2.AutoSize = False
        Me.cbo_folder2.Name = "cbo_folder2"
        Me.cbo_folder2.Size = New System.Drawing.Size(250, 21)
        '
        'cbo_subfolder2
        '
        Me.cbo_subfolder2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cbo_subfolder2.AutoSize = False
        Me.cbo_subfolder2.Name = "cbo_subfolder2"
        Me.cbo_subfolder2.Size = New System.Drawing.Size(250, 21)
        '
        'cbo_Folder1
        '
        Me.cbo_Folder1.AutoSize = False
        Me.cbo_Folder1.Name = "cbo_Folder1"
        Me.cbo_Folder1.Size = New System.Drawing.Size(250, 21)
        '
        'cbo_Subfolder1
        '
        Me.cbo_Subfolder1.AutoSize = False
        Me.cbo_Subfolder1.Name = "cbo_Subfolder1"
        Me.cbo_Subfolder1.Size = New System.Drawing.Size(250, 21)
        '
        'Frm_Shares_Compare_SF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1289, 473)
        Me.Controls.Add(Me.ToolStripEx2)
        Me.Controls.Add(Me.GridGroupingControl1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Name = "Frm_Shares_Compare_SF"
        Me.Text = "Frm_Shares_Compare_SF"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEx2.ResumeLayout(False)
        Me.ToolStripEx2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents SfToolTip1 As Syncfusion.Windows.Forms.SfToolTip
    Friend WithEvents GridGroupingControl1 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_PROD As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_CBO_TAC1 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_CBO_TAC2 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents ToolStripEx2 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_CKBX_LOGOS As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_btn_Excel As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripCheckBox1 As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cbo_subfolder2 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents cbo_folder2 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents cbo_Folder1 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
    Friend WithEvents cbo_Subfolder1 As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
End Class
