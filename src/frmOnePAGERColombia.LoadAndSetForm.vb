' Loads one station's attributes into the form, either from its OUTL row or, for a tactic, from
' its OUTL_TAC row. The shared fields dt, dt2, dr and dr2 hold the source table and row, and
' Fill_Form or Fill_Form_Empty reads them according to formEmpty. iniID and set_is_a_Tactic must
' run before the form loads, because Load reads myOutlID, IS_THIS_A_TACTIC and myTacticID. Load
' ends by translating the caption and the control texts.
Imports System.Drawing.Printing

Partial Public Class frmOnePAGERColombia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call before Load; the flag makes Load read OUTL_TAC for this tactic instead of OUTL.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    ''' <summary>
    ''' An id of zero or less makes Load fall back to Estacion.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub ROForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim allDORVANEX As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
        Dim viewDORVANEX As DataView = allDORVANEX.DefaultView.Table.DefaultView
        ' Margins are in hundredths of an inch, so 10 gives a 0.1-inch border on each side.
        Dim pagemargins As New Margins(10, 10, 10, 10)
        Me.PrintDocument1.DefaultPageSettings.Margins = pagemargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' Load stops after the message, so no query runs with a zero or negative id.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion

            Else
                MsgBox("Store Id missing...")
                Exit Sub
            End If

        End If

        Me.Text = "Atributos de la Estación - " & myOutlID

        ' Each row gives the code, the name in the current language column (or CODE_NAME when that
        ' column is empty), and the group name.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        '-- See if it is a Tactic
        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")

            ' When TAC_TYpe is 2, the tactic row feeds both dr and dr2; otherwise dr2 comes from
            ' the station's OUTL row.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If

            ' Rows(0) throws if the query matched no row.
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If

        Else
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If


        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' Only labels, buttons and check boxes directly inside Panel1 are translated. A failure
        ' shows its message and the loop goes on.
        For Each ctl In Me.Panel1.Controls
            If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                Try
                    ctl.Text = Utilities.Translated_Str(ctl.Text)
                Catch ex As Exception

                    MsgBox(ex.Message)
                End Try
            End If
        Next


        Me.Text = Utilities.Translated_Str(Me.Text)

    End Sub


    ''' <summary>
    ''' dt2 and dt are the same table, so the fill routines see one record as both sources.
    ''' </summary>
    Public Sub setForm(query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt

        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        If formEmpty Then
            Fill_Form_Empty()
        Else

            Fill_Form()


        End If

    End Sub
    Public Sub setForm_With_Overrides(query As String)

        dt = BD.queryDataTable(query)
        dt2 = dt

        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)

        ' Blanks the volume and price fields in the loaded row, so the fill shows them empty while
        ' the other attributes keep their queried values.
        dr.Item("P1_Vol") = DBNull.Value
        dr.Item("P2_Vol") = DBNull.Value
        dr.Item("P3_Vol") = DBNull.Value
        dr.Item("P4_Vol") = DBNull.Value

        dr.Item("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        dr.Item("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        dr.Item("GAS_ATTD_GRD3_PRICE") = DBNull.Value


        dr.Item("GAS_SELF_GRD1_PRICE") = DBNull.Value
        dr.Item("GAS_SELF_GRD2_PRICE") = DBNull.Value
        dr.Item("GAS_SELF_GRD3_PRICE") = DBNull.Value

        dr.Item("CST_PRICE_1") = DBNull.Value
        dr.Item("CST_PRICE_2") = DBNull.Value
        dr.Item("CST_PRICE_3") = DBNull.Value

        dr.Item("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        dr.Item("DSL_SELF_GRD1_PRICE") = DBNull.Value

        dr.Item("CNG_PRICE") = DBNull.Value


        ' Set here as well so the table is assigned when this is called outside ROForm_Load.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")


        If formEmpty Then

            Fill_Form_Empty()
        Else

            Fill_Form()

        End If

    End Sub

End Class
