<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Create_HiWay_Boundary
    Inherits Syncfusion.Windows.Forms.MetroForm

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_FROM = New System.Windows.Forms.TextBox()
        Me.TXT_TO = New System.Windows.Forms.TextBox()
        Me.btn_Create_buffer = New System.Windows.Forms.Button()
        Me.btn_Create_Area = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDist = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start Pt. Coordinates"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "End Pt. Coordinates"
        '
        'TXT_FROM
        '
        Me.TXT_FROM.Location = New System.Drawing.Point(125, 28)
        Me.TXT_FROM.Name = "TXT_FROM"
        Me.TXT_FROM.Size = New System.Drawing.Size(214, 20)
        Me.TXT_FROM.TabIndex = 2
        '
        'TXT_TO
        '
        Me.TXT_TO.Location = New System.Drawing.Point(125, 65)
        Me.TXT_TO.Name = "TXT_TO"
        Me.TXT_TO.Size = New System.Drawing.Size(214, 20)
        Me.TXT_TO.TabIndex = 3
        '
        'btn_Create_buffer
        '
        Me.btn_Create_buffer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Create_buffer.Location = New System.Drawing.Point(200, 106)
        Me.btn_Create_buffer.Name = "btn_Create_buffer"
        Me.btn_Create_buffer.Size = New System.Drawing.Size(65, 23)
        Me.btn_Create_buffer.TabIndex = 4
        Me.btn_Create_buffer.Text = "Draw"
        Me.btn_Create_buffer.UseVisualStyleBackColor = True
        '
        'btn_Create_Area
        '
        Me.btn_Create_Area.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Create_Area.Location = New System.Drawing.Point(281, 106)
        Me.btn_Create_Area.Name = "btn_Create_Area"
        Me.btn_Create_Area.Size = New System.Drawing.Size(65, 23)
        Me.btn_Create_Area.TabIndex = 5
        Me.btn_Create_Area.Text = "Create"
        Me.btn_Create_Area.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Dist Buffer"
        '
        'txtDist
        '
        Me.txtDist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDist.Location = New System.Drawing.Point(0, 119)
        Me.txtDist.Name = "txtDist"
        Me.txtDist.Size = New System.Drawing.Size(53, 20)
        Me.txtDist.TabIndex = 7
        Me.txtDist.Text = "10"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Mts."
        '
        'Frm_Create_HiWay_Boundary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(40, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(350, 141)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDist)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_Create_Area)
        Me.Controls.Add(Me.btn_Create_buffer)
        Me.Controls.Add(Me.TXT_TO)
        Me.Controls.Add(Me.TXT_FROM)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Frm_Create_HiWay_Boundary"
        Me.Text = "Street/ Hiway Buffer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TXT_FROM As TextBox
    Friend WithEvents TXT_TO As TextBox
    Friend WithEvents btn_Create_buffer As Button
    Friend WithEvents btn_Create_Area As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents txtDist As TextBox
    Friend WithEvents Label4 As Label
End Class
