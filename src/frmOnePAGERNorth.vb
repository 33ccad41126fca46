' Declares the designer-owned part of a Windows Forms form: the controls and components it hosts,
' plus a few private working fields that last as long as the form. The controls fall into several
' groups: a printing set (print, page-setup and preview dialogs with a print document), a menu
' strip, a tab control with four pages, a data grid, and many labels, text boxes, check boxes,
' ComboBoxes and ComboDORVANEX controls. Each control field is Friend WithEvents, so any method of
' the class that names one in a Handles clause receives that control's events. The working fields
' after the controls start as Nothing or zero, and every method of the class shares them.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Imaging
Imports GoogleDirections
Imports Newtonsoft.Json
Imports MySqlBackup
Imports GMap.NET.MapProviders.GoogleMapProvider

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four printing components are independent fields. Any link between a dialog and
    ''' PrintDocument1 (its Document property) has to be made by assignment. Because they are
    ''' WithEvents, a PrintPage handler stays bound if a new PrintDocument is assigned to
    ''' PrintDocument1.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or write this box and the other
    ''' controls, not just this form's own methods.
    ''' </summary>
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox
    Friend WithEvents LONX_NUM As TextBox
    Friend WithEvents LATY_NUM As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents txtAddressTraffic1 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    ''' <summary>
    ''' The menu item fields below only declare references. Their Click events reach code only
    ''' through Handles clauses or AddHandler.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Form_Header As Label
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' TabPage1, TabPage2, TabPage3 and TabPage5 are the page fields declared for this control.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label27 As Label
    ''' <summary>
    ''' Save and ErrorCheck are ToolStripButton fields like tsbPhoto and ToolStripButton1.
    ''' WithEvents lets their Click events be handled by name in the same way as the buttons.
    ''' </summary>
    Friend WithEvents Save As ToolStripButton
    Friend WithEvents ErrorCheck As ToolStripButton
    Friend WithEvents Label86 As Label
    Friend WithEvents DataGridView1 As DataGridView
    ''' <summary>
    ''' cboGASBrand and cboCVSBrand are plain ComboBox controls, unlike the ComboDORVANEX fields.
    ''' The comboBox_ working field can therefore hold them without a conversion.
    ''' </summary>
    Friend WithEvents cboGASBrand As ComboBox
    Friend WithEvents Label93 As Label
    Friend WithEvents cbRegion As ComboBox
    Friend WithEvents butDORVANEXPrevious As Button
    Friend WithEvents butDORVANEXNext As Button
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents cboCVSBrand As ComboBox
    Friend WithEvents Label110 As Label
    Friend WithEvents txtClienteId As TextBox
    Friend WithEvents tsbPhoto As ToolStripButton
    Friend WithEvents Button1 As Button
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label124 As Label
    ''' <summary>
    ''' Typed ComboDORVANEX, the same type as the combo working field and as ComboDORVANEX1 through
    ''' ComboDORVANEX27, all twenty-seven of which are declared below. Any of them can be assigned
    ''' to combo without a cast.
    ''' </summary>
    Friend WithEvents cboJefeZona As ComboDORVANEX
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label126 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label136 As Label
    Friend WithEvents Label135 As Label
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents TextBox87 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents Label134 As Label
    Friend WithEvents Label133 As Label
    Friend WithEvents Label132 As Label
    Friend WithEvents Label131 As Label
    Friend WithEvents Label130 As Label
    Friend WithEvents Label129 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label128 As Label
    Friend WithEvents Label127 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TextBox105 As TextBox
    Friend WithEvents TextBox88 As TextBox
    Friend WithEvents TextBox103 As TextBox
    Friend WithEvents TextBox104 As TextBox
    Friend WithEvents Label151 As Label
    Friend WithEvents Label150 As Label
    Friend WithEvents Label149 As Label
    Friend WithEvents Label148 As Label
    Friend WithEvents Label147 As Label
    Friend WithEvents Label146 As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Label141 As Label
    Friend WithEvents Label140 As Label
    Friend WithEvents Label139 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents Label137 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label166 As Label
    Friend WithEvents Label165 As Label
    Friend WithEvents Label164 As Label
    Friend WithEvents Label163 As Label
    Friend WithEvents Label162 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label161 As Label
    Friend WithEvents CheckBox72 As CheckBox
    Friend WithEvents CheckBox66 As CheckBox
    Friend WithEvents CheckBox65 As CheckBox
    Friend WithEvents CheckBox64 As CheckBox
    Friend WithEvents Label192 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label189 As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents Label188 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents CheckBox31 As CheckBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents ComboDORVANEX3 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX11 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX9 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX4 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX2 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX13 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX10 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX16 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX15 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX14 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX1 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX20 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX19 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX18 As ComboDORVANEX
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboDORVANEX17 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX24 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX23 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX22 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX21 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX26 As ComboDORVANEX
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents ComboDORVANEX27 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX5 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX12 As ComboDORVANEX

    ''' <summary>
    ''' Dim at class level makes these fields Private and keeps them alive as long as the form.
    ''' Every method that assigns cntl, combo, myCheckbox, comboBox_ or myRadioButton shares a
    ''' single value. If one method calls another while both use the same field, the inner call
    ''' overwrites the outer one's current control.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboDORVANEX
    Dim myCheckbox As CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' Holds one DataRow reference at a time. It stays Nothing until assigned, so reading its
    ''' fields first throws NullReferenceException.
    ''' </summary>
    Dim dr As DataRow
    ''' <summary>
    ''' Single keeps about seven significant digits. Near 99 degrees the gap between neighbouring
    ''' Single values is 2^-17, about 0.0000076 degrees, or roughly 0.85 m at the equator. More
    ''' decimal places in a stored coordinate are rounded away.
    ''' </summary>
    Dim newLatitud, newLongitud As Single
    'Map : GMapControl
    Dim _myDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Nothing until a table is assigned. Code reading its Rows before that throws
    ''' NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' The only Public working field, so code outside the form can set it on an instance before
    ''' showing the form. Until set, it is Nothing.
    ''' </summary>
    Public Tipo_de_Tactica As String
    ''' <summary>
    ''' Integer field that starts at 0 until a method assigns it, so 0 is what any read sees before
    ''' then.
    ''' </summary>
    Dim myTacticID As Integer
End Class
