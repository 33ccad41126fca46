' Declares the fields of a partial Syncfusion MetroForm class: the designer-generated controls,
' held in Friend WithEvents fields, and a few private fields for a working control, combo,
' checkbox, radio button, data row, integer and GMap.NET map control. No methods or logic appear
' here, and every field starts as Nothing, or 0 for the Integer, until assigned.
Imports System.Data.OleDb
Imports ZALLALIA.ComboDORVANEX
Imports ZALLALIA.frmDemo
Imports Syncfusion.Windows.Forms
Imports GMap.NET.WindowsForms
Imports GMap.NET

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents means a method
    ''' with a Handles clause naming the field is attached to whatever object the field holds, and
    ''' reassigning the field moves that binding to the new object.
    ''' </summary>
    Friend WithEvents ComboDORVANEX5 As ComboDORVANEX
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents cboSUBURB As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Outlet_ID As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ComboDORVANEX6 As ComboDORVANEX
    Friend WithEvents cboPrice As ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As ComboDORVANEX
    Friend WithEvents Label75 As Label
    Friend WithEvents txtPrice3 As TextBox
    Friend WithEvents txtPrice2 As TextBox
    Friend WithEvents txtPrice1 As TextBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents Label76 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents butTcClear As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents Label85 As Label
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents ComboDORVANEX7 As ComboDORVANEX
    Friend WithEvents Label96 As Label
    Friend WithEvents CST_FF_WINGS As CheckBox
    Friend WithEvents CST_EXPRESSO_AMERICANO As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox60 As CheckBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Label117 As Label
    Friend WithEvents txtP1_VOL_MC As TextBox
    Friend WithEvents txtP4_VOL_MC As TextBox
    Friend WithEvents txtP2_VOL_MC As TextBox
    Friend WithEvents CheckBox58 As CheckBox
    Friend WithEvents cboP5Islas As ComboDORVANEX
    Friend WithEvents lblP5_2 As Label
    Friend WithEvents LabelP5 As Label
    Friend WithEvents cbop5brand As ComboBox
    Friend WithEvents cbhp5 As CheckBox
    Friend WithEvents txtp5precio As TextBox
    Friend WithEvents txtP5manguera As TextBox
    Friend WithEvents txtp5sintecho As TextBox
    Friend WithEvents txtP5techo As TextBox
    Friend WithEvents txtSurtidoorP5 As TextBox
    Friend WithEvents lnlp5brand As Label
    Friend WithEvents cboCSTBrand As ComboBox
    Friend WithEvents cboGNVBrand As ComboBox
    Friend WithEvents cboGASBrand As ComboBox

    ''' <summary>
    ''' These private fields are not WithEvents, so no Handles clause can attach to them. Each holds
    ''' one reference at a time and starts as Nothing.
    ''' </summary>
    Private cntl As Control
    Private combo As ZALLALIA.ComboDORVANEX
    Private MyToolStripcombo As ToolStripComboBox
    Private myCheckbox As CheckBox
    Private comboBox_ As System.Windows.Forms.ComboBox
    Private myRadioButton As RadioButton
    Private dr As DataRow
    ''' <summary>
    ''' Dim at class level declares a Private field, and as an Integer it starts at 0.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' This is also declared with Dim and without WithEvents, so the map's events can only be wired
    ''' with AddHandler, not Handles.
    ''' </summary>
    Dim myDORVANEXMap As GMapControl

End Class
