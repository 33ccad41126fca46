Partial Class frm1P_SinGNV_1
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
    Friend WithEvents PrintSelected_TS_MenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllEmptyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents RadioButtonDORVANEX43 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX27 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX28 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX29 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX33 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX34 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX35 As RadioButtonDORVANEX
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents RadioButtonDORVANEX54 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX55 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX56 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX57 As RadioButtonDORVANEX
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents RadioButtonDORVANEX79 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX72 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX80 As RadioButtonDORVANEX
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents RadioButtonDORVANEX73 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX74 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX75 As RadioButtonDORVANEX
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents Label43 As Label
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
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New PrintDialog()
        Me.PictureBox3 = New PictureBox()
        Me.lblLayout0 = New Label()
        Me.lblLayout1 = New Label()
        Me.lblLayout2 = New Label()
        Me.lblLayout3 = New Label()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.MenuStrip1 = New MenuStrip()
        Me.FileToolStripMenuItem = New ToolStripMenuItem("File")
        Me.PrintToolStripMenuItem = New ToolStripMenuItem("Print")
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem("PrintPreview")
        Me.PageSetupToolStripMenuItem = New ToolStripMenuItem("PageSetup")
        Me.CopyClipboardToolStripMenuItem = New ToolStripMenuItem("Copy Clipboard")
        Me.PrintAllToolStripMenuItem = New ToolStripMenuItem("Print All ")
        Me.PrintSelected_TS_MenuItem = New ToolStripMenuItem("Print Selected")
        Me.PrintAllEmptyToolStripMenuItem = New ToolStripMenuItem("Print All empty")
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
        Me.PrintDialog2.Document = Me.PrintDocument2
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.PrintSelected_TS_MenuItem, Me.PrintAllEmptyToolStripMenuItem, Me.PrintBlankFormToolStripMenuItem})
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
        Dim lbl() As Label = {Me.lblLayout0, Me.lblLayout1, Me.lblLayout2, Me.lblLayout3}
        For i As Integer = 0 To 3
            lbl(i).Tag = CStr(i)
            lbl(i).SetBounds(670, 406 + 22 * i, 67, 13)
        Next
        Me.PictureBox3.SetBounds(430, 2, 351, 288)
        Me.Panel1.Controls.AddRange(lbl)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.gbTipoOperacion)
        Me.Panel1.BackColor = Color.White
        Me.Panel1.Dock = DockStyle.Fill
        Me.ClientSize = New Size(786, 1020)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm1P_SinGNV_1"
        Me.Text = "Atributos de la Estación"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
