' Declares the form's controls and its per-instance working state: labels, text boxes, check
' boxes, a Button, a standard ComboBox and ComboDORVANEX1, toolstrip items, and radio buttons of
' the ZALLALIA.RadioButtonDORVANEX type. Each control field is declared WithEvents, so any method
' in the class with a Handles clause on that field is hooked up whenever the field is assigned.
' The private fields near the end hold state such as a DataTable and DataRow, a new-record flag,
' coordinates, ids and a GMapControl. They start as Nothing, False or 0 until assigned, and they
' keep their values for as long as the form instance lives.
Imports System.Drawing.Printing
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Because this field is WithEvents, assigning a new instance to it moves every Handles-bound
    ''' handler from the old instance to the new one; setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX92 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX83 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX84 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX85 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX86 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX87 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX5 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX1 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    ''' <summary>
    ''' For a standard CheckBox, Checked is a Boolean, but CheckState can also be Indeterminate when
    ''' ThreeState is on; in that state Checked still reads True.
    ''' </summary>
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDORVANEX93 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX96 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX95 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX94 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX14 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX11 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX12 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX13 As ZALLALIA.RadioButtonDORVANEX
    ''' <summary>
    ''' Find_btn is the only plain Button besides Button1, so search-related Handles clauses bind to
    ''' its Click through this WithEvents field.
    ''' </summary>
    Friend WithEvents Find_btn As System.Windows.Forms.Button
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TXTpERSONA As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonDORVANEX58 As ZALLALIA.RadioButtonDORVANEX
    ''' <summary>
    ''' This is a standard ComboBox, kept separate from ComboDORVANEX1 below. Its empty-selection
    ''' state is SelectedIndex = -1.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox61 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox64 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonDORVANEX17 As ZALLALIA.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX16 As ZALLALIA.RadioButtonDORVANEX
    ''' <summary>
    ''' These are ToolStripItems, not Controls, so they are not in the form's Controls collection,
    ''' and a loop over Controls that uses a holder such as cntl will never reach them.
    ''' </summary>
    Friend WithEvents TS_TXT_Find_OUTL As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_btn_Prev As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Find_OUTL As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboDORVANEX1 has the same type as the combo holder field below, so code can point combo at
    ''' this instance and work through either name.
    ''' </summary>
    Friend WithEvents ComboDORVANEX1 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level holders, one per control kind. Because they are fields rather than locals, each
    ''' one keeps the last control assigned to it between method calls until it is reassigned.
    ''' </summary>
    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private comboBox_ As ComboBox
    ''' <summary>
    ''' myRadioButton is typed as the standard RadioButton, while myRadioButtonbcg is typed as
    ''' RadioButtonDORVANEX, so each can only hold an instance its declared type accepts.
    ''' </summary>
    Private myRadioButton As RadioButton
    Private myRadioButtonbcg As RadioButtonDORVANEX
    ''' <summary>
    ''' Dim at class level is Private. Both fields start as Nothing, so using a member of dr or dt
    ''' before they are assigned throws a NullReferenceException.
    ''' </summary>
    Dim dt As DataTable
    Dim dr As DataRow
    ''' <summary>
    ''' Starts False, so the form is not flagged as holding a new record until code sets this field.
    ''' </summary>
    Dim NEW_RECORD As Boolean
    ''' <summary>
    ''' Single keeps about seven significant digits, so a latitude such as -12.0464123 is held as
    ''' roughly -12.04641, and the last two decimals are lost before any later use of the value.
    ''' </summary>
    Dim newLatitud, newLongitud As Single
    ''' <summary>
    ''' MyId is private to the form, while myOutlID is Public, so any code holding a reference to
    ''' the form can read or set it; both start at 0.
    ''' </summary>
    Private MyId As Integer
    Public myOutlID As Integer

    'Variables para el GMAP
    Private _myMap As GMapControl
    ''' <summary>
    ''' Defaults to False and stays set for the life of the form instance once code sets it to True,
    ''' so it can gate work that should run only once per instance.
    ''' </summary>
    Dim cargoUnavez As Boolean
    ''' <summary>
    ''' Holds a DataTable separate from dt; it is Nothing until assigned, so reading its Rows first
    ''' would throw.
    ''' </summary>
    Private tabComboDORVANEX As DataTable
    ''' <summary>
    ''' A non-WithEvents RadioButtonDORVANEX reference, so reassigning it never moves event
    ''' handlers, unlike the Friend WithEvents radio button fields above.
    ''' </summary>
    Private radioDORVANEX As RadioButtonDORVANEX
    ''' <summary>
    ''' Integer field that starts at 0 until code stores an id in it.
    ''' </summary>
    Private new_tac_id As Integer
End Class
