<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Save_Merged_Tacs_Frm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Save_Merged_Tacs_Frm))
        Me.TS_SAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_EXIT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Nueva_Táctica = New System.Windows.Forms.RadioButton()
        Me.Táctica_Existente = New System.Windows.Forms.RadioButton()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Save_Name_Box = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStripEx1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS_SAVE
        '
        Me.TS_SAVE.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_SAVE.AutoSize = False
        Me.TS_SAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_SAVE.Image = CType(resources.GetObject("TS_SAVE.Image"), System.Drawing.Image)
        Me.TS_SAVE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_SAVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_SAVE.Name = "TS_SAVE"
        Me.TS_SAVE.Size = New System.Drawing.Size(36, 36)
        Me.TS_SAVE.Text = "ToolStripButton1"
        Me.TS_SAVE.ToolTipText = "Save Tactic"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 35)
        '
        'TS_EXIT
        '
        Me.TS_EXIT.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_EXIT.AutoSize = False
        Me.TS_EXIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_EXIT.Image = CType(resources.GetObject("TS_EXIT.Image"), System.Drawing.Image)
        Me.TS_EXIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_EXIT.Name = "TS_EXIT"
        Me.TS_EXIT.Size = New System.Drawing.Size(36, 36)
        Me.TS_EXIT.Text = "ToolStripButton2"
        Me.TS_EXIT.ToolTipText = "Exit form"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.AutoSize = False
        Me.ToolStripEx1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_EXIT, Me.ToolStripSeparator4, Me.ToolStripSeparator3, Me.ToolStripSeparator2, Me.ToolStripSeparator1, Me.TS_SAVE})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 349)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(578, 35)
        Me.ToolStripEx1.Stretch = True
        Me.ToolStripEx1.TabIndex = 12
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'Nueva_Táctica
        '
        Me.Nueva_Táctica.AutoSize = True
        Me.Nueva_Táctica.Checked = True
        Me.Nueva_Táctica.Location = New System.Drawing.Point(5, 7)
        Me.Nueva_Táctica.Margin = New System.Windows.Forms.Padding(4)
        Me.Nueva_Táctica.Name = "Nueva_Táctica"
        Me.Nueva_Táctica.Size = New System.Drawing.Size(124, 20)
        Me.Nueva_Táctica.TabIndex = 11
        Me.Nueva_Táctica.TabStop = True
        Me.Nueva_Táctica.Text = "To a New Tactic"
        Me.Nueva_Táctica.UseVisualStyleBackColor = True
        '
        'Táctica_Existente
        '
        Me.Táctica_Existente.AutoSize = True
        Me.Táctica_Existente.Location = New System.Drawing.Point(149, 7)
        Me.Táctica_Existente.Margin = New System.Windows.Forms.Padding(4)
        Me.Táctica_Existente.Name = "Táctica_Existente"
        Me.Táctica_Existente.Size = New System.Drawing.Size(144, 20)
        Me.Táctica_Existente.TabIndex = 10
        Me.Táctica_Existente.Text = "To an Existing tactic"
        Me.Táctica_Existente.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(77, 91)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(489, 212)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'cboSubfolder
        '
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(77, 59)
        Me.cboSubfolder.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(299, 24)
        Me.cboSubfolder.TabIndex = 8
        '
        'cboFolder
        '
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(77, 23)
        Me.cboFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(299, 24)
        Me.cboFolder.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Folder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 96)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name"
        '
        'Save_Name_Box
        '
        Me.Save_Name_Box.Location = New System.Drawing.Point(77, 94)
        Me.Save_Name_Box.Margin = New System.Windows.Forms.Padding(4)
        Me.Save_Name_Box.Name = "Save_Name_Box"
        Me.Save_Name_Box.Size = New System.Drawing.Size(299, 22)
        Me.Save_Name_Box.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.cboSubfolder)
        Me.GroupBox1.Controls.Add(Me.cboFolder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Save_Name_Box)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(3, 35)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(575, 311)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Save_Merged_Tacs_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 384)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.Nueva_Táctica)
        Me.Controls.Add(Me.Táctica_Existente)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Save_Merged_Tacs_Frm"
        Me.Text = "Save Merged Tactics"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TS_SAVE As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TS_EXIT As ToolStripButton
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Nueva_Táctica As RadioButton
    Friend WithEvents Táctica_Existente As RadioButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Private WithEvents cboSubfolder As ComboBox
    Private WithEvents cboFolder As ComboBox
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Private WithEvents Label1 As Label
    Private WithEvents Save_Name_Box As TextBox
    Friend WithEvents GroupBox1 As GroupBox
End Class
