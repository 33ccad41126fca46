<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Generic_Chart_SF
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Generic_Chart_SF))
        Me.Chart = New Syncfusion.Windows.Forms.Chart.ChartControl()
        Me.imageListAdv1 = New Syncfusion.Windows.Forms.Tools.ImageListAdv(Me.components)
        Me.SuspendLayout()
        '
        'Chart
        '
        Me.Chart.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.Chart.ChartArea.CursorReDraw = False
        Me.Chart.DataSourceName = "[none]"
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart.IsWindowLess = False
        Me.Chart.Legend.Location = New System.Drawing.Point(691, 75)
        Me.Chart.Localize = Nothing
        Me.Chart.Location = New System.Drawing.Point(0, 0)
        Me.Chart.Name = "Chart"
        Me.Chart.PrimaryXAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Hide
        Me.Chart.PrimaryXAxis.Margin = True
        Me.Chart.PrimaryYAxis.LogLabelsDisplayMode = Syncfusion.Windows.Forms.Chart.LogLabelsDisplayMode.Hide
        Me.Chart.PrimaryYAxis.Margin = True
        Me.Chart.Size = New System.Drawing.Size(800, 450)
        Me.Chart.TabIndex = 0
        Me.Chart.Text = "ChartControl1"
        Me.Chart.Title.Name = "Default"
        Me.Chart.Titles.Add(Me.Chart.Title)
        Me.Chart.VisualTheme = ""
        '
        'imageListAdv1
        '
        Me.imageListAdv1.Images.AddRange(New System.Drawing.Image() {CType(resources.GetObject("imageListAdv1.Images"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images1"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images2"), System.Drawing.Image), CType(resources.GetObject("imageListAdv1.Images3"), System.Drawing.Image)})
        '
        'Frm_Generic_Chart_SF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Chart)
        Me.Name = "Frm_Generic_Chart_SF"
        Me.Text = "Frm_Generic_Chart_SF"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart As Syncfusion.Windows.Forms.Chart.ChartControl
    Private WithEvents imageListAdv1 As Syncfusion.Windows.Forms.Tools.ImageListAdv
End Class
