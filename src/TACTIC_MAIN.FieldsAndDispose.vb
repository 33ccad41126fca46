Imports ZALLALIA.ConductorSQL
Imports Mysqlx
Imports Syncfusion.XlsIO
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports System.Drawing.Drawing2D
Imports System.Math
Imports GMap.NET.CacheProviders
Imports GoogleMaps.LocationServices
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports GoogleDirections
Imports GoogleDirections.Enums
Imports GoogleMaps
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.EventArgs
Imports System.ComponentModel

#Disable Warning BC42353 ' La función 'TEST_Load' no devuelve un valor en todas las rutas de acceso de código. ¿Faltan instrucciones de devolución? Además, si "TEST_Load" se usa dentro de una expresión de consulta como una declaración de rama Skip, Take o Where, agregar instrucciones de devolución podría impedir la traducción a SQL, lo que provocaría una excepción en tiempo de ejecución.
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Requerido por el Diseñador de Windows Forms

    Private Tactic_Name_Exe As String = ""
    Private StoreCopiedtoClipboard As Boolean = False
    Private BCGuser As String = ""
    Private messageError As String = ""
    ''' <summary>
    ''' The language is read once, when the form is built, so later changes to Language do not
    ''' relabel it. The entries stay in the order base, change, new station, closure in both
    ''' languages, so one index means the same kind either way.
    ''' </summary>
    Dim Tac_Des As String() = If(UCase(Language) = "SPANISH", {"Base", "Cambio", "Nueva Estación", "Cierre"}, {"Base", "Alter", "NB", "Closure"})
    Private Local_Active_TACTIC_ID As Integer = 0
    Dim Local_Estacion As Integer = 0
    Private root As TreeNodeAdv = New TreeNodeAdv()
    Private Client_Name1 As String = ""
    Private loadingTree As Boolean = True
    Private flagCheckNode As Boolean = False
    Public countSelectedTactics As Integer = 0
    Dim CheckedNodest_dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and only if any were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
