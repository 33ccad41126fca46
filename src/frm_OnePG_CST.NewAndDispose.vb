Partial Public Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim dt2 As New DataTable
    Dim IS_THIS_A_TACTIC As Boolean = False
    Dim IS_NB As Boolean = False
    Dim myOutlID As Integer = 0
    Dim is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' From the finalizer, disposing is False and managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
