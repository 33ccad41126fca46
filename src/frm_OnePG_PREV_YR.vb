' Declares the controls and working fields of a form built on the Syncfusion MetroForm: two
' ComboDORVANEX combo boxes, check boxes, text boxes, labels and a tooltip, then private fields
' for a control, a combo box and a check box, two data tables with a row each, two integer IDs and
' a Boolean flag.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports Syncfusion.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_OnePG_PREV_YR
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents combobcg12 As ZALLALIA.ComboDORVANEX
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents combobcg13 As ZALLALIA.ComboDORVANEX
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Dim at class level declares private fields that every member of the class can read and
    ''' change.
    ''' </summary>
    Dim cntl As System.Windows.Forms.Control
    Dim combo As System.Windows.Forms.ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim myCheckbox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each table and row field is Nothing until it is assigned.
    ''' </summary>
    Dim dt As DataTable
    Dim dt2 As DataTable
    Dim dr As DataRow
    Dim dr2 As DataRow
    ''' <summary>
    ''' These integer fields start at zero until they are set.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' This flag starts as False until it is set.
    ''' </summary>
    Dim IS_THIS_A_HISTORIC As Boolean
    Dim myOutlID As Integer
End Class
