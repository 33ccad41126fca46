' Builds the form through the designer's InitializeComponent, disposes its designer components,
' and declares form-level fields that start at False or zero.
Imports System.ComponentModel
Imports GMap.NET.WindowsForms

Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Private MyId As Integer = 0
    Public myOutlID As Integer = 0
    Dim new_tac_id As Integer = 0
    Dim IS_THIS_A_TACTIC As Boolean = False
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
            ' This sits in Finally so the base form is still disposed even if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
