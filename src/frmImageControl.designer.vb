Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImageControl
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImageControl))
        Dim CaptionImage1 As CaptionImage = New CaptionImage()
        Me.ImageControl1 = New ZALLALIA.ImageControl()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.btnOpenFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.cboRotate = New System.Windows.Forms.ToolStripComboBox()
        Me.ckbxFitScreen = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.rdobtnPan1 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.rdobtnWinZoom = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageControl1
        '
        Me.ImageControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageControl1.Image = Nothing
        Me.ImageControl1.initialimage = Nothing
        Me.ImageControl1.Location = New System.Drawing.Point(0, 0)
        Me.ImageControl1.Name = "ImageControl1"
        Me.ImageControl1.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl1.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl1.PanMode = True
        Me.ImageControl1.ScrollbarsVisible = True
        Me.ImageControl1.Size = New System.Drawing.Size(891, 559)
        Me.ImageControl1.StretchImageToFit = False
        Me.ImageControl1.TabIndex = 0
        Me.ImageControl1.ZoomFactor = 1.0R
        Me.ImageControl1.ZoomOnMouseWheel = True
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpenFile, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.cboRotate, Me.ckbxFitScreen, Me.ToolStripPanelItem1})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(891, 45)
        Me.ToolStripEx1.TabIndex = 1
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'btnOpenFile
        '
        Me.btnOpenFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpenFile.Image = CType(resources.GetObject("btnOpenFile.Image"), System.Drawing.Image)
        Me.btnOpenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(23, 42)
        Me.btnOpenFile.Text = "Open"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 42)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 42)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 42)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'cboRotate
        '
        Me.cboRotate.Name = "cboRotate"
        Me.cboRotate.Size = New System.Drawing.Size(121, 45)
        '
        'ckbxFitScreen
        '
        Me.ckbxFitScreen.Name = "ckbxFitScreen"
        Me.ckbxFitScreen.Size = New System.Drawing.Size(77, 42)
        Me.ckbxFitScreen.Text = "Fit Screen"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.AutoSize = False
        Me.ToolStripPanelItem1.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Sunken3D
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.GroupedButtons = True
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rdobtnPan1, Me.rdobtnWinZoom})
        Me.ToolStripPanelItem1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(200, 45)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'rdobtnPan1
        '
        Me.rdobtnPan1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.rdobtnPan1.AutoSize = False
        Me.rdobtnPan1.Name = "rdobtnPan1"
        Me.rdobtnPan1.Size = New System.Drawing.Size(45, 19)
        Me.rdobtnPan1.Text = "Pan"
        '
        'rdobtnWinZoom
        '
        Me.rdobtnWinZoom.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.rdobtnWinZoom.AutoSize = False
        Me.rdobtnWinZoom.Checked = True
        Me.rdobtnWinZoom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rdobtnWinZoom.Name = "rdobtnWinZoom"
        Me.rdobtnWinZoom.Size = New System.Drawing.Size(81, 19)
        Me.rdobtnWinZoom.Text = "Win Zoom"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmImageControl
        '
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(891, 559)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.ImageControl1)
        Me.Name = "frmImageControl"
        Me.Text = "frmImageControl"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImageControl1 As ImageControl
    Friend WithEvents ToolStripEx1 As ToolStripEx
    Friend WithEvents cboRotate As ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ckbxFitScreen As ToolStripCheckBox
    Friend WithEvents btnOpenFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPanelItem1 As ToolStripPanelItem
    Friend WithEvents rdobtnPan1 As ToolStripRadioButton
    Friend WithEvents rdobtnWinZoom As ToolStripRadioButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
