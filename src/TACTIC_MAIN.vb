' Declares the state of a partial Syncfusion MetroForm class: toolbar and status-strip items, a
' tooltip, a map control, six tree-view column fields, tree nodes, data tables, a combo box and a
' find-and-replace dialog. No logic is defined here.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ZALLALIA.CLS_TACTIC
Imports ZALLALIA.GLOBals
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports GoogleDirections
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports System.Drawing.Text
Imports ZALLALIA.CLS_TACTIC.TREEVIEW_
Imports System.Runtime.CompilerServices
Imports GMap.NET.WindowsForms.ToolTips
Imports MySql.Data.MySqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Holds the designer-created components so they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to this control's events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Search_TS_BTN As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem4 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TS_btn_search_Next As System.Windows.Forms.ToolStripButton

#Region "General Properties"
#End Region

#Region "MultiColumTextBox"
    ''' <summary>
    ''' Public, unlike the other fields, so code outside the form can read or set this node.
    ''' </summary>
    Public Nodetodelete As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
#End Region


#Region "Variables"

    ''' <summary>
    ''' The declaration only; no map instance is created here, so the field stays Nothing until
    ''' assigned.
    ''' </summary>
    Private _myBCGmap As GMapControl
    Private _mymainForm As DORVANEX_MAINFORM_2020
    Private _imagelist As ImageList
    Private _combEds As ToolStripComboBox
    Private _tbAutoComplete As DataTable
    Private OUTL_source As Double
    Private TAC_ID_SOURCE As Integer
    Private dt_TacList As DataTable
    ''' <summary>
    ''' Dim at class level makes these six column fields Private, the same as the fields declared
    ''' with Private.
    ''' </summary>
    Dim treeColumnAdv1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Dim treeColumnAdv2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Dim treeColumnAdv3 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Dim treeColumnAdv4 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Dim treeColumnAdv5 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Dim treeColumnAdv6 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Private Tactic_Folder_Node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv

#End Region

#Region "New Variables"

#End Region

    ''' <summary>
    ''' A Syncfusion find-and-replace dialog for MultiColumnTreeView nodes; it is not created by
    ''' this declaration.
    ''' </summary>
    Private dialog As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeViewFindReplaceDialog
End Class
