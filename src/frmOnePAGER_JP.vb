' Declares one part of a partial class built on Syncfusion's MetroForm: the labels, text boxes,
' group boxes, check boxes and ZALLALIA.ComboDORVANEX pickers the form shows, plus a few private
' working fields. Each control is a Friend WithEvents field, so any handler written with a Handles
' clause on it is attached automatically. Below the controls sit single Control, ComboBox,
' ComboDORVANEX and CheckBox references, two DataRow fields, a tactic ID, two DataTables and an
' Integer. All of these are held per form instance rather than shared. Nothing here assigns a
' value, so every field starts as Nothing or zero until other code of the class sets it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGER_JP
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Typed as the IContainer interface and given no initializer, so it stays Nothing until
    ''' something assigns it, and any code that uses it has to allow for that.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, assigning a new instance to it detaches
    ''' Handles-bound handlers from the old control and attaches them to the new one. This keeps the
    ''' handlers working if a control is replaced at run time.
    ''' </summary>
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX5 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX18 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX17 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite their names, ComboBox16 through ComboBox19 are declared as ZALLALIA.ComboDORVANEX,
    ''' the same type as the ComboDORVANEX-named fields, not as plain ComboBox.
    ''' </summary>
    Friend WithEvents ComboBox18 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboBox19 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ComboBox16 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboBox17 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A single reference to one control at a time. As a field rather than a local, a value left by
    ''' one method stays visible to the next until it is overwritten, so methods that share it must
    ''' not rely on it across calls.
    ''' </summary>
    Dim cntl As Control
    ''' <summary>
    ''' No control field above is declared with the plain ComboBox type, so this reference is typed
    ''' differently from every picker the form declares.
    ''' </summary>
    Dim combo As ComboBox
    ''' <summary>
    ''' This is kept apart from combo because this form declares ComboDORVANEX controls and plain
    ''' ComboBox controls as different types.
    ''' </summary>
    Dim comboBCGa As ZALLALIA.ComboDORVANEX
    ''' <summary>
    ''' Like cntl, this is one shared slot, so nested or interleaved uses overwrite each other.
    ''' </summary>
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' In Visual Basic the As clause covers both names here, so dr and dr2 are both DataRow, and
    ''' both start as Nothing.
    ''' </summary>
    Dim dr, dr2 As DataRow

    Dim myTacticID As Integer 'this is to hold 1PAGER_ID_MST in re, for example, historical tactics

    ''' <summary>
    ''' Starts as Nothing, so reading its rows or columns before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable

    ''' <summary>
    ''' Starts at 0 and has no tie to dtPrintAll in its declaration, so code that uses the two
    ''' together must keep them consistent itself.
    ''' </summary>
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable

End Class
