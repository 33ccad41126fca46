<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Tactic_Results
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Tactic_Results))
        Me.GridDataBoundGrid1 = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.cbo_Product = New System.Windows.Forms.ToolStripComboBox()
        Me.Daily_Vol = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiMenu.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridDataBoundGrid1
        '
        Me.GridDataBoundGrid1.AllowDragSelectedCols = True
        Me.GridDataBoundGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDataBoundGrid1.ContextMenuStrip = Me.MiMenu
        Me.GridDataBoundGrid1.Location = New System.Drawing.Point(12, 35)
        Me.GridDataBoundGrid1.Name = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.OptimizeInsertRemoveCells = True
        Me.GridDataBoundGrid1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.GridDataBoundGrid1.Size = New System.Drawing.Size(1120, 583)
        Me.GridDataBoundGrid1.SmartSizeBox = False
        Me.GridDataBoundGrid1.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.DoubleClick
        Me.GridDataBoundGrid1.TabIndex = 0
        Me.GridDataBoundGrid1.Text = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.UseListChangedEvent = True
        Me.GridDataBoundGrid1.UseRightToLeftCompatibleTextBox = True
        '
        'MiMenu
        '
        Me.MiMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MiMenu.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.MiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapaToolStripMenuItem, Me.FotoToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.MiMenu.Name = "MiMenu"
        Me.MiMenu.ShowImageMargin = False
        Me.MiMenu.Size = New System.Drawing.Size(91, 76)
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(90, 24)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'FotoToolStripMenuItem
        '
        Me.FotoToolStripMenuItem.Name = "FotoToolStripMenuItem"
        Me.FotoToolStripMenuItem.Size = New System.Drawing.Size(90, 24)
        Me.FotoToolStripMenuItem.Text = "Photo"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(90, 24)
        Me.DatosToolStripMenuItem.Text = "Data"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbo_Product, Me.Daily_Vol})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(1233, 47)
        Me.ToolStripEx1.TabIndex = 1
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'cbo_Product
        '
        Me.cbo_Product.Name = "cbo_Product"
        Me.cbo_Product.Size = New System.Drawing.Size(121, 28)
        '
        'Daily_Vol
        '
        Me.Daily_Vol.Name = "Daily_Vol"
        Me.Daily_Vol.Size = New System.Drawing.Size(148, 25)
        Me.Daily_Vol.Text = "ToolStripCheckBox1"
        '
        'Frm_Tactic_Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1233, 621)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.GridDataBoundGrid1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Tactic_Results"
        Me.Text = "Frm_Tactic_Results"
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiMenu.ResumeLayout(False)
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridDataBoundGrid1 As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents cbo_Product As ToolStripComboBox
    Friend WithEvents Daily_Vol As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents MiMenu As ContextMenuStrip
    Private WithEvents button1 As Syncfusion.Windows.Forms.ButtonAdv
    Private WithEvents button2 As Syncfusion.Windows.Forms.ButtonAdv
    Private label1 As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label

    Private WithEvents button3 As Syncfusion.Windows.Forms.ButtonAdv
    Private WithEvents enableDialogButton As Syncfusion.Windows.Forms.ButtonAdv
    Private WithEvents NoneCustomButton As Syncfusion.Windows.Forms.ButtonAdv
    Private panel1 As Panel
End Class
