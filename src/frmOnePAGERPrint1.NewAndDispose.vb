' Declares the form's constructor and its disposal override, plus two data tables and several
' per-instance flags that start False or zero.
Imports Catfood.Shapefile
Imports Microsoft.VisualBasic.PowerPacks
Imports Newtonsoft.Json
Imports Syncfusion.Chart.Windows
Imports Syncfusion.XlsIO
Imports System.Net.Mail
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports StreetView
Imports GoogleDirections
Imports ZedGraph

Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim dt2 As New DataTable

    Dim Printing_ALL_Originals As Boolean = False
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim myOutlID As Integer = 0
    Dim formEmpty As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer-built controls exist before other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form's Dispose run even if disposing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal, not when disposing is False
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
