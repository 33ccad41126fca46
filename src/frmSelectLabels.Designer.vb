<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelectLabels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelectLabels))
        Me.btnOk = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.btn_Font = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btn_Color = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ckbx_IS_Theme = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Search_BOX = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_CKBX_Stacked = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TS_CKBX_SIDE_BY_SIDE = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ckbxInclude_LBL = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(533, 512)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(60, 24)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "Show"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btn_Font
        '
        Me.btn_Font.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Font.Location = New System.Drawing.Point(67, 512)
        Me.btn_Font.Name = "btn_Font"
        Me.btn_Font.Size = New System.Drawing.Size(60, 24)
        Me.btn_Font.TabIndex = 8
        Me.btn_Font.Text = "Font"
        Me.btn_Font.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(4, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(592, 477)
        Me.DataGridView1.TabIndex = 9
        '
        'btn_Color
        '
        Me.btn_Color.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Color.Location = New System.Drawing.Point(1, 512)
        Me.btn_Color.Name = "btn_Color"
        Me.btn_Color.Size = New System.Drawing.Size(60, 24)
        Me.btn_Color.TabIndex = 12
        Me.btn_Color.TabStop = False
        Me.btn_Color.Text = "Color"
        Me.btn_Color.UseVisualStyleBackColor = True
        '
        'ckbx_IS_Theme
        '
        Me.ckbx_IS_Theme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckbx_IS_Theme.AutoSize = True
        Me.ckbx_IS_Theme.Location = New System.Drawing.Point(434, 517)
        Me.ckbx_IS_Theme.Name = "ckbx_IS_Theme"
        Me.ckbx_IS_Theme.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_IS_Theme.TabIndex = 13
        Me.ckbx_IS_Theme.Text = "Create Theme"
        Me.ckbx_IS_Theme.UseVisualStyleBackColor = True
        Me.ckbx_IS_Theme.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Search_BOX, Me.ToolStripPanelItem1, Me.ckbxInclude_LBL, Me.ToolStripPanelItem2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(601, 26)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Search_BOX
        '
        Me.Search_BOX.AutoSize = False
        Me.Search_BOX.BackColor = System.Drawing.Color.LightBlue
        Me.Search_BOX.Name = "Search_BOX"
        Me.Search_BOX.Size = New System.Drawing.Size(150, 26)
        Me.Search_BOX.Text = "Search for fields"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_Stacked, Me.TS_CKBX_SIDE_BY_SIDE})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(152, 26)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        Me.ToolStripPanelItem1.UseStandardLayout = True
        '
        'TS_CKBX_Stacked
        '
        Me.TS_CKBX_Stacked.Name = "TS_CKBX_Stacked"
        Me.TS_CKBX_Stacked.Size = New System.Drawing.Size(66, 19)
        Me.TS_CKBX_Stacked.Text = "Stacked"
        '
        'TS_CKBX_SIDE_BY_SIDE
        '
        Me.TS_CKBX_SIDE_BY_SIDE.Checked = True
        Me.TS_CKBX_SIDE_BY_SIDE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_CKBX_SIDE_BY_SIDE.Name = "TS_CKBX_SIDE_BY_SIDE"
        Me.TS_CKBX_SIDE_BY_SIDE.Size = New System.Drawing.Size(80, 19)
        Me.TS_CKBX_SIDE_BY_SIDE.Text = "Side x Side"
        '
        'ckbxInclude_LBL
        '
        Me.ckbxInclude_LBL.Name = "ckbxInclude_LBL"
        Me.ckbxInclude_LBL.Size = New System.Drawing.Size(97, 23)
        Me.ckbxInclude_LBL.Text = "Include Lbl(s)"
        '
        'ToolStripPanelItem2
        '
        Me.ToolStripPanelItem2.CausesValidation = False
        Me.ToolStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem2.Name = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Size = New System.Drawing.Size(23, 26)
        Me.ToolStripPanelItem2.Text = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Transparent = True
        '
        'frmSelectLabels
        '
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(601, 536)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ckbx_IS_Theme)
        Me.Controls.Add(Me.btn_Color)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_Font)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelectLabels"
        Me.Text = "Label Selection"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOk As Button
    Friend WithEvents btn_Font As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btn_Color As Button
    Friend WithEvents ckbx_IS_Theme As CheckBox
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_CKBX_Stacked As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_CKBX_SIDE_BY_SIDE As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ckbxInclude_LBL As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripPanelItem2 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Private WithEvents FontDialog1 As FontDialog
    Private WithEvents ColorDialog1 As ColorDialog
    Private WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Search_BOX As ToolStripTextBox
End Class
