<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_View_tactic_Results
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.Daily_Vol = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.CkBx_Cell_Formatting = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripLabel1 = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.SSB_Firtst = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.STB_NEXT = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SST_btn_NEXT = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.SSB_LAST = New Syncfusion.Windows.Forms.Tools.StatusStripButton()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_PageNum = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.cbo_Product = New System.Windows.Forms.ComboBox()
        Me.cbo_Tactics = New System.Windows.Forms.ComboBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEx1.SuspendLayout()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataGridView1.Location = New System.Drawing.Point(12, 43)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1202, 496)
        Me.DataGridView1.TabIndex = 0
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.AutoSize = False
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Daily_Vol, Me.CkBx_Cell_Formatting})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.ShowCaption = False
        Me.ToolStripEx1.Size = New System.Drawing.Size(1217, 40)
        Me.ToolStripEx1.TabIndex = 2
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'Daily_Vol
        '
        Me.Daily_Vol.Name = "Daily_Vol"
        Me.Daily_Vol.Size = New System.Drawing.Size(52, 37)
        Me.Daily_Vol.Text = "Daily"
        '
        'CkBx_Cell_Formatting
        '
        Me.CkBx_Cell_Formatting.Name = "CkBx_Cell_Formatting"
        Me.CkBx_Cell_Formatting.Size = New System.Drawing.Size(131, 37)
        Me.CkBx_Cell_Formatting.Text = "ToolStripCheckBox1"
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1217, 25)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripLabel1, Me.SSB_Firtst, Me.STB_NEXT, Me.SST_btn_NEXT, Me.SSB_LAST, Me.ToolStripStatusLabel1, Me.Lbl_PageNum})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 536)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.Empty
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Size = New System.Drawing.Size(1217, 25)
        Me.StatusStripEx1.TabIndex = 3
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'StatusStripLabel1
        '
        Me.StatusStripLabel1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripLabel1.Name = "StatusStripLabel1"
        Me.StatusStripLabel1.Size = New System.Drawing.Size(103, 15)
        Me.StatusStripLabel1.Text = "Page Navigation:  "
        '
        'SSB_Firtst
        '
        Me.SSB_Firtst.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SSB_Firtst.Name = "SSB_Firtst"
        Me.SSB_Firtst.Size = New System.Drawing.Size(33, 19)
        Me.SSB_Firtst.Text = "First"
        '
        'STB_NEXT
        '
        Me.STB_NEXT.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.STB_NEXT.Name = "STB_NEXT"
        Me.STB_NEXT.Size = New System.Drawing.Size(35, 19)
        Me.STB_NEXT.Text = "Next"
        '
        'SST_btn_NEXT
        '
        Me.SST_btn_NEXT.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SST_btn_NEXT.Name = "SST_btn_NEXT"
        Me.SST_btn_NEXT.Size = New System.Drawing.Size(56, 19)
        Me.SST_btn_NEXT.Text = "Previous"
        '
        'SSB_LAST
        '
        Me.SSB_LAST.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SSB_LAST.Name = "SSB_LAST"
        Me.SSB_LAST.Size = New System.Drawing.Size(32, 19)
        Me.SSB_LAST.Text = "Last"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(120, 15)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'Lbl_PageNum
        '
        Me.Lbl_PageNum.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.Lbl_PageNum.Name = "Lbl_PageNum"
        Me.Lbl_PageNum.Size = New System.Drawing.Size(61, 15)
        Me.Lbl_PageNum.Text = "     Page #:"
        '
        'cbo_Product
        '
        Me.cbo_Product.FormattingEnabled = True
        Me.cbo_Product.Location = New System.Drawing.Point(516, 12)
        Me.cbo_Product.Name = "cbo_Product"
        Me.cbo_Product.Size = New System.Drawing.Size(231, 21)
        Me.cbo_Product.TabIndex = 4
        '
        'cbo_Tactics
        '
        Me.cbo_Tactics.FormattingEnabled = True
        Me.cbo_Tactics.Location = New System.Drawing.Point(775, 12)
        Me.cbo_Tactics.Name = "cbo_Tactics"
        Me.cbo_Tactics.Size = New System.Drawing.Size(323, 21)
        Me.cbo_Tactics.TabIndex = 5
        '
        'Frm_View_tactic_Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1217, 561)
        Me.Controls.Add(Me.cbo_Tactics)
        Me.Controls.Add(Me.cbo_Product)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Frm_View_tactic_Results"
        Me.Text = "Frm_View_tactic_Results"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.StatusStripEx1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents Daily_Vol As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Friend WithEvents SSB_Firtst As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents STB_NEXT As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents SST_btn_NEXT As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents SSB_LAST As Syncfusion.Windows.Forms.Tools.StatusStripButton
    Friend WithEvents StatusStripLabel1 As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents cbo_Product As ComboBox
    Friend WithEvents cbo_Tactics As ComboBox
    Friend WithEvents CkBx_Cell_Formatting As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Lbl_PageNum As Syncfusion.Windows.Forms.Tools.StatusStripLabel
End Class
