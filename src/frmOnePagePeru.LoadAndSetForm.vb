Imports System.Drawing.Printing

Partial Public Class frmOnePagePeru
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call before the form is shown, because the Load handler reads this flag to choose between
    ''' OUTL_TAC and OUTL.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    ''' <summary>
    ''' Call before the form is shown; a value of zero or less makes the Load handler fall back to
    ''' Estacion.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim tab = BD.QueryView(
        "select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' " &
        "or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
        Dim dv As DataView = tab.DefaultView.Table.DefaultView ' get the default view of a datatable
        '******************************** insert mm here for printer 
        Dim marg As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = marg
        PrintDocument1.DefaultPageSettings.Landscape = False
        If myOutlID <= 0 Then
            ' Without a default station the message is shown and the load stops before any query
            ' runs.
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
                Exit Sub
            End If
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        '' must ad a point to ckeck form data to fill with value from OUT_tac or OUTL
        '' if  a tactic data
        If IS_THIS_A_TACTIC Then '' then heck in outl_tac if data exist and if so then take it otherwise  out
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            Dim type = BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' When OUTL_TAC has no row for this store and tactic the base OUTL row is read. Only
            ' type 2 takes the row from OUTL_TAC; any other type reads the base OUTL row.
            If type.Rows.Count > 0 AndAlso type.Rows(0)(0) = 2 Then 'this tac type equal 2 so tac is completed 
                dt2 = dt
            Else '' tac still active so take form base table outl and fill the form
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            dr2 = dt2.Rows(0)
            If dt.Rows.Count > 0 Then
                dr = dt.Rows(0)
            Else
                dr = dr2
            End If
            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If
        Else
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If
        ' Language is spliced in unquoted as a column; a row whose value there is empty falls back
        ' to CODE_NAME.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")


        Dim ctl As Object

        ' Only direct children of Panel1 are walked, so controls inside group boxes are not
        ' translated.
        For Each ctl In Panel1.Controls
            ' TypeName gives the exact runtime class name, so derived controls such as
            ' RadioButtonDORVANEX do not match.
            If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                ' Each control is tried on its own so one failed translation does not stop the
                ' rest.
                Try
                    ctl.Text = Translated_Str(ctl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next ctl
        ' Translated after the id is appended, so the whole caption including the id is passed in.
        Me.Text = Translated_Str(Me.Text)
    End Sub
    ''' <summary>
    ''' The query must return at least one row; Rows(0) throws otherwise.
    ''' </summary>
    Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query)
        ' dt2 refers to the same table as dt, so dr and dr2 are the same row.
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub
    Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)
        ' This clears only the in-memory row, and through dr2 as well, since both point to the
        ' same row; the stored record is not changed here.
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

        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub
End Class
