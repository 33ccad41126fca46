<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TacticReportSyncGapAnalysis
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private components As System.ComponentModel.IContainer

    'NOTE: Esta rutina es exigida por el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TacticReportSyncGapAnalysis))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.StatusStripSplitButton1 = New Syncfusion.Windows.Forms.Tools.StatusStripSplitButton()
        Me.GridGroupingControl2 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.StatusStripEx1.SuspendLayout()
        CType(Me.GridGroupingControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStripEx1.BackgroundImage = My.Resources.Resources.refresh
        Me.StatusStripEx1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1288, 24)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Top
        Me.StatusStripEx1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripSplitButton1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.ShowItemToolTips = True
        Me.StatusStripEx1.Size = New System.Drawing.Size(1288, 24)
        Me.StatusStripEx1.TabIndex = 43
        Me.StatusStripEx1.Text = "StatusStripEx1"
        Me.StatusStripEx1.UseWaitCursor = True
        '
        'StatusStripSplitButton1
        '
        Me.StatusStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StatusStripSplitButton1.Image = CType(resources.GetObject("StatusStripSplitButton1.Image"), System.Drawing.Image)
        Me.StatusStripSplitButton1.Name = "StatusStripSplitButton1"
        Me.StatusStripSplitButton1.Size = New System.Drawing.Size(35, 22)
        Me.StatusStripSplitButton1.Text = "StatusStripSplitButton1"
        '
        'GridGroupingControl2
        '
        Me.GridGroupingControl2.AlphaBlendSelectionColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridGroupingControl2.Appearance.AnyCell.Font.Facename = "Verdana"
        Me.GridGroupingControl2.Appearance.AnyCell.TextColor = System.Drawing.Color.MidnightBlue
        Me.GridGroupingControl2.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupingControl2.ChildGroupOptions.ShowAddNewRecordBeforeDetails = False
        Me.GridGroupingControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGroupingControl2.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Office2010Silver
        Me.GridGroupingControl2.Location = New System.Drawing.Point(0, 24)
        Me.GridGroupingControl2.Name = "GridGroupingControl2"
        Me.GridGroupingControl2.NestedTableGroupOptions.ShowAddNewRecordBeforeDetails = False
        Me.GridGroupingControl2.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.GridGroupingControl2.ShowGroupDropArea = True
        Me.GridGroupingControl2.Size = New System.Drawing.Size(1288, 387)
        Me.GridGroupingControl2.TabIndex = 44
        Me.GridGroupingControl2.TableOptions.GridLineBorder = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer)))
        Me.GridGroupingControl2.Text = "GridGroupingControl1"
        Me.GridGroupingControl2.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
        Me.GridGroupingControl2.TopLevelGroupOptions.ShowCaption = False
        Me.GridGroupingControl2.UseInvariantCulture = True
        Me.GridGroupingControl2.UseRightToLeftCompatibleTextBox = True
        Me.GridGroupingControl2.UseWaitCursor = True
        Me.GridGroupingControl2.VersionInfo = "4.301.0.0"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(1157, -1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "Expand"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.UseWaitCursor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(1220, -1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(57, 23)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "Collapse"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.UseWaitCursor = True
        '
        'frm_TacticReportSyncGapAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Planner
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1288, 411)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GridGroupingControl2)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frm_TacticReportSyncGapAnalysis"
        Me.Text = "Tactic Results - GAP Analysis"
        Me.UseWaitCursor = True
        Me.StatusStripEx1.ResumeLayout(False)
        CType(Me.GridGroupingControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStripEx1 As Syncfusion.Windows.Forms.Tools.StatusStripEx
    Public WithEvents GridGroupingControl2 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents StatusStripSplitButton1 As Syncfusion.Windows.Forms.Tools.StatusStripSplitButton
End Class
