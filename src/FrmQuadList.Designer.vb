<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQuadList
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
        Me.GridDataBoundGrid1 = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.MiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridDataBoundGrid1
        '
        Me.GridDataBoundGrid1.AllowDragSelectedCols = True
        Me.GridDataBoundGrid1.ContextMenuStrip = Me.MiMenu
        Me.GridDataBoundGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDataBoundGrid1.Location = New System.Drawing.Point(0, 0)
        Me.GridDataBoundGrid1.Name = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.OptimizeInsertRemoveCells = True
        Me.GridDataBoundGrid1.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.VisibleAlways
        Me.GridDataBoundGrid1.Size = New System.Drawing.Size(687, 261)
        Me.GridDataBoundGrid1.SmartSizeBox = False
        Me.GridDataBoundGrid1.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.SortMultiColumn
        Me.GridDataBoundGrid1.TabIndex = 0
        Me.GridDataBoundGrid1.Text = "GridDataBoundGrid1"
        Me.GridDataBoundGrid1.UseListChangedEvent = True
        Me.GridDataBoundGrid1.UseRightToLeftCompatibleTextBox = True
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
        'FrmQuadList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 261)
        Me.Controls.Add(Me.GridDataBoundGrid1)
        Me.Name = "FrmQuadList"
        Me.Text = "FrmQuadList"
        CType(Me.GridDataBoundGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridDataBoundGrid1 As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
    Friend WithEvents MiMenu As ContextMenuStrip
    Friend WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As ToolStripMenuItem
End Class
