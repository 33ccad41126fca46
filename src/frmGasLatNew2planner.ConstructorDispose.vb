' Declares the form's per-instance fields, builds its designer controls when constructed, and
' releases the designer component container before the base form's own disposal.
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports Syncfusion.Windows.Forms
Imports ZALLALIA.MySQLDataStuff
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports ZedGraph

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Starts as an empty table, so it is never Nothing once the form exists.
    ''' </summary>
    Dim dt As DataTable = New DataTable
    Dim NEW_RECORD As Boolean = False      'New record to be added?
    Dim IS_THIS_A_TACTIC As Boolean = False 'Identifies if current record is a Tactic
    Dim myOutlID As Integer = 0 'OutcomeID for this request
    Private is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
