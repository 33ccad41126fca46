' Computes a merchandise and convenience-store score from the module's shared site values and
' returns it from a single private function. The function builds one running total. It starts with
' weighted hours-open points for weekdays, Saturday and Sunday. It then adds flat points for
' 24-hour days, card payment, store services, merchandise rating, product mix, shelf space and
' quick-service restaurant offerings. Version1 decides which rules apply at nearly every step, and
' from version 17 the product points come from a stored procedure. Multipliers for payment
' location and card acceptance follow, then a final scale that depends on version and country.
Imports MySql.Data.MySqlClient

Partial Public Module LatinAmerica

#Region "GLOBAL THINGS FOR DORVANEX.DB"

    ''' <summary>
    ''' No return type is declared, so the function returns Object. The result is assigned only in
    ''' the version 17 and version 18-and-above branches at the end.
    ''' </summary>
    Private Function Cst_MerchScore()
        Dim Val As Double = 0
        ' Stays 0 unless the market average for quick-service sales is positive, so the ratio
        ' below never divides by zero.
        Dim ValQSR_Sales As Double = 0

        '#u PR	Why not other counties?
        Dim MktServiceRatioAttdGas = MKT_SERVICE_RATIO_ATTD_GAS
        ' HoursOpenA holds the effective hours fed into the piecewise scale and is reused for all
        ' three days.
        Dim HoursOpenO, HoursNotOfrd, HoursOpenA As Object

        '#Score Measures the total hours merchandise service is open per week. 
        '#Monday-Friday
        Dim Score1M As Object = 0
        ' The effective hours go through a continuous piecewise-linear scale with breakpoints at
        ' 3, 10, 13, 16 and 18 and slopes of 6, 4, 8, 6.5, 4.5 and 2.5. Each part starts where the
        ' previous one ends (18, 46, 70, 89.5, 98.5), so 12 hours scores 46+2*8=62 and 24 hours
        ' scores 98.5+6*2.5=113.5.
        If Version1 < 5 Then
            HoursOpenA = 0
            HoursOpenO = HOURS_OPEN_MON_FRI
            HoursNotOfrd = HOURS_CST_NOT_OFRD
            ' Multiplication binds first, so 16 hours open with 4 not offered and a ratio of 50
            ' gives 16-4*50*0.01=14 effective hours.
            HoursOpenA = HoursOpenO - HoursNotOfrd * MktServiceRatioAttdGas * 0.01
        Else
            ' From version 5 the not-offered field is used directly as the effective hours.
            HoursOpenA = HOURS_CST_NOT_OFRD
        End If

        'total points for hours open on monday friday
        If HoursOpenA <= 3 Then
            'part a
            Score1M = HoursOpenA * 6
        ElseIf HoursOpenA > 3 And HoursOpenA <= 10 Then
            'part b
            Score1M = 18 + ((HoursOpenA - 3) * 4)

        ElseIf HoursOpenA > 10 And HoursOpenA <= 13 Then
            'part c
            Score1M = 46 + ((HoursOpenA - 10) * 8)

        ElseIf HoursOpenA > 13 And HoursOpenA <= 16 Then
            'part d
            Score1M = 70 + ((HoursOpenA - 13) * 6.5)

        ElseIf HoursOpenA > 16 And HoursOpenA <= 18 Then
            'part e
            Score1M = 89.5 + ((HoursOpenA - 16) * 4.5)
        Else
            'part f
            Score1M = 98.5 + ((HoursOpenA - 18) * 2.5)

        End If

        '#Score Measures the total hours merchandise service is open per week. 
        '#Saturday
        Dim Score1S As Object = 0
        ' Saturday repeats the same rule and scale. From version 5 all three days read the same
        ' field, so the three day scores come out equal.
        If Version1 < 5 Then
            HoursOpenO = HOURS_OPEN_SAT
            HoursNotOfrd = HOURS_CST_NOT_OFRD
            HoursOpenA = HoursOpenO - HoursNotOfrd * MktServiceRatioAttdGas * 0.01
        Else
            HoursOpenA = HOURS_CST_NOT_OFRD
        End If

        'total points for hours open on saturday
        If HoursOpenA <= 3 Then
            'part a
            Score1S = HoursOpenA * 6
        ElseIf HoursOpenA > 3 And HoursOpenA <= 10 Then
            'part b
            Score1S = 18 + ((HoursOpenA - 3) * 4)

        ElseIf HoursOpenA > 10 And HoursOpenA <= 13 Then
            'part c
            Score1S = 46 + ((HoursOpenA - 10) * 8)

        ElseIf HoursOpenA > 13 And HoursOpenA <= 16 Then
            'part d
            Score1S = 70 + ((HoursOpenA - 13) * 6.5)

        ElseIf HoursOpenA > 16 And HoursOpenA <= 18 Then
            'part e
            Score1S = 89.5 + ((HoursOpenA - 16) * 4.5)
        Else
            'part f
            Score1S = 98.5 + ((HoursOpenA - 18) * 2.5)

        End If

        '#Score Measures the total hours merchandise service is open per week. 
        '#Sunday
        Dim Score1N As Object = 0
        If Version1 < 5 Then
            HoursOpenO = HOURS_OPEN_SUN
            HoursNotOfrd = HOURS_CST_NOT_OFRD
            HoursOpenA = HoursOpenO - HoursNotOfrd * MktServiceRatioAttdGas * 0.01
        Else
            HoursOpenA = HOURS_CST_NOT_OFRD
        End If
        'total points for hours open on sunday
        If HoursOpenA <= 3 Then
            'part a
            Score1N = HoursOpenA * 6
        ElseIf HoursOpenA > 3 And HoursOpenA <= 10 Then
            'part b
            Score1N = 18 + ((HoursOpenA - 3) * 4)

        ElseIf HoursOpenA > 10 And HoursOpenA <= 13 Then
            'part c
            Score1N = 46 + ((HoursOpenA - 10) * 8)

        ElseIf HoursOpenA > 13 And HoursOpenA <= 16 Then
            'part d
            Score1N = 70 + ((HoursOpenA - 13) * 6.5)

        ElseIf HoursOpenA > 16 And HoursOpenA <= 18 Then
            'part e
            Score1N = 89.5 + ((HoursOpenA - 16) * 4.5)
        Else
            'part f
            Score1N = 98.5 + ((HoursOpenA - 18) * 2.5)

        End If
        ' The day weights sum to 1, and the blend is scaled by 0.75. For example, day scores of
        ' 62, 46 and 18 give 0.75*(42.78+7.36+2.7)=39.63.
        Val = Val + 0.75 * (0.69 * Score1M + 0.16 * Score1S + 0.15 * Score1N)

        '#u PR why not in other versions or countries?
        If Version1 < 18 Then
            ' Round-the-clock points: before version 18 each day earns its own bonus, up to
            ' 10+5+3=18 in total. From version 18 a single 18 is given when the not-offered field
            ' equals 24.
            If HOURS_OPEN_MON_FRI = 24 Then Val += 10
            If HOURS_OPEN_SAT = 24 Then Val += 5
            If HOURS_OPEN_SUN = 24 Then Val += 3
        ElseIf Version1 >= 18 Then
            If HOURS_CST_NOT_OFRD = 24 Then Val += 18
        End If

        Dim QSR_OPTIONS, ScoreCST_Manager As Object

        '#Score Credit card payment option
        Dim PmtCredCardBank As Object = 0
        ' The flag must be exactly 1; any other value adds nothing, as with the other flags below.
        If CREDIT_CARD_BANK = 1 Then PmtCredCardBank += 15
        Val += PmtCredCardBank

        '#Store component attractiveness adjustment
        Dim StoreAttractiveness As Object = 0
        ' Service points are: restaurant 8 with an interstate rating above 0, otherwise 6; kiosk
        ' -5; ATM 10; check cashing 5. The net, between -5 and 23, is weighted by 1.5, giving at
        ' most 34.5.
        If SERV_RESTAURANT = 1 Then
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                StoreAttractiveness += 8
            Else
                StoreAttractiveness += 6
            End If
        End If
        If SERV_KIOSK = 1 Then StoreAttractiveness -= 5
        If SERV_ATM = 1 Then StoreAttractiveness += 10
        If SERV_CHECK_CASHING = 1 Then StoreAttractiveness += 5
        Val += 1.5 * StoreAttractiveness

        '#Score points for merchandise products, not automatic status
        Dim Number_QSR_CHAINS As Object
        ' Rating 1 costs points, and values outside 1 to 5 leave the total unchanged.
        Select Case CST_MERCH_RATE
            Case 1
                Val -= 5    'Repect right? too much goes in there
            Case 2
                Val += 6
            Case 3
                Val += 14
            Case 4
                Val += 26
            Case 5
                Val += 30
        End Select

        ' Collects product points in the version 16 and earlier branches.
        Dim ValCstProducts As Integer = 0
