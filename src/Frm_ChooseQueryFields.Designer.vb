<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChooseQueryFields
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
        Me.SfListView1 = New Syncfusion.WinForms.ListView.SfListView()
        Me.SuspendLayout()
        '
        'SfListView1
        '
        Me.SfListView1.AccessibleName = "ScrollControl"
        Me.SfListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SfListView1.Location = New System.Drawing.Point(0, 0)
        Me.SfListView1.Name = "SfListView1"
        Me.SfListView1.Size = New System.Drawing.Size(315, 451)
        Me.SfListView1.TabIndex = 0
        Me.SfListView1.Text = "SfListView1"
        '
        'Frm_ChooseQueryFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 451)
        Me.Controls.Add(Me.SfListView1)
        Me.Name = "Frm_ChooseQueryFields"
        Me.Text = "Frm_ChooseQueryFields"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SfListView1 As Syncfusion.WinForms.ListView.SfListView
End Class
