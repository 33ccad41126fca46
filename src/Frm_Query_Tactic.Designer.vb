<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Query_Tactic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Query_Tactic))
        Me.GridGroupingControl1 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_btn_Expand = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Collapse = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Excel = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Select_Vars = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Show_Circles = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_View_selected = New System.Windows.Forms.ToolStripButton()
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridGroupingControl1
        '
        Me.GridGroupingControl1.AllowDrop = True
        Me.GridGroupingControl1.AlphaBlendSelectionColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridGroupingControl1.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupingControl1.DefaultGridBorderStyle = Syncfusion.Windows.Forms.Grid.GridBorderStyle.None
        Me.GridGroupingControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGroupingControl1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridGroupingControl1.Location = New System.Drawing.Point(0, 31)
        Me.GridGroupingControl1.Name = "GridGroupingControl1"
        Me.GridGroupingControl1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.HideFocusSolidAndInactiveHollow
        Me.GridGroupingControl1.ShowGroupDropArea = True
        Me.GridGroupingControl1.Size = New System.Drawing.Size(1744, 633)
        Me.GridGroupingControl1.TabIndex = 0
        Me.GridGroupingControl1.Text = "GridGroupingControl1"
        Me.GridGroupingControl1.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
        Me.GridGroupingControl1.UseRightToLeftCompatibleTextBox = True
        Me.GridGroupingControl1.VersionInfo = "17.3400.0.14"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_btn_Expand, Me.TS_btn_Collapse, Me.TS_btn_Excel, Me.TS_btn_Select_Vars, Me.TS_btn_Show_Circles, Me.TS_btn_View_selected})
        Me.ToolStripEx1.LauncherStyle = Syncfusion.Windows.Forms.Tools.LauncherStyle.Metro
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.ShowCaption = False
        Me.ToolStripEx1.Size = New System.Drawing.Size(1744, 31)
        Me.ToolStripEx1.TabIndex = 1
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'TS_btn_Expand
        '
        Me.TS_btn_Expand.Image = CType(resources.GetObject("TS_btn_Expand.Image"), System.Drawing.Image)
        Me.TS_btn_Expand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Expand.Name = "TS_btn_Expand"
        Me.TS_btn_Expand.Size = New System.Drawing.Size(74, 28)
        Me.TS_btn_Expand.Text = "Expand"
        Me.TS_btn_Expand.ToolTipText = "Expand groups"
        '
        'TS_btn_Collapse
        '
        Me.TS_btn_Collapse.Image = CType(resources.GetObject("TS_btn_Collapse.Image"), System.Drawing.Image)
        Me.TS_btn_Collapse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Collapse.Name = "TS_btn_Collapse"
        Me.TS_btn_Collapse.Size = New System.Drawing.Size(80, 28)
        Me.TS_btn_Collapse.Text = "Collapse"
        Me.TS_btn_Collapse.ToolTipText = "Collapse groups"
        '
        'TS_btn_Excel
        '
        Me.TS_btn_Excel.Image = CType(resources.GetObject("TS_btn_Excel.Image"), System.Drawing.Image)
        Me.TS_btn_Excel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Excel.Name = "TS_btn_Excel"
        Me.TS_btn_Excel.Size = New System.Drawing.Size(69, 28)
        Me.TS_btn_Excel.Text = "Export"
        Me.TS_btn_Excel.ToolTipText = "Export Query results to Excel"
        '
        'TS_btn_Select_Vars
        '
        Me.TS_btn_Select_Vars.Image = CType(resources.GetObject("TS_btn_Select_Vars.Image"), System.Drawing.Image)
        Me.TS_btn_Select_Vars.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Select_Vars.Name = "TS_btn_Select_Vars"
        Me.TS_btn_Select_Vars.Size = New System.Drawing.Size(108, 28)
        Me.TS_btn_Select_Vars.Text = "Choose Fields"
        Me.TS_btn_Select_Vars.ToolTipText = "Choose default query fields"
        '
        'TS_btn_Show_Circles
        '
        Me.TS_btn_Show_Circles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Show_Circles.Image = CType(resources.GetObject("TS_btn_Show_Circles.Image"), System.Drawing.Image)
        Me.TS_btn_Show_Circles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Show_Circles.Name = "TS_btn_Show_Circles"
        Me.TS_btn_Show_Circles.Size = New System.Drawing.Size(28, 28)
        Me.TS_btn_Show_Circles.Text = "ToolStripButton1"
        '
        'TS_btn_View_selected
        '
        Me.TS_btn_View_selected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_View_selected.Image = CType(resources.GetObject("TS_btn_View_selected.Image"), System.Drawing.Image)
        Me.TS_btn_View_selected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_View_selected.Name = "TS_btn_View_selected"
        Me.TS_btn_View_selected.Size = New System.Drawing.Size(28, 28)
        Me.TS_btn_View_selected.Text = "ToolStripButton1"
        '
        'Frm_Query_Tactic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderThickness = 2
        Me.ClientSize = New System.Drawing.Size(1744, 664)
        Me.Controls.Add(Me.GridGroupingControl1)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Name = "Frm_Query_Tactic"
        Me.Text = "Frm_New_Query"
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridGroupingControl1 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents TS_btn_Expand As ToolStripButton
    Friend WithEvents TS_btn_Collapse As ToolStripButton
    Private WithEvents TS_btn_Excel As ToolStripButton
    Friend WithEvents TS_btn_Select_Vars As ToolStripButton
    Friend WithEvents TS_btn_Show_Circles As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_View_selected As System.Windows.Forms.ToolStripButton
End Class