#Region "Cst_Health"
        '#Score Selection of CST Health products
        Dim ValCstHealth As Integer = 0
        If Version1 < 16.0 Then
            If CST_WINE_LIQUOR = 1 Then
                ValCstProducts += 10
            End If
            If CST_HOT_DRINKS = 1 Then
                ValCstProducts += 5
            End If
        ElseIf Version1 = 16.0 Then
            If CST_WINE_LIQUOR = 1 Then
                ValCstProducts += 7
            End If
            If CST_HOT_DRINKS = 1 Then
                ValCstProducts += 2
            End If

            If CST_HEALTHY_FOODS = 1 Then
                ValCstProducts += 6
            End If

            If CST_BAKERY = 1 Then
                ValCstProducts += 10
            End If
            If CST_FRIED_CHICKEN = 1 Then
                ValCstProducts += 1
            End If
            If CST_LOTO = 1 Then
                ValCstProducts += 3
            End If
            If CST_BEER = 1 Then
                ValCstProducts += 40
            End If
            If CST_CIGARRETES = 1 Then
                ValCstProducts += 60
            End If

            Select Case CST_COFFEE
                Case 1
                    ValCstProducts += 8
                Case 2
                    ValCstProducts += 19
            End Select
            Select Case CST_PROMOTION_RATE
                Case 0
                Case 1
                    ValCstProducts += 5
                Case 2
                    ValCstProducts += 30
                Case 3
                    ValCstProducts += 60
            End Select
        ElseIf Version1 >= 17.0 Then
            ' The country name is escaped for MySQL, and a null name becomes an empty string. The
            ' flags are concatenated as they stand, so their order must match the procedure's
            ' parameter list.
            Dim strCst As String = "CALL `DORVANEX_GENERIC_TBLS`.Merch_CST('" & MySqlHelper.EscapeString(If(Country_name, "")) & "', " & CST_HOT_DRINKS & ", " & CST_HEALTHY_FOODS & ", " & CST_BAKERY & ", " & CST_BURGERS & ", " & CST_HOT_DOGS & ", " & CST_PIZZA & ", " & CST_LOCAL_FOOD & ", " & NZ(CST_SANDWICH, 0) & ", " & NZ(CST_FRIED_CHICKEN, 0) & ", " & CST_OTHER & ", " & CST_OTHER_NON_FOOD & ", " & CST_UTILITY_PAYMENT & ", " & CST_FF_PREPARED_ONSITE & ", " & CST_LOTO & ", " & CST_CIGARRETES & ", " & CST_WINE_LIQUOR & ", " & CST_BEER & ", " & CST_COFFEE & ", " & CST_PROMOTION_RATE & ");"

            ' Takes the first cell of the first returned row as the product score, converted to
            ' Integer.
            ValCstHealth = BD.QueryView(strCst).Rows(0).Item(0)
        End If
