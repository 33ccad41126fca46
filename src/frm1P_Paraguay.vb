Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports ZedGraph
Imports System.Drawing.Printing
Imports System.Resources


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private cntl As Control
    Private combo As ComboBox
    Private comboBCGa As ComboDORVANEX

    Private radioDORVANEX As RadioButtonDORVANEX
    Private myCheckbox As CheckBox


    Public Estacion As Integer


    ''' <summary>
    ''' Declared with Dim at class level, so both rows are private fields that start as Nothing
    ''' until assigned.
    ''' </summary>
    Dim dr, dr2 As DataRow

    'Printing OF ALL FORMS SELECTED VARIABLES
    Dim total_NUM_PAGS As Integer
    ''' <summary>
    ''' Class-level Dim makes this counter private, like total_NUM_PAGS above; both Integers start
    ''' at zero.
    ''' </summary>
    Dim Current_PAG As Integer
    Private myTacticID As Integer
    ''' <summary>
    ''' Starts as Nothing until a table is assigned.
    ''' </summary>
    Private tabComboDORVANEX As DataTable


#Region "PRINTING OF ALL FORMS "
    'printing_All_originals: No se imprimen los campos vacios

    Private IprintAll As Integer ' if PrintAll selected, increments the counter
    ''' <summary>
    ''' Starts as Nothing, just as the IprintAll counter above starts at zero.
    ''' </summary>
    Private dtPrintAll As DataTable


#End Region

End Class
