Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports System.Drawing.Printing

Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim dt As New DataTable
    Dim dt2 As New DataTable
    Dim Printing_ALL_Originals As Boolean = False
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim myOutlID As Integer = 0
    Dim formEmpty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and skipped while the field is
            ' still Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still released if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
