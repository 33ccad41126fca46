' Partial Windows Forms class that holds only field declarations: labels, text boxes, check boxes,
' group boxes, panels, a picture box, menu items and RadioButtonDORVANEX controls, plus a set of
' private working fields. The controls are declared WithEvents, so any Handles clause in the class
' can bind to their events. The remaining fields start at their type defaults: zero for the
' integers and Nothing for the object and table references. Nothing here assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOnePagePeru
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field acts as a property, so assigning a new instance to it detaches the
    ''' Handles-bound handlers from the old control and attaches them to the new one. Replacing a
    ''' control therefore keeps its event wiring. Setting the field to Nothing leaves no handler
    ''' attached.
    ''' </summary>
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents GroupBox5 As GroupBox
    ''' <summary>
    ''' RadioButtonDORVANEX is a custom control type. These fields can only hold that type or one
    ''' derived from it, not a plain RadioButton.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX30 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX31 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX32 As RadioButtonDORVANEX
    Friend WithEvents TextBox88 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox90 As TextBox
    Friend WithEvents TextBox91 As TextBox
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents TextBox93 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents RadioButtonDORVANEX77 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX76 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX78 As RadioButtonDORVANEX
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents RadioButtonDORVANEX42 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX36 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX37 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX38 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX39 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX40 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX41 As RadioButtonDORVANEX
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents RadioButtonDORVANEX53 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX81 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX82 As RadioButtonDORVANEX
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' In Visual Basic PowerPacks, a shape is drawn only after it has been added to a
    ''' ShapeContainer's Shapes collection. The rectangle shapes below need this container to appear
    ''' on the form.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape5 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape8 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape10 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape6 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape7 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape4 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape3 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As PowerPacks.RectangleShape
    Friend WithEvents Label45 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents Label15 As Label
    ''' <summary>
    ''' These menu items are declared WithEvents like the other controls. Their Click events can
    ''' therefore be bound through Handles clauses on this class.
    ''' </summary>
    Friend WithEvents PrintSelectedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BlankFormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label119 As Label
    Friend WithEvents Label118 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents RadioButtonDORVANEX68 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX69 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX70 As RadioButtonDORVANEX
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents RadioButtonDORVANEX58 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX59 As RadioButtonDORVANEX
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents RadioButtonDORVANEX62 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX63 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX64 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX65 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX66 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX67 As RadioButtonDORVANEX
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label102 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox86 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents Label85 As Label
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents Label50 As Label
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label35 As Label

    ''' <summary>
    ''' A field declared with Dim at class level is Private. This field and the next few are visible
    ''' only inside this form class and not to other forms.
    ''' </summary>
    Dim cntl As System.Windows.Forms.Control
    Dim combo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboDORVANEX is a separate custom type. This field has the same default value of Nothing as
    ''' the plain ComboBox field above it.
    ''' </summary>
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX
    Dim myCheckbox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' In VB, a single As clause applies to every name in the list. Both dr and dr2 are therefore
    ''' typed DataRow, and both start as Nothing.
    ''' </summary>
    Dim dr, dr2 As DataRow
    ''' <summary>
    ''' Estacion is the only Public field in this block, so code outside the form can read or set
    ''' it. Until something assigns it, its value is 0.
    ''' </summary>
    Public Estacion As Integer
    ''' <summary>
    ''' This page counter and the one below both start at 0. Any code that divides by the total or
    ''' indexes with the current page sees 0 until one is assigned.
    ''' </summary>
    Dim total_NUM_PAGS As Integer
    Dim Current_PAG As Integer
    ''' <summary>
    ''' The identifier starts at 0, so 0 is the value seen before any assignment.
    ''' </summary>
    Dim myTacticID As Integer

    ''' <summary>
    ''' This DataTable reference is Nothing until it is assigned. Calling a member on it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' The integer starts at 0. It sits beside the dtPrintAll table declared next, which is also
    ''' Nothing until assigned.
    ''' </summary>
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable

End Class
