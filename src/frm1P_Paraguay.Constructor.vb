' Sets up the form's per-instance fields, builds its controls at construction, and disposes the
' designer's components before the base form.
Partial Public Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

    Dim dt As DataTable = New DataTable
    Dim dt2 As DataTable = New DataTable
    Dim Printing_ALL_Originals As Boolean = False
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim myOutlID As Integer = 0
    Dim formEmpty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base disposal still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
