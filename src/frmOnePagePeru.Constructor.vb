' Windows Forms form whose constructor builds its controls through InitializeComponent, and whose
' Dispose frees the component container before disposing the base form; it also holds two
' DataTables and several flags.
Partial Public Class frmOnePagePeru
    Inherits System.Windows.Forms.Form

    Dim dt As New DataTable()
    Dim dt2 As New DataTable()
    Dim Printing_ALL_Originals As Boolean = False
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim myOutlID As Integer = 0
    Dim formEmpty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only when a container exists.
            If (disposing AndAlso (Not components Is Nothing)) Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
