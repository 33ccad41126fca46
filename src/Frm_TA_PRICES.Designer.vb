<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_PRICES
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TA_PRICES))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.chbSO = New System.Windows.Forms.CheckBox()
        Me.tsbNextNode = New System.Windows.Forms.ToolStripButton()
        Me.KC9 = New System.Windows.Forms.CheckBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPreviousNode = New System.Windows.Forms.ToolStripButton()
        Me.tsbLastNode = New System.Windows.Forms.ToolStripButton()
        Me.tsbFirstNode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.KC7 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.cboTO = New System.Windows.Forms.ComboBox()
        Me.cboFrom = New System.Windows.Forms.ComboBox()
        Me.KC8 = New System.Windows.Forms.CheckBox()
        Me.Menu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdjustToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KC6 = New System.Windows.Forms.CheckBox()
        Me.KC5 = New System.Windows.Forms.CheckBox()
        Me.KC4 = New System.Windows.Forms.CheckBox()
        Me.KC3 = New System.Windows.Forms.CheckBox()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.KC2 = New System.Windows.Forms.CheckBox()
        Me.tsbCheckBox = New System.Windows.Forms.ToolStripButton()
        Me.tsbCollapse = New System.Windows.Forms.ToolStripButton()
        Me.chbEnableGraph2 = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chbVolumeLastYear = New System.Windows.Forms.CheckBox()
        Me.chbVolume = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KC1 = New System.Windows.Forms.CheckBox()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.Refresh_Graph = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Menu1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(129, 620)
        Me.TreeView1.TabIndex = 0
        '
        'chbSO
        '
        Me.chbSO.AutoSize = True
        Me.chbSO.Checked = True
        Me.chbSO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbSO.Location = New System.Drawing.Point(5, 4)
        Me.chbSO.Name = "chbSO"
        Me.chbSO.Size = New System.Drawing.Size(41, 17)
        Me.chbSO.TabIndex = 27
        Me.chbSO.Text = "SO"
        Me.chbSO.UseVisualStyleBackColor = True
        '
        'tsbNextNode
        '
        Me.tsbNextNode.BackgroundImage = My.Resources.Resources.FORWARD212
        Me.tsbNextNode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbNextNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNextNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNextNode.Name = "tsbNextNode"
        Me.tsbNextNode.Size = New System.Drawing.Size(23, 22)
        Me.tsbNextNode.Text = "Next"
        '
        'KC9
        '
        Me.KC9.AutoSize = True
        Me.KC9.Checked = True
        Me.KC9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC9.Location = New System.Drawing.Point(472, 4)
        Me.KC9.Name = "KC9"
        Me.KC9.Size = New System.Drawing.Size(46, 17)
        Me.KC9.TabIndex = 26
        Me.KC9.Text = "KC9"
        Me.KC9.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPreviousNode
        '
        Me.tsbPreviousNode.BackgroundImage = My.Resources.Resources.Back212
        Me.tsbPreviousNode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbPreviousNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPreviousNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPreviousNode.Name = "tsbPreviousNode"
        Me.tsbPreviousNode.Size = New System.Drawing.Size(23, 22)
        Me.tsbPreviousNode.Text = "Previous"
        '
        'tsbLastNode
        '
        Me.tsbLastNode.BackgroundImage = My.Resources.Resources.arrow_icon12b
        Me.tsbLastNode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbLastNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLastNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLastNode.Name = "tsbLastNode"
        Me.tsbLastNode.Size = New System.Drawing.Size(23, 22)
        Me.tsbLastNode.Text = "Last"
        '
        'tsbFirstNode
        '
        Me.tsbFirstNode.BackgroundImage = My.Resources.Resources.arrow_icon12
        Me.tsbFirstNode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbFirstNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirstNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirstNode.Name = "tsbFirstNode"
        Me.tsbFirstNode.Size = New System.Drawing.Size(23, 22)
        Me.tsbFirstNode.Text = "First"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'KC7
        '
        Me.KC7.AutoSize = True
        Me.KC7.Checked = True
        Me.KC7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC7.Location = New System.Drawing.Point(368, 4)
        Me.KC7.Name = "KC7"
        Me.KC7.Size = New System.Drawing.Size(46, 17)
        Me.KC7.TabIndex = 24
        Me.KC7.Text = "KC7"
        Me.KC7.UseVisualStyleBackColor = True
        '
        'cboProduct
        '
        Me.cboProduct.BackColor = System.Drawing.Color.White
        Me.cboProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(224, 5)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(121, 24)
        Me.cboProduct.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.cboProduct, "Product")
        '
        'cboTO
        '
        Me.cboTO.BackColor = System.Drawing.Color.White
        Me.cboTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTO.FormattingEnabled = True
        Me.cboTO.Location = New System.Drawing.Point(492, 5)
        Me.cboTO.Name = "cboTO"
        Me.cboTO.Size = New System.Drawing.Size(121, 24)
        Me.cboTO.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.cboTO, "To")
        '
        'cboFrom
        '
        Me.cboFrom.BackColor = System.Drawing.Color.White
        Me.cboFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboFrom.FormattingEnabled = True
        Me.cboFrom.Location = New System.Drawing.Point(361, 5)
        Me.cboFrom.Name = "cboFrom"
        Me.cboFrom.Size = New System.Drawing.Size(121, 24)
        Me.cboFrom.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cboFrom, "From")
        '
        'KC8
        '
        Me.KC8.AutoSize = True
        Me.KC8.Checked = True
        Me.KC8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC8.Location = New System.Drawing.Point(420, 4)
        Me.KC8.Name = "KC8"
        Me.KC8.Size = New System.Drawing.Size(46, 17)
        Me.KC8.TabIndex = 25
        Me.KC8.Text = "KC8"
        Me.KC8.UseVisualStyleBackColor = True
        '
        'Menu1
        '
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.AdjustToolStripMenuItem})
        Me.Menu1.Name = "Menu1"
        Me.Menu1.Size = New System.Drawing.Size(109, 48)
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'AdjustToolStripMenuItem
        '
        Me.AdjustToolStripMenuItem.Name = "AdjustToolStripMenuItem"
        Me.AdjustToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.AdjustToolStripMenuItem.Text = "Adjust"
        '
        'KC6
        '
        Me.KC6.AutoSize = True
        Me.KC6.Checked = True
        Me.KC6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC6.Location = New System.Drawing.Point(316, 4)
        Me.KC6.Name = "KC6"
        Me.KC6.Size = New System.Drawing.Size(46, 17)
        Me.KC6.TabIndex = 23
        Me.KC6.Text = "KC6"
        Me.KC6.UseVisualStyleBackColor = True
        '
        'KC5
        '
        Me.KC5.AutoSize = True
        Me.KC5.Checked = True
        Me.KC5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC5.Location = New System.Drawing.Point(264, 4)
        Me.KC5.Name = "KC5"
        Me.KC5.Size = New System.Drawing.Size(46, 17)
        Me.KC5.TabIndex = 20
        Me.KC5.Text = "KC5"
        Me.KC5.UseVisualStyleBackColor = True
        '
        'KC4
        '
        Me.KC4.AutoSize = True
        Me.KC4.Checked = True
        Me.KC4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC4.Location = New System.Drawing.Point(212, 4)
        Me.KC4.Name = "KC4"
        Me.KC4.Size = New System.Drawing.Size(46, 17)
        Me.KC4.TabIndex = 19
        Me.KC4.Text = "KC4"
        Me.KC4.UseVisualStyleBackColor = True
        '
        'KC3
        '
        Me.KC3.AutoSize = True
        Me.KC3.Checked = True
        Me.KC3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC3.Location = New System.Drawing.Point(160, 4)
        Me.KC3.Name = "KC3"
        Me.KC3.Size = New System.Drawing.Size(46, 17)
        Me.KC3.TabIndex = 18
        Me.KC3.Text = "KC3"
        Me.KC3.UseVisualStyleBackColor = True
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Map"
        Me.ToolStripButton2.Visible = False
        '
        'KC2
        '
        Me.KC2.AutoSize = True
        Me.KC2.Checked = True
        Me.KC2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC2.Location = New System.Drawing.Point(108, 4)
        Me.KC2.Name = "KC2"
        Me.KC2.Size = New System.Drawing.Size(46, 17)
        Me.KC2.TabIndex = 17
        Me.KC2.Text = "KC2"
        Me.KC2.UseVisualStyleBackColor = True
        '
        'tsbCheckBox
        '
        Me.tsbCheckBox.BackgroundImage = My.Resources.Resources.Check
        Me.tsbCheckBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbCheckBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCheckBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCheckBox.Name = "tsbCheckBox"
        Me.tsbCheckBox.Size = New System.Drawing.Size(23, 22)
        Me.tsbCheckBox.Tag = "0"
        Me.tsbCheckBox.Text = "Include Selection"
        '
        'tsbCollapse
        '
        Me.tsbCollapse.BackgroundImage = My.Resources.Resources.collapse
        Me.tsbCollapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCollapse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCollapse.Name = "tsbCollapse"
        Me.tsbCollapse.Size = New System.Drawing.Size(23, 22)
        Me.tsbCollapse.Tag = "0"
        Me.tsbCollapse.Text = "tsbCollapse"
        Me.tsbCollapse.ToolTipText = "Hide"
        '
        'chbEnableGraph2
        '
        Me.chbEnableGraph2.AutoSize = True
        Me.chbEnableGraph2.Location = New System.Drawing.Point(68, 14)
        Me.chbEnableGraph2.Name = "chbEnableGraph2"
        Me.chbEnableGraph2.Size = New System.Drawing.Size(15, 14)
        Me.chbEnableGraph2.TabIndex = 31
        Me.chbEnableGraph2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 35)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chbEnableGraph2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.zg1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Refresh_Graph)
        Me.SplitContainer1.Size = New System.Drawing.Size(1362, 620)
        Me.SplitContainer1.SplitterDistance = 129
        Me.SplitContainer1.TabIndex = 35
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.chbVolumeLastYear)
        Me.Panel2.Controls.Add(Me.chbVolume)
        Me.Panel2.Location = New System.Drawing.Point(628, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(195, 23)
        Me.Panel2.TabIndex = 32
        '
        'chbVolumeLastYear
        '
        Me.chbVolumeLastYear.AutoSize = True
        Me.chbVolumeLastYear.Location = New System.Drawing.Point(86, 3)
        Me.chbVolumeLastYear.Name = "chbVolumeLastYear"
        Me.chbVolumeLastYear.Size = New System.Drawing.Size(102, 17)
        Me.chbVolumeLastYear.TabIndex = 12
        Me.chbVolumeLastYear.Text = "Vol Año Pasado"
        Me.chbVolumeLastYear.UseVisualStyleBackColor = True
        '
        'chbVolume
        '
        Me.chbVolume.AutoSize = True
        Me.chbVolume.Checked = True
        Me.chbVolume.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVolume.Location = New System.Drawing.Point(13, 3)
        Me.chbVolume.Name = "chbVolume"
        Me.chbVolume.Size = New System.Drawing.Size(74, 17)
        Me.chbVolume.TabIndex = 11
        Me.chbVolume.Text = "Vol Actual"
        Me.chbVolume.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.chbSO)
        Me.Panel1.Controls.Add(Me.KC9)
        Me.Panel1.Controls.Add(Me.KC8)
        Me.Panel1.Controls.Add(Me.KC7)
        Me.Panel1.Controls.Add(Me.KC6)
        Me.Panel1.Controls.Add(Me.KC5)
        Me.Panel1.Controls.Add(Me.KC4)
        Me.Panel1.Controls.Add(Me.KC3)
        Me.Panel1.Controls.Add(Me.KC2)
        Me.Panel1.Controls.Add(Me.KC1)
        Me.Panel1.Location = New System.Drawing.Point(89, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(524, 23)
        Me.Panel1.TabIndex = 29
        '
        'KC1
        '
        Me.KC1.AutoSize = True
        Me.KC1.Checked = True
        Me.KC1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KC1.Location = New System.Drawing.Point(56, 4)
        Me.KC1.Name = "KC1"
        Me.KC1.Size = New System.Drawing.Size(46, 17)
        Me.KC1.TabIndex = 16
        Me.KC1.Text = "KC1"
        Me.KC1.UseVisualStyleBackColor = True
        '
        'zg1
        '
        Me.zg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(8, 46)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(1218, 571)
        Me.zg1.TabIndex = 3
        '
        'Refresh_Graph
        '
        Me.Refresh_Graph.BackgroundImage = My.Resources.Resources.DORVANEX
        Me.Refresh_Graph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Refresh_Graph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Refresh_Graph.ForeColor = System.Drawing.Color.Black
        Me.Refresh_Graph.Location = New System.Drawing.Point(8, -1)
        Me.Refresh_Graph.Name = "Refresh_Graph"
        Me.Refresh_Graph.Size = New System.Drawing.Size(54, 41)
        Me.Refresh_Graph.TabIndex = 28
        Me.Refresh_Graph.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCollapse, Me.tsbCheckBox, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.tsbFirstNode, Me.tsbPreviousNode, Me.tsbNextNode, Me.tsbLastNode, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(39, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(162, 25)
        Me.ToolStrip1.TabIndex = 36
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(849, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Show Hull"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(930, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 23)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "Save Hull to Zones"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1051, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 23)
        Me.Button3.TabIndex = 42
        Me.Button3.Text = "Show from Zones"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Frm_TA_PRICES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1364, 653)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.cboTO)
        Me.Controls.Add(Me.cboFrom)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_ZONES_DISPLAYvb"
        Me.Text = "Price Zones"
        Me.Menu1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents chbSO As CheckBox
    Friend WithEvents tsbNextNode As ToolStripButton
    Friend WithEvents KC9 As CheckBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbPreviousNode As ToolStripButton
    Friend WithEvents tsbLastNode As ToolStripButton
    Friend WithEvents tsbFirstNode As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents KC7 As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cboProduct As ComboBox
    Friend WithEvents cboTO As ComboBox
    Friend WithEvents cboFrom As ComboBox
    Friend WithEvents KC8 As CheckBox
    Friend WithEvents Menu1 As ContextMenuStrip
    Friend WithEvents ShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdjustToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KC6 As CheckBox
    Friend WithEvents KC5 As CheckBox
    Friend WithEvents KC4 As CheckBox
    Friend WithEvents KC3 As CheckBox
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents KC2 As CheckBox
    Friend WithEvents tsbCheckBox As ToolStripButton
    Friend WithEvents tsbCollapse As ToolStripButton
    Friend WithEvents chbEnableGraph2 As CheckBox
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents KC1 As CheckBox
    Friend WithEvents Refresh_Graph As Button
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Panel2 As Panel
    Friend WithEvents chbVolumeLastYear As CheckBox
    Friend WithEvents chbVolume As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
End Class
