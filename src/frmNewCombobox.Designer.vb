<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewCombobox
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
        Dim MetroColorTable1 As Syncfusion.Windows.Forms.MetroColorTable = New Syncfusion.Windows.Forms.MetroColorTable()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New Syncfusion.Windows.Forms.Tools.MultiColumnComboBox()
        Me.ComboBoxAutoComplete2 = New Syncfusion.Windows.Forms.Tools.ComboBoxAutoComplete()
        Me.ComboBoxOri = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxAutoComplete2.AutoCompleteControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"OUTL_ID", "Nombre", "Marca", "Municipio", "Departamento"})
        Me.ComboBox3.Location = New System.Drawing.Point(302, 23)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox3.TabIndex = 489
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DisplayMember = "OUTL_ID"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.IgnoreThemeBackground = False
        Me.ComboBox1.Location = New System.Drawing.Point(29, 23)
        Me.ComboBox1.MaxDropDownItems = 15
        Me.ComboBox1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ComboBox1.Name = "ComboBox1"
        MetroColorTable1.ArrowChecked = System.Drawing.Color.Black
        MetroColorTable1.ArrowInActive = System.Drawing.Color.White
        MetroColorTable1.ArrowNormal = System.Drawing.Color.Gray
        MetroColorTable1.ArrowPushed = System.Drawing.Color.Black
        MetroColorTable1.ScrollerBackground = System.Drawing.Color.White
        MetroColorTable1.ThumbChecked = System.Drawing.Color.Black
        MetroColorTable1.ThumbInActive = System.Drawing.Color.White
        MetroColorTable1.ThumbNormal = System.Drawing.Color.Gray
        MetroColorTable1.ThumbPushed = System.Drawing.Color.Black
        Me.ComboBox1.ScrollMetroColorTable = MetroColorTable1
        Me.ComboBox1.Size = New System.Drawing.Size(267, 21)
        Me.ComboBox1.TabIndex = 488
        Me.ComboBox1.ValueMember = "OUTL_ID"
        '
        'ComboBoxAutoComplete2
        '
        '
        '
        '
        Me.ComboBoxAutoComplete2.AutoCompleteControl.ChangeDataManagerPosition = True
        Me.ComboBoxAutoComplete2.AutoCompleteControl.MetroColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.ComboBoxAutoComplete2.AutoCompleteControl.OverrideCombo = True
        Me.ComboBoxAutoComplete2.AutoCompleteControl.ParentForm = Me
        Me.ComboBoxAutoComplete2.AutoCompleteControl.Style = Syncfusion.Windows.Forms.Tools.AutoCompleteStyle.Metro
        Me.ComboBoxAutoComplete2.DropDownWidth = 352
        Me.ComboBoxAutoComplete2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ComboBoxAutoComplete2.ItemHeight = 13
        Me.ComboBoxAutoComplete2.Location = New System.Drawing.Point(29, 93)
        Me.ComboBoxAutoComplete2.Name = "ComboBoxAutoComplete2"
        Me.ComboBoxAutoComplete2.ParentForm = Me
        Me.ComboBoxAutoComplete2.Size = New System.Drawing.Size(240, 21)
        Me.ComboBoxAutoComplete2.TabIndex = 490
        '
        'ComboBoxOri
        '
        Me.ComboBoxOri.FormattingEnabled = True
        Me.ComboBoxOri.Location = New System.Drawing.Point(44, 179)
        Me.ComboBoxOri.Name = "ComboBoxOri"
        Me.ComboBoxOri.Size = New System.Drawing.Size(225, 21)
        Me.ComboBoxOri.TabIndex = 491
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(287, 179)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 492
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmNewCombobox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 256)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxOri)
        Me.Controls.Add(Me.ComboBoxAutoComplete2)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Name = "frmNewCombobox"
        Me.Text = "frmNewCombobox"
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxAutoComplete2.AutoCompleteControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBox3 As ComboBox
    Public WithEvents ComboBox1 As Syncfusion.Windows.Forms.Tools.MultiColumnComboBox
    Private WithEvents ComboBoxAutoComplete2 As Syncfusion.Windows.Forms.Tools.ComboBoxAutoComplete
    Friend WithEvents ComboBoxOri As ComboBox
    Friend WithEvents Button1 As Button
End Class
