<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Polygons_Areas_Deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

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
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Polygons_Areas_Deprecated))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.CMS_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSM_EDIT = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_RENAME = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrrantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmartQuadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateOUTLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateFlujosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToBoundsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetworkClassificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butColor = New System.Windows.Forms.Button()
        Me.btn_load = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Clear_Btn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ckBx_Color = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.CenterAreaInMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS_MENU.SuspendLayout()
        Me.btn_load.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(-1, 39)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(673, 558)
        Me.TreeView1.TabIndex = 3
        '
        'CMS_MENU
        '
        Me.CMS_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMS_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_EDIT, Me.TSM_RENAME, Me.TSM_Delete, Me.ReportesToolStripMenuItem, Me.UpdateOUTLToolStripMenuItem, Me.SetColorToolStripMenuItem, Me.UpdateFlujosToolStripMenuItem, Me.SaveToBoundsToolStripMenuItem, Me.FilterAreaToolStripMenuItem, Me.NetworkClassificationToolStripMenuItem, Me.CenterAreaInMapToolStripMenuItem})
        Me.CMS_MENU.Name = "ContextMenuStrip1"
        Me.CMS_MENU.Size = New System.Drawing.Size(193, 268)
        Me.CMS_MENU.Text = "Polygon Action"
        '
        'TSM_EDIT
        '
        Me.TSM_EDIT.Name = "TSM_EDIT"
        Me.TSM_EDIT.Size = New System.Drawing.Size(192, 22)
        Me.TSM_EDIT.Text = "Edit"
        '
        'TSM_RENAME
        '
        Me.TSM_RENAME.Name = "TSM_RENAME"
        Me.TSM_RENAME.Size = New System.Drawing.Size(192, 22)
        Me.TSM_RENAME.Text = "Rename"
        '
        'TSM_Delete
        '
        Me.TSM_Delete.Name = "TSM_Delete"
        Me.TSM_Delete.Size = New System.Drawing.Size(192, 22)
        Me.TSM_Delete.Text = "Delete"
        '
        'ReportesToolStripMenuItem
        '
        Me.ReportesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarketReviewToolStripMenuItem, Me.QuadrrantToolStripMenuItem, Me.QuadListToolStripMenuItem, Me.SmartQuadToolStripMenuItem})
        Me.ReportesToolStripMenuItem.Name = "ReportesToolStripMenuItem"
        Me.ReportesToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ReportesToolStripMenuItem.Text = "Reports"
        '
        'MarketReviewToolStripMenuItem
        '
        Me.MarketReviewToolStripMenuItem.Name = "MarketReviewToolStripMenuItem"
        Me.MarketReviewToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.MarketReviewToolStripMenuItem.Text = "Market Review"
        '
        'QuadrrantToolStripMenuItem
        '
        Me.QuadrrantToolStripMenuItem.Name = "QuadrrantToolStripMenuItem"
        Me.QuadrrantToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.QuadrrantToolStripMenuItem.Text = "Quadrant"
        '
        'QuadListToolStripMenuItem
        '
        Me.QuadListToolStripMenuItem.Name = "QuadListToolStripMenuItem"
        Me.QuadListToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.QuadListToolStripMenuItem.Text = "Quad List"
        '
        'SmartQuadToolStripMenuItem
        '
        Me.SmartQuadToolStripMenuItem.Name = "SmartQuadToolStripMenuItem"
        Me.SmartQuadToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SmartQuadToolStripMenuItem.Text = "Newt Quad"
        '
        'UpdateOUTLToolStripMenuItem
        '
        Me.UpdateOUTLToolStripMenuItem.Name = "UpdateOUTLToolStripMenuItem"
        Me.UpdateOUTLToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.UpdateOUTLToolStripMenuItem.Text = "Update OUTL"
        '
        'SetColorToolStripMenuItem
        '
        Me.SetColorToolStripMenuItem.Name = "SetColorToolStripMenuItem"
        Me.SetColorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SetColorToolStripMenuItem.Text = "Set Color"
        '
        'UpdateFlujosToolStripMenuItem
        '
        Me.UpdateFlujosToolStripMenuItem.Name = "UpdateFlujosToolStripMenuItem"
        Me.UpdateFlujosToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.UpdateFlujosToolStripMenuItem.Text = "Update Flujos"
        '
        'SaveToBoundsToolStripMenuItem
        '
        Me.SaveToBoundsToolStripMenuItem.Name = "SaveToBoundsToolStripMenuItem"
        Me.SaveToBoundsToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SaveToBoundsToolStripMenuItem.Text = "Save To Bounds"
        '
        'FilterAreaToolStripMenuItem
        '
        Me.FilterAreaToolStripMenuItem.Name = "FilterAreaToolStripMenuItem"
        Me.FilterAreaToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.FilterAreaToolStripMenuItem.Text = "Filter Area"
        '
        'NetworkClassificationToolStripMenuItem
        '
        Me.NetworkClassificationToolStripMenuItem.Name = "NetworkClassificationToolStripMenuItem"
        Me.NetworkClassificationToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NetworkClassificationToolStripMenuItem.Text = "Network Classification"
        '
        'butColor
        '
        Me.butColor.BackColor = System.Drawing.Color.LightGray
        Me.butColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butColor.ForeColor = System.Drawing.Color.Black
        Me.butColor.Location = New System.Drawing.Point(432, 2)
        Me.butColor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.butColor.Name = "butColor"
        Me.butColor.Size = New System.Drawing.Size(103, 34)
        Me.butColor.TabIndex = 101
        Me.butColor.UseVisualStyleBackColor = False
        '
        'btn_load
        '
        Me.btn_load.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btn_load.Image = Nothing
        Me.btn_load.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.TS_Refresh, Me.ToolStripButton1, Me.Clear_Btn, Me.ToolStripSeparator2, Me.ckBx_Color})
        Me.btn_load.Location = New System.Drawing.Point(0, 0)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Office12Mode = False
        Me.btn_load.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.btn_load.Size = New System.Drawing.Size(671, 38)
        Me.btn_load.TabIndex = 503
        Me.btn_load.Text = "ToolStripEx1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
        '
        'TS_Refresh
        '
        Me.TS_Refresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_Refresh.AutoSize = False
        Me.TS_Refresh.BackgroundImage = My.Resources.Resources.refresh1
        Me.TS_Refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Refresh.Name = "TS_Refresh"
        Me.TS_Refresh.Size = New System.Drawing.Size(50, 35)
        Me.TS_Refresh.Text = "ToolStripButton3"
        Me.TS_Refresh.ToolTipText = "Refresh form"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.load
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(53, 35)
        Me.ToolStripButton1.Text = "Load"
        '
        'Clear_Btn
        '
        Me.Clear_Btn.Image = My.Resources.Resources.clear
        Me.Clear_Btn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Clear_Btn.Name = "Clear_Btn"
        Me.Clear_Btn.Size = New System.Drawing.Size(54, 35)
        Me.Clear_Btn.Text = "Clear"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 38)
        '
        'ckBx_Color
        '
        Me.ckBx_Color.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ckBx_Color.Name = "ckBx_Color"
        Me.ckBx_Color.Size = New System.Drawing.Size(80, 35)
        Me.ckBx_Color.Text = "Color Pick"
        '
        'CenterAreaInMapToolStripMenuItem
        '
        Me.CenterAreaInMapToolStripMenuItem.Name = "CenterAreaInMapToolStripMenuItem"
        Me.CenterAreaInMapToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CenterAreaInMapToolStripMenuItem.Text = "Center Area in map"
        '
        'Frm_Polygons_Areas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(106, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(30, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(671, 597)
        Me.Controls.Add(Me.butColor)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.btn_load)
        Me.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Frm_Polygons_Areas"
        Me.Text = "Areas"
        Me.CMS_MENU.ResumeLayout(False)
        Me.btn_load.ResumeLayout(False)
        Me.btn_load.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butColor As Button
    Friend WithEvents btn_load As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TS_Refresh As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Clear_Btn As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ckBx_Color As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private WithEvents TreeView1 As TreeView
    Private WithEvents ColorDialog1 As ColorDialog
    Private WithEvents CMS_MENU As ContextMenuStrip
    Private WithEvents TSM_EDIT As ToolStripMenuItem
    Private WithEvents TSM_RENAME As ToolStripMenuItem
    Private WithEvents TSM_Delete As ToolStripMenuItem
    Private WithEvents ReportesToolStripMenuItem As ToolStripMenuItem
    Private WithEvents UpdateOUTLToolStripMenuItem As ToolStripMenuItem
    Private WithEvents MarketReviewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents QuadrrantToolStripMenuItem As ToolStripMenuItem
    Private WithEvents QuadListToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SetColorToolStripMenuItem As ToolStripMenuItem
    Private WithEvents UpdateFlujosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SaveToBoundsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FilterAreaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents NetworkClassificationToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SmartQuadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CenterAreaInMapToolStripMenuItem As ToolStripMenuItem
End Class
