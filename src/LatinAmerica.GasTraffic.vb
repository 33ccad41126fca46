' Computes a gas-site traffic score from module-level site fields, and exposes rounded category
' scores for several product groups. New_Traffic copies the site fields into locals. It halves or
' reweights second-street traffic depending on site location, and scales each street's traffic by
' barrier, lane-count, traffic-control and interstate factors. It then combines the two streets
' with a Version1-dependent power formula. Each P*VS*_VAR_SCR_Result wrapper rounds one category
' score to a whole number. P1VS7 rounds the New_Traffic result.
Partial Public Module LatinAmerica

    Private Function New_Traffic()
        Dim Traffic_Score As Object

        ' NZ turns a missing interstate rating into 0, which selects the 1.0 traffic multiplier
        ' further down.
        Dim Interstate As Object = NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        Dim NFC As Object = NEAR_FAR_CORNER
        Dim A1B As Object = ADDRESS1_BARRIER
        Dim A2B As Object = ADDRESS2_BARRIER
        Dim A1T As Object = ADDRESS1_TRAFFIC
        Dim A1L As Object = ADDRESS1_THRU_LANES
        Dim A2T As Object = ADDRESS2_TRAFFIC
        Dim A2L As Object = ADDRESS2_THRU_LANES
        Dim A1TC As Object = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Dim A2TC As Object = ADDRESS2_NEAR_TRAFFIC_CONTROL
        Dim SL As Object = SITE_LOCATION
        Dim A2I As Object = ACCESS_2_PRIMARY_ST

        Dim Two_Street_Site As Object, A1B_Adj As Object, A2B_Adj As Object, Adjustments As Object, Interstate_Adjustment As Object, Add_Adjustment As Object, Product_Combos As Object, Thru_Traffic As Object, Add_Traffic As Object

        ' Version1 picks both the two-street bonus rule and the site-location code that triggers
        ' the second-street adjustment: 1 from version 12 on, 4 before.
        If Version1 >= 12 Then
            If SITE_LOCATION = 3 Then Two_Street_Site = 1 Else Two_Street_Site = 0

            If SL = 1 And A2T > 0 Then
                ' The halving test runs before the reassignment below, so barrier codes 0 and 2 do
                ' not halve traffic. Instead they become code 1, giving a 0.5 barrier factor. For
                ' example, code 3 with 20000 cars becomes 10000 cars with factor 0.5.
                If A2B = 1 Or A2B = 3 Then A2T = A2T / 2
                If A2B = 2 Or A2B = 0 Then A2B = 1
            End If
        Else
            Two_Street_Site = ACCESS_TO_3RD_STREET

            If SL = 4 And A2T > 0 Then
                If A2B = 1 Or A2B = 3 Then A2T = A2T / 2
                If A2B = 2 Or A2B = 0 Then A2B = 1
            End If
        End If

        A1B_Adj = 1.0
        A2B_Adj = 1.0
        Traffic_Score = 0.0

        ' Barrier codes 1 and 3 give 0.5 and code 2 gives 0.75. Any other code keeps 1.0.
        If A1B = 1 Then A1B_Adj = 0.5 Else If A1B = 2 Then A1B_Adj = 0.75 Else If A1B = 3 Then A1B_Adj = 0.5
        If A2B = 1 Then A2B_Adj = 0.5 Else If A2B = 2 Then A2B_Adj = 0.75 Else If A2B = 3 Then A2B_Adj = 0.5

        Adjustments = 1.0
        Interstate_Adjustment = 1.0
        Add_Adjustment = 1.0
        Product_Combos = 1.0
        Thru_Traffic = 1.0
        Add_Traffic = 1.0

        ' Adjustments holds the first street's lane factor: 2 lanes give 0.9, 3 give 0.8, 4 give
        ' 0.7 and more than 4 give 0.6. One lane or fewer keeps 1.0. Interstate_Adjustment holds
        ' the same factor for the second street.
        If A1L = 2 Then
            Adjustments = Adjustments * 0.9
        ElseIf A1L = 3 Then
            Adjustments = Adjustments * 0.8
        ElseIf A1L = 4 Then
            Adjustments = Adjustments * 0.7
        ElseIf A1L > 4 Then
            Adjustments = Adjustments * 0.6
        End If

        If A2L = 2 Then
            Interstate_Adjustment = Interstate_Adjustment * 0.9
        ElseIf A2L = 3 Then
            Interstate_Adjustment = Interstate_Adjustment * 0.8
        ElseIf A2L = 4 Then
            Interstate_Adjustment = Interstate_Adjustment * 0.7
        ElseIf A2L > 4 Then
            Interstate_Adjustment = Interstate_Adjustment * 0.6
        End If

        ' A near-corner site with a first-street traffic control ends at 0.8 × 1.2 = 0.96. A
        ' control alone gives 1.2.
        If NFC = 1 And A1TC = 1 Then
            Thru_Traffic = Thru_Traffic * 0.8
        End If

        If A1TC = 1 Then
            Thru_Traffic = Thru_Traffic * 1.2
        End If

        If A2TC = 1 Then
            Add_Traffic = Add_Traffic * 1.2
        End If

        Adjustments = Adjustments * Thru_Traffic

        Interstate_Adjustment = Interstate_Adjustment * Add_Traffic

        Dim A1TA As Object = 0.0
        Dim A2TA As Object = 0.0
        Dim Combo_Num As Object = 1.0

        If Interstate = 0 Then
            Combo_Num = 1.0
        ElseIf Interstate = 1 Then
            Combo_Num = 1.1
        ElseIf Interstate = 2 Then
            Combo_Num = 1.2
        ElseIf Interstate = 3 Then
            Combo_Num = 1.4
        ElseIf Interstate = 4 Then
            Combo_Num = 1.7
        ElseIf Interstate = 5 Then
            Combo_Num = 1.0
        End If

        Dim A1Two_Street_Site As Object = Combo_Num * Adjustments
        Dim A2Two_Street_Site As Object = Combo_Num * Interstate_Adjustment

        ' Interstate ratings 0 and 5 both give 1.0. A rating outside 0–5 leaves A1TA and A2TA at
        ' 0.
        If Interstate = 0 Then
            A1TA = A1T * 1.0 * Adjustments
        ElseIf Interstate = 1 Then
            A1TA = A1T * 1.1 * Adjustments
        ElseIf Interstate = 2 Then
            A1TA = A1T * 1.2 * Adjustments
        ElseIf Interstate = 3 Then
            A1TA = A1T * 1.4 * Adjustments
        ElseIf Interstate = 4 Then
            A1TA = A1T * 1.7 * Adjustments
        ElseIf Interstate = 5 Then
            A1TA = A1T * 1.0 * Adjustments
        End If

        If Interstate = 0 Then
            A2TA = A2T * 1.0 * Interstate_Adjustment
        ElseIf Interstate = 1 Then
            A2TA = A2T * 1.1 * Interstate_Adjustment
        ElseIf Interstate = 2 Then
            A2TA = A2T * 1.2 * Interstate_Adjustment
        ElseIf Interstate = 3 Then
            A2TA = A2T * 1.4 * Interstate_Adjustment
        ElseIf Interstate = 4 Then
            A2TA = A2T * 1.7 * Interstate_Adjustment
        ElseIf Interstate = 5 Then
            A2TA = A2T * 1.0 * Interstate_Adjustment
        End If
        If Version1 = 5 Then
            ' A2I weights the second street: 0 counts half of it and 1 counts all of it. Version 5
            ' scales traffic to thousands before the 0.7 power.
            Traffic_Score = (30 * (((A1TA / 1000) * A1B_Adj) * 1 + ((A2TA / 1000) * A2B_Adj * (0.5 + A2I * 0.5)))) ^ 0.7
        ElseIf Version1 >= 6 Then
            ' Version 6 and later also multiplies by 1.3. For example, A1TA = 10000 with no
            ' barrier and no second street gives 1.3 × 300^0.7 ≈ 70.5.
            Traffic_Score = 1.3 * (30 * (((A1TA / 1000) * A1B_Adj) * 1 + ((A2TA / 1000) * A2B_Adj * (0.5 + A2I * 0.5)))) ^ 0.7
        Else
            ' Versions below 5 use raw traffic without dividing by 1000, so the same inputs give a
            ' much larger score.
            Traffic_Score = (30 * ((A1TA * A1B_Adj) * 1 + ((A2TA * A2B_Adj) * (0.5 + A2I * 0.5)))) ^ 0.7
        End If

        ' A two-street site gets a flat 5 points after the power formula, so the bonus is not
        ' compressed by the exponent.
        If Two_Street_Site = 1 Then
            Traffic_Score = Traffic_Score + 5
        End If

        New_Traffic = Traffic_Score

        Return New_Traffic
    End Function
    Private Function P1VS4_VAR_SCR_Result()
        ' Int floors its argument, so adding 0.5 rounds halves upward. 70.46 becomes 70, 70.5
        ' becomes 71, and -2.5 becomes -2.
        P1VS4_VAR_SCR_Result = Int(Gas_FacilityScore() + 0.5)
    End Function
    Private Function P1VS5_VAR_SCR_Result()
        P1VS5_VAR_SCR_Result = Int(Gas_MerchScore() + 0.5)
    End Function
    Private Function P1VS6_VAR_SCR_Result()
        P1VS6_VAR_SCR_Result = Int(Gas_PriceScore() + 0.5)
    End Function
    Private Function P1VS7_VAR_SCR_Result()
        ' The traffic category for the first group uses New_Traffic, so its rounded value follows
        ' whichever Version1 formula applies.
        P1VS7_VAR_SCR_Result = Int(New_Traffic() + 0.5)
    End Function
    Private Function P2VS4_VAR_SCR_Result()
        P2VS4_VAR_SCR_Result = Int(DSL_FAC_SCR() + 0.5)
    End Function
    Private Function P2VS5_VAR_SCR_Result()
        P2VS5_VAR_SCR_Result = Int(DSL_MERCH_SCR() + 0.5)
    End Function
    Private Function P2VS6_VAR_SCR_Result()
        P2VS6_VAR_SCR_Result = Int(Dsl_PriceScore() + 0.5)
    End Function
    Private Function P2VS7_VAR_SCR_Result()
        P2VS7_VAR_SCR_Result = Int(New_Dsl_Traffic() + 0.5)
    End Function
    Private Function P3VS4_VAR_SCR_Result()
        P3VS4_VAR_SCR_Result = Int(Cst_FacilityScore() + 0.5)
    End Function
    Private Function P3VS5_VAR_SCR_Result()
        P3VS5_VAR_SCR_Result = Int(Cst_MerchScore() + 0.5)
    End Function
    Private Function P3VS6_VAR_SCR_Result()
        P3VS6_VAR_SCR_Result = Int(Cst_PriceScore() + 0.5)
    End Function
    Private Function P3VS7_VAR_SCR_Result()
        P3VS7_VAR_SCR_Result = Int(Cst_TrafficScore() + 0.5)
    End Function
    Private Function P4VS4_VAR_SCR_Result()
        P4VS4_VAR_SCR_Result = Int(CNG_FacilityScore() + 0.5)
    End Function
    Private Function P4VS5_VAR_SCR_Result()
        P4VS5_VAR_SCR_Result = Int(CNG_MerchScore() + 0.5)
    End Function
    Private Function P4VS6_VAR_SCR_Result()
        P4VS6_VAR_SCR_Result = Int(CNG_PriceScore() + 0.5)
    End Function
    Private Function P4VS7_VAR_SCR_Result()
        P4VS7_VAR_SCR_Result = Int(CNG_Traffic() + 0.5)
    End Function
End Module
