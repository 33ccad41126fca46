' Declares the form's shared state and its constructor, and disposes the designer component
' container before the base MetroForm cleanup.
Imports System.ComponentModel
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms

Partial Public Class frmOnePAGER_JP
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim dt2 As New DataTable

    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim IS_THIS_A_HISTORIC As Boolean = False

    Dim myOutlID As Integer = 0

    Dim formEmpty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This is in Finally so base cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
