' Declares the controls and working fields of a Syncfusion MetroForm. The controls are menu items,
' text boxes, labels, check boxes, ComboDORVANEX drop-downs, a picture box, a tooltip and a help
' provider. They are held as Friend WithEvents fields so that Handles clauses can bind their
' events. The private fields hold a current control, data tables and rows, integer IDs, flags and
' a radio button.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnePAGER
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Form_Header As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CheckBox42 As CheckBox
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents CopyClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents Label109 As Label
    Friend WithEvents ComboDORVANEX15 As ComboDORVANEX
    Friend WithEvents Label70 As Label
    Friend WithEvents ComboDORVANEX24 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents CheckBox58 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents PrintAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label75 As Label
    Friend WithEvents ComboDORVANEX26 As ComboDORVANEX
    Friend WithEvents Label63 As Label
    Friend WithEvents ComboDORVANEX27 As ComboDORVANEX
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents Label125 As Label
    Friend WithEvents ComboDORVANEX28 As ComboDORVANEX
    Friend WithEvents Label64 As Label
    Friend WithEvents ComboDORVANEX29 As ComboDORVANEX
    Friend WithEvents Label68 As Label
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox51 As CheckBox
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents BlankROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpProvider1 As HelpProvider

    ''' <summary>
    ''' These fields are not WithEvents, so events of the objects assigned to them reach a handler
    ''' only if it is attached with AddHandler.
    ''' </summary>
    Private cntl As Control
    Private combo As ComboBox
    Private comboBCGa As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private dt As DataTable
    Private dt2 As DataTable
    Private dr As DataRow
    Private dr2 As DataRow
    ''' <summary>
    ''' Integer fields start at 0 and Boolean fields start at False until code assigns them, so a
    ''' zero ID or a False flag can also mean "never set".
    ''' </summary>
    Private myTacticID As Integer
    Private IS_THIS_A_TACTIC As Boolean
    Private myOutlID As Integer
    Private tabComboDORVANEX As DataTable
    Private formEmpty As Boolean
    ''' <summary>
    ''' IprintAll starts at 0 and dtPrintAll starts as Nothing, so any code that reads dtPrintAll
    ''' must run after it is assigned.
    ''' </summary>
    Private IprintAll As Integer
    Private dtPrintAll As DataTable
    Private radioDORVANEX As RadioButtonDORVANEX

End Class
