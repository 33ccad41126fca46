<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTacticChangeFolder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTacticChangeFolder))
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.Exit_btn = New System.Windows.Forms.Button()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Save = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Save_Name_Box = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cboSubfolder
        '
        Me.cboSubfolder.BackColor = System.Drawing.Color.White
        Me.cboSubfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(68, 83)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(225, 24)
        Me.cboSubfolder.TabIndex = 16
        '
        'Exit_btn
        '
        Me.Exit_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Exit_btn.ForeColor = System.Drawing.Color.Black
        Me.Exit_btn.Location = New System.Drawing.Point(233, 126)
        Me.Exit_btn.Name = "Exit_btn"
        Me.Exit_btn.Size = New System.Drawing.Size(65, 28)
        Me.Exit_btn.TabIndex = 12
        Me.Exit_btn.Text = "Exit"
        Me.Exit_btn.UseVisualStyleBackColor = True
        '
        'cboFolder
        '
        Me.cboFolder.BackColor = System.Drawing.Color.White
        Me.cboFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(68, 54)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(225, 24)
        Me.cboFolder.TabIndex = 15
        '
        'Save
        '
        Me.Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Save.ForeColor = System.Drawing.Color.Black
        Me.Save.Location = New System.Drawing.Point(169, 125)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(62, 30)
        Me.Save.TabIndex = 10
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Folder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Name"
        '
        'Save_Name_Box
        '
        Me.Save_Name_Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Save_Name_Box.Location = New System.Drawing.Point(68, 23)
        Me.Save_Name_Box.Name = "Save_Name_Box"
        Me.Save_Name_Box.ReadOnly = True
        Me.Save_Name_Box.Size = New System.Drawing.Size(225, 23)
        Me.Save_Name_Box.TabIndex = 9
        '
        'frmTacticChangeFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 169)
        Me.Controls.Add(Me.cboSubfolder)
        Me.Controls.Add(Me.Exit_btn)
        Me.Controls.Add(Me.cboFolder)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Save_Name_Box)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTacticChangeFolder"
        Me.Text = "Tactic Change Folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboSubfolder As ComboBox
    Friend WithEvents Exit_btn As Button
    Friend WithEvents cboFolder As ComboBox
    Friend WithEvents Save As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Save_Name_Box As TextBox
End Class
