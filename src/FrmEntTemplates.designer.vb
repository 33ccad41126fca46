<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEntTemplates
    Inherits FrmAHeredarEnt

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvAccess = New System.Windows.Forms.DataGridView()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblTypeUserID = New System.Windows.Forms.Label()
        Me.dtsTemplates = New ZALLALIA.dtsTemplates()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chbNew = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.cboArea_RO = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.GeneralBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtsTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GeneralBindingSource
        '
        Me.GeneralBindingSource.DataMember = "Templates"
        Me.GeneralBindingSource.DataSource = Me.dtsTemplates
        '
        'dgvAccess
        '
        Me.dgvAccess.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAccess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccess.Location = New System.Drawing.Point(6, 148)
        Me.dgvAccess.Name = "dgvAccess"
        Me.dgvAccess.RowHeadersVisible = False
        Me.dgvAccess.Size = New System.Drawing.Size(898, 336)
        Me.dgvAccess.TabIndex = 2
        '
        'txtDescription
        '
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GeneralBindingSource, "Template_Name", True))
        Me.txtDescription.Location = New System.Drawing.Point(169, 80)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(311, 20)
        Me.txtDescription.TabIndex = 1
        '
        'lblTypeUserID
        '
        Me.lblTypeUserID.AutoSize = True
        Me.lblTypeUserID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GeneralBindingSource, "Template_ID", True))
        Me.lblTypeUserID.Location = New System.Drawing.Point(166, 86)
        Me.lblTypeUserID.Name = "lblTypeUserID"
        Me.lblTypeUserID.Size = New System.Drawing.Size(13, 13)
        Me.lblTypeUserID.TabIndex = 17
        Me.lblTypeUserID.Text = "0"
        '
        'dtsTemplates
        '
        Me.dtsTemplates.DataSetName = "dtsTemplates"
        Me.dtsTemplates.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(85, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Description"
        '
        'chbNew
        '
        Me.chbNew.AutoSize = True
        Me.chbNew.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.GeneralBindingSource, "New_tactica", True))
        Me.chbNew.Enabled = False
        Me.chbNew.Location = New System.Drawing.Point(169, 120)
        Me.chbNew.Name = "chbNew"
        Me.chbNew.Size = New System.Drawing.Size(15, 14)
        Me.chbNew.TabIndex = 1000000002
        Me.chbNew.UseVisualStyleBackColor = True
        Me.chbNew.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 1000000003
        Me.Label2.Text = "New tactic"
        Me.Label2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(665, 120)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(227, 21)
        Me.ComboBox1.TabIndex = 1000000004
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(341, 485)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 39)
        Me.Label3.TabIndex = 1000000005
        Me.Label3.Text = "Example: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SpecificValue: 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rule: if(Appearance<3,4,Appearance)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.RadioButton1.Location = New System.Drawing.Point(101, 41)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(71, 21)
        Me.RadioButton1.TabIndex = 1000000006
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Tactics"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.RadioButton2.Location = New System.Drawing.Point(207, 41)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(83, 21)
        Me.RadioButton2.TabIndex = 1000000007
        Me.RadioButton2.Text = "RO Form"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'cboArea_RO
        '
        Me.cboArea_RO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea_RO.FormattingEnabled = True
        Me.cboArea_RO.Items.AddRange(New Object() {"Forecourt", "Store", "Ancillarieas"})
        Me.cboArea_RO.Location = New System.Drawing.Point(169, 117)
        Me.cboArea_RO.Name = "cboArea_RO"
        Me.cboArea_RO.Size = New System.Drawing.Size(311, 21)
        Me.cboArea_RO.TabIndex = 1000000008
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(559, 122)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 1000000009
        Me.TextBox1.Text = "Choose variable:"
        '
        'FrmEntTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(904, 524)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cboArea_RO)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chbNew)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblTypeUserID)
        Me.Controls.Add(Me.dgvAccess)
        Me.Name = "FrmEntTemplates"
        Me.Text = "-"
        Me.Controls.SetChildIndex(Me.txtTodoCorrecto, 0)
        Me.Controls.SetChildIndex(Me.dgvAccess, 0)
        Me.Controls.SetChildIndex(Me.lblTypeUserID, 0)
        Me.Controls.SetChildIndex(Me.txtDescription, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.chbNew, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ComboBox1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton2, 0)
        Me.Controls.SetChildIndex(Me.cboArea_RO, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        CType(Me.GeneralBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtsTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvAccess As DataGridView
    Friend WithEvents lblTypeUserID As Label
    Friend WithEvents dtsTemplates As dtsTemplates
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents chbNew As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents cboArea_RO As ComboBox
    Friend WithEvents TextBox1 As TextBox
End Class
