' Reads one record with BD.queryDataTable and sets its volume and fuel price columns to DBNull, so
' a form showing only one fuel kind leaves them blank. It then loads the LK code list into
' tabComboDORVANEX and runs Fill_Form_Empty or Fill_Form, with the record kept in the fields dt,
' dt2, dr and dr2.
Imports MySql.Data.MySqlClient
Imports ZedGraph
Imports System.Net.NetworkInformation
Imports System.Data.OleDb
Imports MySqlBackup
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.GridHelperClasses.Windows
Imports Syncfusion.WinForms.ListView
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.XlsIO
Imports Syncfusion.Windows.Forms
Imports System.Drawing.Printing
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.Chart
Imports Syncfusion.Windows.Forms.ScrollBar
Imports System.Drawing.Drawing2D
Imports ZALLALIA.Utilities
Imports System.Globalization.CultureInfo

Partial Public Class frm1P_SinGNV_1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------
    ' Funcion para tomar datos en formularios q
    ' solo muestran un espacio de la info (solo gas / solo CNG ...)
    '------------------------------------------------------------
    Public Sub setForm_With_Overrides(ByVal query As String)

        ' Only the first row is used, and a query that returns no rows makes Rows(0) throw.
        dt = BD.queryDataTable(query)
        ' dt2 is the same DataTable object, not a copy, so dr2 is the same row and also holds the
        ' DBNull values set below.
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)
        dr("P1_Vol") = DBNull.Value
        dr("P2_Vol") = DBNull.Value
        dr("P3_Vol") = DBNull.Value
        dr("P4_Vol") = DBNull.Value

        dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value

        dr("GAS_SELF_GRD1_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD2_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD3_PRICE") = DBNull.Value

        dr("CST_PRICE_1") = DBNull.Value
        dr("CST_PRICE_2") = DBNull.Value
        dr("CST_PRICE_3") = DBNull.Value

        dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        dr("DSL_SELF_GRD1_PRICE") = DBNull.Value

        dr("CNG_PRICE") = DBNull.Value

        ' MySQL IF takes the column named by Language unless it is empty, otherwise CODE_NAME.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' formEmpty picks which fill routine runs.
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub

End Class
