' Computes one merchandise score for a gas station from module-level site fields and market
' averages, adding points into a running total twi. The additive sections run in order: a penalty
' for unpriced grades, octane-posting credit, an hours curve, capped store and food points,
' quick-service food, car wash, oil change, credit terms and services. After those, payment
' multipliers scale the whole total. Version1 chooses among scoring tables, and one version range
' queries the OUTL table for an average volume.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports ZALLALIA.OuterLoc
Imports System.Data.OleDb
Imports ZALLALIA.Classes2.RetailCenter2Class


Partial Public Module LatinAmerica

#Region "MerchSales"

    ''' <summary>
    ''' Having no As clause, the function returns Object, and the Object locals make all of its
    ''' arithmetic late-bound, so mixed numeric fields combine without explicit conversion.
    ''' </summary>
    Private Function Gas_MerchScore()
        Dim cig As Object = MKT_CST_SALES_AVG
        Dim qsr As Object = MKT_QSR_SALES_AVG
        Dim oil As Object = MKT_OIL_CHANGE_AVG
        Dim wash As Object = MKT_WSH_VOL_AVG
        Dim wash_pr As Object = MKT_WASH_PRICE_AVG
        Dim mkt_servattd_r As Object = MKT_SERVICE_RATIO_ATTD_GAS
        Dim mkt_servslf_r As Object = MKT_SERVICE_RATIO_SELF_GAS
        Dim prod_gas_g1 As Object = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim prod_gas_g2 As Object = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim prod_gas_g3 As Object = MKT_PRODUCT_RATIO_GAS_GRD3
        Dim twi As Object = 0
        Dim incnopric As Object = 0
        ' Each grade with neither an attended nor a self price subtracts 0.2 times its product
        ' ratio; for example, a grade 1 ratio of 40 gives -8.
        If GAS_ATTD_GRD1_PRICE = 0 And GAS_SELF_GRD1_PRICE = 0 Then incnopric = incnopric + (prod_gas_g1 * -0.2)
        If GAS_ATTD_GRD2_PRICE = 0 And GAS_SELF_GRD2_PRICE = 0 Then incnopric = incnopric + (prod_gas_g2 * -0.2)
        If GAS_ATTD_GRD3_PRICE = 0 And GAS_SELF_GRD3_PRICE = 0 Then incnopric = incnopric + (prod_gas_g3 * -0.2)
        twi = twi + incnopric
        ' The ratios are percentages, so each grade's share is split by service mode and divided
        ' by 100; for example, 40 × 60 / 100 = 24 for attended grade 1.
        Dim Gas_g1_attd = (prod_gas_g1 * mkt_servattd_r) / 100
        Dim Gas_g2_attd = (prod_gas_g2 * mkt_servattd_r) / 100
        Dim Gas_g3_attd = (prod_gas_g3 * mkt_servattd_r) / 100
        Dim Gas_g1_self = (prod_gas_g1 * mkt_servslf_r) / 100
        Dim Gas_g2_self = (prod_gas_g2 * mkt_servslf_r) / 100
        Dim Gas_g3_self = (prod_gas_g3 * mkt_servslf_r) / 100
        Dim total_oct As Object
        'Oct 1
        total_oct = 0
        ' Each posted flag equal to exactly 1 adds 5% of that grade and mode share, so a share of
        ' 24 adds 24 / 100 × 5 = 1.2.
        If GAS_ATTD_OCT1_POSTED = 1 Then total_oct = total_oct + (Gas_g1_attd / 100) * 5
        If GAS_ATTD_OCT2_POSTED = 1 Then total_oct = total_oct + (Gas_g2_attd / 100) * 5
        If GAS_ATTD_OCT3_POSTED = 1 Then total_oct = total_oct + (Gas_g3_attd / 100) * 5
        If GAS_SELF_OCT1_POST = 1 Then total_oct = total_oct + (Gas_g1_self / 100) * 5
        If GAS_SELF_OCT2_POST = 1 Then total_oct = total_oct + (Gas_g2_self / 100) * 5
        If GAS_SELF_OCT3_POST = 1 Then total_oct = total_oct + (Gas_g3_self / 100) * 5
        twi = twi + total_oct
        Dim merch_attd_, merch_mon_fri, merch_sat As Object
        'merch_QSR
        merch_attd_ = 0
        Dim mon_fri As Object = HOURS_OPEN_MON_FRI
        Dim attd As Object = HOURS_ATTD_NOT_OFRD
        Dim merch_hours_ As Object
        ' Effective hours are opening hours minus the unattended hours weighted by the attended
        ' service share; for example, 16 − (8 × 50 × 0.01) = 12.
        merch_hours_ = mon_fri - ((attd * mkt_servattd_r) * 0.01)
        ' The curve is piecewise linear and continuous, with 3 hours at 18, 10 at 46, 13 at 70, 16
        ' at 89.5 and 18 at 98.5. Its slopes are 6, 4, 8, 6.5, 4.5 and then 2.5 with no cap, so 12
        ' hours gives 46 + 2 × 8 = 62.
        If merch_hours_ <= 3 Then
            merch_attd_ = merch_hours_ * 6
        ElseIf merch_hours_ > 3 And merch_hours_ <= 10 Then
            merch_attd_ = 18 + ((merch_hours_ - 3) * 4)
        ElseIf merch_hours_ > 10 And merch_hours_ <= 13 Then
            merch_attd_ = 46 + ((merch_hours_ - 10) * 8)
        ElseIf merch_hours_ > 13 And merch_hours_ <= 16 Then
            merch_attd_ = 70 + ((merch_hours_ - 13) * 6.5)
        ElseIf merch_hours_ > 16 And merch_hours_ <= 18 Then
            merch_attd_ = 89.5 + ((merch_hours_ - 16) * 4.5)
        Else
            merch_attd_ = 98.5 + ((merch_hours_ - 18) * 2.5)
        End If

        'merch_mon_fri
        merch_mon_fri = 0
        ' The second pass feeds Saturday hours through the same curve and stores the result in
        ' merch_mon_fri.
        mon_fri = HOURS_OPEN_SAT
        attd = HOURS_ATTD_NOT_OFRD
        merch_hours_ = mon_fri - ((attd * mkt_servattd_r) * 0.01)
        If merch_hours_ <= 3 Then
            merch_mon_fri = merch_hours_ * 6
        ElseIf merch_hours_ > 3 And merch_hours_ <= 10 Then
            merch_mon_fri = 18 + ((merch_hours_ - 3) * 4)
        ElseIf merch_hours_ > 10 And merch_hours_ <= 13 Then
            merch_mon_fri = 46 + ((merch_hours_ - 10) * 8)
        ElseIf merch_hours_ > 13 And merch_hours_ <= 16 Then
            merch_mon_fri = 70 + ((merch_hours_ - 13) * 6.5)
        ElseIf merch_hours_ > 16 And merch_hours_ <= 18 Then
            merch_mon_fri = 89.5 + ((merch_hours_ - 16) * 4.5)
        Else
            merch_mon_fri = 98.5 + ((merch_hours_ - 18) * 2.5)
        End If
        'merch_sat
        merch_sat = 0
        ' The third pass feeds Sunday hours through the curve into merch_sat, with the same
        ' unattended-hours deduction as the other two passes.
        mon_fri = HOURS_OPEN_SUN
        attd = HOURS_ATTD_NOT_OFRD
        merch_hours_ = mon_fri - ((attd * mkt_servattd_r) * 0.01)
        If merch_hours_ <= 3 Then
            merch_sat = merch_hours_ * 6
        ElseIf merch_hours_ > 3 And merch_hours_ <= 10 Then
            merch_sat = 18 + ((merch_hours_ - 3) * 4)
        ElseIf merch_hours_ > 10 And merch_hours_ <= 13 Then
            merch_sat = 46 + ((merch_hours_ - 10) * 8)
        ElseIf merch_hours_ > 13 And merch_hours_ <= 16 Then
            merch_sat = 70 + ((merch_hours_ - 13) * 6.5)
        ElseIf merch_hours_ > 16 And merch_hours_ <= 18 Then
            merch_sat = 89.5 + ((merch_hours_ - 16) * 4.5)
        Else
            merch_sat = 98.5 + ((merch_hours_ - 18) * 2.5)
        End If
        ' The three day scores are weighted 0.69, 0.16 and 0.15, which sum to 1, and then scaled
        ' by 0.65, so three equal scores of 62 add 40.3.
        twi = twi + (0.65 * ((0.69 * merch_attd_) + (0.16 * merch_mon_fri) + (0.15 * merch_sat)))
        'additional points for 24 hours stations

        If HOURS_OPEN_MON_FRI = 24 Then twi = twi + 3
        If HOURS_OPEN_SAT = 24 Then twi = twi + 1
        If HOURS_OPEN_SUN = 24 Then twi = twi + 1

        Dim cig_twi As Object = 0
        ' Before version 18, gondola sizes 1 to 3 add 2, 4 or 6 points, and any other size adds
        ' nothing.
        If Version1 < 18 Then
            Select Case CST_GONDOLAS_SIZE
                Case 1 : cig_twi = cig_twi + 2
                Case 2 : cig_twi = cig_twi + 4
                Case 3 : cig_twi = cig_twi + 6
                Case Else : cig_twi = cig_twi
            End Select
        End If


        'CIGARETES Sales TWI Score 
        If Version1 < 18 Then
            If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 10
            If CST_HOT_DRINKS = 1 Then cig_twi = cig_twi + 5
        ElseIf Version1 >= 18 Then
            If CST_BAKERY = 1 Then cig_twi = cig_twi + 10
            If CST_BURGERS = 1 Then cig_twi = cig_twi + 6
            If CST_HOT_DOGS = 1 Then cig_twi = cig_twi + 4
            If CST_PIZZA = 1 Then cig_twi = cig_twi + 6
            If CST_LOCAL_FOOD = 1 Then cig_twi = cig_twi + 6
            If CST_SANDWICH = 1 Then cig_twi = cig_twi + 6
            If CST_FRIED_CHICKEN = 1 Then cig_twi = cig_twi + 6
            If CST_OTHER = 1 Then cig_twi = cig_twi + 2
            If CST_OTHER_NON_FOOD = 1 Then cig_twi = cig_twi + 2
            If CST_UTILITY_PAYMENT = 1 Then cig_twi = cig_twi + 2
            If CST_FF_PREPARED_ONSITE = 1 Then cig_twi = cig_twi + 15
            If CST_LOTO = 1 Then cig_twi = cig_twi + 3
            ' The country name is upper-cased before comparison, so matching ignores case; an
            ' unlisted country gets the same weights as Nicaragua.
            If Country_name.ToUpper = "NICARAGUA" Then
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 24
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 5
                If CST_BEER = 1 Then cig_twi = cig_twi + 32
            ElseIf Country_name.ToUpper = "PANAMA" Then
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 16
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 10
                If CST_BEER = 1 Then cig_twi = cig_twi + 40
            ElseIf Country_name.ToUpper = "HONDURAS" Then
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 16
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 10
                If CST_BEER = 1 Then cig_twi = cig_twi + 40
            ElseIf Country_name.ToUpper = "GUATEMALA" Then
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 16
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 10
                If CST_BEER = 1 Then cig_twi = cig_twi + 40
            ElseIf Country_name.ToUpper = "PUERTO RICO" Then
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 60
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 10
                If CST_BEER = 1 Then cig_twi = cig_twi + 40
            Else
                If CST_CIGARRETES = 1 Then cig_twi = cig_twi + 24
                If CST_WINE_LIQUOR = 1 Then cig_twi = cig_twi + 5
                If CST_BEER = 1 Then cig_twi = cig_twi + 32
            End If
        End If
        If Version1 < 18 Then
        ElseIf Version1 >= 18 Then
            ' From version 18 the raw store total is scaled by 0.3; for example, a Panama store
            ' with bakery, cigarettes and beer has 10 + 16 + 40 = 66, which becomes 19.8.
            cig_twi = cig_twi * 0.3
        End If
        ' The cap of 30 applies to every version, after the version 18 scaling.
        If cig_twi > 30 Then cig_twi = 30
        twi = twi + cig_twi
        '**********QSR
        Dim igoqsr As Object = 0
        Dim cuantoqsr As Object

        cuantoqsr = QSR_PIZZA
        If cuantoqsr = 1 Then igoqsr = igoqsr + 3
        cuantoqsr = QSR_HAMBURGER
        If cuantoqsr = 1 Then igoqsr = igoqsr + 3
        cuantoqsr = QSR_EMPANADAS
        If cuantoqsr = 1 Then igoqsr = igoqsr + 1
        cuantoqsr = QSR_CHICKEN
        If cuantoqsr = 1 Then igoqsr = igoqsr + 2
        cuantoqsr = QSR_DONUTS
        If cuantoqsr = 1 Then igoqsr = igoqsr + 1
        cuantoqsr = QSR_SANDWICH
        If cuantoqsr = 1 Then igoqsr = igoqsr + 3
        cuantoqsr = QSR_OTHER
        If cuantoqsr = 1 Then igoqsr = igoqsr + 1
        'lich
        Dim lich As Object
        lich = 0
        ' lich counts the quick-service chains present: 0 when both chain fields are DBNull, 2
        ' when neither is, and 1 otherwise.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            lich = 0
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            lich = 2
        Else
            lich = 1
        End If

        'merch_QSR_indep
        If lich = 1 And igoqsr > 4 Then
            ' The category points are replaced rather than added to: 3 with one chain and more
            ' than 4 points, 4 with two chains and more than 6 points, otherwise 0. With no chain,
            ' the categories never count.
            igoqsr = 3
        ElseIf lich = 2 And igoqsr > 6 Then
            igoqsr = 4
        Else
            igoqsr = 0
        End If
        'merch_ile_qsr
        If QSR_BREAKFAST_SERVED = 1 Then igoqsr = igoqsr + 2
        If QSR_DINNER_SERVED = 1 Then igoqsr = igoqsr + 2
        If QSR_LUNCH_SERVED = 1 Then igoqsr = igoqsr + 3
        'PUNTAJE MAXIMO 4
        Dim puntajequse As Object

        puntajequse = 0
        'Puntaje Techo 4
        If NZ(MKT_QSR_SALES_AVG, 0) > 0 Then puntajequse = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        ' Sales ratio points are 2 × site sales over the market average and are capped at 4; for
        ' example, twice the average gives 4 and half gives 1.
        If puntajequse > 4 Then puntajequse = 4
        'PUNTAJE MAXIMO 4
        igoqsr = igoqsr + puntajequse

        'merch_iad_qsr
        'twi_QSR_full
        twi = twi + igoqsr

        'CAR WASH Points


        Dim can As Double

        'merch_carwash
        If WSH_VOL > 0 Then
            ' Points are 4 × the site-to-market volume ratio, capped at 12 (three times the
            ' average). They stay at the Double default of 0 when the market average is 0 and are
            ' skipped entirely when the site has no wash volume.
            If MKT_WSH_VOL_AVG <> 0 Then can = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            If can > 12 Then can = 12
            twi = twi + can
        End If
        'twi_carwash

        Dim mer_vend As Object = 0
        'NO ROBAR***********************Campos por Definir

        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then mer_vend = mer_vend + 2 'twi_vend
        ' The card bank flag adds 10 points, and market country code 7 adds a further 2 through
        ' the line above.
        If CREDIT_CARD_BANK = 1 Then mer_vend = mer_vend + 10 'eur_buy_chk
        twi = twi + mer_vend 'twi_vend

        Dim can_o As Object
        can_o = 0
        ' Oil change points use the same 4 × ratio with a cap of 12; a volume 1.5 times the market
        ' average adds 6.
        If NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then can_o = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        If can_o > 12 Then can_o = 12
        twi = twi + can_o

        Dim RadioGsFL_points As Double
        RadioGsFL_points = 0
        Dim TempCredDays As Object
        ' Credit days above 45 are clamped so that longer terms earn no more.
        If GAS_CREDIT_DAYS > 45 Then
            TempCredDays = 45
        Else
            TempCredDays = GAS_CREDIT_DAYS
        End If
        Dim cred_day_gs As Object
        ' Each version range uses a power curve normalised at 20 days. From version 16, 20 days at
        ' 30% gives 1 × 1 × 15 = 15, and 45 days at 30% gives about 1.275 × 15 ≈ 19.1.
        If Version1 <= 10 Then
            cred_day_gs = ((TempCredDays / 20) ^ 0.3) * (15 * ((GAS_CREDIT_PCT / 30) ^ 0.55))
        Else
            Dim avgFUtilityDa As Double
            If Version1 < 16 Then
                ' Versions 11 to 15 measure the credited volume against the rounded average P1_VOL
                ' over OUTL rows with positive volume and scale the result by 17.
                avgFUtilityDa = DORVANEXRound(BD.QueryView("Select AVG(P1_VOL) From OUTL Where P1_VOL>0").Rows(0)(0), 0)
                cred_day_gs = (((TempCredDays / 20) ^ 0.3) * ((DORVANEXRound(((GAS_CREDIT_PCT / 100) * P1_VOL), 0) / avgFUtilityDa) ^ 0.55)) * 17
            ElseIf Version1 >= 16 Then
                Dim net1 As Double = (TempCredDays / 20) ^ 0.3
                Dim net2 As Double = (GAS_CREDIT_PCT / 30) ^ 0.55
                cred_day_gs = net1 * net2 * 15
                If cred_day_gs < 0 Then _
                    cred_day_gs = 0
            End If
        End If
        twi = twi + cred_day_gs
        ' A restaurant adds 6 points when the interstate convenience rating is positive and 3
        ' points otherwise.
        If SERV_RESTAURANT = 1 Then
            If NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
                twi = twi + 6
            Else
                twi = twi + 3
            End If
        End If
        ' For a kiosk, country code 9 adds 3, store type 0 adds 4, store type 2 adds 3, and types
        ' 1 and 3 add nothing.
        If SERV_KIOSK = 1 Then
            If MKT_CNTRY_CODE = 9 Then twi = twi + 3
            If CST_STORE_TYPE = 0 Then twi = twi + 4
            If CST_STORE_TYPE = 1 Then twi = twi + 0
            If CST_STORE_TYPE = 2 Then twi = twi + 3
            If CST_STORE_TYPE = 3 Then twi = twi + 0
        End If
        If SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
            twi = twi + 2
        ElseIf SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) = 0 Then
            twi = twi + 1
        Else
            twi = twi
        End If
        If SERV_TIRE_REPAIR = 1 Then twi = twi + 2
        If SERV_TBA = 1 Then twi = twi + 1
        If SERV_ATM = 1 Then twi = twi + 3
        If SERV_CHECK_CASHING = 1 Then twi = twi + 1
        ' The multipliers come last so that they scale every point added above, and they compound;
        ' for example, pre-pay only, exact change and payment location 2 give 0.86 × 0.97 × 0.96 ≈
        ' 0.80.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then twi = twi * 0.86
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then twi = twi * 0.97
        If PMT_EXACT_CHG_AFT_HRS = 1 Then twi = twi * 0.97
        If PAYMENT_LOCATION = 2 Then twi = twi * 0.96
        Dim mer_cardd As Object
        mer_cardd = 1
        ' A 10% boost applies only at payment location 1 with a card acceptor; otherwise mer_cardd
        ' stays 1 and the total is unchanged.
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then mer_cardd = mer_cardd * 1.1
        End If
        twi = twi * mer_cardd
        Return twi
    End Function

#End Region

End Module
