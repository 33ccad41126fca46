<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tacticCROverride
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_populate = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(3, 43)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(633, 445)
        Me.DataGridView1.TabIndex = 39
        '
        'btn_save
        '
        Me.btn_save.BackgroundImage = My.Resources.Resources.Save_Action2
        Me.btn_save.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_save.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_save.Location = New System.Drawing.Point(41, 1)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(47, 42)
        Me.btn_save.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.btn_save, "Save changes")
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_populate
        '
        Me.btn_populate.BackgroundImage = My.Resources.Resources.refresh
        Me.btn_populate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_populate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_populate.Location = New System.Drawing.Point(94, 0)
        Me.btn_populate.Name = "btn_populate"
        Me.btn_populate.Size = New System.Drawing.Size(48, 42)
        Me.btn_populate.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.btn_populate, "Populate Grid")
        Me.btn_populate.UseVisualStyleBackColor = True
        '
        'tacticCROverride
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 486)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_populate)
        Me.Name = "tacticCROverride"
        Me.Text = "tacticCROverride"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_populate As Button
    Public WithEvents ToolTip1 As ToolTip
End Class
