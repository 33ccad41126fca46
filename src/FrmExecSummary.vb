' Declares the form's constructor, disposal, toolbar controls and shared field state. Fields for
' dragging a point on a ZedGraph curve sit beside label and number-format arrays that share the
' same variable index, and beside per-slice pie arrays. The unit property keeps the volume labels
' in step with the chosen unit, so it must be set before those labels are shown.
Imports ZedGraph
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Data.SqlClient
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid
Imports System.Runtime.InteropServices.Marshal
Imports System.Threading.Thread


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmExecSummary
        Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Min_N_OUTL As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_btn_PPT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_FONT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_BAR_COLORS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_CKBX_BACHGRND As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_btn_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_CBO_VARIABLE As System.Windows.Forms.ToolStripComboBox

#Region " VARIABLES"

    ''' <summary>
    ''' Drag state for moving a chart point: the starting screen point, its data coordinates, the
    ''' curve and index being moved, and the original point pair.
    ''' </summary>
    Dim startPt As PointF
    Dim startX, startY As Double
    Dim isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Private Average_Variable_name As String
    Dim BrandSelected As String
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer

    Private theDataSet As New DataSet
    Private Sql_Strg As String

    Dim dsAvgs As New DataSet

    Dim unit_ As String

    Private Property unit As String
        Get
            Return unit_
        End Get
        Set(value As String)
            unit_ = value
            ' Only indices 2, 4, 5, 8 and 12 carry a unit; each is rebuilt from its fixed text, so
            ' setting "kg" turns index 2 into "Total Volume kg".
            Var_Name(2) = "Total Volume " & value
            Var_Name(4) = "Average Volume " & value
            Var_Name(5) = "Location Volume " & value
            Var_Name(8) = "Brand Contribution " & value
            Var_Name(12) = "Network Performance " & value
        End Set
    End Property

    ''' <summary>
    ''' The initializer reads unit before any setter call, so the volume labels start without a
    ''' unit; entry 0 depends on Model at the moment the form is created.
    ''' </summary>
    Public Var_Name() As String = {If(Model = "JPCST", "Store Share", "Outlet Share"), "Market Share (% Sales)", "Total Volume " & unit, " Market Effectiveness", "Average Volume " & unit, "Location Volume " & unit, "Location Effectiveness", "Facility Score ", "Brand Contribution " & unit, " Tangible Operational Practices - Score", "Price Score", "Operational effectiveness", "Network Performance " & unit}
    ''' <summary>
    ''' Format strings pair with Var_Name by index, so both arrays must keep the same 13 entries in
    ''' the same order.
    ''' </summary>
    Private Formato() As String = {"#0.00", "00.00", "###,###", "0.0", "###,###", "###,###", "0.00", "###,###", "###,###", "###,###", "###,###", "00.00", "###,###"}
    Private Nombre_Producto() As String = {" - CVS", " - Super", " - Other", " - Other"}

    Private N_brands As Int32 = 30 'Number of brands to display in the GRAPH
    Private Min_Outlets_Per_Brand As Integer = 2 'Minimum freezer outlets every brand must have to be shown in the graphs

    ''' <summary>
    ''' Each pie array holds 31 slots, indices 0 to 30.
    ''' </summary>
    Private Pie_val(30) As Double
    Private Pie_Title(30) As String
    Private Colorcito(30) As Color
    Private Color2(30) As Color
    Private Displacement(30) As Double

    Dim Client_Name1 As String
    Dim Client_Name2 As String
    Dim Client_Name3 As String
    Dim Client_Name4 As String
    Dim Survey_Date As String = ""
    ''' <summary>
    ''' Chosen once when the form is created: a positive Active_TACTIC_ID selects CALC_AFT_CIERRE,
    ''' otherwise CALC_VOL.
    ''' </summary>
    Dim Vol_TO_USE As String = If(Active_TACTIC_ID > 0, "CALC_AFT_CIERRE", "CALC_VOL")

    Dim VAR_SCR(11) As String

#End Region

End Class
