' Holds the designer-managed part of a Windows Forms form: the control fields (group boxes of
' custom radio buttons, labels, text boxes, a picture box, a check box, a panel and PowerPacks
' rectangle shapes) plus a few private fields for row, page and table state. The DesignerGenerated
' attribute marks the class so the Forms designer owns its layout code. Every control field is
' declared WithEvents, so other parts of this partial class can bind handlers with Handles
' clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGERColombia
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents rebinds any Handles-clause handlers whenever the field is reassigned, so a
    ''' replaced control keeps its event wiring.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX71 As RadioButtonDORVANEX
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
    Friend WithEvents Label107 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents RadioButtonDORVANEX53 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX81 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX82 As RadioButtonDORVANEX
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' PowerPacks shapes are drawn only when hosted inside a ShapeContainer, so the rectangle
    ''' shapes below depend on a container such as this one.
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
    Friend WithEvents RectangleShape1 As PowerPacks.RectangleShape
    Friend WithEvents Label45 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label38 As Label
    Friend WithEvents ShapeContainer2 As PowerPacks.ShapeContainer

    ''' <summary>
    ''' These typed references start as Nothing and hold a value only once code assigns them.
    ''' </summary>
    Private cntl As Control
    Private combo As ComboBox
    Private comboBCGa As ComboDORVANEX
    Private radioDORVANEX As RadioButtonDORVANEX
    Private myCheckbox As CheckBox

    ''' <summary>
    ''' Dim at class level makes these DataRow fields Private, the same as the lines above.
    ''' </summary>
    Dim dr As DataRow
    Dim dr2 As DataRow

    ''' <summary>
    ''' Public, so code outside the form can read or set it; it starts at 0.
    ''' </summary>
    Public Estacion As Integer

    ''' <summary>
    ''' Both page counters start at 0 until code sets them.
    ''' </summary>
    Private total_NUM_PAGS As Integer
    Private Current_PAG As Integer

    Private myTacticID As Integer

    ''' <summary>
    ''' Starts as Nothing, so it must be assigned before its rows or columns are read.
    ''' </summary>
    Private tabComboDORVANEX As DataTable

    ''' <summary>
    ''' This integer starts at 0 and the DataTable starts as Nothing.
    ''' </summary>
    Private IprintAll As Integer
    Private dtPrintAll As DataTable

End Class
