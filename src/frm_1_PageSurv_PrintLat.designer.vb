Partial Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CopyClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllASToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllEmptyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllByAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButtonDORVANEX9 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX10 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX15 As RadioButtonDORVANEX
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RadioButtonDORVANEX5 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX7 As RadioButtonDORVANEX
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButtonDORVANEX1 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX2 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX3 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX4 As RadioButtonDORVANEX
    Friend WithEvents Label33 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label117 As Label
    Friend WithEvents TextBox87 As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents Label116 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents RadioButtonDORVANEX42 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX36 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX37 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX38 As RadioButtonDORVANEX
    ' Written from its callers: no file holds this form's designer, so InitializeComponent builds just the
    ' controls the form's code uses (the operation-type group as in the sibling one-pagers).
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintDialog1 = New PrintDialog()
        Me.PageSetupDialog1 = New PageSetupDialog()
        Me.PrintPreviewDialog1 = New PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.MenuStrip1 = New MenuStrip()
        Me.FileToolStripMenuItem = New ToolStripMenuItem("File")
        Me.PrintToolStripMenuItem = New ToolStripMenuItem("Print")
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem("PrintPreview")
        Me.PageSetupToolStripMenuItem = New ToolStripMenuItem("PageSetup")
        Me.CopyClipboardToolStripMenuItem = New ToolStripMenuItem("Copy Clipboard")
        Me.PrintAllToolStripMenuItem = New ToolStripMenuItem("Print All ")
        Me.PrintAllASToolStripMenuItem = New ToolStripMenuItem("Print All AS")
        Me.PrintAllEmptyToolStripMenuItem = New ToolStripMenuItem("Print All empty")
        Me.PrintAllByAreasToolStripMenuItem = New ToolStripMenuItem("print all by areas")
        Me.PrintBlankFormToolStripMenuItem = New ToolStripMenuItem("Print Blank Form")
        Me.Panel1 = New Panel()
        Me.gbTipoOperacion = New GroupBox()
        Me.RadioButtonDORVANEX8 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX9 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX10 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX11 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX12 = New RadioButtonDORVANEX(Me.components)
        Me.RadioButtonDORVANEX13 = New RadioButtonDORVANEX(Me.components)
        Me.SuspendLayout()
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.PrintAllASToolStripMenuItem, Me.PrintAllEmptyToolStripMenuItem, Me.PrintAllByAreasToolStripMenuItem, Me.PrintBlankFormToolStripMenuItem})
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
        Dim rb() As RadioButtonDORVANEX = {Me.RadioButtonDORVANEX13, Me.RadioButtonDORVANEX12, Me.RadioButtonDORVANEX11, Me.RadioButtonDORVANEX10, Me.RadioButtonDORVANEX9, Me.RadioButtonDORVANEX8}
        Dim rbText() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
        For i As Integer = 0 To 5
            rb(i).BCGfield = "TYPE_OF_OPERATION"
            rb(i).Tag = CStr(i + 1)
            rb(i).Text = rbText(i)
            rb(i).SetBounds(6 + 64 * (i \ 3), 18 + 21 * (i Mod 3), 64, 17)
        Next
        Me.gbTipoOperacion.Controls.AddRange(rb)
        Me.gbTipoOperacion.SetBounds(269, 4, 149, 81)
        Me.gbTipoOperacion.Text = "Tipo de Operación"
        Me.Panel1.Controls.Add(Me.gbTipoOperacion)
        Me.Panel1.BackColor = Color.White
        Me.Panel1.Dock = DockStyle.Fill
        Me.ClientSize = New Size(786, 1020)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_1_PageSurv_PrintLat"
        Me.Text = "Atributos de la Estación"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
