<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAreasControl_Deprecated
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
        Dim TreeNodeAdv1 As Syncfusion.Windows.Forms.Tools.TreeNodeAdv = New Syncfusion.Windows.Forms.Tools.TreeNodeAdv()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ckbxDrawCircle = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cklistPolygons = New System.Windows.Forms.CheckedListBox()
        Me.TreeViewAdv1 = New Syncfusion.Windows.Forms.Tools.TreeViewAdv()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TreeViewAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Beige
        Me.GroupBox3.Controls.Add(Me.ckbxDrawCircle)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.cklistPolygons)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(284, 144)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Areas / Polygons"
        '
        'ckbxDrawCircle
        '
        Me.ckbxDrawCircle.AutoSize = True
        Me.ckbxDrawCircle.Location = New System.Drawing.Point(3, 122)
        Me.ckbxDrawCircle.Margin = New System.Windows.Forms.Padding(2)
        Me.ckbxDrawCircle.Name = "ckbxDrawCircle"
        Me.ckbxDrawCircle.Size = New System.Drawing.Size(80, 17)
        Me.ckbxDrawCircle.TabIndex = 7
        Me.ckbxDrawCircle.Text = "Draw Circle"
        Me.ckbxDrawCircle.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(3, 90)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 22)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Load"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(59, 90)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 22)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Clear"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cklistPolygons
        '
        Me.cklistPolygons.FormattingEnabled = True
        Me.cklistPolygons.Location = New System.Drawing.Point(-2, 27)
        Me.cklistPolygons.Margin = New System.Windows.Forms.Padding(2)
        Me.cklistPolygons.Name = "cklistPolygons"
        Me.cklistPolygons.ScrollAlwaysVisible = True
        Me.cklistPolygons.Size = New System.Drawing.Size(110, 49)
        Me.cklistPolygons.TabIndex = 4
        '
        'TreeViewAdv1
        '
        Me.TreeViewAdv1.CanSelectDisabledNode = False
        Me.TreeViewAdv1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.TreeViewAdv1.HelpTextControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeViewAdv1.HelpTextControl.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewAdv1.HelpTextControl.Name = "helpText"
        Me.TreeViewAdv1.HelpTextControl.Size = New System.Drawing.Size(49, 15)
        Me.TreeViewAdv1.HelpTextControl.TabIndex = 0
        Me.TreeViewAdv1.HelpTextControl.Text = "help text"
        Me.TreeViewAdv1.Location = New System.Drawing.Point(0, 144)
        Me.TreeViewAdv1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.TreeViewAdv1.Name = "TreeViewAdv1"
        TreeNodeAdv1.ChildStyle.EnsureDefaultOptionedChild = True
        TreeNodeAdv1.EnsureDefaultOptionedChild = True
        TreeNodeAdv1.MultiLine = True
        TreeNodeAdv1.PlusMinusSize = New System.Drawing.Size(9, 9)
        TreeNodeAdv1.ShowLine = True
        TreeNodeAdv1.Text = "Node0"
        Me.TreeViewAdv1.Nodes.AddRange(New Syncfusion.Windows.Forms.Tools.TreeNodeAdv() {TreeNodeAdv1})
        Me.TreeViewAdv1.ShowFocusRect = True
        Me.TreeViewAdv1.Size = New System.Drawing.Size(284, 117)
        Me.TreeViewAdv1.Style = Syncfusion.Windows.Forms.Tools.TreeStyle.Office2007
        Me.TreeViewAdv1.TabIndex = 9
        Me.TreeViewAdv1.Text = "TreeViewAdv1"
        '
        '
        '
        Me.TreeViewAdv1.ToolTipControl.BackColor = System.Drawing.SystemColors.Info
        Me.TreeViewAdv1.ToolTipControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeViewAdv1.ToolTipControl.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewAdv1.ToolTipControl.Name = "toolTip"
        Me.TreeViewAdv1.ToolTipControl.Size = New System.Drawing.Size(41, 15)
        Me.TreeViewAdv1.ToolTipControl.TabIndex = 1
        Me.TreeViewAdv1.ToolTipControl.Text = "toolTip"
        '
        'FrmAreasControl_Deprecated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.TreeViewAdv1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "FrmAreasControl"
        Me.Text = "FrmAreasControl"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TreeViewAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ckbxDrawCircle As CheckBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents cklistPolygons As CheckedListBox
    Friend WithEvents TreeViewAdv1 As Syncfusion.Windows.Forms.Tools.TreeViewAdv
End Class
