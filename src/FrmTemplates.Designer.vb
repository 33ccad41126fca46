<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTemplates
    Inherits FrmAheredar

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvTemplates = New System.Windows.Forms.DataGridView()
        Me.TypeUserIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeUserIDDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeUserIDDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeUserIDDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.GeneralBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ColumnaDecimal
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "0#.#0"
        ColumnaDecimal.DefaultCellStyle = DataGridViewCellStyle1
        '
        'ColumnaDerecha
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        ColumnaDerecha.DefaultCellStyle = DataGridViewCellStyle2
        '
        'ColumnaMiles
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "###,###,###"
        ColumnaMiles.DefaultCellStyle = DataGridViewCellStyle3
        '
        'dgvTemplates
        '
        Me.dgvTemplates.AllowUserToAddRows = False
        Me.dgvTemplates.AllowUserToDeleteRows = False
        Me.dgvTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTemplates.Location = New System.Drawing.Point(0, 25)
        Me.dgvTemplates.Name = "dgvTemplates"
        Me.dgvTemplates.ReadOnly = True
        Me.dgvTemplates.Size = New System.Drawing.Size(407, 421)
        Me.dgvTemplates.TabIndex = 12
        '
        'TypeUserIDDataGridViewTextBoxColumn
        '
        Me.TypeUserIDDataGridViewTextBoxColumn.DataPropertyName = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn.HeaderText = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn.Name = "TypeUserIDDataGridViewTextBoxColumn"
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.Width = 88
        '
        'TypeUserIDDataGridViewTextBoxColumn2
        '
        Me.TypeUserIDDataGridViewTextBoxColumn2.DataPropertyName = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn2.HeaderText = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn2.Name = "TypeUserIDDataGridViewTextBoxColumn2"
        '
        'DescriptionDataGridViewTextBoxColumn2
        '
        Me.DescriptionDataGridViewTextBoxColumn2.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn2.Name = "DescriptionDataGridViewTextBoxColumn2"
        Me.DescriptionDataGridViewTextBoxColumn2.Width = 88
        '
        'TypeUserIDDataGridViewTextBoxColumn3
        '
        Me.TypeUserIDDataGridViewTextBoxColumn3.DataPropertyName = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn3.HeaderText = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn3.Name = "TypeUserIDDataGridViewTextBoxColumn3"
        '
        'DescriptionDataGridViewTextBoxColumn3
        '
        Me.DescriptionDataGridViewTextBoxColumn3.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn3.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn3.Name = "DescriptionDataGridViewTextBoxColumn3"
        Me.DescriptionDataGridViewTextBoxColumn3.Width = 88
        '
        'TypeUserIDDataGridViewTextBoxColumn4
        '
        Me.TypeUserIDDataGridViewTextBoxColumn4.DataPropertyName = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn4.HeaderText = "TypeUserID"
        Me.TypeUserIDDataGridViewTextBoxColumn4.Name = "TypeUserIDDataGridViewTextBoxColumn4"
        Me.TypeUserIDDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DescriptionDataGridViewTextBoxColumn4
        '
        Me.DescriptionDataGridViewTextBoxColumn4.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn4.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn4.Name = "DescriptionDataGridViewTextBoxColumn4"
        Me.DescriptionDataGridViewTextBoxColumn4.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn4.Width = 88
        '
        'FrmTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 446)
        Me.Controls.Add(Me.dgvTemplates)
        Me.Name = "FrmTemplates"
        Me.Text = "Templates"
        Me.Controls.SetChildIndex(Me.dgvTemplates, 0)
        CType(Me.GeneralBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvTemplates As DataGridView
    Friend WithEvents TypeUserIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TypeUserIDDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents TypeUserIDDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents TypeUserIDDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
End Class
