' Computes a diesel merchandising score for one site from module-level values, so those values
' must hold the site's data before the call. Additive parts come first: post-pay grade ratios,
' weighted hours of operation, construction facilities, QSR, water trucks, credit, services and
' oil change volume. Payment multipliers then scale the running total, and the result is clamped
' to the range 10 to 300. Credit_DSL_New supplies one of the additive parts.
Imports System.Math
Imports MySql.Data.MySqlClient
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.WinForms.DataGrid
Imports System.Windows.Forms.DataVisualization.Charting
Imports Catfood.Shapefile 'SHP editor library
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid
Partial Module LatinAmerica

#Region "Distribution Center Score Modules"

    ''' <summary>
    ''' The result is built in three stages: points are summed, the sum is scaled by payment
    ''' multipliers, and the final value is clamped. The function returns that value with no
    ''' declared type.
    ''' </summary>
    Private Function DSL_MERCH_SCR()
        Dim TOT_DSL_SCORE
        TOT_DSL_SCORE = 0

        'ATTENDED AND SELF-SERVICE RATIO BY GRADE
        Dim RATIO_DSL_ATT_G1 = MKT_SERVICE_RATIO_ATTD_DSL * MKT_PRODUCT_RATIO_DSL_GRD1 / 100
        ' Each ratio is a percentage times a percentage over 100. For example, attended 60 and
        ' grade 1 at 80 give 48.
        Dim RATIO_DSL_ATT_G2 = MKT_SERVICE_RATIO_ATTD_DSL * MKT_PRODUCT_RATIO_DSL_GRD2 / 100
        Dim RATIO_DSL_SELF_G1 = MKT_SERVICE_RATIO_SELF_DSL * MKT_PRODUCT_RATIO_DSL_GRD1 / 100
        Dim RATIO_DSL_SELF_G2 = MKT_SERVICE_RATIO_SELF_DSL * MKT_PRODUCT_RATIO_DSL_GRD2 / 100

        'USE GRADES 1 AND 2 POST_PAY BEGIN
        Dim POST_SCORE
        POST_SCORE = 0
        ' Each enabled post-pay price adds its ratio scaled to at most 5 points, so 48 gives 2.4.
        ' If the service ratios add to 100 and the grade ratios add to 100, the four terms
        ' together reach at most 5.
        If DSL_ATTD_GRD1_PRICE_POST = 1 Then POST_SCORE += (RATIO_DSL_ATT_G1 / 100 * 5)
        If DSL_ATTD_GRD2_PRICE_POST = 1 Then POST_SCORE += (RATIO_DSL_ATT_G2 / 100 * 5)
        If DSL_SELF_GRD1_PRICE_POST = 1 Then POST_SCORE += (RATIO_DSL_SELF_G1 / 100 * 5)
        If DSL_SELF_GRD2_PRICE_POST = 1 Then POST_SCORE += (RATIO_DSL_SELF_G2 / 100 * 5)
        TOT_DSL_SCORE += POST_SCORE


        'Hours of Operation Scorng
        'From Monday to Friday
        Dim HOP_MON_FRI_SCORE = 0
        Dim HOP1 = HOURS_OPEN_MON_FRI
        Dim HOP2 = HOURS_ATTD_NOT_OFRD
        ' Hours in which attended service is not offered are deducted only in proportion to the
        ' attended share. For example, 16 open hours, 4 not offered and a 50 attended ratio give
        ' 14 adjusted hours.
        Dim HOP_HRS = HOP1 - (HOP2 * MKT_SERVICE_RATIO_ATTD_DSL * 0.01) 'Adjusted hours
        ' The curve is piecewise linear and continuous at each breakpoint: 3 hours gives 18, 10
        ' gives 46, 13 gives 70, 16 gives 89.5 and 18 gives 98.5, then 2.5 points per extra hour.
        ' For example, 14 hours gives 76.5. Negative adjusted hours give a negative score.
        If HOP_HRS <= 3 Then
            HOP_MON_FRI_SCORE = (HOP_HRS * 6)
        ElseIf HOP_HRS > 3 And HOP_HRS <= 10 Then
            HOP_MON_FRI_SCORE = (18 + ((HOP_HRS - 3) * 4))
        ElseIf HOP_HRS > 10 And HOP_HRS <= 13 Then
            HOP_MON_FRI_SCORE = (46 + ((HOP_HRS - 10) * 8))
        ElseIf HOP_HRS > 13 And HOP_HRS <= 16 Then
            HOP_MON_FRI_SCORE = (70 + ((HOP_HRS - 13) * 6.5))
        ElseIf HOP_HRS > 16 And HOP_HRS <= 18 Then
            HOP_MON_FRI_SCORE = (89.5 + ((HOP_HRS - 16) * 4.5))
        Else
            HOP_MON_FRI_SCORE = (98.5 + ((HOP_HRS - 18) * 2.5))
        End If

        ' Saturday uses the same curve and the same not-offered deduction as weekdays.
        Dim HOP_SAT_SCORE = 0
        Dim HOP3 = HOURS_OPEN_SAT
        Dim HOP4 = HOURS_ATTD_NOT_OFRD
        Dim HOP_HRS_SAT = HOP3 - (HOP4 * MKT_SERVICE_RATIO_ATTD_DSL * 0.01)
        If HOP_HRS_SAT <= 3 Then
            HOP_SAT_SCORE = (HOP_HRS_SAT * 6)
        ElseIf HOP_HRS_SAT > 3 And HOP_HRS_SAT <= 10 Then
            HOP_SAT_SCORE = (18 + ((HOP_HRS_SAT - 3) * 4))
        ElseIf HOP_HRS_SAT > 10 And HOP_HRS_SAT <= 13 Then
            HOP_SAT_SCORE = (46 + ((HOP_HRS_SAT - 10) * 8))
        ElseIf HOP_HRS_SAT > 13 And HOP_HRS_SAT <= 16 Then
            HOP_SAT_SCORE = (70 + ((HOP_HRS_SAT - 13) * 6.5))
        ElseIf HOP_HRS_SAT > 16 And HOP_HRS_SAT <= 18 Then
            HOP_SAT_SCORE = (89.5 + ((HOP_HRS_SAT - 16) * 4.5))
        Else
            HOP_SAT_SCORE = (98.5 + ((HOP_HRS_SAT - 18) * 2.5))
        End If

        ' Sunday also uses the same curve and deduction.
        Dim HOP_SUN_SCORE = 0
        Dim HOP5 = HOURS_OPEN_SUN
        Dim HOP6 = HOURS_ATTD_NOT_OFRD
        Dim HOP_HRS_SUN = HOP5 - (HOP6 * MKT_SERVICE_RATIO_ATTD_DSL * 0.01)
        If HOP_HRS_SUN <= 3 Then
            HOP_SUN_SCORE = (HOP_HRS_SUN * 6)
        ElseIf HOP_HRS_SUN > 3 And HOP_HRS_SUN <= 10 Then
            HOP_SUN_SCORE = (18 + ((HOP_HRS_SUN - 3) * 4))
        ElseIf HOP_HRS_SUN > 10 And HOP_HRS_SUN <= 13 Then
            HOP_SUN_SCORE = (46 + ((HOP_HRS_SUN - 10) * 8))
        ElseIf HOP_HRS_SUN > 13 And HOP_HRS_SUN <= 16 Then
            HOP_SUN_SCORE = (70 + ((HOP_HRS_SUN - 13) * 6.5))
        ElseIf HOP_HRS_SUN > 16 And HOP_HRS_SUN <= 18 Then
            HOP_SUN_SCORE = (89.5 + ((HOP_HRS_SUN - 16) * 4.5))
        Else
            HOP_SUN_SCORE = (98.5 + ((HOP_HRS_SUN - 18) * 2.5))
        End If

        ' The day weights add to 1, so three scores of 100 contribute 60. For example, 76.5, 46
        ' and 18 give 0.6 × (65.025 + 4.6 + 0.9) = 42.315.
        TOT_DSL_SCORE += (0.6 * (0.85 * HOP_MON_FRI_SCORE + 0.1 * HOP_SAT_SCORE + 0.05 * HOP_SUN_SCORE))


        'CONSTRUCTION
        Dim CONSTRUC_SCORE = 0

        'CONSTRUCTION FACILITIES BAKERY,BURGERS,HOT DOGS,PIZZA,LOCAL FOOD,SANDWICH,FRIED CHICKEN
        If Version1 < 18 Then
            ' Below version 18 only three items count, and a gondola size other than 1 to 3 adds
            ' nothing. This branch tops out at 18 points and is never scaled.
            If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 7  'Liquor Store
            If CST_HOT_DRINKS = 1 Then CONSTRUC_SCORE += 5   'Drinks Store
            Select Case CST_GONDOLAS_SIZE
                Case 1
                    'Car-cito
                    CONSTRUC_SCORE += 2
                Case 2
                    'Bodega
                    CONSTRUC_SCORE += 4
                Case 3
                    'Super Store
                    CONSTRUC_SCORE += 6
            End Select
        ElseIf Version1 >= 18 Then
            ' From version 18 on, these fixed item points are summed before the country-specific
            ' tobacco and alcohol points.
            If CST_BAKERY = 1 Then CONSTRUC_SCORE += 10   'Bakery Store
            If CST_BURGERS = 1 Then CONSTRUC_SCORE += 6  'Hamburgers Burgers
            If CST_HOT_DOGS = 1 Then CONSTRUC_SCORE += 4 'Hot Dogs
            If CST_PIZZA = 1 Then CONSTRUC_SCORE += 6   'Pizza
            If CST_LOCAL_FOOD = 1 Then CONSTRUC_SCORE += 6  'Local Food
            If CST_SANDWICH = 1 Then CONSTRUC_SCORE += 6  'Sandwich
            If CST_FRIED_CHICKEN = 1 Then CONSTRUC_SCORE += 6  'Fried Chicken
            If CST_OTHER = 1 Then CONSTRUC_SCORE += 2
            If CST_OTHER_NON_FOOD = 1 Then CONSTRUC_SCORE += 2
            If CST_UTILITY_PAYMENT = 1 Then CONSTRUC_SCORE += 2
            If CST_FF_PREPARED_ONSITE = 1 Then CONSTRUC_SCORE += 15     'Food Frozen Prepared On-site
            If CST_LOTO = 1 Then CONSTRUC_SCORE += 3    'Lotto

            ' Any country name not listed, in any letter case, uses the Case Else weights. These
            ' match Nicaragua's. A Nothing name counts as one not listed.
            Select Case If(Utilities.Country_name, "").ToUpper
                Case "NICARAGUA"
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 24 'Cigarettes
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 5   'Wine and Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 32   'Beer 
                ' Panama, Honduras and Guatemala share the weights 16/10/40. Puerto Rico differs
                ' only in giving 60 for cigarettes.
                Case "PANAMA"
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 16   'Cigarettes 
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 10   'Wine & Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 40   'Beer
                Case "HONDURAS"
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 16   'Cigarettes 
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 10   'Wine & Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 40   'Beer
                Case "GUATEMALA"
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 16   'Cigarettes 
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 10   'Wine & Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 40   'Beer
                Case "PUERTO RICO"
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 60   'Cigarettes
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 10   'Wine & Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 40   'Beer
                Case Else
                    If CST_CIGARRETES = 1 Then CONSTRUC_SCORE += 24   'Cigarettes
                    If CST_WINE_LIQUOR = 1 Then CONSTRUC_SCORE += 5   'Wine & Liquor
                    If CST_BEER = 1 Then CONSTRUC_SCORE += 32   'Beer
            End Select
        End If
        If Version1 >= 18 Then
            ' Only the version 18 total is scaled and capped. For example, bakery 10, pizza 6 and
            ' Panama beer 40 give 56, which becomes 19.6. The 38 cap applies once the raw sum
            ' passes about 108.6.
            CONSTRUC_SCORE *= 0.35
            If CONSTRUC_SCORE > 38 Then CONSTRUC_SCORE = 38
        Else
        End If

        TOT_DSL_SCORE += CONSTRUC_SCORE
        'CONSTRUCTION FACILITIES ENDS HERE

        'QSR
        Dim QSR_SCORE = 0
        ' These item points are the only QSR points that count toward the chain bonus thresholds
        ' below.
        If QSR_PIZZA = 1 Then QSR_SCORE += 3
        If QSR_HAMBURGER = 1 Then QSR_SCORE += 3
        If QSR_EMPANADAS = 1 Then QSR_SCORE += 1
        If QSR_CHICKEN = 1 Then QSR_SCORE += 2
        If QSR_DONUTS = 1 Then QSR_SCORE += 1
        If QSR_SANDWICH = 1 Then QSR_SCORE += 3
        If QSR_OTHER = 1 Then QSR_SCORE += 1

        'Bonus Based on the chain
        Dim QSR_CHAIN = 0       'Independent
        ' IsDBNull is True only for DBNull.Value, so a Nothing chain value counts as present. Two
        ' DBNulls mean independent, two present values mean both, and exactly one present value
        ' means a single chain.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            QSR_CHAIN = 0                         'Independent
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            QSR_CHAIN = 2                         'Both
        Else
            QSR_CHAIN = 1                        'National/International
        End If

        ' The thresholds are strict. For example, pizza and hamburger give 6, which earns +3 with
        ' one chain but nothing with both, since 6 is not above 6.
        If QSR_CHAIN = 1 And QSR_SCORE > 4 Then
            QSR_SCORE += 3
        ElseIf QSR_CHAIN = 2 And QSR_SCORE > 6 Then
            QSR_SCORE += 4
        Else
            QSR_SCORE += 0
        End If
        ' Meal-period points are added after the bonus check, so they never help reach a
        ' threshold.
        If QSR_BREAKFAST_SERVED = 1 Then QSR_SCORE += 2
        If QSR_DINNER_SERVED = 1 Then QSR_SCORE += 2
        If QSR_LUNCH_SERVED = 1 Then QSR_SCORE += 3

        'Calculate the QSR sales
        Dim QSR_SALES_SCORE = 0
        ' Sales equal to the market average give 2, and twice the average gives 4. NZ treats a
        ' null average as 0, and a zero or negative average skips the ratio, leaving 0.
        If NZ(MKT_QSR_SALES_AVG, 0) > 0 Then QSR_SALES_SCORE = 2 * (QSR_SALES / MKT_QSR_SALES_AVG) 'Ideal QSR sales compared to average
        If QSR_SALES_SCORE > 4 Then QSR_SALES_SCORE = 4                                             'If the comparison above is greater than 4, our sales score is 4 maximum
        QSR_SCORE += QSR_SALES_SCORE                                                                'Add this number to the total QSR_SCORE
        TOT_DSL_SCORE += QSR_SCORE                                                                  'Add the QSR total to the TOT_DSL_SCORE

        'WATER TRUCKS
        Dim WSH_SCORE = 0
        If WSH_TRUCKS = 1 Then
            ' Volume scores 4 per multiple of the market average. Three times the average reaches
            ' the 12 cap. Nothing is scored unless WSH_TRUCKS is 1.
            If MKT_WSH_VOL_AVG > 0 Then WSH_SCORE = (4 * (WSH_VOL / MKT_WSH_VOL_AVG))  'Ratio of current volulme compared to ideal
            If WSH_SCORE > 12 Then WSH_SCORE = 12
        End If
        TOT_DSL_SCORE += WSH_SCORE

        'Credit Card/DSL Score
        Dim Cred_DSL_Score = 0
        If CREDIT_CARD_BANK = 1 Then Cred_DSL_Score += 10
        TOT_DSL_SCORE += Cred_DSL_Score
        ' The value returned by Credit_DSL_New is added unscaled. Like all additive parts, it is
        ' later affected by the payment multipliers.
        TOT_DSL_SCORE += Credit_DSL_New()

        'Services Scoring 
        If SERV_RESTAURANT = 1 Then                                                                 'Services Present at the Site 
            ' A restaurant earns 20 with a positive convenience rating. A zero or negative rating
            ' still earns 10.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                TOT_DSL_SCORE += 20
            Else
                TOT_DSL_SCORE += 10
            End If
        End If

        If SERV_KIOSK = 1 Then
            ' Country code 9 gets an extra 3 before the store-type points. Type 0 earns the most
            ' (4), type 2 earns 3, and any other type earns nothing.
            If MKT_CNTRY_CODE = 9 Then TOT_DSL_SCORE += 3
            Select Case CST_STORE_TYPE                                                               'Store Type Score
                Case 1  'Variety
                    TOT_DSL_SCORE += 0
                Case 2  'QSR
                    TOT_DSL_SCORE += 3
                Case 0  'Not Qualifies
                    TOT_DSL_SCORE += 4
                Case Else
            End Select
        End If

        If SERV_TIRE_REPAIR = 1 Then TOT_DSL_SCORE += 2
        ' A truck oil change earns this flat 10 and can also earn the separate volume score of up
        ' to 18 below.
        If SERV_TRUCK_OIL_CHG = 1 Then TOT_DSL_SCORE += 10
        ' Unlike the restaurant rule, a negative convenience rating here earns no lunch bar
        ' points.
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            TOT_DSL_SCORE += 10
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            TOT_DSL_SCORE += 5
        Else
        End If

        If SERV_ATM = 1 Then TOT_DSL_SCORE += 5
        If SERV_CHECK_CASHING = 1 Then TOT_DSL_SCORE += 3
        If SERV_TBA = 1 Then TOT_DSL_SCORE += 10
        Dim OIL_CHANGE_SCORE = 0
        If SERV_TRUCK_OIL_CHG = 1 Then                                                               'Oil Change and Truck Oil Change
            ' Oil change volume scores 6 per multiple of the market average, capped at 18, which
            ' is three times the average.
            If MKT_OIL_CHANGE_AVG > 0 Then OIL_CHANGE_SCORE = (6 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)) 'Ratio of Avg to Ideal
            If OIL_CHANGE_SCORE > 18 Then OIL_CHANGE_SCORE = 18
        End If
        TOT_DSL_SCORE += OIL_CHANGE_SCORE


        'PAYMENT
        If PAYMENT_LOCATION = 2 Then TOT_DSL_SCORE *= 0.96  'No presence of employee at the register (score)
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then TOT_DSL_SCORE *= 0.86  'PRE-PAY ONLY

        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then TOT_DSL_SCORE *= 0.97  'PRE-PAY and POST-PAY (score)
        If PMT_EXACT_CHG_AFT_HRS = 1 Then TOT_DSL_SCORE *= 0.97  'exact change only after hours

        Dim PMT_CRED_CARD_SCORE As Object = 1.0                                                                  'Credit Card, Debit, EMV

        ' The 10% card uplift applies only when payment location is 1 and the acceptor flag is 1.
        If PAYMENT_LOCATION = 1 Then
            Select Case True
                Case PMT_CRED_CARD_ACCEPTOR = 1 : PMT_CRED_CARD_SCORE *= 1.1 'Credit Card, EMV
                Case Else
            End Select
        End If
        TOT_DSL_SCORE *= PMT_CRED_CARD_SCORE


        'FINAL SCORES
        Select Case True                                                              'Score Caps
            ' The first true case wins, so the value ends up between 10 and 300 inclusive.
            Case TOT_DSL_SCORE > 300 : TOT_DSL_SCORE = 300
            Case TOT_DSL_SCORE < 10 : TOT_DSL_SCORE = 10
            Case Else : TOT_DSL_SCORE = TOT_DSL_SCORE
        End Select

        ' Assigning to the function name sets its return value.
        DSL_MERCH_SCR = TOT_DSL_SCORE
    End Function


#End Region

End Module
