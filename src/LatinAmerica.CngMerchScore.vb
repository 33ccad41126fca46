' Computes a merchandising score for a CNG site by adding points into the running total Score1
' from module-level inputs: price, opening hours, store offer, quick-service food, wash, credit
' card, oil change and other services. Each block adds its own points, some capped and some not.
' Payment options then scale the whole total by multipliers at the end. The arithmetic is
' late-bound on Object variables, and several blocks reuse ProScore, SvScore and TmpVar1 as
' scratch values, so each of those is reset before it is reused.
Partial Public Module LatinAmerica

    '****************************************************************************************************
    '   For MEXICO
    '****************************************************************************************************


    Private Function CNG_MerchScore() As Object

        ' Declare Variables  *********************************************************
        Dim M_Score As Object
        Dim Score1 As Object
        Dim ProScore As Object
        Dim SvScore As Object
        Dim DirectScore As Object
        Dim ProdRatio As Object
        Dim SvcRatio As Object
        Dim ConvScore As Object
        Dim FSScore As Object
        Dim TmpVar As Object
        Dim AttdHours As Object
        Dim NetHours As Object
        Dim TmpD1 As Double = 0
        Dim TmpVar1 As Object
        Dim CheckCode As Object

        ' Initialize Variables  *****************************************************
        SvcRatio = MKT_SERVICE_RATIO_CNG
        ProdRatio = MKT_PRODUCT_RATIO_CNG
        Score1 = 0
        DirectScore = 0

        ' get direct score based on the product ratio when there is no CNG price   *****************
        If CNG_PRICE = 0 Then
            ' With no CNG price, the direct score is a penalty of 0.2 per unit of product ratio,
            ' so a ratio of 50 subtracts 10.
            DirectScore = DirectScore + ProdRatio * -0.2
        End If
        Score1 = Score1 + DirectScore

        ' Convenience Income Score *******************************************************
        ConvScore = ((ProdRatio * SvcRatio) / 100) 'this is convenience income
        ' TmpVar1 holds the price-post bonus and stays 0 when there is no post.
        TmpVar1 = 0

        ' add points for price post ********************************************************
        If CNG_PRICE_POST = 1 Then
            ' The bonus is 5 percent of the convenience score divided by 100: ProdRatio 80 and
            ' SvcRatio 50 give ConvScore 40, so the bonus is 2.
            TmpVar1 = TmpVar1 + ((ConvScore / 100) * 5)
        End If

        ' Score1 should now contain the sum of the income and correction scores
        Score1 = Score1 + TmpVar1

        ' Determine hours of Operation score Mon-Fri  *************************************
        ProScore = 0
        TmpVar = HOURS_OPEN_MON_FRI
        AttdHours = HOURS_ATTD_NOT_OFRD
        ' Attended-but-not-offered hours are weighted by the service ratio as a percentage, so 16
        ' open hours, 4 such hours and a ratio of 50 give 16 - 2 = 14 net hours.
        NetHours = TmpVar - (AttdHours * SvcRatio * 0.01)
        ' The curve is piecewise linear and continuous: 3 hours score 18, 10 score 46, 13 score
        ' 70, 16 score 89.5 and 18 score 98.5, and each hour beyond 18 adds 2.5. For example, 14
        ' net hours score 76.5, and negative net hours give a negative score.
        If (NetHours <= 3) Then
            ProScore = NetHours * 6
        ElseIf (NetHours > 3 And NetHours <= 10) Then
            ProScore = 18 + (NetHours - 3) * 4
        ElseIf (NetHours > 10 And NetHours <= 13) Then
            ProScore = 46 + (NetHours - 10) * 8
        ElseIf (NetHours > 13 And NetHours <= 16) Then
            ProScore = 70 + (NetHours - 13) * 6.5
        ElseIf (NetHours > 16 And NetHours <= 18) Then
            ProScore = 89.5 + (NetHours - 16) * 4.5
        Else
            ProScore = 98.5 + (NetHours - 18) * 2.5
        End If

        ' Determine hours of Operation score Saturday  *************************************
        SvScore = 0
        TmpVar = HOURS_OPEN_SAT
        AttdHours = HOURS_ATTD_NOT_OFRD
        ' Saturday uses the same subtraction and curve as weekdays, so any change to one curve
        ' must be copied to the other two.
        NetHours = TmpVar - (AttdHours * SvcRatio * 0.01)
        If (NetHours <= 3) Then
            SvScore = NetHours * 6
        ElseIf (NetHours > 3 And NetHours <= 10) Then
            SvScore = 18 + (NetHours - 3) * 4
        ElseIf (NetHours > 10 And NetHours <= 13) Then
            SvScore = 46 + (NetHours - 10) * 8
        ElseIf (NetHours > 13 And NetHours <= 16) Then
            SvScore = 70 + (NetHours - 13) * 6.5
        ElseIf (NetHours > 16 And NetHours <= 18) Then
            SvScore = 89.5 + (NetHours - 16) * 4.5
        Else
            SvScore = 98.5 + (NetHours - 18) * 2.5
        End If

        ' Determine hours of Operation score Sunday  *************************************
        Dim SunScore As Object = 0
        TmpVar = HOURS_OPEN_SUN
        AttdHours = HOURS_ATTD_NOT_OFRD
        ' Sunday repeats the weekday curve as well.
        NetHours = TmpVar - (AttdHours * SvcRatio * 0.01)
        If (NetHours <= 3) Then
            SunScore = NetHours * 6
        ElseIf (NetHours > 3 And NetHours <= 10) Then
            SunScore = 18 + (NetHours - 3) * 4
        ElseIf (NetHours > 10 And NetHours <= 13) Then
            SunScore = 46 + (NetHours - 10) * 8
        ElseIf (NetHours > 13 And NetHours <= 16) Then
            SunScore = 70 + (NetHours - 13) * 6.5
        ElseIf (NetHours > 16 And NetHours <= 18) Then
            SunScore = 89.5 + (NetHours - 16) * 4.5
        Else
            SunScore = 98.5 + (NetHours - 18) * 2.5
        End If

        ' The weights 0.69, 0.16 and 0.15 sum to 1, so this adds 0.65 times a weighted average; a
        ' score of 76.5 on all three days adds 49.725.
        Score1 = Score1 + 0.65 * (0.69 * ProScore + 0.16 * SvScore + 0.15 * SunScore)

        ' Point additions for 24 hours a day operations.
        If HOURS_OPEN_MON_FRI = 24 Then
            ' These bonuses test the raw opening hours, not the net hours, so they still apply
            ' when attended-not-offered hours lower the curve input.
            Score1 = Score1 + 3
        End If
        If HOURS_OPEN_SAT = 24 Then
            Score1 = Score1 + 1
        End If
        If HOURS_OPEN_SUN = 24 Then
            Score1 = Score1 + 1
        End If

        ' Store offer points  *****************************************************************
        FSScore = 0
        ' Wine or liquor earns 10 and hot drinks earn 5. Gondola sizes 1 to 3 earn 2, 4 or 6, and
        ' any other size earns nothing.
        If CST_WINE_LIQUOR = 1 Then FSScore = FSScore + 10
        If CST_HOT_DRINKS = 1 Then FSScore = FSScore + 5
        Select Case CST_GONDOLAS_SIZE
            Case 1
                FSScore = FSScore + 2
            Case 2
                FSScore = FSScore + 4
            Case 3
                FSScore = FSScore + 6
            Case Else
                FSScore = FSScore
        End Select

        ' Junk Food/Soda score
        ProScore = 0
        FSScore = FSScore + ProScore
        ' The store-offer points are capped at 30 before they are added to the total.
        If FSScore > 30 Then
            FSScore = 30
        End If
        Score1 = Score1 + FSScore

        ' QSR score  *********************************************************************
        ProScore = 0
        ' These item points only decide the franchise result below; they are never added directly.
        If QSR_PIZZA = 1 Then
            ProScore = ProScore + 3
        End If
        If QSR_HAMBURGER = 1 Then
            ProScore = ProScore + 3
        End If
        If QSR_EMPANADAS = 1 Then
            ProScore = ProScore + 1
        End If
        If QSR_CHICKEN = 1 Then
            ProScore = ProScore + 2
        End If
        If QSR_DONUTS = 1 Then
            ProScore = ProScore + 1
        End If
        If QSR_SANDWICH = 1 Then
            ProScore = ProScore + 3
        End If
        If QSR_OTHER = 1 Then
            ProScore = ProScore + 1
        End If

        ' franchise check  *****************************************************************
        CheckCode = 0
        ' CheckCode counts how many of the two chain fields are non-null: 0, 1 or 2.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            CheckCode = 0
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            CheckCode = 2
        Else
            CheckCode = 1
        End If

        ' The item points are replaced by a flat value. One chain with more than 4 points gives 3,
        ' two chains with more than 6 give 4, and every other case gives 0. Pizza plus hamburger
        ' scores 6, which gives 3 with one chain but 0 with two.
        If CheckCode = 1 And ProScore > 4 Then
            ProScore = 3
        ElseIf CheckCode = 2 And ProScore > 6 Then
            ProScore = 4
        Else
            ProScore = 0
        End If

        ' Meal-service points are added after the franchise replacement, so they count whatever
        ' the chains are, up to 7 in total.
        If QSR_BREAKFAST_SERVED = 1 Then
            ProScore = ProScore + 2
        End If
        If QSR_DINNER_SERVED = 1 Then
            ProScore = ProScore + 2
        End If
        If QSR_LUNCH_SERVED = 1 Then
            ProScore = ProScore + 3
        End If

        ' get points based on QSR penetration
        TmpVar1 = 0
        ' Penetration earns 2 points per multiple of the market average QSR sales, capped at 4;
        ' sales at 1.5 times the average earn 3. The guard skips the division when the average is
        ' not positive.
        If Class1.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then
            TmpVar1 = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If
        If TmpVar1 > 4 Then
            TmpVar1 = 4
        End If

        ProScore = ProScore + TmpVar1
        Score1 = Score1 + ProScore

        ' Determine wash score ( up to 12 points )
        If WSH_VOL > 0 Then
            ' The wash earns 4 points per multiple of the market average volume, capped at 12, so
            ' twice the average earns 8. With a zero average, TmpD1 keeps its initial 0.
            If MKT_WSH_VOL_AVG <> 0 Then
                TmpD1 = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            End If
            If TmpD1 > 12 Then
                TmpD1 = 12
            End If
            Score1 = Score1 + TmpD1
        End If

        ' Determine credit card score ( up to 12 points )
        SvScore = 0
        ' A bank card earns 10 anywhere, and country code 7 adds 2 more, so the total is 12 at
        ' most.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then      ' For Mexico, add credit card points for HSBC
            SvScore = SvScore + 2
        End If
        If CREDIT_CARD_BANK = 1 Then
            SvScore = SvScore + 10
        End If
        Score1 = Score1 + SvScore

        ' Determine oil change score ( up to 12 points )
        SvScore = 0
        If MKT_OIL_CHANGE_AVG <> 0 Then
            ' Oil changes follow the same ratio rule as the wash: 3.5 times the average would give
            ' 14, which is capped to 12.
            SvScore = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        End If
        If SvScore > 12 Then
            SvScore = 12
        End If
        Score1 = Score1 + SvScore

        'Determine points for services based on priorities
        If SERV_RESTAURANT = 1 Then
            ' A restaurant earns 6 with a positive interstate rating and 3 otherwise.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                Score1 = Score1 + 6
            Else : Score1 = Score1 + 3
            End If
        End If

        ' Determine kiosk score and adjust for store type
        If SERV_KIOSK = 1 Then

            ' Add points for Guatemala Kiosk
            If MKT_CNTRY_CODE = 9 Then
                ' In the kiosk block, country code 9 adds 3, store type 0 adds 4 and store type 2
                ' adds 3. Types 1 and 3 add nothing.
                Score1 = Score1 + 3
            End If
            If CST_STORE_TYPE = 0 Then
                Score1 = Score1 + 4
            End If
            If CST_STORE_TYPE = 1 Then
                Score1 = Score1 + 0
            End If
            If CST_STORE_TYPE = 2 Then
                Score1 = Score1 + 3
            End If
            If CST_STORE_TYPE = 3 Then
                Score1 = Score1 + 0
            End If
        End If
        ' A lunch bar earns 2 with a positive rating and 1 when the rating is exactly 0; a
        ' negative rating earns nothing.
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            Score1 = Score1 + 2
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            Score1 = Score1 + 1
        Else
            Score1 = Score1
        End If
        ' Each of these services adds a flat number of points.
        If SERV_TIRE_REPAIR = 1 Then Score1 = Score1 + 2
        If SERV_TBA = 1 Then Score1 = Score1 + 1
        If SERV_ATM = 1 Then Score1 = Score1 + 3
        If SERV_CHECK_CASHING = 1 Then Score1 = Score1 + 1

        ' score adjustments for Payment Options and Payment location
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then
            ' The multipliers scale everything accumulated so far, so they must stay after all the
            ' additive blocks. They compound: pre-pay only (0.86) together with exact change after
            ' hours (0.97) gives 0.8342.
            Score1 = Score1 * 0.86
        End If
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            Score1 = Score1 * 0.97
        End If
        If PMT_EXACT_CHG_AFT_HRS = 1 Then Score1 = Score1 * 0.97
        If PAYMENT_LOCATION = 2 Then Score1 = Score1 * 0.96
        If PAYMENT_LOCATION = 4 Then Score1 = Score1 * 1.16
        ' TmpVar2 stays 1 unless the payment location is 1 and credit cards are accepted, in which
        ' case the total rises by 10 percent.
        Dim TmpVar2 As Object = 1
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                TmpVar2 = TmpVar2 * 1.1
            End If
        End If
        Score1 = Score1 * TmpVar2

        ' Return the score
        M_Score = Score1
        ' The result is returned as a late-bound Object, not as a typed number.
        CNG_MerchScore = M_Score

    End Function


End Module
