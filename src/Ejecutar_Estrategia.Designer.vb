<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ejecutar_Estrategia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ejecutar_Estrategia))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Mi_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EjecutarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDistanceOverride = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarNombreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Visualizar_Tactica = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteEDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COPYEDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegarEDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGraphResults = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAreaTop60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedShowAndSaveTop60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedAllAndSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketAnalisysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDistanceFlush = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.menuOrderBy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotarEnMapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EjecutarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderByNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunSelectedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1.SuspendLayout()
        Me.Mi_MENU.SuspendLayout()
        Me.menuOrderBy.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(5, 426)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(497, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(482, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(2, 36)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(500, 387)
        Me.TreeView1.TabIndex = 2
        '
        'Mi_MENU
        '
        Me.Mi_MENU.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Mi_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem, Me.EjecutarToolStripMenuItem, Me.tsmDistanceOverride, Me.MapaToolStripMenuItem, Me.ArchivoToolStripMenuItem, Me.Visualizar_Tactica, Me.DeleteEDSToolStripMenuItem, Me.COPYEDSToolStripMenuItem, Me.PegarEDSToolStripMenuItem, Me.AnalizarToolStripMenuItem, Me.TacticChangesToolStripMenuItem, Me.tsmGraphResults, Me.ChangeFolderToolStripMenuItem, Me.tsmTA, Me.MarketAnalisysToolStripMenuItem, Me.tsmDistanceFlush})
        Me.Mi_MENU.Name = "ContextMenuStrip1"
        Me.Mi_MENU.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Mi_MENU.ShowImageMargin = False
        Me.Mi_MENU.Size = New System.Drawing.Size(154, 356)
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.EditarToolStripMenuItem.Text = "Alter Tactic"
        '
        'EjecutarToolStripMenuItem
        '
        Me.EjecutarToolStripMenuItem.Name = "EjecutarToolStripMenuItem"
        Me.EjecutarToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.EjecutarToolStripMenuItem.Text = "Run"
        '
        'tsmDistanceOverride
        '
        Me.tsmDistanceOverride.Name = "tsmDistanceOverride"
        Me.tsmDistanceOverride.Size = New System.Drawing.Size(153, 22)
        Me.tsmDistanceOverride.Text = "Distance Override"
        '
        'MapaToolStripMenuItem
        '
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.MapaToolStripMenuItem.Text = "Map"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarNombreToolStripMenuItem1, Me.CopiarToolStripMenuItem1, Me.EliminarToolStripMenuItem1, Me.EmailToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ArchivoToolStripMenuItem.Text = "Tactic"
        '
        'CambiarNombreToolStripMenuItem1
        '
        Me.CambiarNombreToolStripMenuItem1.Name = "CambiarNombreToolStripMenuItem1"
        Me.CambiarNombreToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.CambiarNombreToolStripMenuItem1.Text = "Rename"
        '
        'CopiarToolStripMenuItem1
        '
        Me.CopiarToolStripMenuItem1.Name = "CopiarToolStripMenuItem1"
        Me.CopiarToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.CopiarToolStripMenuItem1.Text = "Copy"
        '
        'EliminarToolStripMenuItem1
        '
        Me.EliminarToolStripMenuItem1.Name = "EliminarToolStripMenuItem1"
        Me.EliminarToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.EliminarToolStripMenuItem1.Text = "Delete"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
        Me.EmailToolStripMenuItem.Visible = False
        '
        'Visualizar_Tactica
        '
        Me.Visualizar_Tactica.Name = "Visualizar_Tactica"
        Me.Visualizar_Tactica.Size = New System.Drawing.Size(153, 22)
        Me.Visualizar_Tactica.Text = "Visualize"
        Me.Visualizar_Tactica.Visible = False
        '
        'DeleteEDSToolStripMenuItem
        '
        Me.DeleteEDSToolStripMenuItem.Name = "DeleteEDSToolStripMenuItem"
        Me.DeleteEDSToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.DeleteEDSToolStripMenuItem.Text = "Delete Store"
        '
        'COPYEDSToolStripMenuItem
        '
        Me.COPYEDSToolStripMenuItem.Name = "COPYEDSToolStripMenuItem"
        Me.COPYEDSToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.COPYEDSToolStripMenuItem.Text = "Copy Store"
        '
        'PegarEDSToolStripMenuItem
        '
        Me.PegarEDSToolStripMenuItem.Name = "PegarEDSToolStripMenuItem"
        Me.PegarEDSToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PegarEDSToolStripMenuItem.Text = "Paste Store"
        '
        'AnalizarToolStripMenuItem
        '
        Me.AnalizarToolStripMenuItem.Name = "AnalizarToolStripMenuItem"
        Me.AnalizarToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AnalizarToolStripMenuItem.Text = "Performance Matrix"
        '
        'TacticChangesToolStripMenuItem
        '
        Me.TacticChangesToolStripMenuItem.Name = "TacticChangesToolStripMenuItem"
        Me.TacticChangesToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.TacticChangesToolStripMenuItem.Text = "Tactic Changes"
        '
        'tsmGraphResults
        '
        Me.tsmGraphResults.Name = "tsmGraphResults"
        Me.tsmGraphResults.Size = New System.Drawing.Size(153, 22)
        Me.tsmGraphResults.Text = "Graph Results"
        '
        'ChangeFolderToolStripMenuItem
        '
        Me.ChangeFolderToolStripMenuItem.Name = "ChangeFolderToolStripMenuItem"
        Me.ChangeFolderToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ChangeFolderToolStripMenuItem.Text = "Change folder"
        '
        'tsmTA
        '
        Me.tsmTA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAreaToolStripMenuItem, Me.ViewAreaTop60ToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ClearToolStripMenuItem, Me.SelectedShowAndSaveTop60ToolStripMenuItem, Me.SelectedAllAndSaveToolStripMenuItem})
        Me.tsmTA.Name = "tsmTA"
        Me.tsmTA.Size = New System.Drawing.Size(153, 22)
        Me.tsmTA.Text = "TA"
        '
        'ViewAreaToolStripMenuItem
        '
        Me.ViewAreaToolStripMenuItem.Name = "ViewAreaToolStripMenuItem"
        Me.ViewAreaToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ViewAreaToolStripMenuItem.Text = "View Area (Max #)"
        '
        'ViewAreaTop60ToolStripMenuItem
        '
        Me.ViewAreaTop60ToolStripMenuItem.Name = "ViewAreaTop60ToolStripMenuItem"
        Me.ViewAreaTop60ToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ViewAreaTop60ToolStripMenuItem.Text = "View Area (Top 80%)"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'SelectedShowAndSaveTop60ToolStripMenuItem
        '
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Name = "SelectedShowAndSaveTop60ToolStripMenuItem"
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Text = "Selected show and save Top 80%"
        '
        'SelectedAllAndSaveToolStripMenuItem
        '
        Me.SelectedAllAndSaveToolStripMenuItem.Name = "SelectedAllAndSaveToolStripMenuItem"
        Me.SelectedAllAndSaveToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.SelectedAllAndSaveToolStripMenuItem.Text = "Selected All and save"
        '
        'MarketAnalisysToolStripMenuItem
        '
        Me.MarketAnalisysToolStripMenuItem.Name = "MarketAnalisysToolStripMenuItem"
        Me.MarketAnalisysToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.MarketAnalisysToolStripMenuItem.Text = "Tactic Analysis"
        '
        'tsmDistanceFlush
        '
        Me.tsmDistanceFlush.Name = "tsmDistanceFlush"
        Me.tsmDistanceFlush.Size = New System.Drawing.Size(153, 22)
        Me.tsmDistanceFlush.Text = "Distance Flush"
        '
        'menuOrderBy
        '
        Me.menuOrderBy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PlotarEnMapaToolStripMenuItem, Me.EjecutarToolStripMenuItem1, Me.OrderByNameToolStripMenuItem, Me.RunSelectedToolStripMenuItem1})
        Me.menuOrderBy.Name = "menuOrderBy"
        Me.menuOrderBy.Size = New System.Drawing.Size(206, 114)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnToolStripMenuItem, Me.OffToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.ToolStripMenuItem1.Text = "Turn Check boxes"
        '
        'OnToolStripMenuItem
        '
        Me.OnToolStripMenuItem.Name = "OnToolStripMenuItem"
        Me.OnToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OnToolStripMenuItem.Text = "On"
        '
        'OffToolStripMenuItem
        '
        Me.OffToolStripMenuItem.Name = "OffToolStripMenuItem"
        Me.OffToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OffToolStripMenuItem.Text = "Off"
        '
        'PlotarEnMapaToolStripMenuItem
        '
        Me.PlotarEnMapaToolStripMenuItem.Name = "PlotarEnMapaToolStripMenuItem"
        Me.PlotarEnMapaToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.PlotarEnMapaToolStripMenuItem.Text = "Display selection  in Map"
        '
        'EjecutarToolStripMenuItem1
        '
        Me.EjecutarToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocationToolStripMenuItem, Me.RealToolStripMenuItem, Me.TacticSummaryToolStripMenuItem})
        Me.EjecutarToolStripMenuItem1.Name = "EjecutarToolStripMenuItem1"
        Me.EjecutarToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.EjecutarToolStripMenuItem1.Text = "Tactic Results"
        '
        'LocationToolStripMenuItem
        '
        Me.LocationToolStripMenuItem.Name = "LocationToolStripMenuItem"
        Me.LocationToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.LocationToolStripMenuItem.Text = "Location"
        '
        'RealToolStripMenuItem
        '
        Me.RealToolStripMenuItem.Name = "RealToolStripMenuItem"
        Me.RealToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.RealToolStripMenuItem.Text = "Real"
        '
        'TacticSummaryToolStripMenuItem
        '
        Me.TacticSummaryToolStripMenuItem.Name = "TacticSummaryToolStripMenuItem"
        Me.TacticSummaryToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TacticSummaryToolStripMenuItem.Text = "Tactic Summary"
        '
        'OrderByNameToolStripMenuItem
        '
        Me.OrderByNameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateToolStripMenuItem, Me.NameToolStripMenuItem, Me.TacticIDToolStripMenuItem})
        Me.OrderByNameToolStripMenuItem.Name = "OrderByNameToolStripMenuItem"
        Me.OrderByNameToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OrderByNameToolStripMenuItem.Text = "Order Tactics by"
        '
        'DateToolStripMenuItem
        '
        Me.DateToolStripMenuItem.Name = "DateToolStripMenuItem"
        Me.DateToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.DateToolStripMenuItem.Text = "Date"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.NameToolStripMenuItem.Text = "Name"
        '
        'TacticIDToolStripMenuItem
        '
        Me.TacticIDToolStripMenuItem.Name = "TacticIDToolStripMenuItem"
        Me.TacticIDToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.TacticIDToolStripMenuItem.Text = "Tactic ID"
        '
        'RunSelectedToolStripMenuItem1
        '
        Me.RunSelectedToolStripMenuItem1.Name = "RunSelectedToolStripMenuItem1"
        Me.RunSelectedToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.RunSelectedToolStripMenuItem1.Text = "Run Selected"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripProgressBar1, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 4)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(499, 30)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(26, 27)
        Me.ToolStripButton1.Text = "Refresh"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(26, 27)
        Me.ToolStripButton2.Text = "View Results"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(26, 27)
        Me.ToolStripButton3.Text = "Visualize"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 18)
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(26, 27)
        Me.ToolStripButton4.Text = "Run"
        '
        'Ejecutar_Estrategia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 452)
        Me.ContextMenuStrip = Me.Mi_MENU
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TreeView1)
        Me.Name = "Ejecutar_Estrategia"
        Me.Tag = "sizable"
        Me.Text = "Execute and process tactics..."
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Mi_MENU.ResumeLayout(False)
        Me.menuOrderBy.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Mi_MENU As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Visualizar_Tactica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EjecutarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarNombreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COPYEDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PegarEDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TacticChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents menuOrderBy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OrderByNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EjecutarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlotarEnMapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TacticIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TacticSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGraphResults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAreaTop60ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedShowAndSaveTop60ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedAllAndSaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunSelectedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents tsmDistanceOverride As ToolStripMenuItem
    Friend WithEvents MarketAnalisysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmDistanceFlush As ToolStripMenuItem
End Class
