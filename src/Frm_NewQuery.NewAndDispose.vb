' Holds the form's shared fields, builds the designer controls on construction, and on disposal
' releases the component container before the base form cleans up.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports System
Imports System.IO.MemoryStream
Imports System.Web.HttpUtility
Imports System.Web


Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Public LoadQueryID As Integer = 0
    Public sourceQueryID As Integer = 0

    Private focusIn As String = "select"
    Private Resources_Dir As String = "Resources" & IO.Path.DirectorySeparatorChar



    Dim bsource As New BindingSource

    Dim II As Integer = 0
    Dim Flag As Boolean = True

    Dim kie_down As Boolean = False

    Dim tbAutoComplete As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, or components is Nothing, only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base disposal still runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
