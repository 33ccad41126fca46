Option Strict Off
Option Explicit On

Partial Public Module LatinAmerica
    '********************************************************************************
    Public Sub Calc_LA_Scores_Original(MyTacticID As Integer)

        ' One score per kind (facing, merch, price and traffic), matching the Fac_Scr, Merch_SCR,
        ' Price_SCR and Traffic_SCR columns. The same four are reused for each of the four
        ' products, so each update must follow its own four calculations.
        Dim PR_VAR_SCR_RES, Fa_VAR_SCR_RES, PI_VAR_SCR_RES, P_VAR_SCR_RES As Double

        Dim Mk_Query As String = "Select * From MKT;"
        ' dtMKT, drMKT, dt and drVarScr are not local to this method. Only the first MKT row is
        ' taken, and any further rows are ignored.
        dtMKT = BD.queryDataTable(Mk_Query)
        ' With an empty MKT table, drMKT is not reassigned by this call.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows.Item(0)
        End If

        ' Only tactic types above 0, other than 3, are scored.
        dt = BD.queryDataTable("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";")
        ' With no matching outlets the loop is skipped and the method goes straight to disposal.
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1 Step 1
                ' drVarScr is set to the current outlet before InitGlobalVars and the result calls
                ' run. Its OUTL_ID, volume and brand columns feed the updates.
                drVarScr = dt.Rows.Item(i)
                ' Called before each outlet's scores are computed.
                InitGlobalVars()
                ' A failure here skips the rest of this outlet's products only. Earlier products'
                ' updates stay written, and the loop goes on with the next outlet.
                Try

                    ' P_VAR_SCR_RES holds the raw facing score here. It is read into
                    ' Fa_VAR_SCR_RES before being reused for traffic, so this order must hold.
                    P_VAR_SCR_RES = P1VS4_VAR_SCR_Result()
                    ' Every raw score goes through limit_Var_Range before it is written, so the
                    ' stored values are the limited ones.
                    Fa_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    PR_VAR_SCR_RES = P1VS5_VAR_SCR_Result()
                    ' Pr_VAR_SCR_RES and PR_VAR_SCR_RES are the same variable, because VB names
                    ' are case-insensitive.
                    Pr_VAR_SCR_RES = limit_Var_Range(PR_VAR_SCR_RES)
                    ' Price, like merch, is limited in place and overwrites its raw value. Facing
                    ' instead takes its limited value from a separate raw copy.
                    PI_VAR_SCR_RES = P1VS6_VAR_SCR_Result()
                    PI_VAR_SCR_RES = limit_Var_Range(PI_VAR_SCR_RES)
                    P_VAR_SCR_RES = P1VS7_VAR_SCR_Result()
                    P_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    ' Backslashes and double quotes in the brand name are doubled so it stays
                    ' inside the double-quoted literal. If no row matches outlet, product and
                    ' tactic, nothing is written.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & Fa_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Merch_SCR=" & Pr_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Price_SCR=" & PI_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Traffic_SCR=" & P_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Survey_Vol=" & IIf(IsDBNull(drVarScr("P1_VOL")), "NULL", drVarScr("P1_VOL")) & ", Br_Name=""" & drVarScr("P1_BR_NAME").ToString().Replace("\", "\\").Replace("""", """""") & """" & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=1) AND (TACTIC_ID=" & MyTacticID & "));")
                    ' Products 2 to 4 repeat the same four steps with their own functions. In the
                    ' update they differ only by the volume and brand columns and the Ref_Prod
                    ' value.
                    P_VAR_SCR_RES = P2VS4_VAR_SCR_Result()
                    Fa_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    PR_VAR_SCR_RES = P2VS5_VAR_SCR_Result()
                    Pr_VAR_SCR_RES = limit_Var_Range(PR_VAR_SCR_RES)
                    PI_VAR_SCR_RES = P2VS6_VAR_SCR_Result()
                    PI_VAR_SCR_RES = limit_Var_Range(PI_VAR_SCR_RES)
                    P_VAR_SCR_RES = P2VS7_VAR_SCR_Result()
                    P_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    ' The invariant culture makes the decimal separator always a point, so under a
                    ' comma culture 12.5 stays "12.5" and does not split the SET list. Survey_Vol
                    ' gets the literal NULL for DBNull and the raw value otherwise.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & Fa_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Merch_SCR=" & Pr_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Price_SCR=" & PI_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Traffic_SCR=" & P_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Survey_Vol=" & IIf(IsDBNull(drVarScr("P2_VOL")), "NULL", drVarScr("P2_VOL")) & ", Br_Name=""" & drVarScr("P2_BR_NAME").ToString().Replace("\", "\\").Replace("""", """""") & """" & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=2) AND (TACTIC_ID=" & MyTacticID & "));")
                    P_VAR_SCR_RES = P3VS4_VAR_SCR_Result()
                    Fa_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    PR_VAR_SCR_RES = P3VS5_VAR_SCR_Result()
                    Pr_VAR_SCR_RES = limit_Var_Range(PR_VAR_SCR_RES)
                    PI_VAR_SCR_RES = P3VS6_VAR_SCR_Result()
                    PI_VAR_SCR_RES = limit_Var_Range(PI_VAR_SCR_RES)
                    P_VAR_SCR_RES = P3VS7_VAR_SCR_Result()
                    P_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & Fa_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Merch_SCR=" & Pr_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Price_SCR=" & PI_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Traffic_SCR=" & P_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Survey_Vol=" & IIf(IsDBNull(drVarScr("P3_VOL")), "NULL", drVarScr("P3_VOL")) & ", Br_Name=""" & drVarScr("P3_BR_NAME").ToString().Replace("\", "\\").Replace("""", """""") & """" & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=3) AND (TACTIC_ID=" & MyTacticID & "));")

                    P_VAR_SCR_RES = P4VS4_VAR_SCR_Result()
                    Fa_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    PR_VAR_SCR_RES = P4VS5_VAR_SCR_Result()
                    Pr_VAR_SCR_RES = limit_Var_Range(PR_VAR_SCR_RES)
                    PI_VAR_SCR_RES = P4VS6_VAR_SCR_Result()
                    PI_VAR_SCR_RES = limit_Var_Range(PI_VAR_SCR_RES)
                    P_VAR_SCR_RES = P4VS7_VAR_SCR_Result()
                    P_VAR_SCR_RES = limit_Var_Range(P_VAR_SCR_RES)
                    ' This is the outlet's last step. An exception before it leaves this product's
                    ' stored scores unchanged.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & Fa_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Merch_SCR=" & Pr_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Price_SCR=" & PI_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Traffic_SCR=" & P_VAR_SCR_RES.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Survey_Vol=" & IIf(IsDBNull(drVarScr("P4_VOL")), "NULL", drVarScr("P4_VOL")) & ", Br_Name=""" & drVarScr("P4_BR_NAME").ToString().Replace("\", "\\").Replace("""", """""") & """" & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=4) AND (TACTIC_ID=" & MyTacticID & "));")

                Catch ex As Exception
                    ' ex.ToString includes the exception type and stack trace. The box is modal,
                    ' so each failing outlet halts the run until it is dismissed.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                End Try

            Next
        End If
        ' This is reached whether or not any outlet matched. An exception from either query, which
        ' sit outside the Try, ends the method before this point.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub

    ''' <summary>
    ''' Rounds half up with Int, which floors. Example: 2.345 at 2 places gives Int(234.5 + 0.5) /
    ''' 100 = 2.35. At 0 places, -2.5 gives Int(-2.0) = -2.
    ''' </summary>
    Private Function DORVANEXRound(vVal, vDecPlaces)
        ' The parameters are untyped Object under Option Strict Off, so the comparison and
        ' arithmetic are late-bound. Credit_DSL_New calls this with 0 places to round an average
        ' volume and a credit share.
        If vDecPlaces = 0 Then
            DORVANEXRound = Int(vVal + 0.5)
        Else
            Dim vFactor
            ' 10 ^ n is a Double, so the result is Double even for whole inputs. Example: with 1
            ' place, 2.25 scales to 22.5, Int(23.0) = 23, and 23 / 10 = 2.3.
            vFactor = 10 ^ vDecPlaces
            DORVANEXRound = Int(vVal * vFactor + 0.5) / vFactor
        End If
    End Function

End Module
