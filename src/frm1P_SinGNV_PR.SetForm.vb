' Runs a query into the shared fields dt and dr, then fills the form with Fill_Form_Empty or
' Fill_Form depending on formEmpty. The overrides variant does the same for duplication: it clears
' the volume and price columns in the row first and reloads the lookup view tabComboDORVANEX.
Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query)
        ' Assigning a DataTable copies only the reference, so dt2 and dt, and later dr and dr2,
        ' are the same table and row.
        dt2 = dt

        ' With no rows, the form is not filled and dr and dr2 keep their earlier values.
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)

            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If
        Else
            'Mantener los valores a null en caso que no haya registro encontrado.
        End If
    End Sub
    Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        ' Unlike setForm, the row count is not checked, so the query must return at least one row
        ' or Rows(0) throws.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)

        'add overrides for duplication
        dr("P1_Vol") = DBNull.Value
        ' Since dr2 is the same row, these nulls also show through dr2.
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

        ' Lookup names come from the column named by Utilities.Language, or from CODE_NAME when
        ' that column is empty.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
    End Sub
End Class
