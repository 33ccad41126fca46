' Declares the fields of a Syncfusion MetroForm partial class: many standard Windows Forms
' controls and custom ComboDORVANEX combo boxes, tool strip buttons and menu items, plus a few
' private working fields. The working fields hold a current control, combo, check box, combo box,
' radio button, data row, coordinate pair, GMap control and tactic settings. Each control field is
' Friend WithEvents, so event handlers in any part of the class can bind with a Handles clause,
' and other code in the same assembly can reach the controls.
Imports ZALLALIA.mod_job_inventory
Imports System.Convert
Imports System.Runtime.InteropServices.Marshal
Imports Newtonsoft.Json
Imports GMap.NET
Imports GoogleDirections
Imports Syncfusion.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-bound
    ''' handlers from the old control and attaches them to the new one. Replacing a control only in
    ''' the Controls collection leaves the handlers on the old instance.
    ''' </summary>
    Friend WithEvents ComboDORVANEX3 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX2 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX1 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX5 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents cboMUNICIPIO As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepto As System.Windows.Forms.ComboBox
    Friend WithEvents cboJefeZona As ZALLALIA.ComboDORVANEX
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboDORVANEX9 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents cboPrecios As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX11 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNAme As System.Windows.Forms.TextBox
    Friend WithEvents TS_BTN_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_LAYOUT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Ancillaries As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_STREETVIEW As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelP5 As System.Windows.Forms.Label
    Friend WithEvents cbop5brand As System.Windows.Forms.ComboBox
    Friend WithEvents cbhp5 As System.Windows.Forms.CheckBox
    Friend WithEvents txtp5precio As System.Windows.Forms.TextBox
    Friend WithEvents txtP5manguera As System.Windows.Forms.TextBox
    Friend WithEvents txtp5sintecho As System.Windows.Forms.TextBox
    Friend WithEvents txtP5techo As System.Windows.Forms.TextBox
    Friend WithEvents txtSurtidoorP5 As System.Windows.Forms.TextBox
    Friend WithEvents lnlp5brand As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX16 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX15 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX14 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX13 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX12 As ZALLALIA.ComboDORVANEX
    Friend WithEvents cboP5Islas As ZALLALIA.ComboDORVANEX
    Friend WithEvents lblP5_2 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX19 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX18 As ZALLALIA.ComboDORVANEX
    Friend WithEvents ComboDORVANEX17 As ZALLALIA.ComboDORVANEX
    Friend WithEvents TS_OUTL_ID As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_btn_Find_OUTL As System.Windows.Forms.ToolStripButton
    Friend WithEvents CST_FF_WINGS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CST_EXPRESSO_AMERICANO As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents butTemplateStore As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents btn_getaddr As Button
    Friend WithEvents TS_POI_PIC As ToolStripMenuItem

    ''' <summary>
    ''' These are plain Private fields rather than WithEvents, so Handles clauses cannot bind to
    ''' their events, and any handler for them has to be attached with AddHandler.
    ''' </summary>
    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox

    Private comboBox_ As ComboBox
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' Starts as Nothing, so its members cannot be read until a row is assigned.
    ''' </summary>
    Private dr As DataRow
    ''' <summary>
    ''' Single keeps about seven significant digits. For a value between 8 and 16 degrees, the step
    ''' between representable values is 2^-20, about 0.00000095 degrees, so finer coordinates are
    ''' rounded when stored here.
    ''' </summary>
    Private newLatitud As Single
    Private newLongitud As Single
    ''' <summary>
    ''' Not WithEvents and not created by these declarations, so it is Nothing until a GMapControl
    ''' instance is assigned, and any map events need AddHandler.
    ''' </summary>
    Private myDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' The only Public working field, so code outside the assembly can read or change it. It starts
    ''' as Nothing.
    ''' </summary>
    Public Tipo_de_Tactica As String
    ''' <summary>
    ''' Holds 0 until an ID is assigned.
    ''' </summary>
    Private myTacticID As Integer
End Class
