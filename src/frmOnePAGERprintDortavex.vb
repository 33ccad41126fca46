' Declares a Windows Forms form that hosts labels, text boxes, check boxes, group boxes, a panel,
' a picture box, custom RadioButtonDORVANEX buttons and PowerPacks rectangle shapes, held as
' WithEvents fields so handlers can attach through Handles clauses. It also keeps private working
' fields that every member of the class shares, including data tables, rows, integer IDs and
' flags. None of these fields hold a value until some method assigns one.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it moves any Handles-bound
    ''' handlers to that control, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX41 As RadioButtonDORVANEX
    Friend WithEvents Label75 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label51 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents Label117 As Label
    Friend WithEvents TextBox87 As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RadioButtonDORVANEX5 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX7 As RadioButtonDORVANEX
    Friend WithEvents PrintAllByAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label63 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents RadioButtonDORVANEX8 As RadioButtonDORVANEX
    ''' <summary>
    ''' PowerPacks shapes are not ordinary controls; they are drawn inside a ShapeContainer and
    ''' positioned relative to it.
    ''' </summary>
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape8 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label9 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButtonDORVANEX1 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX2 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX3 As RadioButtonDORVANEX
    Friend WithEvents Label35 As Label
    Friend WithEvents RadioButtonDORVANEX4 As RadioButtonDORVANEX
    Friend WithEvents Label7 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox

    ''' <summary>
    ''' Dim at class level makes these fields Private, and each is a single slot, so methods that
    ''' reuse the same one for scratch work overwrite each other's value.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX
    Dim myCheckbox As CheckBox
    Dim dt As DataTable
    Dim dt2 As DataTable
    Dim dr As DataRow
    Dim dr2 As DataRow
    ''' <summary>
    ''' Integer and Boolean fields start at 0 and False, so reading one before it is set gives that
    ''' default rather than an error.
    ''' </summary>
    Dim myTacticID As Integer
    Dim IS_THIS_A_TACTIC As Boolean
    Dim myOutlID As Integer

    ''' <summary>
    ''' Reference fields such as these DataTables start as Nothing, so using one before it is
    ''' assigned throws a NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable
    Dim formEmpty As Boolean
End Class
