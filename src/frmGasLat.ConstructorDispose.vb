' Builds the form through the designer setup, keeps per-form state fields that start out False or
' zero, and disposes the designer components before passing disposal to the Syncfusion MetroForm
' base.
Imports ZALLALIA.Utilities
Imports Newtonsoft.Json
Imports GoogleDirections.Responses
Imports ZALLALIA.Utilities.DateTimePickerEx
Imports System.Data.OleDb

Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim myOutlID As Integer = 0
    Dim is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
