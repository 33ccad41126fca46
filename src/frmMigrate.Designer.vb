<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMigrate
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
        Dim TreeNodeAdvStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim TreeNodeAdvSubItemStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo()
        Dim TreeColumnAdvStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo()
        Dim TreeNodeAdvStyleInfo2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMigrate))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.MultiColumnTreeView1 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BlankContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.TS_LBL_TACTC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.SearchTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Search_TS_BTN = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.StatusStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.StatusStripPanelItem4 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MultiColumnTreeView1
        '
        Me.MultiColumnTreeView1.AutoAdjustMultiLineHeight = True
        Me.MultiColumnTreeView1.BackColor = System.Drawing.Color.LightSteelBlue
        TreeNodeAdvStyleInfo1.CheckBoxTickThickness = 1
        TreeNodeAdvStyleInfo1.CheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo1.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        TreeNodeAdvStyleInfo1.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo1.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo1.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TreeNodeAdvStyleInfo1.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.ShowOptionButton = True
        TreeNodeAdvStyleInfo2.CheckBoxTickThickness = 1
        TreeNodeAdvStyleInfo2.CheckColor = System.Drawing.Color.Coral
        TreeNodeAdvStyleInfo2.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo2.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        TreeNodeAdvStyleInfo2.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo2.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo2.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TreeNodeAdvStyleInfo2.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo2.ShowOptionButton = True
        Me.MultiColumnTreeView1.BaseStylePairs.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair() {New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard", TreeNodeAdvStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - SubItem", TreeNodeAdvSubItemStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - Column", TreeColumnAdvStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("BaseStyle1", TreeNodeAdvStyleInfo2)})
        Me.MultiColumnTreeView1.BeforeTouchSize = New System.Drawing.Size(1103, 346)
        Me.MultiColumnTreeView1.ColumnsHeaderBackground = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Control)
        Me.MultiColumnTreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MultiColumnTreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiColumnTreeView1.ForeColor = System.Drawing.Color.Black
        Me.MultiColumnTreeView1.HelpTextControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.HelpTextControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.HelpTextControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.HelpTextControl.Name = "m_helpText"
        Me.MultiColumnTreeView1.HelpTextControl.Size = New System.Drawing.Size(49, 15)
        Me.MultiColumnTreeView1.HelpTextControl.TabIndex = 0
        Me.MultiColumnTreeView1.HelpTextControl.Text = "help text"
        Me.MultiColumnTreeView1.LeftImageList = Me.imageList1
        Me.MultiColumnTreeView1.Location = New System.Drawing.Point(0, 37)
        Me.MultiColumnTreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.MultiColumnTreeView1.Name = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.NodeHoverColor = System.Drawing.Color.LightSteelBlue
        Me.MultiColumnTreeView1.ShowOptionButtons = True
        Me.MultiColumnTreeView1.Size = New System.Drawing.Size(1103, 346)
        Me.MultiColumnTreeView1.TabIndex = 4
        Me.MultiColumnTreeView1.Text = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.ThemeStyle.TreeNodeAdvStyle.CheckBoxTickThickness = 0
        Me.MultiColumnTreeView1.ToolTipControl.BackColor = System.Drawing.SystemColors.Info
        Me.MultiColumnTreeView1.ToolTipControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.ToolTipControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.ToolTipControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.ToolTipControl.Name = "m_toolTip"
        Me.MultiColumnTreeView1.ToolTipControl.Size = New System.Drawing.Size(41, 15)
        Me.MultiColumnTreeView1.ToolTipControl.TabIndex = 1
        Me.MultiColumnTreeView1.ToolTipControl.Text = "toolTip"
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "folder.ico")
        Me.imageList1.Images.SetKeyName(1, "folder.ico")
        Me.imageList1.Images.SetKeyName(2, "folder.ico")
        '
        'BlankContextMenuStrip1
        '
        Me.BlankContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BlankContextMenuStrip1.Name = "BlankContextMenuStrip1"
        Me.BlankContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.AliceBlue
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip2.Size = New System.Drawing.Size(1103, 37)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(300, 22)
        Me.ToolStripProgressBar1.Visible = False
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.BackColor = System.Drawing.Color.White
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1103, 33)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.StatusStripEx1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_TACTC, Me.StatusStripPanelItem1, Me.StatusStripPanelItem2, Me.StatusStripPanelItem3, Me.StatusStripPanelItem4, Me.ToolStripPanelItem1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 383)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Size = New System.Drawing.Size(1103, 33)
        Me.StatusStripEx1.TabIndex = 10
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'TS_LBL_TACTC
        '
        Me.TS_LBL_TACTC.BackColor = System.Drawing.Color.AliceBlue
        Me.TS_LBL_TACTC.ForeColor = System.Drawing.Color.Black
        Me.TS_LBL_TACTC.Name = "TS_LBL_TACTC"
        Me.TS_LBL_TACTC.Size = New System.Drawing.Size(119, 15)
        Me.TS_LBL_TACTC.Text = "ToolStripStatusLabel1"
        Me.TS_LBL_TACTC.Visible = False
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchTextBox1, Me.Search_TS_BTN})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(131, 27)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.SearchTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(100, 23)
        '
        'Search_TS_BTN
        '
        Me.Search_TS_BTN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Search_TS_BTN.Image = CType(resources.GetObject("Search_TS_BTN.Image"), System.Drawing.Image)
        Me.Search_TS_BTN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Search_TS_BTN.Name = "Search_TS_BTN"
        Me.Search_TS_BTN.Size = New System.Drawing.Size(23, 20)
        Me.Search_TS_BTN.Text = "ToolStripButton4"
        Me.Search_TS_BTN.ToolTipText = "Search tactics"
        '
        'StatusStripPanelItem2
        '
        Me.StatusStripPanelItem2.CausesValidation = False
        Me.StatusStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem2.Name = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem2.Text = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Transparent = True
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
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.BackgroundImage = Global.ZALLALIA.My.Resources.Resources.runningman
        Me.ToolStripPanelItem1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(326, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(51, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Folder"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(617, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(105, 32)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "Create Tactic(s)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cboSubfolder
        '
        Me.cboSubfolder.BackColor = System.Drawing.Color.White
        Me.cboSubfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(384, 7)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(227, 24)
        Me.cboSubfolder.TabIndex = 46
        '
        'cboFolder
        '
        Me.cboFolder.BackColor = System.Drawing.Color.White
        Me.cboFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(93, 6)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(227, 24)
        Me.cboFolder.TabIndex = 45
        '
        'frmMigrate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = Global.ZALLALIA.My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1103, 416)
        Me.Controls.Add(Me.cboSubfolder)
        Me.Controls.Add(Me.cboFolder)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MultiColumnTreeView1)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmMigrate"
        Me.Text = "MIGRATE TACTICS"
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MultiColumnTreeView1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView
    Private WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents TS_LBL_TACTC As ToolStripStatusLabel
    Friend WithEvents StatusStripPanelItem1 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents SearchTextBox1 As ToolStripTextBox
    Private WithEvents BlankContextMenuStrip1 As ContextMenuStrip
    Private WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents Search_TS_BTN As ToolStripButton
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem4 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents cboSubfolder As ComboBox
    Friend WithEvents cboFolder As ComboBox
End Class
