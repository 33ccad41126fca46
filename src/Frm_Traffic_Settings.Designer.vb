<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Traffic_Settings
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Traffic_Settings))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.txtbox5 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtbox4 = New System.Windows.Forms.TextBox()
        Me.txtbox3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtbox2 = New System.Windows.Forms.TextBox()
        Me.txtbox1 = New System.Windows.Forms.TextBox()
        Me.txtbox6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save})
        Me.MenuStrip1.Location = New System.Drawing.Point(5, 5)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(35, 27)
        Me.MenuStrip1.TabIndex = 425
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(23, 20)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'txtbox5
        '
        Me.txtbox5.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox5.Location = New System.Drawing.Point(190, 192)
        Me.txtbox5.Name = "txtbox5"
        Me.txtbox5.Size = New System.Drawing.Size(97, 20)
        Me.txtbox5.TabIndex = 504
        Me.txtbox5.Tag = "#Motos_per_Vehicle"
        Me.txtbox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(85, 195)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(98, 13)
        Me.Label35.TabIndex = 503
        Me.Label35.Text = "Motos_per_Vehicle"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(54, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 501
        Me.Label2.Text = "Camiones_Per_GNV"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(43, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 502
        Me.Label3.Text = "Automobiles_Per_GNV"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtbox4
        '
        Me.txtbox4.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox4.Location = New System.Drawing.Point(164, 92)
        Me.txtbox4.Name = "txtbox4"
        Me.txtbox4.Size = New System.Drawing.Size(97, 20)
        Me.txtbox4.TabIndex = 500
        Me.txtbox4.Tag = "#Camiones_Per_GNV"
        Me.txtbox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtbox3
        '
        Me.txtbox3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox3.Location = New System.Drawing.Point(164, 66)
        Me.txtbox3.Name = "txtbox3"
        Me.txtbox3.Size = New System.Drawing.Size(97, 20)
        Me.txtbox3.TabIndex = 499
        Me.txtbox3.Tag = "#Automobiles_Per_GNV"
        Me.txtbox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(19, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(139, 13)
        Me.Label32.TabIndex = 497
        Me.Label32.Text = "CTAS_Camperos_Per_GNV"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(75, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 498
        Me.Label7.Text = "Taxis_Per_GNV"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtbox2
        '
        Me.txtbox2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox2.Location = New System.Drawing.Point(164, 43)
        Me.txtbox2.Name = "txtbox2"
        Me.txtbox2.Size = New System.Drawing.Size(97, 20)
        Me.txtbox2.TabIndex = 496
        Me.txtbox2.Tag = "#CTAS_Camperos_Per_GNV"
        Me.txtbox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtbox1
        '
        Me.txtbox1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox1.Location = New System.Drawing.Point(164, 17)
        Me.txtbox1.Name = "txtbox1"
        Me.txtbox1.Size = New System.Drawing.Size(97, 20)
        Me.txtbox1.TabIndex = 1
        Me.txtbox1.Tag = "#Taxis_Per_GNV"
        Me.txtbox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtbox6
        '
        Me.txtbox6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtbox6.Location = New System.Drawing.Point(190, 219)
        Me.txtbox6.Name = "txtbox6"
        Me.txtbox6.Size = New System.Drawing.Size(97, 20)
        Me.txtbox6.TabIndex = 506
        Me.txtbox6.Tag = "#CTAS_Camperos_Per_Gasoline"
        Me.txtbox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(26, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 13)
        Me.Label1.TabIndex = 505
        Me.Label1.Text = "CTAS_Camperos_Per_Gasoline"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(293, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 507
        Me.Label4.Text = "* default 5"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(293, 222)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 508
        Me.Label5.Text = "* default 0.70"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtbox4)
        Me.GroupBox1.Controls.Add(Me.txtbox3)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtbox2)
        Me.GroupBox1.Controls.Add(Me.txtbox1)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 131)
        Me.GroupBox1.TabIndex = 509
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Factors"
        '
        'Frm_Traffic_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 274)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtbox6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbox5)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Frm_Traffic_Settings"
        Me.Text = "Traffic Settings"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Save As ToolStripButton
    Friend WithEvents txtbox5 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtbox4 As TextBox
    Friend WithEvents txtbox3 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtbox2 As TextBox
    Friend WithEvents txtbox1 As TextBox
    Friend WithEvents txtbox6 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
End Class
