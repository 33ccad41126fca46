<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPICTURElayers
    Inherits ZALLALIA.frmDORVANEXParent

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
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_load = New System.Windows.Forms.Button()
        Me.butDown = New System.Windows.Forms.Button()
        Me.butUp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butRemoveAll = New System.Windows.Forms.Button()
        Me.butAddAll = New System.Windows.Forms.Button()
        Me.butRemoveOne = New System.Windows.Forms.Button()
        Me.butAddOne = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'btn_clear
        '
        Me.btn_clear.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btn_clear.ForeColor = System.Drawing.Color.Black
        Me.btn_clear.Location = New System.Drawing.Point(154, 416)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(75, 23)
        Me.btn_clear.TabIndex = 38
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(315, 416)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 37
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_load
        '
        Me.btn_load.AccessibleDescription = ""
        Me.btn_load.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btn_load.ForeColor = System.Drawing.Color.Black
        Me.btn_load.Location = New System.Drawing.Point(234, 416)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Size = New System.Drawing.Size(75, 23)
        Me.btn_load.TabIndex = 36
        Me.btn_load.Text = "Load"
        Me.btn_load.UseVisualStyleBackColor = True
        '
        'butDown
        '
        Me.butDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butDown.ForeColor = System.Drawing.Color.Black
        Me.butDown.Location = New System.Drawing.Point(501, 82)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(28, 27)
        Me.butDown.TabIndex = 35
        Me.butDown.Text = "↓"
        Me.butDown.UseVisualStyleBackColor = True
        '
        'butUp
        '
        Me.butUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butUp.ForeColor = System.Drawing.Color.Black
        Me.butUp.Location = New System.Drawing.Point(501, 46)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(28, 27)
        Me.butUp.TabIndex = 34
        Me.butUp.Text = "↑"
        Me.butUp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(14, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Available"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(268, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Selected just one"
        '
        'butRemoveAll
        '
        Me.butRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemoveAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butRemoveAll.ForeColor = System.Drawing.Color.Black
        Me.butRemoveAll.Location = New System.Drawing.Point(227, 234)
        Me.butRemoveAll.Name = "butRemoveAll"
        Me.butRemoveAll.Size = New System.Drawing.Size(35, 27)
        Me.butRemoveAll.TabIndex = 31
        Me.butRemoveAll.Text = "<<"
        Me.butRemoveAll.UseVisualStyleBackColor = True
        '
        'butAddAll
        '
        Me.butAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butAddAll.ForeColor = System.Drawing.Color.Black
        Me.butAddAll.Location = New System.Drawing.Point(226, 196)
        Me.butAddAll.Name = "butAddAll"
        Me.butAddAll.Size = New System.Drawing.Size(35, 27)
        Me.butAddAll.TabIndex = 30
        Me.butAddAll.Text = ">>"
        Me.butAddAll.UseVisualStyleBackColor = True
        '
        'butRemoveOne
        '
        Me.butRemoveOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemoveOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butRemoveOne.ForeColor = System.Drawing.Color.Black
        Me.butRemoveOne.Location = New System.Drawing.Point(227, 156)
        Me.butRemoveOne.Name = "butRemoveOne"
        Me.butRemoveOne.Size = New System.Drawing.Size(35, 27)
        Me.butRemoveOne.TabIndex = 29
        Me.butRemoveOne.Text = "<"
        Me.butRemoveOne.UseVisualStyleBackColor = True
        '
        'butAddOne
        '
        Me.butAddOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butAddOne.ForeColor = System.Drawing.Color.Black
        Me.butAddOne.Location = New System.Drawing.Point(228, 117)
        Me.butAddOne.Name = "butAddOne"
        Me.butAddOne.Size = New System.Drawing.Size(34, 27)
        Me.butAddOne.TabIndex = 28
        Me.butAddOne.Text = ">"
        Me.butAddOne.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(267, 37)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(232, 368)
        Me.ListBox2.TabIndex = 27
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(13, 37)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(211, 368)
        Me.ListBox1.TabIndex = 26
        '
        'frmPICTURElayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 453)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_load)
        Me.Controls.Add(Me.butDown)
        Me.Controls.Add(Me.butUp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butRemoveAll)
        Me.Controls.Add(Me.butAddAll)
        Me.Controls.Add(Me.butRemoveOne)
        Me.Controls.Add(Me.butAddOne)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "frmPICTURElayers"
        Me.Text = "Picture Layers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_clear As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_load As Button
    Friend WithEvents butDown As Button
    Friend WithEvents butUp As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents butRemoveAll As Button
    Friend WithEvents butAddAll As Button
    Friend WithEvents butRemoveOne As Button
    Friend WithEvents butAddOne As Button
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ListBox1 As ListBox
End Class
