<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TreeViewCST1
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TreeViewCST1))
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.VerticalSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.MyMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplaySelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CirclesToSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearCirclesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticTacticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCollapse = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Copy = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MiMenu.SuspendLayout()
        CType(Me.VerticalSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VerticalSplitContainer.Panel1.SuspendLayout()
        Me.VerticalSplitContainer.Panel2.SuspendLayout()
        Me.VerticalSplitContainer.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyMenu2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MiMenu
        '
        Me.MiMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.MiMenu.Name = "MiMenu"
        Me.MiMenu.ShowImageMargin = False
        Me.MiMenu.Size = New System.Drawing.Size(82, 70)
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'FotoToolStripMenuItem
        '
        Me.FotoToolStripMenuItem.Name = "FotoToolStripMenuItem"
        Me.FotoToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.FotoToolStripMenuItem.Text = "Photo"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(81, 22)
        Me.DatosToolStripMenuItem.Text = "Data"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'VerticalSplitContainer
        '
        Me.VerticalSplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalSplitContainer.Location = New System.Drawing.Point(12, 52)
        Me.VerticalSplitContainer.Name = "VerticalSplitContainer"
        '
        'VerticalSplitContainer.Panel1
        '
        Me.VerticalSplitContainer.Panel1.Controls.Add(Me.TreeView1)
        Me.VerticalSplitContainer.Panel1MinSize = 20
        '
        'VerticalSplitContainer.Panel2
        '
        Me.VerticalSplitContainer.Panel2.AutoScroll = True
        Me.VerticalSplitContainer.Panel2.Controls.Add(Me.DataGridView1)
        Me.VerticalSplitContainer.Size = New System.Drawing.Size(1016, 711)
        Me.VerticalSplitContainer.SplitterDistance = 182
        Me.VerticalSplitContainer.TabIndex = 2
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TreeView1.ContextMenuStrip = Me.MiMenu
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ImageKey = "DORVANEX 1.jpg"
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(182, 711)
        Me.TreeView1.TabIndex = 1
        Me.TreeView1.Tag = "1"
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Size = New System.Drawing.Size(830, 711)
        Me.DataGridView1.TabIndex = 0
        '
        'MyMenu2
        '
        Me.MyMenu2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MyMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.DisplaySelectionToolStripMenuItem, Me.CirclesToSelectionToolStripMenuItem, Me.ClearCirclesToolStripMenuItem, Me.AutomaticTacticsToolStripMenuItem})
        Me.MyMenu2.Name = "MiMenu"
        Me.MyMenu2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MyMenu2.Size = New System.Drawing.Size(174, 136)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem1.Text = "Checkboxes On"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "Checkboxes Off"
        '
        'DisplaySelectionToolStripMenuItem
        '
        Me.DisplaySelectionToolStripMenuItem.Name = "DisplaySelectionToolStripMenuItem"
        Me.DisplaySelectionToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.DisplaySelectionToolStripMenuItem.Text = "Display Selection"
        '
        'CirclesToSelectionToolStripMenuItem
        '
        Me.CirclesToSelectionToolStripMenuItem.Name = "CirclesToSelectionToolStripMenuItem"
        Me.CirclesToSelectionToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CirclesToSelectionToolStripMenuItem.Text = "Circles to selection"
        '
        'ClearCirclesToolStripMenuItem
        '
        Me.ClearCirclesToolStripMenuItem.Name = "ClearCirclesToolStripMenuItem"
        Me.ClearCirclesToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ClearCirclesToolStripMenuItem.Text = "Clear Circles"
        '
        'AutomaticTacticsToolStripMenuItem
        '
        Me.AutomaticTacticsToolStripMenuItem.Name = "AutomaticTacticsToolStripMenuItem"
        Me.AutomaticTacticsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AutomaticTacticsToolStripMenuItem.Text = "Automatic Tactics"
        '
        'tsbCollapse
        '
        Me.tsbCollapse.Image = My.Resources.Resources.collapse
        Me.tsbCollapse.Location = New System.Drawing.Point(54, 5)
        Me.tsbCollapse.Name = "tsbCollapse"
        Me.tsbCollapse.Size = New System.Drawing.Size(28, 28)
        Me.tsbCollapse.TabIndex = 3
        Me.tsbCollapse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCollapse.UseVisualStyleBackColor = True
        '
        'btn_Copy
        '
        Me.btn_Copy.Image = My.Resources.Resources.copy
        Me.btn_Copy.Location = New System.Drawing.Point(85, 5)
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(28, 28)
        Me.btn_Copy.TabIndex = 4
        Me.btn_Copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Copy.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(116, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(37, 30)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "Font"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TreeViewCST1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1036, 773)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btn_Copy)
        Me.Controls.Add(Me.tsbCollapse)
        Me.Controls.Add(Me.VerticalSplitContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TreeViewCST1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Tag = "sizable"
        Me.Text = "        TreeView"
        Me.Controls.SetChildIndex(Me.VerticalSplitContainer, 0)
        Me.Controls.SetChildIndex(Me.tsbCollapse, 0)
        Me.Controls.SetChildIndex(Me.btn_Copy, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        Me.MiMenu.ResumeLayout(False)
        Me.VerticalSplitContainer.Panel1.ResumeLayout(False)
        Me.VerticalSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.VerticalSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VerticalSplitContainer.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyMenu2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MiMenu As Windows.Forms.ContextMenuStrip
    Friend WithEvents MapaToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents FotoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As Windows.Forms.ImageList
    Friend WithEvents VerticalSplitContainer As Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As Windows.Forms.TreeView
    Friend WithEvents DataGridView1 As Windows.Forms.DataGridView
    Friend WithEvents MyMenu2 As Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplaySelectionToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents CirclesToSelectionToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearCirclesToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticTacticsToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCollapse As Windows.Forms.Button
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents btn_Copy As Windows.Forms.Button
    Friend WithEvents Button4 As Windows.Forms.Button
    Friend WithEvents FontDialog1 As Windows.Forms.FontDialog
End Class
