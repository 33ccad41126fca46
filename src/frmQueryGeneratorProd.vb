' Designer half of a MetroForm that builds its controls on construction and releases its component
' container on disposal, with fields for query IDs, a map control, MySQL connection and adapter, a
' binding source, a data set, and sizing and input flags.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even when disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public, so callers can set these IDs before showing the form; both start at 0.
    ''' </summary>
    Public LoadQueryID As Integer = 0
    Public sourceQueryID As Integer = 0
    Dim focusIn As String = "select"
    Dim _myDORVANEXMap As GMap.NET.WindowsForms.GMapControl
    Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim conn As MySql.Data.MySqlClient.MySqlConnection
    Private bsource As BindingSource = New BindingSource()
    Private ds As DataSet = Nothing
    Dim sql As String
    Dim origWidth As Integer
    Dim origHeight As Integer

    Dim flag As Boolean = True
    Dim mouseLocation As DataGridViewCellEventArgs
    Dim cbo_DT As DataTable
    Dim kie_down As Boolean = False
    Private _Occurences As Integer

End Class
