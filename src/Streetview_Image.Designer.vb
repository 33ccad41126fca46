<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Streetview_Image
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Streetview_Image))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.tsbX = New ZALLALIA.ImageControl()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_TXT_LAT = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_TXT_LON = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_btn_LEFT = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_up = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_down = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_right = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Rotateleft = New System.Windows.Forms.ToolStripButton()
        Me.Rotateright = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Zoomin = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Zoomout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TS_LBL_ZOOM = New System.Windows.Forms.ToolStripLabel()
        Me.TS_TXT_zoom = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_LBL_HEADING = New System.Windows.Forms.ToolStripLabel()
        Me.TS_TXT__head = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_LBL_PITCH = New System.Windows.Forms.ToolStripLabel()
        Me.TS_TXT_pitch = New System.Windows.Forms.ToolStripTextBox()
        Me.TS_LBL_PICID = New System.Windows.Forms.ToolStripLabel()
        Me.TS_btn_Import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsbX
        '
        Me.tsbX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsbX.Image = Nothing
        Me.tsbX.initialimage = Nothing
        Me.tsbX.Location = New System.Drawing.Point(0, 25)
        Me.tsbX.Margin = New System.Windows.Forms.Padding(4, 7, 4, 7)
        Me.tsbX.Name = "tsbX"
        Me.tsbX.Origin = New System.Drawing.Point(0, 0)
        Me.tsbX.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.tsbX.PanMode = True
        Me.tsbX.ScrollbarsVisible = True
        Me.tsbX.Size = New System.Drawing.Size(641, 444)
        Me.tsbX.StretchImageToFit = False
        Me.tsbX.TabIndex = 58
        Me.tsbX.ZoomFactor = 1.0R
        Me.tsbX.ZoomOnMouseWheel = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_TXT_LAT, Me.ToolStripLabel2, Me.TS_TXT_LON, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.TS_btn_LEFT, Me.TS_btn_up, Me.TS_btn_down, Me.TS_btn_right, Me.ToolStripButton5, Me.ToolStripSeparator2, Me.ToolStripSeparator3, Me.Rotateleft, Me.Rotateright, Me.TS_btn_Zoomin, Me.TS_btn_Zoomout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(641, 25)
        Me.ToolStrip1.TabIndex = 59
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripLabel1.Text = "Lat"
        Me.ToolStripLabel1.Visible = False
        '
        'TS_TXT_LAT
        '
        Me.TS_TXT_LAT.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_LAT.Name = "TS_TXT_LAT"
        Me.TS_TXT_LAT.Size = New System.Drawing.Size(100, 25)
        Me.TS_TXT_LAT.Visible = False
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(27, 22)
        Me.ToolStripLabel2.Text = "Lon"
        Me.ToolStripLabel2.Visible = False
        '
        'TS_TXT_LON
        '
        Me.TS_TXT_LON.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_LON.Name = "TS_TXT_LON"
        Me.TS_TXT_LON.Size = New System.Drawing.Size(20, 25)
        Me.TS_TXT_LON.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripLabel3.Text = "Reposition Image->"
        '
        'TS_btn_LEFT
        '
        Me.TS_btn_LEFT.BackColor = System.Drawing.Color.Silver
        Me.TS_btn_LEFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_LEFT.Image = CType(resources.GetObject("TS_btn_LEFT.Image"), System.Drawing.Image)
        Me.TS_btn_LEFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_LEFT.Name = "TS_btn_LEFT"
        Me.TS_btn_LEFT.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_LEFT.Text = "<"
        '
        'TS_btn_up
        '
        Me.TS_btn_up.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TS_btn_up.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_up.Image = CType(resources.GetObject("TS_btn_up.Image"), System.Drawing.Image)
        Me.TS_btn_up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_up.Name = "TS_btn_up"
        Me.TS_btn_up.Size = New System.Drawing.Size(26, 22)
        Me.TS_btn_up.Text = "Up"
        '
        'TS_btn_down
        '
        Me.TS_btn_down.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TS_btn_down.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_down.Image = CType(resources.GetObject("TS_btn_down.Image"), System.Drawing.Image)
        Me.TS_btn_down.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_down.Name = "TS_btn_down"
        Me.TS_btn_down.Size = New System.Drawing.Size(35, 22)
        Me.TS_btn_down.Text = "Dwn"
        '
        'TS_btn_right
        '
        Me.TS_btn_right.BackColor = System.Drawing.Color.Silver
        Me.TS_btn_right.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_right.Image = CType(resources.GetObject("TS_btn_right.Image"), System.Drawing.Image)
        Me.TS_btn_right.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_right.Name = "TS_btn_right"
        Me.TS_btn_right.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_right.Text = ">"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButton5.Text = "ReDraw"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Rotateleft
        '
        Me.Rotateleft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Rotateleft.Image = My.Resources.Resources.Back212
        Me.Rotateleft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Rotateleft.Name = "Rotateleft"
        Me.Rotateleft.Size = New System.Drawing.Size(23, 22)
        Me.Rotateleft.Text = "ToolStripButton7"
        '
        'Rotateright
        '
        Me.Rotateright.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Rotateright.Image = My.Resources.Resources.FORWARD212
        Me.Rotateright.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Rotateright.Name = "Rotateright"
        Me.Rotateright.Size = New System.Drawing.Size(23, 22)
        Me.Rotateright.Text = "ToolStripButton8"
        '
        'TS_btn_Zoomin
        '
        Me.TS_btn_Zoomin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Zoomin.Image = My.Resources.Resources.zoomin
        Me.TS_btn_Zoomin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Zoomin.Name = "TS_btn_Zoomin"
        Me.TS_btn_Zoomin.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_Zoomin.Text = "ToolStripButton9"
        '
        'TS_btn_Zoomout
        '
        Me.TS_btn_Zoomout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Zoomout.Image = My.Resources.Resources.zoomout
        Me.TS_btn_Zoomout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Zoomout.Name = "TS_btn_Zoomout"
        Me.TS_btn_Zoomout.Size = New System.Drawing.Size(23, 22)
        Me.TS_btn_Zoomout.Text = "ToolStripButton10"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_ZOOM, Me.TS_TXT_zoom, Me.TS_LBL_HEADING, Me.TS_TXT__head, Me.TS_LBL_PITCH, Me.TS_TXT_pitch, Me.TS_LBL_PICID, Me.TS_btn_Import})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 469)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(641, 25)
        Me.ToolStrip2.TabIndex = 60
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TS_LBL_ZOOM
        '
        Me.TS_LBL_ZOOM.Name = "TS_LBL_ZOOM"
        Me.TS_LBL_ZOOM.Size = New System.Drawing.Size(39, 22)
        Me.TS_LBL_ZOOM.Text = "Zoom"
        '
        'TS_TXT_zoom
        '
        Me.TS_TXT_zoom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_zoom.Name = "TS_TXT_zoom"
        Me.TS_TXT_zoom.Size = New System.Drawing.Size(50, 25)
        '
        'TS_LBL_HEADING
        '
        Me.TS_LBL_HEADING.Name = "TS_LBL_HEADING"
        Me.TS_LBL_HEADING.Size = New System.Drawing.Size(52, 22)
        Me.TS_LBL_HEADING.Text = "Heading"
        '
        'TS_TXT__head
        '
        Me.TS_TXT__head.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT__head.Name = "TS_TXT__head"
        Me.TS_TXT__head.Size = New System.Drawing.Size(70, 25)
        '
        'TS_LBL_PITCH
        '
        Me.TS_LBL_PITCH.Name = "TS_LBL_PITCH"
        Me.TS_LBL_PITCH.Size = New System.Drawing.Size(30, 22)
        Me.TS_LBL_PITCH.Text = "Pich"
        '
        'TS_TXT_pitch
        '
        Me.TS_TXT_pitch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_TXT_pitch.Name = "TS_TXT_pitch"
        Me.TS_TXT_pitch.Size = New System.Drawing.Size(30, 25)
        '
        'TS_LBL_PICID
        '
        Me.TS_LBL_PICID.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_LBL_PICID.Name = "TS_LBL_PICID"
        Me.TS_LBL_PICID.Size = New System.Drawing.Size(87, 22)
        Me.TS_LBL_PICID.Text = "ToolStripLabel3"
        '
        'TS_btn_Import
        '
        Me.TS_btn_Import.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Import.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_Import.Image = CType(resources.GetObject("TS_btn_Import.Image"), System.Drawing.Image)
        Me.TS_btn_Import.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Import.Name = "TS_btn_Import"
        Me.TS_btn_Import.Size = New System.Drawing.Size(66, 22)
        Me.TS_btn_Import.Text = "Import Pic"
        '
        'Streetview_Image
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(38, 32)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(641, 494)
        Me.Controls.Add(Me.tsbX)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Streetview_Image"
        Me.Text = "Streetview Get Image"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsbX As ZALLALIA.ImageControl
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents TS_TXT_LAT As ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents TS_TXT_LON As ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents TS_btn_LEFT As ToolStripButton
    Friend WithEvents TS_btn_up As ToolStripButton
    Friend WithEvents TS_btn_down As ToolStripButton
    Friend WithEvents TS_btn_right As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents TS_LBL_ZOOM As ToolStripLabel
    Friend WithEvents TS_TXT_zoom As ToolStripTextBox
    Friend WithEvents TS_LBL_HEADING As ToolStripLabel
    Friend WithEvents TS_TXT__head As ToolStripTextBox
    Friend WithEvents TS_LBL_PITCH As ToolStripLabel
    Friend WithEvents TS_TXT_pitch As ToolStripTextBox
    Friend WithEvents TS_LBL_PICID As ToolStripLabel
    Friend WithEvents TS_btn_Import As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Rotateleft As ToolStripButton
    Friend WithEvents Rotateright As ToolStripButton
    Friend WithEvents TS_btn_Zoomin As ToolStripButton
    Friend WithEvents TS_btn_Zoomout As ToolStripButton
End Class