#End Region

        ' For version 17 with Honduras, the procedure's value replaces the whole total built so
        ' far. From version 18 it is added instead. Older versions and other version 17 countries
        ' ignore it.
        If Version1 = 17.0 AndAlso If(Country_name, "").ToUpper = "HONDURAS" Then
            Val = ValCstHealth
        ElseIf Version1 >= 18 Then
            Val += ValCstHealth
        End If

        ' Shelf-size points of 2, 4 or 6 for sizes 1 to 3 apply only before version 18.
        If Version1 < 18 Then
            'Strictly Flat amounts based on space. (Available modifed at the consulting level - Health Foods)
            Select Case CST_GONDOLAS_SIZE
                Case 1
                    Val += 2
                Case 2
                    Val += 4
                Case 3
                    Val += 6
            End Select
        End If

        '#Score Quick Service Restaurants Options
        QSR_OPTIONS = 0
        ' Menu points sum to at most 14 before the chain rule below collapses them.
        If QSR_PIZZA = 1 Then QSR_OPTIONS += 3
        If QSR_HAMBURGER = 1 Then QSR_OPTIONS += 3
        If QSR_EMPANADAS = 1 Then QSR_OPTIONS += 1
        If QSR_CHICKEN = 1 Then QSR_OPTIONS += 2
        If QSR_DONUTS = 1 Then QSR_OPTIONS += 1
        If QSR_SANDWICH = 1 Then QSR_OPTIONS += 3
        If QSR_OTHER = 1 Then QSR_OPTIONS += 1

        Number_QSR_CHAINS = 0
        ' Chains are counted by database nulls alone, so any non-null value counts as a chain.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            Number_QSR_CHAINS = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            Number_QSR_CHAINS = 2
        Else
            Number_QSR_CHAINS = 1
        End If
        ' Menu points survive only as a fixed 3 (one chain with more than 4 points) or 4 (two
        ' chains with more than 6); otherwise they become zero. For example, pizza plus hamburger
        ' (6) gives 3 with one chain but 0 with two.
        If Number_QSR_CHAINS = 1 And QSR_OPTIONS > 4 Then
            QSR_OPTIONS = 3
        ElseIf Number_QSR_CHAINS = 2 And QSR_OPTIONS > 6 Then
            QSR_OPTIONS = 4
        Else
            QSR_OPTIONS = 0
        End If

        '#Score Quick Service Restaurants Serving Options
        If QSR_BREAKFAST_SERVED = 1 Then QSR_OPTIONS += 2
        ' Meal-period points are added after the collapse, so the chain rule never removes them.
        If QSR_DINNER_SERVED = 1 Then QSR_OPTIONS += 2
        If QSR_LUNCH_SERVED = 1 Then QSR_OPTIONS += 3

        '#Add Score from Quick Service Restaurants Sales
        If NZ(MKT_QSR_SALES_AVG, 0) > 0 Then ValQSR_Sales = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        ' Sales of 150 against a market average of 100 give 2*1.5=3, while 300 gives 6, which is
        ' capped to 4.
        If ValQSR_Sales > 4 Then ValQSR_Sales = 4

        QSR_OPTIONS += ValQSR_Sales
        ' With at most 4 from chains, 7 from meals and 4 from sales, this adds at most
        ' 15*1.5=22.5.
        Val += QSR_OPTIONS * 1.5

        '#Score Payment Locations
        If Version1 >= 11 Then
            ' A 10% cut on everything accumulated so far; location 4 is included only from version
            ' 11.
            If PAYMENT_LOCATION = 1 Or PAYMENT_LOCATION = 4 Then Val = Val * 0.9
        Else
            If PAYMENT_LOCATION = 1 Then Val = Val * 0.9
        End If

        '#Score Merchandise Manager
        ScoreCST_Manager = 1
        ' Card acceptors get a 3% uplift on the whole total.
        If PMT_CRED_CARD_ACCEPTOR = 1 Then ScoreCST_Manager = ScoreCST_Manager * 1.03

        Val = Val * (ScoreCST_Manager)
        ' The final scale is 0.47 for Nicaragua and 0.8 for other countries in version 17, and
        ' 0.58 from version 18. A total of 100 therefore returns 47, 80 or 58.
        If Version1 = 17 Then
            If If(Country_name, "").ToUpper = "NICARAGUA" Then
                Cst_MerchScore = Val * 0.47
            Else
                Cst_MerchScore = Val * 0.8
            End If
        ElseIf Version1 >= 18 Then
            Cst_MerchScore = Val * 0.58
        End If
    End Function

#End Region

End Module
