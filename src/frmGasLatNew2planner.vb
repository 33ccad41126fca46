' Declares the controls and per-instance working fields of a form built on Syncfusion's MetroForm.
' The DesignerGenerated attribute marks the class as one the Windows Forms Designer maintains, so
' the Friend WithEvents fields are the controls it creates, sizes and places. The plain Dim fields
' below them are not controls on the form. They hold state that methods of the form share for as
' long as the form instance lives, and they start as Nothing or zero until something assigns them.
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.WinForms.Controls


Imports System.Data.DataTableExtensions
Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Imports Syncfusion.XlsIO
Imports MySqlBackup
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.Drawing.Imaging
Imports Syncfusion.CompoundFile.XlsIO.Native
Imports GMap.NET.MapProviders
Imports System.Net.Mail
Imports System.Data.Odbc
Imports System.Math
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Syncfusion.GridConverter
Imports GoogleDirections.Entities
Imports Microsoft.Web.WebView2.WinForms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause on one of these fields receive that
    ''' control's events. Assigning a different control to the field moves the hookup to the new
    ''' control. Friend makes each control reachable from any code in the same assembly, not only
    ''' from this form.
    ''' </summary>
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox60 As CheckBox
    ''' <summary>
    ''' A HelpProvider adds help properties such as HelpString to other controls. Nothing shows for
    ''' a control unless those properties are set for it and the user presses F1 while it has focus.
    ''' </summary>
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
    Friend WithEvents cboGNVBrand As ComboBox
    Friend WithEvents cboGASBrand As ComboBox
    ''' <summary>
    ''' A TabPage only displays its child controls while it is the selected page of its parent
    ''' TabControl. Controls placed on it stay hidden on the other tabs.
    ''' </summary>
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label119 As Label
    Friend WithEvents Label120 As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents Label122 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents TextBox96 As TextBox
    Friend WithEvents txtOverrideAreaScore4 As TextBox
    Friend WithEvents TextBox98 As TextBox
    Friend WithEvents TextBox99 As TextBox
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents txtOverrideAreaScore3 As TextBox
    Friend WithEvents TextBox94 As TextBox
    Friend WithEvents TextBox95 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents txtOverrideAreaScore2 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox91 As TextBox
    Friend WithEvents Label110 As Label
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents Label109 As Label
    Friend WithEvents txtOverrideAreaScore1 As TextBox
    Friend WithEvents Label108 As Label
    Friend WithEvents TextBox74 As TextBox
    Friend WithEvents Label95 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents ComboDORVANEX4 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX3 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX2 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX1 As ComboDORVANEX
    Friend WithEvents Label123 As Label
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents Label63 As Label
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents Label65 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Label116 As Label
    ''' <summary>
    ''' ToolStripMenuItem derives from ToolStripItem, not Control. These menu entries are therefore
    ''' never found by walking a Controls collection, and they cannot be held in the cntl field.
    ''' </summary>
    Friend WithEvents TS_mnu_Forecourt As ToolStripMenuItem
    Friend WithEvents TS_mnu_Ancillaries As ToolStripMenuItem
    Friend WithEvents CheckBox64 As CheckBox
    Friend WithEvents CheckBox67 As CheckBox

    ''' <summary>
    ''' These are instance fields, not locals, so a value left in one persists after a method
    ''' returns and is seen by every other method of the form. None is WithEvents, so assigning a
    ''' control to one of them never hooks that control's events. combo and comboBox_ have different
    ''' types because the form declares both ComboDORVANEX and plain ComboBox controls.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboDORVANEX
    Dim MyToolStripcombo As ToolStripComboBox
    Dim myCheckbox As CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton

    ''' <summary>
    ''' Holds a single row reference between method calls. It is Nothing until assigned, and reading
    ''' it before then fails.
    ''' </summary>
    Dim dr As DataRow  '--data table for filtering outlets not confirmed
    ''' <summary>
    ''' An Integer field reads 0 until some method sets it. A value of 0 cannot be told apart from
    ''' an ID that was never assigned.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can target this map control. Any map event
    ''' it needs must be attached with AddHandler, and the field stays Nothing until a map instance
    ''' is assigned.
    ''' </summary>
    Dim myDORVANEXMap As GMap.NET.WindowsForms.GMapControl

End Class
