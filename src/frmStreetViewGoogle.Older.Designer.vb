<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStreetViewGoogle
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStreetViewGoogle))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TS_MENU_TOGGLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneratePictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_MI_PREV = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_MI_NEXT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_TXT_DATE = New System.Windows.Forms.ToolStripTextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_MENU_TOGGLE, Me.GeneratePictureToolStripMenuItem, Me.TS_MI_PREV, Me.TS_MI_NEXT, Me.ToolStripMenuItem1, Me.TS_TXT_DATE})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1014, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TS_MENU_TOGGLE
        '
        Me.TS_MENU_TOGGLE.Name = "TS_MENU_TOGGLE"
        Me.TS_MENU_TOGGLE.Size = New System.Drawing.Size(44, 23)
        Me.TS_MENU_TOGGLE.Text = "Hide"
        '
        'GeneratePictureToolStripMenuItem
        '
        Me.GeneratePictureToolStripMenuItem.Name = "GeneratePictureToolStripMenuItem"
        Me.GeneratePictureToolStripMenuItem.Size = New System.Drawing.Size(106, 23)
        Me.GeneratePictureToolStripMenuItem.Text = "Generate Picture"
        '
        'TS_MI_PREV
        '
        Me.TS_MI_PREV.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_MI_PREV.Name = "TS_MI_PREV"
        Me.TS_MI_PREV.Size = New System.Drawing.Size(64, 23)
        Me.TS_MI_PREV.Text = "Previous"
        '
        'TS_MI_NEXT
        '
        Me.TS_MI_NEXT.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_MI_NEXT.Name = "TS_MI_NEXT"
        Me.TS_MI_NEXT.Size = New System.Drawing.Size(43, 23)
        Me.TS_MI_NEXT.Text = "Next"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(112, 23)
        Me.ToolStripMenuItem1.Text = "Toggle Streetview"
        Me.ToolStripMenuItem1.Visible = False
        '
        'TS_TXT_DATE
        '
        Me.TS_TXT_DATE.Name = "TS_TXT_DATE"
        Me.TS_TXT_DATE.Size = New System.Drawing.Size(100, 23)
        '
        'frmStreetViewGoogle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 32)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1014, 487)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmStreetViewGoogle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Street View Google"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
