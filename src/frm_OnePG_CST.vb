' Declares the fields of a Syncfusion MetroForm window: the controls it shows, declared
' WithEvents, and a set of private working fields. The controls include check boxes, labels, text
' boxes, a data grid, a menu strip with tool-strip buttons and combo boxes, plain buttons and a
' help provider, and several of them use the ComboDORVANEX type. The working fields hold
' references to a control, a combo box, a check box, a radio button, two data rows and a map
' control, plus an integer and a pair of coordinates. All of these keep their values for the life
' of the form instance, across method calls.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.Drawing.Drawing2D
Imports MySqlX.XDevAPI.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Container for components; as a Private field, only code in this class can reach it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents rebinds any Handles-declared event handlers whenever a new control is assigned to
    ''' one of these fields, so replacing a control through its field keeps its handlers attached.
    ''' Friend access lets other code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX26 As ComboDORVANEX
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents combobcg16 As ComboDORVANEX
    Friend WithEvents combobcg17 As ComboDORVANEX
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents combobcg18 As ComboDORVANEX
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents combobcg20 As ComboDORVANEX
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ErrorCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripComboBox is a ToolStripItem rather than a Control, so walking a Controls collection
    ''' does not reach it or cbo_Templates.
    ''' </summary>
    Friend WithEvents Tipo_Tactica As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Create_Alter_Tac As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbo_Templates As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_btn_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Prev As System.Windows.Forms.ToolStripButton
    Friend WithEvents TA_REPORT As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents cboCSTBrand As ComboBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboDORVANEX10 As ComboDORVANEX
    Friend WithEvents Label113 As Label
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents txtOverrideAreaScore3 As TextBox
    Friend WithEvents TextBox94 As TextBox
    Friend WithEvents TextBox95 As TextBox
    Friend WithEvents Label110 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents chbP3_offr_ans As CheckBox
    Friend WithEvents Button4 As Button
    Friend WithEvents butTcClear As Button
    Friend WithEvents HelpProvider1 As HelpProvider

    ''' <summary>
    ''' Dim at class level declares Private instance fields rather than locals. A value set in one
    ''' method is still there at the next call, and any method can overwrite it, so nested or
    ''' interleaved uses share one slot.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' Both rows are Nothing until assigned, so reading them before that raises a null reference
    ''' error.
    ''' </summary>
    Dim dr As DataRow
    Dim dr2 As DataRow
    ''' <summary>
    ''' Reads as 0 until assigned.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' The map control reference is Nothing until assigned, so it must be set before any member is
    ''' used.
    ''' </summary>
    Dim _myMAPA As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Latitude and longitude both read 0.0 until assigned, which is itself a real coordinate
    ''' point, so an unset pair can't be told from a set one by value alone.
    ''' </summary>
    Dim mylat As Double
    Dim mylon As Double
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton

End Class
