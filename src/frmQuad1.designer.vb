<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuad1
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
        Me.components = New System.ComponentModel.Container()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuad1))
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Prod = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_T_OPER = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Label = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_TM = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Bubble = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Action = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_btn_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ckbx_Local_AVERAGES = New System.Windows.Forms.CheckBox()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Unselect
        '
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Unselect.ForeColor = System.Drawing.Color.Black
        Me.Unselect.Location = New System.Drawing.Point(1012, 45)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(64, 22)
        Me.Unselect.TabIndex = 86
        Me.Unselect.Text = "Unselect All"
        Me.Unselect.UseVisualStyleBackColor = True
        Me.Unselect.Visible = False
        '
        'Select_All
        '
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Select_All.ForeColor = System.Drawing.Color.Black
        Me.Select_All.Location = New System.Drawing.Point(1095, 45)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(64, 22)
        Me.Select_All.TabIndex = 85
        Me.Select_All.Text = "Select All"
        Me.Select_All.UseVisualStyleBackColor = True
        Me.Select_All.Visible = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(1165, 45)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(127, 139)
        Me.CheckedListBox1.TabIndex = 84
        '
        'zg1
        '
        Me.zg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(0, 36)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(1297, 640)
        Me.zg1.TabIndex = 77
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.AutoSize = False
        Me.StatusStripEx1.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1301, 33)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripPanelItem1, Me.ToolStripPanelItem1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Size = New System.Drawing.Size(1301, 33)
        Me.StatusStripEx1.TabIndex = 89
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.cbo_Prod, Me.ToolStripLabel3, Me.cbo_T_OPER, Me.ToolStripLabel1, Me.cbo_Label, Me.ToolStripLabel4, Me.cbo_TM, Me.ToolStripLabel5, Me.cbo_Bubble, Me.ToolStripLabel6, Me.cbo_Action, Me.TS_btn_Refresh})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(1042, 27)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(54, 20)
        Me.ToolStripLabel2.Text = "Products"
        '
        'cbo_Prod
        '
        Me.cbo_Prod.Name = "cbo_Prod"
        Me.cbo_Prod.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripLabel3.Text = "T. Oper"
        '
        'cbo_T_OPER
        '
        Me.cbo_T_OPER.Name = "cbo_T_OPER"
        Me.cbo_T_OPER.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 20)
        Me.ToolStripLabel1.Text = "Label"
        '
        'cbo_Label
        '
        Me.cbo_Label.Name = "cbo_Label"
        Me.cbo_Label.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(25, 20)
        Me.ToolStripLabel4.Text = "TM"
        '
        'cbo_TM
        '
        Me.cbo_TM.Name = "cbo_TM"
        Me.cbo_TM.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(63, 20)
        Me.ToolStripLabel5.Text = "Bubble Var"
        '
        'cbo_Bubble
        '
        Me.cbo_Bubble.Items.AddRange(New Object() {"Fac", "Merch", "Price", "Oper"})
        Me.cbo_Bubble.Name = "cbo_Bubble"
        Me.cbo_Bubble.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripLabel6.Text = "On Click"
        '
        'cbo_Action
        '
        Me.cbo_Action.Items.AddRange(New Object() {"RO DATA", "PHOTO", "CENTER MAP"})
        Me.cbo_Action.Name = "cbo_Action"
        Me.cbo_Action.Size = New System.Drawing.Size(121, 23)
        '
        'TS_btn_Refresh
        '
        Me.TS_btn_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Refresh.Image = My.Resources.Resources.refresh
        Me.TS_btn_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Refresh.Name = "TS_btn_Refresh"
        Me.TS_btn_Refresh.Size = New System.Drawing.Size(23, 20)
        Me.TS_btn_Refresh.Text = "ToolStripButton2"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(51, 26)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = My.Resources.Resources.ReloadData
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(47, 19)
        Me.ToolStripButton1.Text = "Brands"
        Me.ToolStripButton1.ToolTipText = "Choose what brands to diplay"
        '
        'ckbx_Local_AVERAGES
        '
        Me.ckbx_Local_AVERAGES.AutoSize = True
        Me.ckbx_Local_AVERAGES.BackColor = System.Drawing.Color.AliceBlue
        Me.ckbx_Local_AVERAGES.Location = New System.Drawing.Point(1084, 12)
        Me.ckbx_Local_AVERAGES.Name = "ckbx_Local_AVERAGES"
        Me.ckbx_Local_AVERAGES.Size = New System.Drawing.Size(100, 17)
        Me.ckbx_Local_AVERAGES.TabIndex = 90
        Me.ckbx_Local_AVERAGES.Text = "Local Averages"
        Me.ckbx_Local_AVERAGES.UseVisualStyleBackColor = False
        Me.ckbx_Local_AVERAGES.Visible = False
        '
        'frmQuad1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(3, 1)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1301, 688)
        Me.Controls.Add(Me.ckbx_Local_AVERAGES)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.zg1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmQuad1"
        Me.Text = "Matriz"
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Unselect As System.Windows.Forms.Button
    Friend WithEvents Select_All As System.Windows.Forms.Button
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Prod As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_T_OPER As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cbo_Label As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_TM As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Bubble As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbo_Action As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ckbx_Local_AVERAGES As System.Windows.Forms.CheckBox
End Class
