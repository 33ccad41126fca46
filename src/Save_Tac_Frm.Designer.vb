<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Save_Tac_Frm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Save_Tac_Frm))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Btn_SaveTac = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBL_TACTIC_LIST = New System.Windows.Forms.Label()
        Me.Save_Name_Box = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_PANEL = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_CKBX_NEW_TAC = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_CKBX_Exitent_TAC = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.lbl_TAC_NAME = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox1.Controls.Add(Me.lbl_TAC_NAME)
        Me.GroupBox1.Controls.Add(Me.Btn_SaveTac)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboSubfolder)
        Me.GroupBox1.Controls.Add(Me.cboFolder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LBL_TACTIC_LIST)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.Save_Name_Box)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(0, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(605, 315)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Btn_SaveTac
        '
        Me.Btn_SaveTac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_SaveTac.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_SaveTac.Image = CType(resources.GetObject("Btn_SaveTac.Image"), System.Drawing.Image)
        Me.Btn_SaveTac.Location = New System.Drawing.Point(543, 282)
        Me.Btn_SaveTac.Name = "Btn_SaveTac"
        Me.Btn_SaveTac.Size = New System.Drawing.Size(32, 27)
        Me.Btn_SaveTac.TabIndex = 10
        Me.Btn_SaveTac.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Sub-Folder"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSubfolder
        '
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(64, 48)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(249, 21)
        Me.cboSubfolder.TabIndex = 8
        '
        'cboFolder
        '
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(64, 19)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(249, 21)
        Me.cboFolder.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Folder"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBL_TACTIC_LIST
        '
        Me.LBL_TACTIC_LIST.Location = New System.Drawing.Point(5, 77)
        Me.LBL_TACTIC_LIST.Name = "LBL_TACTIC_LIST"
        Me.LBL_TACTIC_LIST.Size = New System.Drawing.Size(58, 13)
        Me.LBL_TACTIC_LIST.TabIndex = 4
        Me.LBL_TACTIC_LIST.Text = "Tactic List"
        Me.LBL_TACTIC_LIST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Save_Name_Box
        '
        Me.Save_Name_Box.Location = New System.Drawing.Point(64, 76)
        Me.Save_Name_Box.Name = "Save_Name_Box"
        Me.Save_Name_Box.Size = New System.Drawing.Size(248, 20)
        Me.Save_Name_Box.TabIndex = 2
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(64, 76)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(529, 199)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_PANEL})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(605, 28)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.DarkBlue
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(74, 25)
        Me.ToolStripLabel1.Text = "Create as:  "
        '
        'TS_PANEL
        '
        Me.TS_PANEL.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Etched
        Me.TS_PANEL.CausesValidation = False
        Me.TS_PANEL.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TS_PANEL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_NEW_TAC, Me.TS_CKBX_Exitent_TAC})
        Me.TS_PANEL.Name = "TS_PANEL"
        Me.TS_PANEL.Size = New System.Drawing.Size(249, 28)
        Me.TS_PANEL.Text = "ToolStripPanelItem1"
        Me.TS_PANEL.Transparent = True
        Me.TS_PANEL.UseStandardLayout = True
        '
        'TS_CKBX_NEW_TAC
        '
        Me.TS_CKBX_NEW_TAC.AccessibleRole = System.Windows.Forms.AccessibleRole.CheckButton
        Me.TS_CKBX_NEW_TAC.Checked = True
        Me.TS_CKBX_NEW_TAC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_CKBX_NEW_TAC.Name = "TS_CKBX_NEW_TAC"
        Me.TS_CKBX_NEW_TAC.Size = New System.Drawing.Size(83, 19)
        Me.TS_CKBX_NEW_TAC.Text = "New Tactic"
        '
        'TS_CKBX_Exitent_TAC
        '
        Me.TS_CKBX_Exitent_TAC.Name = "TS_CKBX_Exitent_TAC"
        Me.TS_CKBX_Exitent_TAC.Size = New System.Drawing.Size(158, 19)
        Me.TS_CKBX_Exitent_TAC.Text = "Append to existing tactic"
        '
        'lbl_TAC_NAME
        '
        Me.lbl_TAC_NAME.ForeColor = System.Drawing.Color.Black
        Me.lbl_TAC_NAME.Location = New System.Drawing.Point(5, 77)
        Me.lbl_TAC_NAME.Name = "lbl_TAC_NAME"
        Me.lbl_TAC_NAME.Size = New System.Drawing.Size(58, 13)
        Me.lbl_TAC_NAME.TabIndex = 11
        Me.lbl_TAC_NAME.Text = "Tactic Name"
        Me.lbl_TAC_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Save_Tac_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionBarHeight = 25
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 25)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(605, 343)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Save_Tac_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save Tactic"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ListBox1 As ListBox
    Private WithEvents cboSubfolder As ComboBox
    Private WithEvents cboFolder As ComboBox
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Private WithEvents LBL_TACTIC_LIST As Label
    Private WithEvents Save_Name_Box As TextBox
    Private WithEvents Label4 As Label
    Friend WithEvents TS_PANEL As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_CKBX_NEW_TAC As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_CKBX_Exitent_TAC As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents Btn_SaveTac As Button
    Private WithEvents lbl_TAC_NAME As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
End Class
