<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyPhotos1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyPhotos1))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.tsbL = New System.Windows.Forms.ToolStripButton()
        Me.tsbM = New System.Windows.Forms.ToolStripButton()
        Me.tsbN = New System.Windows.Forms.ToolStripButton()
        Me.tsbP = New System.Windows.Forms.ToolStripButton()
        Me.tsbT = New System.Windows.Forms.ToolStripButton()
        Me.tsbU = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.butRename = New System.Windows.Forms.ToolStripButton()
        Me.TS_LATLNG_LABEL = New System.Windows.Forms.ToolStripLabel()
        Me.ButDelete = New System.Windows.Forms.ToolStripButton()
        Me.butSortPics = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonClipboard = New System.Windows.Forms.ToolStripButton()
        Me.butImport = New System.Windows.Forms.ToolStripButton()
        Me.ckbxFitScreen = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.butZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.ButZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.cboRotate = New System.Windows.Forms.ToolStripComboBox()
        Me.butGPS = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS_LBL_DATE_TAKEN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SST_LBL_COORDS = New Syncfusion.Windows.Forms.Tools.StatusStripLabel()
        Me.tsbX = New ZALLALIA.ImageControl()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton15, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.tsbL, Me.tsbM, Me.tsbN, Me.tsbP, Me.tsbT, Me.tsbU, Me.ToolStripButton14, Me.butRename, Me.TS_LATLNG_LABEL, Me.ButDelete, Me.butSortPics, Me.ToolStripButtonClipboard, Me.butImport, Me.ckbxFitScreen, Me.butZoomIn, Me.ButZoomOut, Me.cboRotate, Me.butGPS})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(912, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.BackgroundImage = CType(resources.GetObject("ToolStripButton15.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripButton15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "Open"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "1"
        Me.ToolStripButton1.ToolTipText = "Foto 1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "2"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "3"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "4"
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "5"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "6"
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "7"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "8"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "9"
        Me.ToolStripButton9.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "10"
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "11"
        Me.ToolStripButton11.Visible = False
        '
        'tsbL
        '
        Me.tsbL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbL.Name = "tsbL"
        Me.tsbL.Size = New System.Drawing.Size(23, 22)
        Me.tsbL.Text = "L"
        Me.tsbL.ToolTipText = "Station's Layout"
        Me.tsbL.Visible = False
        '
        'tsbM
        '
        Me.tsbM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbM.Name = "tsbM"
        Me.tsbM.Size = New System.Drawing.Size(23, 22)
        Me.tsbM.Text = "M"
        Me.tsbM.Visible = False
        '
        'tsbN
        '
        Me.tsbN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbN.Name = "tsbN"
        Me.tsbN.Size = New System.Drawing.Size(23, 22)
        Me.tsbN.Text = "N"
        Me.tsbN.Visible = False
        '
        'tsbP
        '
        Me.tsbP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbP.Name = "tsbP"
        Me.tsbP.Size = New System.Drawing.Size(23, 22)
        Me.tsbP.Text = "P"
        Me.tsbP.ToolTipText = "Price"
        Me.tsbP.Visible = False
        '
        'tsbT
        '
        Me.tsbT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbT.Name = "tsbT"
        Me.tsbT.Size = New System.Drawing.Size(23, 22)
        Me.tsbT.Text = "T"
        Me.tsbT.ToolTipText = "CST Pic1"
        Me.tsbT.Visible = False
        '
        'tsbU
        '
        Me.tsbU.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbU.Name = "tsbU"
        Me.tsbU.Size = New System.Drawing.Size(23, 22)
        Me.tsbU.Text = "U"
        Me.tsbU.ToolTipText = "CST Pic 2"
        Me.tsbU.Visible = False
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "X"
        Me.ToolStripButton14.ToolTipText = "CST Pic 3"
        Me.ToolStripButton14.Visible = False
        '
        'butRename
        '
        Me.butRename.BackColor = System.Drawing.Color.Transparent
        Me.butRename.BackgroundImage = CType(resources.GetObject("butRename.BackgroundImage"), System.Drawing.Image)
        Me.butRename.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.butRename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRename.Name = "butRename"
        Me.butRename.Size = New System.Drawing.Size(23, 22)
        Me.butRename.Text = "ToolStripButton15"
        Me.butRename.ToolTipText = "Rename"
        '
        'TS_LATLNG_LABEL
        '
        Me.TS_LATLNG_LABEL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_LATLNG_LABEL.Name = "TS_LATLNG_LABEL"
        Me.TS_LATLNG_LABEL.Size = New System.Drawing.Size(0, 22)
        '
        'ButDelete
        '
        Me.ButDelete.BackColor = System.Drawing.Color.Transparent
        Me.ButDelete.BackgroundImage = CType(resources.GetObject("ButDelete.BackgroundImage"), System.Drawing.Image)
        Me.ButDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(23, 22)
        Me.ButDelete.Text = "ToolStripButton15"
        Me.ButDelete.ToolTipText = "Delete Picture"
        '
        'butSortPics
        '
        Me.butSortPics.BackColor = System.Drawing.Color.Transparent
        Me.butSortPics.BackgroundImage = CType(resources.GetObject("butSortPics.BackgroundImage"), System.Drawing.Image)
        Me.butSortPics.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.butSortPics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSortPics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSortPics.Name = "butSortPics"
        Me.butSortPics.Size = New System.Drawing.Size(23, 22)
        Me.butSortPics.Text = "ToolStripButton16"
        Me.butSortPics.ToolTipText = "Reorder Images"
        '
        'ToolStripButtonClipboard
        '
        Me.ToolStripButtonClipboard.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButtonClipboard.BackgroundImage = CType(resources.GetObject("ToolStripButtonClipboard.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripButtonClipboard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButtonClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonClipboard.Name = "ToolStripButtonClipboard"
        Me.ToolStripButtonClipboard.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonClipboard.Text = "ToolStripButton16"
        Me.ToolStripButtonClipboard.ToolTipText = "Copy to clipboard"
        '
        'butImport
        '
        Me.butImport.BackColor = System.Drawing.Color.Transparent
        Me.butImport.BackgroundImage = CType(resources.GetObject("butImport.BackgroundImage"), System.Drawing.Image)
        Me.butImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.butImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butImport.Name = "butImport"
        Me.butImport.Size = New System.Drawing.Size(23, 22)
        Me.butImport.Text = "Import"
        '
        'ckbxFitScreen
        '
        Me.ckbxFitScreen.Name = "ckbxFitScreen"
        Me.ckbxFitScreen.Size = New System.Drawing.Size(39, 22)
        Me.ckbxFitScreen.Text = "Fit"
        Me.ckbxFitScreen.ToolTipText = "Fit Screen"
        '
        'butZoomIn
        '
        Me.butZoomIn.BackgroundImage = CType(resources.GetObject("butZoomIn.BackgroundImage"), System.Drawing.Image)
        Me.butZoomIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butZoomIn.Name = "butZoomIn"
        Me.butZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.butZoomIn.ToolTipText = "Zoom In"
        '
        'ButZoomOut
        '
        Me.ButZoomOut.BackColor = System.Drawing.Color.Transparent
        Me.ButZoomOut.BackgroundImage = CType(resources.GetObject("ButZoomOut.BackgroundImage"), System.Drawing.Image)
        Me.ButZoomOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButZoomOut.Name = "ButZoomOut"
        Me.ButZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.ButZoomOut.Text = "ToolStripButton18"
        Me.ButZoomOut.ToolTipText = "Zoom Out"
        '
        'cboRotate
        '
        Me.cboRotate.Name = "cboRotate"
        Me.cboRotate.Size = New System.Drawing.Size(92, 25)
        '
        'butGPS
        '
        Me.butGPS.BackgroundImage = CType(resources.GetObject("butGPS.BackgroundImage"), System.Drawing.Image)
        Me.butGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.butGPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butGPS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butGPS.Name = "butGPS"
        Me.butGPS.Size = New System.Drawing.Size(23, 22)
        Me.butGPS.ToolTipText = "Locate GPS tags"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(782, 26)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.Size = New System.Drawing.Size(129, 502)
        Me.DataGridView1.TabIndex = 15
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(2, 28)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(227, 96)
        Me.WebBrowser1.TabIndex = 18
        Me.WebBrowser1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TS_LBL_DATE_TAKEN, Me.ToolStripStatusLabel2, Me.SST_LBL_COORDS})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 507)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(912, 22)
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel1.Text = "Date Taken: "
        '
        'TS_LBL_DATE_TAKEN
        '
        Me.TS_LBL_DATE_TAKEN.Name = "TS_LBL_DATE_TAKEN"
        Me.TS_LBL_DATE_TAKEN.Size = New System.Drawing.Size(119, 17)
        Me.TS_LBL_DATE_TAKEN.Text = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel2.Text = "Coordinates: "
        '
        'SST_LBL_COORDS
        '
        Me.SST_LBL_COORDS.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.SST_LBL_COORDS.Name = "SST_LBL_COORDS"
        Me.SST_LBL_COORDS.Size = New System.Drawing.Size(22, 16)
        Me.SST_LBL_COORDS.Text = "0,0"
        '
        'tsbX
        '
        Me.tsbX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsbX.Image = Nothing
        Me.tsbX.initialimage = Nothing
        Me.tsbX.Location = New System.Drawing.Point(0, 25)
        Me.tsbX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tsbX.Name = "tsbX"
        Me.tsbX.Origin = New System.Drawing.Point(0, 0)
        Me.tsbX.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.tsbX.PanMode = True
        Me.tsbX.ScrollbarsVisible = True
        Me.tsbX.Size = New System.Drawing.Size(912, 504)
        Me.tsbX.StretchImageToFit = False
        Me.tsbX.TabIndex = 16
        Me.tsbX.ZoomFactor = 1.0R
        Me.tsbX.ZoomOnMouseWheel = True
        '
        'MyPhotos1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(912, 529)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tsbX)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "MyPhotos1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "My Photos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents tsbL As ToolStripButton
    Friend WithEvents tsbP As ToolStripButton
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents butRename As ToolStripButton
    Friend WithEvents ButDelete As ToolStripButton
    Friend WithEvents butSortPics As ToolStripButton
    Friend WithEvents ToolStripButtonClipboard As ToolStripButton
    Friend WithEvents butImport As ToolStripButton
    Friend WithEvents butZoomIn As ToolStripButton
    Friend WithEvents ButZoomOut As ToolStripButton
    Friend WithEvents cboRotate As ToolStripComboBox
    Friend WithEvents ckbxFitScreen As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents butGPS As ToolStripButton
    Friend WithEvents TS_LATLNG_LABEL As ToolStripLabel
    Friend WithEvents tsbM As ToolStripButton
    Friend WithEvents tsbN As ToolStripButton
    Friend WithEvents tsbX As ImageControl
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents TS_LBL_DATE_TAKEN As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents SST_LBL_COORDS As Syncfusion.Windows.Forms.Tools.StatusStripLabel
    Friend WithEvents tsbT As ToolStripButton
    Friend WithEvents tsbU As ToolStripButton
End Class
