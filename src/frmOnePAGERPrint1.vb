Imports Syncfusion.XlsIO
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Dim at class level declares Private fields, not locals. These hold the last control, combo,
    ''' radio button or tick box assigned to them until the next assignment, even across different
    ''' handlers.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' Estacion is Public and starts at 0 until code sets it.
    ''' </summary>
    Public Estacion As Integer
    Private dr As DataRow
    Private dr2 As DataRow
    ''' <summary>
    ''' These counters are fields so a value survives between separate event calls; PrintPage is
    ''' raised once per page. A local variable would start again at 0 on each call. Both fields
    ''' start at 0 until code assigns them.
    ''' </summary>
    Private total_NUM_PAGS As Integer
    Private Current_PAG As Integer
    ''' <summary>
    ''' myTacticID, myOutlID and IS_THIS_A_TACTIC start as 0, 0 and False. They are held on the
    ''' form, so values from one plan stay in place until overwritten.
    ''' </summary>
    Private myTacticID As Integer
    ''' <summary>
    ''' tabComboDORVANEX is Private because it is declared with Dim. It is Nothing until assigned.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' IprintAll is a Private Integer that starts at 0. It keeps its value between calls because it
    ''' is a field.
    ''' </summary>
    Dim IprintAll As Integer
    ''' <summary>
    ''' dtPrintAll is Nothing until assigned.
    ''' </summary>
    Private dtPrintAll As DataTable
End Class
