' Declares the controls and form-level state of a Windows Forms form. The controls are dozens of
' labels, text boxes and check boxes, plus a panel, a picture box, a group box and three custom
' radio buttons. The private fields hold data tables, rows, identifiers and flags. Each control
' field is declared WithEvents, so methods of the class can handle its events through Handles
' clauses. The state fields belong to the form instance, so a value one method stores stays
' visible to later calls until something overwrites it.
Imports Syncfusion.WinForms.Controls
Imports ZedGraph
Imports GoogleDirections
Imports System.Drawing.Drawing2D
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Syncfusion.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGERprint2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form. WithEvents lets a handler bind through a Handles clause, and assigning a new control
    ''' to the field moves that binding to the new control.
    ''' </summary>
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These buttons use the custom RadioButtonDORVANEX type instead of the standard Windows Forms
    ''' RadioButton, so their behavior follows that class.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX53 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX81 As RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX82 As RadioButtonDORVANEX

    ''' <summary>
    ''' cntl, combo, comboBCGa, radioDORVANEX and myCheckbox are single form-level slots, not
    ''' locals. Any method that sets one replaces whatever another method left there, so their
    ''' values cannot be relied on across calls or inside nested loops that both use them.
    ''' </summary>
    Private cntl As System.Windows.Forms.Control
    Private combo As System.Windows.Forms.ComboBox
    Private comboBCGa As ComboDORVANEX
    Private radioDORVANEX As RadioButtonDORVANEX
    Private myCheckbox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Being Public, it can be read or set directly by other code holding this form. As an Integer
    ''' field it starts at 0 until assigned.
    ''' </summary>
    Public Estacion As Integer
    ''' <summary>
    ''' One As clause gives both names the DataTable type. Both hold Nothing until a method fills
    ''' them, so no reader can assume they are set.
    ''' </summary>
    Private dt, dt2 As System.Data.DataTable
    Private dr, dr2 As System.Data.DataRow
    ''' <summary>
    ''' Starts at 0, and the flag below starts at False. Because both live on the form, each keeps
    ''' whatever the previous call left there.
    ''' </summary>
    Private myTacticID As Integer
    Private IS_THIS_A_TACTIC As Boolean
    Private myOutlID As Integer
    Private tabComboDORVANEX As System.Data.DataTable
    ''' <summary>
    ''' Starts at 0 and, like dtPrintAll below, persists between method calls on the same form
    ''' instance.
    ''' </summary>
    Private IprintAll As Integer
    Private dtPrintAll As System.Data.DataTable
    ''' <summary>
    ''' Defaults to False until some method sets it.
    ''' </summary>
    Private formEmpty As Boolean
End Class
