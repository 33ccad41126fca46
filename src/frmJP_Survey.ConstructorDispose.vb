' Holds this form's per-instance fields, creates its designer-built controls in the constructor,
' and releases the designer component container when the form is disposed.
Imports ZALLALIA.GlobalClass
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Web
Imports GoogleDirections
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Data
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.XlsIO
Imports Syncfusion.Licensing
Imports Syncfusion.Grouping
Imports Syncfusion.Data.Extensions
Imports MySqlX.XDevAPI.Result
Imports ZALLALIA.QRDecomposition.pricing

Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False

    Dim MyId As Integer = 0
    Public myOutlID As Integer = 0

    Dim cargoUnavez As Boolean = True
    Public is_Dirty As Boolean = False

    Dim new_tac_id As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used, or the
    ''' designer-declared controls stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base class Dispose run even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
