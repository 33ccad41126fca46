' Declares the controls and class-level working fields of a Windows Forms form. Printing
' components (print, page-setup and preview dialogs plus a PrintDocument) sit beside a File menu
' whose items cover printing, preview, page setup and copying to the clipboard. The rest of the
' form is labels, text boxes, check boxes, picture boxes, panels, and group boxes with
' RadioButtonDORVANEX controls. The plain Dim fields at the end are shared by every member of the
' partial class. They include reusable references typed as Control, ComboBox, ComboDORVANEX,
' RadioButtonDORVANEX and CheckBox, data rows and tables, a public Estacion value, and page
' counters.
Imports System.ComponentModel
Imports System.Math
Imports MySql.Data.MySqlClient
Imports Syncfusion.WinForms.ListView.Enums
Imports Syncfusion.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm1P_PRReduced
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four printing components are declared WithEvents, so any method in the class can bind
    ''' to their events through a Handles clause. They are Nothing until something assigns them, and
    ''' assigning a new instance moves the Handles-bound handlers to that instance.
    ''' </summary>
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument

    ''' <summary>
    ''' The menu and its items are Friend, so code elsewhere in the same assembly can reach them
    ''' directly. A Click handler declared with Handles on one of these items depends on the
    ''' WithEvents form used here.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' A single ToolTip component can supply tip text for any number of controls on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CopyClipboardToolStripMenuItem As ToolStripMenuItem

    Friend WithEvents PrintAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintSelected_TS_MenuItem As ToolStripMenuItem
    Friend WithEvents PrintAllEmptyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox13 As GroupBox
    ''' <summary>
    ''' RadioButtonDORVANEX is a type declared outside this class. Because these fields are
    ''' WithEvents, handlers in this class can bind to whatever events that type raises.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX73 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX74 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX75 As RadioButtonDORVANEX
    Friend WithEvents Label37 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label97 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label98 As Label
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents Label60 As Label
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents Label65 As Label
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents Label67 As Label
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents TextBox91 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox88 As TextBox
    Friend WithEvents Label88 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents CheckBox52 As CheckBox
    Friend WithEvents CheckBox51 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBox55 As CheckBox
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox57 As CheckBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents RadioButtonDORVANEX68 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX69 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX70 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX71 As RadioButtonDORVANEX
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents RadioButtonDORVANEX24 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX25 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX26 As RadioButtonDORVANEX

    ''' <summary>
    ''' Class-level Dim fields are Private, so only members of this partial class, in any of its
    ''' files, see them. A reference stored here outlives the method that set it, so a later method
    ''' reading it gets whatever was last assigned.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX

    Dim radioDORVANEX As RadioButtonDORVANEX

    Dim myCheckbox As CheckBox

    ''' <summary>
    ''' Estacion is the only Public field in the class. It starts at 0, and code outside the form
    ''' can read or change it at any time.
    ''' </summary>
    Public Estacion As Integer

    ''' <summary>
    ''' DataRow fields start as Nothing, so reading a member through dr or dr2 before a row is
    ''' assigned raises a NullReferenceException.
    ''' </summary>
    Dim dr As DataRow
    Dim dr2 As DataRow

    ''para el impreso de todas las tacticas de revision
    Dim total_NUM_PAGS As Integer

    ''' <summary>
    ''' Current_PAG is an Integer, so it starts at 0 for each new form instance and keeps its value
    ''' between method calls. A count that must restart for a new print job therefore has to be
    ''' reset explicitly.
    ''' </summary>
    Dim Current_PAG As Integer

    Dim myTacticID As Integer

    ''' <summary>
    ''' tabComboDORVANEX and dtPrintAll hold DataTable references that start as Nothing and persist
    ''' across calls until reassigned.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' IprintAll starts at 0 on each new form instance and keeps whatever value a method last left
    ''' in it.
    ''' </summary>
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable
    ''' <summary>
    ''' ThisPage and LastPage also start at 0, so comparing them before either is set treats the
    ''' first and last page as the same number.
    ''' </summary>
    Dim ThisPage As Integer
    Dim LastPage As Integer

End Class
