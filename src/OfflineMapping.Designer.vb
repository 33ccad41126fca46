<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OfflineMapping
    Inherits frmDORVANEXParent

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
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.CkBxTileGridLines = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_GMAP_IMPORT = New System.Windows.Forms.Button()
        Me.cboGmapMode = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CkBxTileGridLines
        '
        Me.CkBxTileGridLines.AutoSize = True
        Me.CkBxTileGridLines.Location = New System.Drawing.Point(55, 192)
        Me.CkBxTileGridLines.Margin = New System.Windows.Forms.Padding(2)
        Me.CkBxTileGridLines.Name = "CkBxTileGridLines"
        Me.CkBxTileGridLines.Size = New System.Drawing.Size(116, 17)
        Me.CkBxTileGridLines.TabIndex = 23
        Me.CkBxTileGridLines.Text = "Show Tile Gridlines"
        Me.CkBxTileGridLines.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(26, 145)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(178, 33)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "Import Tiles Outlet by outlet"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(136, 94)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 33)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Export"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_GMAP_IMPORT
        '
        Me.btn_GMAP_IMPORT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_GMAP_IMPORT.Location = New System.Drawing.Point(55, 93)
        Me.btn_GMAP_IMPORT.Name = "btn_GMAP_IMPORT"
        Me.btn_GMAP_IMPORT.Size = New System.Drawing.Size(57, 34)
        Me.btn_GMAP_IMPORT.TabIndex = 20
        Me.btn_GMAP_IMPORT.Text = "Import"
        Me.btn_GMAP_IMPORT.UseVisualStyleBackColor = True
        '
        'cboGmapMode
        '
        Me.cboGmapMode.FormattingEnabled = True
        Me.cboGmapMode.Location = New System.Drawing.Point(12, 12)
        Me.cboGmapMode.Name = "cboGmapMode"
        Me.cboGmapMode.Size = New System.Drawing.Size(207, 21)
        Me.cboGmapMode.TabIndex = 19
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Location = New System.Drawing.Point(26, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(178, 37)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Fetch Tiles"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OfflineMapping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(260, 220)
        Me.Controls.Add(Me.CkBxTileGridLines)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_GMAP_IMPORT)
        Me.Controls.Add(Me.cboGmapMode)
        Me.Controls.Add(Me.Button1)
        Me.Name = "OfflineMapping"
        Me.Text = "OfflineMapping"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CkBxTileGridLines As CheckBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_GMAP_IMPORT As Button
    Friend WithEvents cboGmapMode As ComboBox
    Friend WithEvents Button1 As Button
End Class
