<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_AREAS_POLYGONS_NEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_AREAS_POLYGONS_NEW))
        Dim BaseStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim BaseStyleInfo2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo()
        Dim BaseStyleInfo3 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo()
        Dim BaseStyleInfo4 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.TSEX1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_LOAD = New System.Windows.Forms.ToolStripButton()
        Me.Clear_Btn = New System.Windows.Forms.ToolStripButton()
        Me.TS_CKBX_POLY_LABELS = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_TRANSPARENCY = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_CKBX_ColorPick = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.MultiColumnTreeView1 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView()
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
        Me.CenterAreaInMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QueryGeneratorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateKMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POLY_CTXT_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorPickerButton1 = New Syncfusion.Windows.Forms.ColorPickerButton()
        Me.PointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSEX1.SuspendLayout()
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_MENU.SuspendLayout()
        Me.POLY_CTXT_MENU.SuspendLayout()
        Me.SuspendLayout()
        '
        'TSEX1
        '
        Me.TSEX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TSEX1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSEX1.Image = Nothing
        Me.TSEX1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.TS_Refresh, Me.TS_btn_LOAD, Me.Clear_Btn, Me.TS_CKBX_POLY_LABELS, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.TS_CBO_TRANSPARENCY, Me.TS_CKBX_ColorPick})
        Me.TSEX1.Location = New System.Drawing.Point(0, 0)
        Me.TSEX1.Name = "TSEX1"
        Me.TSEX1.Office12Mode = False
        Me.TSEX1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TSEX1.Size = New System.Drawing.Size(720, 38)
        Me.TSEX1.TabIndex = 504
        Me.TSEX1.Text = "ToolStripEx1"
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
        Me.TS_Refresh.BackgroundImage = CType(resources.GetObject("TS_Refresh.BackgroundImage"), System.Drawing.Image)
        Me.TS_Refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Refresh.Name = "TS_Refresh"
        Me.TS_Refresh.Size = New System.Drawing.Size(50, 35)
        Me.TS_Refresh.Text = "ToolStripButton3"
        Me.TS_Refresh.ToolTipText = "Refresh form"
        '
        'TS_btn_LOAD
        '
        Me.TS_btn_LOAD.Image = My.Resources.Resources.load
        Me.TS_btn_LOAD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_LOAD.Name = "TS_btn_LOAD"
        Me.TS_btn_LOAD.Size = New System.Drawing.Size(53, 35)
        Me.TS_btn_LOAD.Text = "Load"
        '
        'Clear_Btn
        '
        Me.Clear_Btn.Image = My.Resources.Resources.clear
        Me.Clear_Btn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Clear_Btn.Name = "Clear_Btn"
        Me.Clear_Btn.Size = New System.Drawing.Size(54, 35)
        Me.Clear_Btn.Text = "Clear"
        '
        'TS_CKBX_POLY_LABELS
        '
        Me.TS_CKBX_POLY_LABELS.Name = "TS_CKBX_POLY_LABELS"
        Me.TS_CKBX_POLY_LABELS.Size = New System.Drawing.Size(86, 35)
        Me.TS_CKBX_POLY_LABELS.Text = "Area Labels"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(82, 35)
        Me.ToolStripLabel1.Text = "Transparency: "
        '
        'TS_CBO_TRANSPARENCY
        '
        Me.TS_CBO_TRANSPARENCY.Name = "TS_CBO_TRANSPARENCY"
        Me.TS_CBO_TRANSPARENCY.Size = New System.Drawing.Size(121, 38)
        '
        'TS_CKBX_ColorPick
        '
        Me.TS_CKBX_ColorPick.Name = "TS_CKBX_ColorPick"
        Me.TS_CKBX_ColorPick.Size = New System.Drawing.Size(80, 35)
        Me.TS_CKBX_ColorPick.Text = "Color Pick"
        '
        'MultiColumnTreeView1
        '
        Me.MultiColumnTreeView1.AutoAdjustMultiLineHeight = True
        Me.MultiColumnTreeView1.BackColor = System.Drawing.Color.LightSteelBlue
        BaseStyleInfo1.CheckBoxTickThickness = 1
        BaseStyleInfo1.CheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        BaseStyleInfo1.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        BaseStyleInfo1.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        BaseStyleInfo1.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        BaseStyleInfo1.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        BaseStyleInfo1.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        BaseStyleInfo1.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        BaseStyleInfo1.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        BaseStyleInfo1.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        BaseStyleInfo1.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        BaseStyleInfo1.ShowOptionButton = True
        BaseStyleInfo4.CheckBoxTickThickness = 1
        BaseStyleInfo4.CheckColor = System.Drawing.Color.Coral
        BaseStyleInfo4.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        BaseStyleInfo4.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        BaseStyleInfo4.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        BaseStyleInfo4.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        BaseStyleInfo4.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        BaseStyleInfo4.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        BaseStyleInfo4.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        BaseStyleInfo4.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        BaseStyleInfo4.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        BaseStyleInfo4.ShowOptionButton = True
        Me.MultiColumnTreeView1.BaseStylePairs.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair() {New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard", BaseStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - SubItem", BaseStyleInfo2), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - Column", BaseStyleInfo3), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("BaseStyle1", BaseStyleInfo4)})
        Me.MultiColumnTreeView1.BeforeTouchSize = New System.Drawing.Size(720, 522)
        Me.MultiColumnTreeView1.ColumnsHeaderBackground = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Control)
        Me.MultiColumnTreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MultiColumnTreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiColumnTreeView1.ForeColor = System.Drawing.Color.Black
        Me.MultiColumnTreeView1.HelpTextControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.HelpTextControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.HelpTextControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.HelpTextControl.Name = "m_helpText"
        Me.MultiColumnTreeView1.HelpTextControl.Size = New System.Drawing.Size(49, 15)
        Me.MultiColumnTreeView1.HelpTextControl.TabIndex = 0
        Me.MultiColumnTreeView1.HelpTextControl.Text = "help text"
        Me.MultiColumnTreeView1.Location = New System.Drawing.Point(0, 38)
        Me.MultiColumnTreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.MultiColumnTreeView1.Name = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.NodeHoverColor = System.Drawing.Color.LightSteelBlue
        Me.MultiColumnTreeView1.ShowOptionButtons = True
        Me.MultiColumnTreeView1.Size = New System.Drawing.Size(720, 522)
        Me.MultiColumnTreeView1.TabIndex = 505
        Me.MultiColumnTreeView1.Text = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.ThemeStyle.TreeNodeAdvStyle.CheckBoxTickThickness = 0
        Me.MultiColumnTreeView1.ToolTipControl.BackColor = System.Drawing.SystemColors.Info
        Me.MultiColumnTreeView1.ToolTipControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.ToolTipControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.ToolTipControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.ToolTipControl.Name = "m_toolTip"
        Me.MultiColumnTreeView1.ToolTipControl.Size = New System.Drawing.Size(41, 15)
        Me.MultiColumnTreeView1.ToolTipControl.TabIndex = 1
        Me.MultiColumnTreeView1.ToolTipControl.Text = "toolTip"
        '
        'CMS_MENU
        '
        Me.CMS_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMS_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_EDIT, Me.TSM_RENAME, Me.TSM_Delete, Me.ReportesToolStripMenuItem, Me.UpdateOUTLToolStripMenuItem, Me.SetColorToolStripMenuItem, Me.UpdateFlujosToolStripMenuItem, Me.SaveToBoundsToolStripMenuItem, Me.FilterAreaToolStripMenuItem, Me.NetworkClassificationToolStripMenuItem, Me.CenterAreaInMapToolStripMenuItem, Me.QueryGeneratorToolStripMenuItem, Me.CreateKMLToolStripMenuItem})
        Me.CMS_MENU.Name = "ContextMenuStrip1"
        Me.CMS_MENU.Size = New System.Drawing.Size(193, 312)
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
        Me.SmartQuadToolStripMenuItem.Text = "New Quad"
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
        'CenterAreaInMapToolStripMenuItem
        '
        Me.CenterAreaInMapToolStripMenuItem.Name = "CenterAreaInMapToolStripMenuItem"
        Me.CenterAreaInMapToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CenterAreaInMapToolStripMenuItem.Text = "Center Area in map"
        '
        'QueryGeneratorToolStripMenuItem
        '
        Me.QueryGeneratorToolStripMenuItem.Name = "QueryGeneratorToolStripMenuItem"
        Me.QueryGeneratorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.QueryGeneratorToolStripMenuItem.Text = "Query Generator"
        '
        'CreateKMLToolStripMenuItem
        '
        Me.CreateKMLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PointsToolStripMenuItem, Me.AreaToolStripMenuItem})
        Me.CreateKMLToolStripMenuItem.Name = "CreateKMLToolStripMenuItem"
        Me.CreateKMLToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CreateKMLToolStripMenuItem.Text = "Create KML"
        '
        'POLY_CTXT_MENU
        '
        Me.POLY_CTXT_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.POLY_CTXT_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.POLY_CTXT_MENU.Name = "ContextMenuStrip1"
        Me.POLY_CTXT_MENU.Size = New System.Drawing.Size(174, 48)
        Me.POLY_CTXT_MENU.Text = "Polygon Action"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem1.Text = "Set Polygon Labels"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "Calc # Outlets"
        '
        'ColorPickerButton1
        '
        Me.ColorPickerButton1.BeforeTouchSize = New System.Drawing.Size(72, 33)
        Me.ColorPickerButton1.Location = New System.Drawing.Point(469, 118)
        Me.ColorPickerButton1.Name = "ColorPickerButton1"
        Me.ColorPickerButton1.Size = New System.Drawing.Size(72, 33)
        Me.ColorPickerButton1.TabIndex = 506
        Me.ColorPickerButton1.Text = "ColorPickerButton1"
        '
        'PointsToolStripMenuItem
        '
        Me.PointsToolStripMenuItem.Name = "PointsToolStripMenuItem"
        Me.PointsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PointsToolStripMenuItem.Text = "Points"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AreaToolStripMenuItem.Text = "Area"
        '
        'FRM_AREAS_POLYGONS_NEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(34, 34)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(720, 560)
        Me.Controls.Add(Me.ColorPickerButton1)
        Me.Controls.Add(Me.MultiColumnTreeView1)
        Me.Controls.Add(Me.TSEX1)
        Me.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "FRM_AREAS_POLYGONS_NEW"
        Me.Text = "CUSTOM AREA VISUALIZER & DETAILS"
        Me.TSEX1.ResumeLayout(False)
        Me.TSEX1.PerformLayout()
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_MENU.ResumeLayout(False)
        Me.POLY_CTXT_MENU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TSEX1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TS_Refresh As ToolStripButton
    Friend WithEvents TS_btn_LOAD As ToolStripButton
    Friend WithEvents Clear_Btn As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents MultiColumnTreeView1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView
    Private WithEvents CMS_MENU As ContextMenuStrip
    Private WithEvents TSM_EDIT As ToolStripMenuItem
    Private WithEvents TSM_RENAME As ToolStripMenuItem
    Private WithEvents TSM_Delete As ToolStripMenuItem
    Private WithEvents ReportesToolStripMenuItem As ToolStripMenuItem
    Private WithEvents MarketReviewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents QuadrrantToolStripMenuItem As ToolStripMenuItem
    Private WithEvents QuadListToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SmartQuadToolStripMenuItem As ToolStripMenuItem
    Private WithEvents UpdateOUTLToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SetColorToolStripMenuItem As ToolStripMenuItem
    Private WithEvents UpdateFlujosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SaveToBoundsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FilterAreaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents NetworkClassificationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CenterAreaInMapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QueryGeneratorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents TS_CBO_TRANSPARENCY As ToolStripComboBox
    Friend WithEvents TS_CKBX_ColorPick As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents CreateKMLToolStripMenuItem As ToolStripMenuItem
    Private WithEvents POLY_CTXT_MENU As ContextMenuStrip
    Private WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents TS_CKBX_POLY_LABELS As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ColorPickerButton1 As Syncfusion.Windows.Forms.ColorPickerButton
    Friend WithEvents PointsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AreaToolStripMenuItem As ToolStripMenuItem
End Class
