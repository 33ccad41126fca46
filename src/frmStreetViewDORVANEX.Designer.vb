<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStreetViewDORVANEX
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStreetViewDORVANEX))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.GetImage = New System.Windows.Forms.ToolStripButton()
        Me.btn_next = New System.Windows.Forms.ToolStripButton()
        Me.btn_Prev = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_TOGGLE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(217, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Next"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(128, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Prev"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.AliceBlue
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetImage, Me.btn_next, Me.btn_Prev, Me.TS_btn_TOGGLE, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1014, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GetImage
        '
        Me.GetImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GetImage.Image = CType(resources.GetObject("GetImage.Image"), System.Drawing.Image)
        Me.GetImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GetImage.Name = "GetImage"
        Me.GetImage.Size = New System.Drawing.Size(32, 22)
        Me.GetImage.Text = "Img"
        '
        'btn_next
        '
        Me.btn_next.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btn_next.AutoSize = False
        Me.btn_next.BackColor = System.Drawing.Color.DarkKhaki
        Me.btn_next.Checked = True
        Me.btn_next.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btn_next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btn_next.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.Image = CType(resources.GetObject("btn_next.Image"), System.Drawing.Image)
        Me.btn_next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(56, 22)
        Me.btn_next.Text = "Next"
        '
        'btn_Prev
        '
        Me.btn_Prev.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btn_Prev.AutoSize = False
        Me.btn_Prev.BackColor = System.Drawing.Color.DarkKhaki
        Me.btn_Prev.Checked = True
        Me.btn_Prev.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btn_Prev.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Prev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_Prev.Image = Global.ZALLALIA.My.Resources.Resources.images
        Me.btn_Prev.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_Prev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Prev.Name = "btn_Prev"
        Me.btn_Prev.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.btn_Prev.Size = New System.Drawing.Size(56, 22)
        Me.btn_Prev.Text = "Previous"
        Me.btn_Prev.ToolTipText = "View of Previous outlet"
        '
        'TS_btn_TOGGLE
        '
        Me.TS_btn_TOGGLE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_btn_TOGGLE.Image = CType(resources.GetObject("TS_btn_TOGGLE.Image"), System.Drawing.Image)
        Me.TS_btn_TOGGLE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_TOGGLE.Name = "TS_btn_TOGGLE"
        Me.TS_btn_TOGGLE.Size = New System.Drawing.Size(63, 22)
        Me.TS_btn_TOGGLE.Text = "Hide Map"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'frmStreetViewDORVANEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionButtonHoverColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = Global.ZALLALIA.My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1014, 490)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmStreetViewDORVANEX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Street View Google"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents GetImage As ToolStripButton
    Friend WithEvents btn_next As ToolStripButton
    Friend WithEvents btn_Prev As ToolStripButton
    Friend WithEvents TS_btn_TOGGLE As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
End Class
