' Builds the form's controls in the constructor, holds state fields for the class's other parts,
' and frees designer-owned components before the base form disposes.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft
Imports System.Math
Imports System.IO.Path
Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Dim MyId As Integer = 0
    Public myOutlID As Integer = 0
    Dim cargoUnavez As Boolean = False
    Dim new_tac_id As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still disposes if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
