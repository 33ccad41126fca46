' Builds the form's designer controls on construction and frees its component container on
' disposal; the fields start as empty tables, false flags and zero.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class frmOnePAGERColombia
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim dt As New DataTable
    Dim dt2 As New DataTable
    Private Printing_ALL_Originals As Boolean = False
    Private IS_THIS_A_TACTIC As Boolean = False
    Private myOutlID As Integer = 0
    Dim formEmpty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call and only when a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally lets base form cleanup happen even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
