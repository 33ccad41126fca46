''' <summary>
''' Computes market-wide averages of outlet attributes from OUTL and writes them into columns of
''' MKT. Each average is SUM divided by COUNT over outlet rows whose value is positive, optionally
''' narrowed by a caller-supplied region condition placed at the front of every WHERE clause. Fuel
''' price averages are preceded by a count query, are rounded, and use the offer flag of their own
''' product (P1 for gasoline, P2 for diesel). Convenience store and CNG volumes are computed only
''' when PRODS marks that product as modeled. No update has a WHERE clause, so every MKT row
''' receives the same value.
''' </summary>
Module LAMKTAVG
''' <summary>
''' Limit_REGION_STR is pasted directly in front of the first predicate of every WHERE clause, so a
''' non-empty value must be a complete condition ending in AND. The empty default keeps all outlets
''' in scope.
''' </summary>
Public Sub CalcLaMktAverages(Optional Limit_REGION_STR As String = "")
        'CONTINUE CALCULATING THE PENDING MKT ATTRIBUTES
        'COMPETITIVE DIESEL PRICE LEVELS
        If QueryView("Select Count(DSL_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD1_PRICE >0  And P2_OFFR_ANS=1").Rows(0)(0) > 0 Then
            ' Zero prices are excluded from both the sum and the count. For example, attended
            ' grade 1 prices of 120, 0, 130 and 131 on rows with P2_OFFR_ANS=1 give SUM 381 over
            ' COUNT 3, which is 127 before Round.
            QueryUpdate("Update MKT Set DSL_PRICE_ATTD_GRD1_AVG=Round((Select SUM(DSL_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD1_PRICE >0 And P2_OFFR_ANS=1 )/(Select Count(DSL_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD1_PRICE >0  And P2_OFFR_ANS=1))")
        End If
        ' The count query runs first, so the division only runs with a nonzero denominator. When
        ' no outlet qualifies, the MKT column keeps whatever value it already held.
        If queryDataTable("Select Count(DSL_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD2_PRICE >0  And P2_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set DSL_PRICE_ATTD_GRD2_AVG=Round((Select SUM(DSL_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD2_PRICE >0  And P2_OFFR_ANS=1)/(Select Count(DSL_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD2_PRICE >0  And P2_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(DSL_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1").Rows(0)(0) > 0 Then
            ' Self-service diesel follows the attended pattern and uses the same P2_OFFR_ANS
            ' filter, so only outlets answering the diesel offer contribute.
            QueryUpdate("Update MKT Set DSL_PRICE_SELF_GRD1_AVG=Round((Select SUM(DSL_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1)/(Select Count(DSL_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(DSL_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set DSL_PRICE_SELF_GRD2_AVG=Round((Select SUM(DSL_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1)/(Select Count(DSL_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1))")
        End If

        'COMPETITIVE GASOLINE PRICE LEVELS
        If QueryView("Select Count(GAS_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD1_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            ' Gasoline blocks switch the offer filter to P1_OFFR_ANS. An outlet with a diesel
            ' offer but no gasoline offer is therefore ignored here even if a gasoline price is
            ' stored.
            QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD1_AVG=Round((Select SUM(GAS_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD1_PRICE >0  And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD1_PRICE >0  And P1_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(GAS_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD2_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD2_AVG=Round((Select SUM(GAS_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD2_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD2_PRICE >0  And P1_OFFR_ANS=1))")
        End If

        ' Gasoline has a third grade for both attended and self service, while diesel stops at two
        ' grades.
        If QueryView("Select Count(GAS_ATTD_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD3_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD3_AVG=Round((Select SUM(GAS_ATTD_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD3_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD3_PRICE >0  And P1_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(GAS_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD1_AVG=Round((Select SUM(GAS_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(GAS_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD2_AVG=Round((Select SUM(GAS_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1))")
        End If

        If QueryView("Select Count(GAS_SELF_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1").Rows(0)(0) > 0 Then
            QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD3_AVG=Round((Select SUM(GAS_SELF_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1))")
        End If


        '------------------------------------------------------------------------------------------
        '-------------------OTHER ATTRIBUTES-----------------------------------------------------
        '----------------------------------------------------------------------------------------
        'WASH
        QueryUpdate("Update MKT Set WSH_VOL_AVG=((Select SUM(WSH_VOL) from OUTL WHERE " & Limit_REGION_STR & "  WSH_VOL >0)/(Select count(WSH_VOL) From OUTL WHERE " & Limit_REGION_STR & "  WSH_VOL >0)) ")


        'OIL CHANGE 
        QueryUpdate("Update MKT Set OIL_CHANGE_AVG=((Select SUM(OIL_CHANGE_VOL) from OUTL WHERE " & Limit_REGION_STR & "  OIL_CHANGE_VOL >0)/(Select count(OIL_CHANGE_VOL) From OUTL WHERE " & Limit_REGION_STR & "  OIL_CHANGE_VOL >0)) ")

        'QSR-FAST FOOD OBSERVED RESTAURANT SALES
        If QueryView("Select count(QSR_SALES) From OUTL WHERE " & Limit_REGION_STR & "  QSR_SALES >0").Rows(0)(0) > 0 Then
            ' Volume and sales averages are not wrapped in Round, so any fractional result is
            ' stored as the database computes it.
            QueryUpdate("Update MKT Set QSR_SALES_AVG=((Select SUM(QSR_SALES) from OUTL WHERE " & Limit_REGION_STR & "  QSR_SALES >0)/(Select count(QSR_SALES) From OUTL WHERE " & Limit_REGION_STR & "  QSR_SALES >0)) ")
        Else
            ' Unlike the price blocks, QSR_SALES_AVG is reset to 0 when no outlet has positive
            ' sales. A value from an earlier run therefore cannot survive.
            QueryUpdate("Update MKT Set QSR_SALES_AVG=0")
        End If
        'OBSERVED GASOLINE SALES VOLUMES
        QueryUpdate("Update MKT Set GAS_OBS_VOL_AVG=((Select SUM(P1_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P1_VOL >0 And P1_OFFR_ANS=1)/(Select Count(P1_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P1_VOL >0 And P1_OFFR_ANS=1))")

        'OBSERVED DIESEL SALES VOLUMES
        QueryUpdate("Update MKT Set DSL_OBS_VOL_AVG=((Select SUM(P2_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P2_VOL >0 And P2_OFFR_ANS=1)/(Select Count(P2_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P2_VOL >0 And P2_OFFR_ANS=1))")

        'OBSERVED CONVENIENCE STORE VOLUMES
        If QueryView("Select modeled from PRODS Where Ref_Prod=3;").Rows(0).Item(0) = 1 Then
            ' Rows(0).Item(0) assumes PRODS holds a row for Ref_Prod 3. If modeled is anything
            ' other than 1, CST_SALES_AVG is left untouched.
            QueryUpdate("Update MKT Set CST_SALES_AVG=((Select SUM(P3_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And P3_OFFR_ANS=1)/(Select Count(P3_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And P3_OFFR_ANS=1))")
        End If


        'OBSERVED CNG SALES VOLUMES
        If QueryView("Select modeled from PRODS Where Ref_Prod=4;").Rows(0).Item(0) = 1 Then
            ' The CNG volume average counts only outlets with P4_OFFR_ANS=1 and positive P4_VOL.
            QueryUpdate("Update MKT Set CNG_OBS_VOL_AVG=((Select SUM(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1)/(Select Count(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1))")
            ' The CNG price average picks outlets by P4_VOL>0 rather than by price. An outlet with
            ' volume but a zero price lowers the average, while both subqueries share the same
            ' filter.
            QueryUpdate("Update MKT Set CNG_PRICE_AVG=((Select SUM(CNG_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0  And P4_OFFR_ANS=1)/(Select Count(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1))")
        End If
    End Sub
End Module
