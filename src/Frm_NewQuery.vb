' Imports only bring namespaces into scope for this file, so removing one breaks nothing unless
' some type name in this file relies on it; most fields below still spell out full type names.
Imports System.Data.OleDb
Imports System.Security.Policy
Imports Catfood.Shapefile
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GoogleDirections
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Syncfusion.GridHelperClasses.Windows
Imports Syncfusion.Windows.Forms.Tools
Imports System.Windows.Forms.DataVisualization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this class attach to these controls' events with a Handles
    ''' clause, and assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TS_MENUItem_SAVE_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_btn_CollapseGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Label_Where As System.Windows.Forms.Label
    Friend WithEvents TS_CBO_SITES As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_StatusLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_btn_copytoClipboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_CKBX_PROD As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents RouteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlotToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_btn_leaflet As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label_From As System.Windows.Forms.Label
    Friend WithEvents Label_setvars As System.Windows.Forms.Label
    Friend WithEvents NewSiteSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedItems As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TS_CkBX_Layer As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_TXT_LAYER_NAME As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_BTN_CREATE_LAYER As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_cbo_Tables As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' With no WithEvents, this map control's events cannot be bound by Handles and need
    ''' AddHandler; like every Dim field here it is Private and stays Nothing until assigned.
    ''' </summary>
    Dim _myDORVANEXMap As GMap.NET.WindowsForms.GMapControl


    ''' <summary>
    ''' The adapter and connection are fields, so they outlive any single method call on the form.
    ''' </summary>
    Dim da As MySqlDataAdapter
    Dim conn As MySqlConnection

    Dim ds As System.Data.DataSet
    Dim sql As String

    ''' <summary>
    ''' An Integer field starts at 0 until something assigns it.
    ''' </summary>
    Private _Occurences As Integer
    ''' <summary>
    ''' Cell event args carry RowIndex and ColumnIndex, so keeping the object keeps both indices; it
    ''' is Nothing until first set, so readers must check it.
    ''' </summary>
    Private mouseLocation As System.Windows.Forms.DataGridViewCellEventArgs

    Dim cbo_DT As System.Data.DataTable
End Class
