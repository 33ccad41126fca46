' Declares the form's state fields, whose constructor runs the designer's InitializeComponent and
' whose Dispose releases the component container before disposing the base form.
Imports MySql.Data.MySqlClient
Imports Syncfusion.Grouping

Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Dim MyId As Integer = 0
    Public myOutlID As Integer = 0
    Dim new_tac_id As Integer = 0
    Dim IS_THIS_A_TACTIC As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call and when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
