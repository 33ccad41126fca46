<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadAREA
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
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.Tipo_Operacion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTipo_Operacion = New System.Windows.Forms.Label()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.Labels = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboTM = New System.Windows.Forms.ComboBox()
        Me.CkBx_LogoDisplay = New System.Windows.Forms.CheckBox()
        Me.cbo_Bubble_Var = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cboProducto = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(3, 75)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(1000, 493)
        Me.zg1.TabIndex = 1
        '
        'Tipo_Operacion
        '
        Me.Tipo_Operacion.BackColor = System.Drawing.Color.White
        Me.Tipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Tipo_Operacion.FormattingEnabled = True
        Me.Tipo_Operacion.Location = New System.Drawing.Point(243, 45)
        Me.Tipo_Operacion.Name = "Tipo_Operacion"
        Me.Tipo_Operacion.Size = New System.Drawing.Size(95, 24)
        Me.Tipo_Operacion.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(444, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "TM"
        '
        'lblTipo_Operacion
        '
        Me.lblTipo_Operacion.AutoSize = True
        Me.lblTipo_Operacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblTipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblTipo_Operacion.ForeColor = System.Drawing.Color.Black
        Me.lblTipo_Operacion.Location = New System.Drawing.Point(157, 49)
        Me.lblTipo_Operacion.Name = "lblTipo_Operacion"
        Me.lblTipo_Operacion.Size = New System.Drawing.Size(80, 13)
        Me.lblTipo_Operacion.TabIndex = 5
        Me.lblTipo_Operacion.Text = "Type Operation"
        '
        'btn_Refresh
        '
        Me.btn_Refresh.BackgroundImage = My.Resources.Resources.refresh
        Me.btn_Refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Refresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btn_Refresh.ForeColor = System.Drawing.Color.Black
        Me.btn_Refresh.Location = New System.Drawing.Point(951, 37)
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.Size = New System.Drawing.Size(45, 34)
        Me.btn_Refresh.TabIndex = 10
        Me.btn_Refresh.UseVisualStyleBackColor = True
        '
        'Labels
        '
        Me.Labels.BackColor = System.Drawing.Color.White
        Me.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Labels.FormattingEnabled = True
        Me.Labels.Location = New System.Drawing.Point(344, 45)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(90, 24)
        Me.Labels.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.Labels, "Choose Graph Label")
        '
        'cboTM
        '
        Me.cboTM.BackColor = System.Drawing.Color.White
        Me.cboTM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTM.FormattingEnabled = True
        Me.cboTM.Location = New System.Drawing.Point(473, 44)
        Me.cboTM.Name = "cboTM"
        Me.cboTM.Size = New System.Drawing.Size(202, 24)
        Me.cboTM.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.cboTM, "Choose Graph Label")
        '
        'CkBx_LogoDisplay
        '
        Me.CkBx_LogoDisplay.AutoSize = True
        Me.CkBx_LogoDisplay.Location = New System.Drawing.Point(889, 45)
        Me.CkBx_LogoDisplay.Name = "CkBx_LogoDisplay"
        Me.CkBx_LogoDisplay.Size = New System.Drawing.Size(50, 17)
        Me.CkBx_LogoDisplay.TabIndex = 78
        Me.CkBx_LogoDisplay.Text = "Logo"
        Me.CkBx_LogoDisplay.UseVisualStyleBackColor = True
        '
        'cbo_Bubble_Var
        '
        Me.cbo_Bubble_Var.BackColor = System.Drawing.Color.White
        Me.cbo_Bubble_Var.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cbo_Bubble_Var.FormattingEnabled = True
        Me.cbo_Bubble_Var.Items.AddRange(New Object() {"Facility Score", "Operation Score", "Merchandising Score"})
        Me.cbo_Bubble_Var.Location = New System.Drawing.Point(765, 45)
        Me.cbo_Bubble_Var.Name = "cbo_Bubble_Var"
        Me.cbo_Bubble_Var.Size = New System.Drawing.Size(107, 24)
        Me.cbo_Bubble_Var.TabIndex = 79
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(704, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Bubble"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_cboProducto, Me.ToolStripLabel3, Me.ToolStripComboBox2})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(1006, 40)
        Me.ToolStripEx1.TabIndex = 81
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripLabel1.Text = "Product:"
        '
        'TS_cboProducto
        '
        Me.TS_cboProducto.Name = "TS_cboProducto"
        Me.TS_cboProducto.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(21, 22)
        Me.ToolStripLabel3.Text = "BY"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Items.AddRange(New Object() {"TM", "Area", "Brand"})
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(121, 25)
        '
        'frmQuadAREA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 580)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbo_Bubble_Var)
        Me.Controls.Add(Me.CkBx_LogoDisplay)
        Me.Controls.Add(Me.cboTM)
        Me.Controls.Add(Me.Labels)
        Me.Controls.Add(Me.btn_Refresh)
        Me.Controls.Add(Me.lblTipo_Operacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tipo_Operacion)
        Me.Controls.Add(Me.zg1)
        Me.Name = "frmQuadAREA"
        Me.Tag = "sizable"
        Me.Text = "Matriz"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents Tipo_Operacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTipo_Operacion As System.Windows.Forms.Label
    Friend WithEvents btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents Labels As System.Windows.Forms.ComboBox
    Friend WithEvents cboTM As System.Windows.Forms.ComboBox
    Friend WithEvents CkBx_LogoDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_Bubble_Var As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cboProducto As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
