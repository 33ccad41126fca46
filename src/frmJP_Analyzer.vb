' Declares the state of a Syncfusion MetroForm that holds a DataTable, a GMap map control and two
' flags, and releases its designer components on disposal.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    Dim dt As New DataTable
    Dim NEW_RECORD As Boolean = False
    Dim myDORVANEXMap As GMapControl = Nothing
    Dim myOutlID As Integer = 0
    Dim is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
