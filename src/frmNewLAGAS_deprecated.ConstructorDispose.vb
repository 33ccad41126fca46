Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports System.IO ' Input and output
Imports GMap.NET.WindowsForms ' For gmap control
Imports System.Threading ' minimize frm initializing

Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Dim MyId As Integer = 0
    Public myOutlID As Integer = 0

    Private new_tac_id As Integer = 0
    Private IS_THIS_A_TACTIC As Boolean = False

    Private is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer;
            ' components stays Nothing when the designer adds none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
