' Declares the controls and class-level working fields of a Windows Forms form, as one part of a
' Partial class, and holds no logic itself. The control fields are Friend WithEvents, so event
' handlers can attach to them through Handles clauses. The Dim fields are private to the class and
' shared by all of its methods.
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.PrintPreviewDialog
Imports System.Windows.Forms.Form


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. WithEvents means that
    ''' assigning a new instance to a field moves any Handles-bound handlers over to that instance.
    ''' </summary>
    Friend WithEvents Label49 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents GroupBox10 As GroupBox
    ''' <summary>
    ''' These fields can hold only RadioButtonDORVANEX instances or instances of types derived from
    ''' it.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX61 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX58 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX59 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX60 As RadioButtonDORVANEX
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents RadioButtonDORVANEX73 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX74 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX75 As RadioButtonDORVANEX
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents RadioButtonDORVANEX79 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX72 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX80 As RadioButtonDORVANEX
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents RadioButtonDORVANEX43 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX27 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX28 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX29 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX33 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX34 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX35 As RadioButtonDORVANEX
    Friend WithEvents Label40 As Label

    Friend WithEvents PrintBlankFormToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Because it is typed as the base Control, this field can hold any kind of control, so callers
    ''' must cast it before using members of a subclass.
    ''' </summary>
    Dim cntl As Control 'ReceivesControl

    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX

    Dim myCheckbox As CheckBox

    ''' <summary>
    ''' These fields start as Nothing, so a method must assign a table or row before reading one.
    ''' </summary>
    Dim dt As DataTable
    Dim dt2 As DataTable
    Dim dr As DataRow
    Dim dr2 As DataRow


    ''' <summary>
    ''' Without initializers, the Integer fields start at 0 and the Boolean fields at False until a
    ''' method sets them.
    ''' </summary>
    Dim myTacticID As Integer
    Dim IS_THIS_A_TACTIC As Boolean
    Dim myOutlID As Integer
    Dim tabComboDORVANEX As DataTable

    Dim Debug_CNTL As Control

    Dim IprintAll As Integer

    Dim dtPrintAll As DataTable

    Dim formEmpty As Boolean
End Class
