' Declares part of a Windows form: its labels, text boxes, picture box, panel and radio button,
' plus form-level fields for data tables, rows, page counters and flags that the form's methods
' share between calls.
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm1P_SinGNV_1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from code in the same assembly and lets
    ''' Handles clauses bind to its events.
    ''' </summary>
    Friend WithEvents Label41 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label63 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label118 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label119 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents RadioButtonDORVANEX1 As RadioButtonDORVANEX

    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' Public, so code outside the form can set it; it stays zero until assigned.
    ''' </summary>
    Public Estacion As Integer

    ''' <summary>
    ''' Despite "global", each form instance has its own copy, which is Nothing until assigned.
    ''' </summary>
    Private dt As DataTable 'a global variable
    Private dt2 As DataTable 'a global variable
    Dim dr As DataRow
    Dim dr2 As DataRow
    ''' <summary>
    ''' The Boolean flags start False and the page counters start at zero until the form's code sets
    ''' them.
    ''' </summary>
    Dim Printing_ALL_Originals As Boolean
    Dim total_NUM_PAGS As Integer
    Dim Current_PAG As Integer
    Dim myTacticID As Integer
    Dim IS_THIS_A_TACTIC As Boolean
    Dim myOutlID As Integer
    Dim tabComboDORVANEX As DataTable

    ''' <summary>
    ''' Like the other fields, these keep their values between calls for as long as the form
    ''' instance lives.
    ''' </summary>
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable
    Dim ThisPage As Integer
    Dim LastPage As Integer
    Dim formEmpty As Boolean

End Class
