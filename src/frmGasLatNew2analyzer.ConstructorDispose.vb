' Holds the form's per-record state fields, builds the designer layout when the form is created,
' and on disposal releases designer-owned components before handing off to the base form.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports ZedGraph
Imports Microsoft.Web.WebView2.Core
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Math
Imports System.Net.Mail
Imports System.Windows
Imports Syncfusion.UndoRedo
Imports Syncfusion.WinForms.Controls
Imports Syncfusion.Drawing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Syncfusion.Windows.Forms


Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Private dt As New System.Data.DataTable
    Private NEW_RECORD As Boolean = False
    Private MyId As Integer = 0
    Public myOutlID As Integer = 0
    Private new_tac_id As Integer = 0
    Private IS_THIS_A_TACTIC As Boolean = False
    Private is_Dirty As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs first so the designer's controls exist before any other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal; during finalization (disposing
            ' False) managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
