' Declares the controls and working state of a Windows Forms window built on Syncfusion's
' MetroForm. The controls include text boxes, check boxes, labels, standard combo boxes,
' ComboDORVANEX combos, buttons, a menu strip with file and info items, tool strip items, a tab
' control and picture boxes. After the control fields come private working fields: a GMap.NET map
' control reference, a latitude and longitude pair held as Single, a DataRow, a tactic id and
' general control references. Only declarations are present, so every field starts as Nothing,
' zero or empty until some code assigns it.
Imports System
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields reachable from anywhere in the same assembly. WithEvents means
    ''' that a method with a Handles clause naming one of these fields is wired to whatever control
    ''' the field currently holds. If a field is reassigned, those handlers follow the new control.
    ''' </summary>
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chb3eraCalle As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Typed as ComboDORVANEX rather than the standard ComboBox. Code that works on these combos,
    ''' or on the private combo field declared further down, must use that type's members.
    ''' </summary>
    Friend WithEvents ComboBox22 As ComboDORVANEX
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As ComboDORVANEX
    Friend WithEvents ComboBox3 As ComboDORVANEX
    Friend WithEvents ComboBox7 As ComboDORVANEX
    Friend WithEvents ComboBox8 As ComboDORVANEX
    Friend WithEvents ComboBox9 As ComboDORVANEX
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As ComboDORVANEX
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As ComboDORVANEX
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As ComboDORVANEX
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As ComboDORVANEX
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The menu strip hosts the File menu items declared below (Print, Print Preview, Page Setup,
    ''' PPControl) and the Info item.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A single ToolTip component can supply tips for many controls, since each tip is registered
    ''' per control on this one instance.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' TabPage1 is the only tab page field declared here, so any other pages exist only as controls
    ''' added to TabControl1, with no named field.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents butTemplateStore As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' These location combos and the brand combo below are standard WinForms ComboBox controls, not
    ''' ComboDORVANEX. They match the private comboBox_ field rather than combo.
    ''' </summary>
    Friend WithEvents cboMUNICIPIO As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboDORVANEX1 As ComboDORVANEX
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents txtClienteId As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents cbCity As System.Windows.Forms.ComboBox
    Friend WithEvents cbRegion As System.Windows.Forms.ComboBox
    Friend WithEvents cboGASBrand As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LONX_NUM and LATY_NUM hold coordinates as text, so their values must be parsed before they
    ''' can go into numeric fields such as newLongitud and newLatitud.
    ''' </summary>
    Friend WithEvents LONX_NUM As System.Windows.Forms.TextBox
    Friend WithEvents LATY_NUM As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOUTLname As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripTextBox lives inside a tool strip rather than on the form surface, so it is
    ''' reached through the strip's items and has its own Text property.
    ''' </summary>
    Friend WithEvents TS_OUTL_ID As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As ComboDORVANEX
    Friend WithEvents cboSiteLocation As ComboDORVANEX
    Friend WithEvents ComboBox4 As ComboDORVANEX
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents cboJefeZona As ComboDORVANEX
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox67 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox66 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox64 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox61 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' A Control reference can hold any control on the form, which lets loops over a Controls
    ''' collection treat them uniformly before casting to a specific type.
    ''' </summary>
    Private cntl As Control
    ''' <summary>
    ''' These typed references are plain fields, not WithEvents, so assigning a control to one of
    ''' them attaches no Handles-based handlers.
    ''' </summary>
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private comboBox_ As ComboBox
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' Stays Nothing until a row is assigned, so reading columns through it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private dr As DataRow
    ''' <summary>
    ''' Single keeps a 24-bit significand. For a coordinate near 74 degrees the step between
    ''' representable values is 2^-17, about 7.6e-6 degrees, so extra decimal places typed beyond
    ''' that step are rounded away.
    ''' </summary>
    Private newLatitud As Single
    Private newLongitud As Single
    ''' <summary>
    ''' The GMap.NET WinForms map control is held only as a reference. It is Nothing until a map
    ''' instance is created or assigned, so map calls made before that point fail.
    ''' </summary>
    Private myDORVANEXMap As GMapControl
    ''' <summary>
    ''' Public unlike the other working fields, so code outside the form can set it, for example
    ''' before showing the form. It is Nothing until set.
    ''' </summary>
    Public Tipo_de_Tactica As String
    ''' <summary>
    ''' An Int32 field starts at 0, so a zero here cannot be told apart from an id that was never
    ''' assigned.
    ''' </summary>
    Private myTacticID As Int32
End Class
