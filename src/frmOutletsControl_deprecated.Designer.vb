<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOutletsControl_deprecated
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
        Dim MetroColorTable1 As Syncfusion.Windows.Forms.MetroColorTable = New Syncfusion.Windows.Forms.MetroColorTable()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOutletsControl_deprecated))
        Me.MultiColumnComboBox1 = New Syncfusion.Windows.Forms.Tools.MultiColumnComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CkBxEditPoly = New System.Windows.Forms.CheckBox()
        Me.cklistPolygons = New System.Windows.Forms.CheckedListBox()
        Me.ckbxDrawPoly = New System.Windows.Forms.CheckBox()
        Me.btnOpenKML = New System.Windows.Forms.Button()
        Me.ckbxDrawCircle = New System.Windows.Forms.CheckBox()
        Me.btn_Load_Poly = New System.Windows.Forms.Button()
        Me.btnSavePolygon = New System.Windows.Forms.Button()
        Me.Clear_Btn = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ckbxTOutl_Sqr = New System.Windows.Forms.CheckBox()
        Me.btnCleanCosmeticMarkers = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pbLabel = New System.Windows.Forms.PictureBox()
        Me.CkBxCreateTheme = New System.Windows.Forms.CheckBox()
        Me.ckbxLabelsSwitch = New System.Windows.Forms.CheckBox()
        Me.lblLogoAction = New System.Windows.Forms.Label()
        Me.cboLogoAction = New System.Windows.Forms.ComboBox()
        Me.GmapControlTabs = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_GMAP_IMPORT = New System.Windows.Forms.Button()
        Me.cboGmapMode = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CkBxTileGridLines = New System.Windows.Forms.CheckBox()
        CType(Me.MultiColumnComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GmapControlTabs.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MultiColumnComboBox1
        '
        Me.MultiColumnComboBox1.BeforeTouchSize = New System.Drawing.Size(235, 21)
        Me.MultiColumnComboBox1.Location = New System.Drawing.Point(7, 18)
        Me.MultiColumnComboBox1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MultiColumnComboBox1.Name = "MultiColumnComboBox1"
        MetroColorTable1.ArrowChecked = System.Drawing.Color.Black
        MetroColorTable1.ArrowInActive = System.Drawing.Color.White
        MetroColorTable1.ArrowNormal = System.Drawing.Color.Gray
        MetroColorTable1.ArrowNormalBackGround = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer))
        MetroColorTable1.ArrowPushed = System.Drawing.Color.Black
        MetroColorTable1.ArrowPushedBackGround = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(90, Byte), Integer))
        MetroColorTable1.ScrollerBackground = System.Drawing.Color.White
        MetroColorTable1.ThumbChecked = System.Drawing.Color.Black
        MetroColorTable1.ThumbInActive = System.Drawing.Color.White
        MetroColorTable1.ThumbNormal = System.Drawing.Color.Gray
        MetroColorTable1.ThumbPushed = System.Drawing.Color.Black
        MetroColorTable1.ThumbPushedBorder = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.MultiColumnComboBox1.ScrollMetroColorTable = MetroColorTable1
        Me.MultiColumnComboBox1.Size = New System.Drawing.Size(235, 21)
        Me.MultiColumnComboBox1.TabIndex = 13
        Me.MultiColumnComboBox1.Text = "MultiColumnComboBox1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CkBxEditPoly)
        Me.TabPage3.Controls.Add(Me.cklistPolygons)
        Me.TabPage3.Controls.Add(Me.ckbxDrawPoly)
        Me.TabPage3.Controls.Add(Me.btnOpenKML)
        Me.TabPage3.Controls.Add(Me.ckbxDrawCircle)
        Me.TabPage3.Controls.Add(Me.btn_Load_Poly)
        Me.TabPage3.Controls.Add(Me.btnSavePolygon)
        Me.TabPage3.Controls.Add(Me.Clear_Btn)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(251, 196)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Areas/Polygons"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CkBxEditPoly
        '
        Me.CkBxEditPoly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkBxEditPoly.AutoSize = True
        Me.CkBxEditPoly.Location = New System.Drawing.Point(365, 86)
        Me.CkBxEditPoly.Margin = New System.Windows.Forms.Padding(2)
        Me.CkBxEditPoly.Name = "CkBxEditPoly"
        Me.CkBxEditPoly.Size = New System.Drawing.Size(44, 17)
        Me.CkBxEditPoly.TabIndex = 105
        Me.CkBxEditPoly.Text = "Edit"
        Me.CkBxEditPoly.UseVisualStyleBackColor = True
        '
        'cklistPolygons
        '
        Me.cklistPolygons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cklistPolygons.FormattingEnabled = True
        Me.cklistPolygons.Location = New System.Drawing.Point(6, 9)
        Me.cklistPolygons.Name = "cklistPolygons"
        Me.cklistPolygons.Size = New System.Drawing.Size(353, 169)
        Me.cklistPolygons.TabIndex = 104
        '
        'ckbxDrawPoly
        '
        Me.ckbxDrawPoly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckbxDrawPoly.AutoSize = True
        Me.ckbxDrawPoly.Location = New System.Drawing.Point(366, 65)
        Me.ckbxDrawPoly.Margin = New System.Windows.Forms.Padding(2)
        Me.ckbxDrawPoly.Name = "ckbxDrawPoly"
        Me.ckbxDrawPoly.Size = New System.Drawing.Size(51, 17)
        Me.ckbxDrawPoly.TabIndex = 101
        Me.ckbxDrawPoly.Text = "Draw"
        Me.ckbxDrawPoly.UseVisualStyleBackColor = True
        '
        'btnOpenKML
        '
        Me.btnOpenKML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenKML.Location = New System.Drawing.Point(367, 171)
        Me.btnOpenKML.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOpenKML.Name = "btnOpenKML"
        Me.btnOpenKML.Size = New System.Drawing.Size(48, 22)
        Me.btnOpenKML.TabIndex = 102
        Me.btnOpenKML.Text = "KML"
        Me.btnOpenKML.UseVisualStyleBackColor = True
        '
        'ckbxDrawCircle
        '
        Me.ckbxDrawCircle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckbxDrawCircle.AutoSize = True
        Me.ckbxDrawCircle.Location = New System.Drawing.Point(366, 150)
        Me.ckbxDrawCircle.Margin = New System.Windows.Forms.Padding(2)
        Me.ckbxDrawCircle.Name = "ckbxDrawCircle"
        Me.ckbxDrawCircle.Size = New System.Drawing.Size(52, 17)
        Me.ckbxDrawCircle.TabIndex = 99
        Me.ckbxDrawCircle.Text = "Circle"
        Me.ckbxDrawCircle.UseVisualStyleBackColor = True
        '
        'btn_Load_Poly
        '
        Me.btn_Load_Poly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Load_Poly.Location = New System.Drawing.Point(363, 6)
        Me.btn_Load_Poly.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Load_Poly.Name = "btn_Load_Poly"
        Me.btn_Load_Poly.Size = New System.Drawing.Size(48, 22)
        Me.btn_Load_Poly.TabIndex = 98
        Me.btn_Load_Poly.Text = "Load"
        Me.btn_Load_Poly.UseVisualStyleBackColor = True
        '
        'btnSavePolygon
        '
        Me.btnSavePolygon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSavePolygon.Location = New System.Drawing.Point(366, 122)
        Me.btnSavePolygon.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSavePolygon.Name = "btnSavePolygon"
        Me.btnSavePolygon.Size = New System.Drawing.Size(52, 24)
        Me.btnSavePolygon.TabIndex = 100
        Me.btnSavePolygon.Text = "Save Window"
        Me.btnSavePolygon.UseVisualStyleBackColor = True
        '
        'Clear_Btn
        '
        Me.Clear_Btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Clear_Btn.Location = New System.Drawing.Point(363, 32)
        Me.Clear_Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.Clear_Btn.Name = "Clear_Btn"
        Me.Clear_Btn.Size = New System.Drawing.Size(48, 22)
        Me.Clear_Btn.TabIndex = 97
        Me.Clear_Btn.Text = "Clear"
        Me.Clear_Btn.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(251, 196)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Outlets"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Linen
        Me.GroupBox1.Controls.Add(Me.ckbxTOutl_Sqr)
        Me.GroupBox1.Controls.Add(Me.btnCleanCosmeticMarkers)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.pbLabel)
        Me.GroupBox1.Controls.Add(Me.CkBxCreateTheme)
        Me.GroupBox1.Controls.Add(Me.ckbxLabelsSwitch)
        Me.GroupBox1.Controls.Add(Me.MultiColumnComboBox1)
        Me.GroupBox1.Controls.Add(Me.lblLogoAction)
        Me.GroupBox1.Controls.Add(Me.cboLogoAction)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(245, 190)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Analyzer Controls"
        '
        'ckbxTOutl_Sqr
        '
        Me.ckbxTOutl_Sqr.AutoSize = True
        Me.ckbxTOutl_Sqr.Location = New System.Drawing.Point(127, 179)
        Me.ckbxTOutl_Sqr.Margin = New System.Windows.Forms.Padding(2)
        Me.ckbxTOutl_Sqr.Name = "ckbxTOutl_Sqr"
        Me.ckbxTOutl_Sqr.Size = New System.Drawing.Size(91, 17)
        Me.ckbxTOutl_Sqr.TabIndex = 22
        Me.ckbxTOutl_Sqr.Text = "Outlet Square"
        Me.ckbxTOutl_Sqr.UseVisualStyleBackColor = True
        '
        'btnCleanCosmeticMarkers
        '
        Me.btnCleanCosmeticMarkers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCleanCosmeticMarkers.Location = New System.Drawing.Point(190, 67)
        Me.btnCleanCosmeticMarkers.Name = "btnCleanCosmeticMarkers"
        Me.btnCleanCosmeticMarkers.Size = New System.Drawing.Size(47, 32)
        Me.btnCleanCosmeticMarkers.TabIndex = 21
        Me.btnCleanCosmeticMarkers.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(139, 69)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 30)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'pbLabel
        '
        Me.pbLabel.BackgroundImage = CType(resources.GetObject("pbLabel.BackgroundImage"), System.Drawing.Image)
        Me.pbLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbLabel.Location = New System.Drawing.Point(24, 127)
        Me.pbLabel.Name = "pbLabel"
        Me.pbLabel.Size = New System.Drawing.Size(98, 68)
        Me.pbLabel.TabIndex = 18
        Me.pbLabel.TabStop = False
        '
        'CkBxCreateTheme
        '
        Me.CkBxCreateTheme.AutoSize = True
        Me.CkBxCreateTheme.Location = New System.Drawing.Point(127, 153)
        Me.CkBxCreateTheme.Margin = New System.Windows.Forms.Padding(2)
        Me.CkBxCreateTheme.Name = "CkBxCreateTheme"
        Me.CkBxCreateTheme.Size = New System.Drawing.Size(59, 17)
        Me.CkBxCreateTheme.TabIndex = 17
        Me.CkBxCreateTheme.Text = "Theme"
        Me.CkBxCreateTheme.UseVisualStyleBackColor = True
        '
        'ckbxLabelsSwitch
        '
        Me.ckbxLabelsSwitch.AutoSize = True
        Me.ckbxLabelsSwitch.Location = New System.Drawing.Point(127, 127)
        Me.ckbxLabelsSwitch.Margin = New System.Windows.Forms.Padding(2)
        Me.ckbxLabelsSwitch.Name = "ckbxLabelsSwitch"
        Me.ckbxLabelsSwitch.Size = New System.Drawing.Size(60, 17)
        Me.ckbxLabelsSwitch.TabIndex = 16
        Me.ckbxLabelsSwitch.Text = "Display"
        Me.ckbxLabelsSwitch.UseVisualStyleBackColor = True
        '
        'lblLogoAction
        '
        Me.lblLogoAction.Location = New System.Drawing.Point(4, 76)
        Me.lblLogoAction.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLogoAction.Name = "lblLogoAction"
        Me.lblLogoAction.Size = New System.Drawing.Size(40, 23)
        Me.lblLogoAction.TabIndex = 9
        Me.lblLogoAction.Text = "Action"
        '
        'cboLogoAction
        '
        Me.cboLogoAction.FormattingEnabled = True
        Me.cboLogoAction.Location = New System.Drawing.Point(52, 76)
        Me.cboLogoAction.Margin = New System.Windows.Forms.Padding(2)
        Me.cboLogoAction.Name = "cboLogoAction"
        Me.cboLogoAction.Size = New System.Drawing.Size(66, 21)
        Me.cboLogoAction.TabIndex = 7
        '
        'GmapControlTabs
        '
        Me.GmapControlTabs.Controls.Add(Me.TabPage1)
        Me.GmapControlTabs.Controls.Add(Me.TabPage3)
        Me.GmapControlTabs.Controls.Add(Me.TabPage2)
        Me.GmapControlTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GmapControlTabs.Location = New System.Drawing.Point(0, 0)
        Me.GmapControlTabs.Name = "GmapControlTabs"
        Me.GmapControlTabs.SelectedIndex = 0
        Me.GmapControlTabs.Size = New System.Drawing.Size(259, 222)
        Me.GmapControlTabs.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CkBxTileGridLines)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.btn_GMAP_IMPORT)
        Me.TabPage2.Controls.Add(Me.cboGmapMode)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(251, 196)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Offline"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(31, 161)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(168, 33)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Import Tiles Outlet by outlet"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(179, 120)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 33)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Export"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_GMAP_IMPORT
        '
        Me.btn_GMAP_IMPORT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_GMAP_IMPORT.Location = New System.Drawing.Point(15, 119)
        Me.btn_GMAP_IMPORT.Name = "btn_GMAP_IMPORT"
        Me.btn_GMAP_IMPORT.Size = New System.Drawing.Size(57, 34)
        Me.btn_GMAP_IMPORT.TabIndex = 3
        Me.btn_GMAP_IMPORT.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.btn_GMAP_IMPORT, "Import")
        Me.btn_GMAP_IMPORT.UseVisualStyleBackColor = True
        '
        'cboGmapMode
        '
        Me.cboGmapMode.FormattingEnabled = True
        Me.cboGmapMode.Location = New System.Drawing.Point(6, 19)
        Me.cboGmapMode.Name = "cboGmapMode"
        Me.cboGmapMode.Size = New System.Drawing.Size(234, 21)
        Me.cboGmapMode.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Location = New System.Drawing.Point(71, 57)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 37)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Fetch Tiles"
        Me.ToolTip1.SetToolTip(Me.Button1, "Fetch Tiles")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CkBxTileGridLines
        '
        Me.CkBxTileGridLines.AutoSize = True
        Me.CkBxTileGridLines.Location = New System.Drawing.Point(77, 129)
        Me.CkBxTileGridLines.Margin = New System.Windows.Forms.Padding(2)
        Me.CkBxTileGridLines.Name = "CkBxTileGridLines"
        Me.CkBxTileGridLines.Size = New System.Drawing.Size(86, 17)
        Me.CkBxTileGridLines.TabIndex = 17
        Me.CkBxTileGridLines.Text = "Tile Gridlines"
        Me.CkBxTileGridLines.UseVisualStyleBackColor = True
        '
        'FrmOutletsControl_deprecated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(259, 222)
        Me.Controls.Add(Me.GmapControlTabs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmOutletsControl"
        Me.Text = "Controls"
        CType(Me.MultiColumnComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GmapControlTabs.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MultiColumnComboBox1 As Syncfusion.Windows.Forms.Tools.MultiColumnComboBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ckbxDrawPoly As CheckBox
    Friend WithEvents btnOpenKML As Button
    Friend WithEvents ckbxDrawCircle As CheckBox
    Friend WithEvents btn_Load_Poly As Button
    Friend WithEvents btnSavePolygon As Button
    Friend WithEvents Clear_Btn As Button
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents pbLabel As PictureBox
    Friend WithEvents CkBxCreateTheme As CheckBox
    Friend WithEvents ckbxLabelsSwitch As CheckBox
    Friend WithEvents lblLogoAction As Label
    Friend WithEvents cboLogoAction As ComboBox
    Friend WithEvents GmapControlTabs As TabControl
    Friend WithEvents cklistPolygons As CheckedListBox
    Friend WithEvents btnCleanCosmeticMarkers As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents cboGmapMode As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ckbxTOutl_Sqr As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_GMAP_IMPORT As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CkBxEditPoly As CheckBox
    Friend WithEvents Button3 As Button
    Friend WithEvents CkBxTileGridLines As CheckBox
End Class
