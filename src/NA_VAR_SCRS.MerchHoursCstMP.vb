Imports GMap.NET.WindowsForms
Imports Microsoft.VisualBasic.Logging
Imports MySql.Data.MySqlClient
Imports Syncfusion.Diagnostics
Imports Syncfusion.Windows.Forms.Tools

Partial Public Module NA_VAR_SCRS

#Region "MERCH"
#Region "HOURS"
    ''' <summary>
    ''' DORVANEX Pts for SAT HRS
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_SatHrsPts() As Double
        ' The curve joins at each breakpoint: 3 → 18, 10 → 46, 13 → 70, 16 → 89.5, 18 → 98.5 and
        ' 24 → 113.5. For example, 12 hours gives 46 + 2 × 8 = 62, and zero hours gives 0.
        If Merch_SatHrs() <= 3 Then Merch_SatHrsPts = Merch_SatHrs() * (6)
        ' And does not short-circuit, so every test calls Merch_SatHrs again. The ranges don't
        ' overlap, so exactly one branch sets the result.
        If Merch_SatHrs() > 3 And Merch_SatHrs() <= 10 Then Merch_SatHrsPts = 18 + ((Merch_SatHrs() - 3) * 4)
        If Merch_SatHrs() > 10 And Merch_SatHrs() <= 13 Then Merch_SatHrsPts = 46 + ((Merch_SatHrs() - 10) * (8))
        If Merch_SatHrs() > 13 And Merch_SatHrs() <= 16 Then Merch_SatHrsPts = 70 + ((Merch_SatHrs() - 13) * 6.5)
        If Merch_SatHrs() > 16 And Merch_SatHrs() <= 18 Then Merch_SatHrsPts = 89.5 + ((Merch_SatHrs() - 16) * 4.5)
        If Merch_SatHrs() > 18 Then Merch_SatHrsPts = 98.5 + ((Merch_SatHrs() - 18) * 2.5)
    End Function
    ''' <summary>
    ''' DORVANEX Pts for SUN HRS
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_SunHrsPts() As Double
        If Merch_SunHrs() <= 3 Then Merch_SunHrsPts = Merch_SunHrs() * (6)
        If Merch_SunHrs() > 3 And Merch_SunHrs() <= 10 Then Merch_SunHrsPts = 18 + ((Merch_SunHrs() - 3) * 4)
        If Merch_SunHrs() > 10 And Merch_SunHrs() <= 13 Then Merch_SunHrsPts = 46 + ((Merch_SunHrs() - 10) * (8))
        If Merch_SunHrs() > 13 And Merch_SunHrs() <= 16 Then Merch_SunHrsPts = 70 + ((Merch_SunHrs() - 13) * 6.5)
        If Merch_SunHrs() > 16 And Merch_SunHrs() <= 18 Then Merch_SunHrsPts = 89.5 + ((Merch_SunHrs() - 16) * 4.5)
        If Merch_SunHrs() > 18 And Merch_SunHrs() Then Merch_SunHrsPts = 98.5 + ((Merch_SunHrs() - 18) * 2.5)
    End Function
    ''' <summary>
    ''' DORVANEX Pts for replicating hours by cons service type (purchase is standard)
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_HrsBySrvcType() As Double
        If Service_type() <> 4 Then
            ' The day weights 0.625, 0.2 and 0.175 add to 1, so this is 0.7 times a weighted
            ' average of the daily points.
            Merch_HrsBySrvcType = 0.7 * (0.625 * Merch_MonFriHrsPts() + 0.2 * Merch_SatHrsPts() + 0.175 * Merch_SunHrsPts())
        Else
            ' 79.45 is 0.7 × 113.5, which is what the Saturday and Sunday curve gives for 24
            ' hours. So service type 4 scores as if open around the clock every day, without
            ' reading its hours.
            Merch_HrsBySrvcType = 79.45
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Merch hours for Monday to Friday, capped at 24 and adjusted for positions and after hours
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_MonFriHrs() As Double
        Dim localHrs As Double = CDbl(MON_FRI_HRS)
        If localHrs > 24 Then localHrs = 24
        Dim sfPositions As Double
        Dim atPositions As Double = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        sfPositions = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        Dim amPositions As Double = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        ' A station with AM positions but no AT or SF positions is treated as open 24 hours,
        ' whatever MON_FRI_HRS says. This runs after the cap and before the after-hours step,
        ' which then adds nothing.
        If atPositions = 0 And sfPositions = 0 And amPositions > 0 Then localHrs = 24
        ' After-hours adds half of the remaining gap to 24, e.g. 16 hours becomes 20. The cap
        ' above keeps the gap non-negative, so this step never lowers the hours.
        If AM_AFT_HRS_ANS = 1 Then localHrs += (24 - localHrs) * 0.5
        Merch_MonFriHrs = localHrs
    End Function
    ''' <summary>
    ''' DORVANEX Merch hours for Saturday, capped at 24 and adjusted for positions and after hours
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_SatHrs() As Double
        Dim localHrs As Double = CDbl(SAT_HRS)
        If localHrs > 24 Then localHrs = 24
        Dim sfPositions As Double
        Dim atPositions As Double = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        sfPositions = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        Dim amPositions As Double = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        If atPositions = 0 And sfPositions = 0 And amPositions > 0 Then localHrs = 24
        If AM_AFT_HRS_ANS = 1 Then localHrs += (24 - localHrs) * 0.5
        Merch_SatHrs = localHrs
    End Function
    ''' <summary>
    ''' DORVANEX Merch hours for Sunday, capped at 24 and adjusted for positions and after hours
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_SunHrs() As Double
        Dim localHrs As Double = CDbl(SUN_HRS)
        If localHrs > 24 Then localHrs = 24
        Dim sfPositions As Double
        Dim atPositions As Double = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        sfPositions = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        Dim amPositions As Double = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        If atPositions = 0 And sfPositions = 0 And amPositions > 0 Then localHrs = 24
        If AM_AFT_HRS_ANS = 1 Then localHrs += (24 - localHrs) * 0.5
        Merch_SunHrs = localHrs
    End Function
    ''' <summary>
    ''' DORVANEX Merch Adjustment for 24 Hours non-resale
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_29_Hours() As Double
        ' An exact 24 comes only from an input of 24 or more or from the AM-only override. The
        ' after-hours step halves the gap rather than closing it, so it does not earn the +10 by
        ' itself.
        If Merch_MonFriHrs() = 24 And Merch_SatHrs() = 24 And Merch_SunHrs() = 24 Then
            Merch_29_Hours = Merch_HrsBySrvcType() + 10
        Else
            Merch_29_Hours = Merch_HrsBySrvcType()
        End If
    End Function
#End Region

#Region "32. WASH"
    ''' <summary>
    ''' DORVANEX score for differential between market and actual wash price WITH Fill
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_WashWithFillPts() As Double
        ' Both prices must be positive; otherwise the score is 0, which also avoids dividing by
        ' zero.
        If (MKT_Wash_Base_Price_With_Fill > 0) And (WSH_WF_PRC_AMT > 0) Then
            ' This is the relative discount times 4. Market 10 and actual 8 give 4 × 0.2 = 0.8,
            ' and a price above market gives a negative score.
            Merch_WashWithFillPts = (4 * ((MKT_Wash_Base_Price_With_Fill - WSH_WF_PRC_AMT) / MKT_Wash_Base_Price_With_Fill))
        Else
            Merch_WashWithFillPts = 0
        End If
        If Merch_WashWithFillPts > 4 Then Merch_WashWithFillPts = 4
        ' With both prices positive the ratio stays below 1, so only this lower clamp can apply.
        ' It applies when the price is more than twice the market price: market 10 and actual 25
        ' give -6, which is clamped to -4.
        If Merch_WashWithFillPts < -4 Then Merch_WashWithFillPts = -4
    End Function
    ''' <summary>
    ''' DORVANEX score for differential between market and actual wash price WITHOUT Fill
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_Wash_WOutFillPts() As Double
        If (MKT_Wash_Base_Price_Without_Fill > 0) And (WSH_WOF_PRC_AMT > 0) Then
            ' Same rule as the with-fill score but on a scale of 3. Market 10 and actual 8 give
            ' 0.6, and the result is clamped to ±3.
            Merch_Wash_WOutFillPts = (3 * ((MKT_Wash_Base_Price_Without_Fill - WSH_WOF_PRC_AMT) / MKT_Wash_Base_Price_Without_Fill))
        Else
            Merch_Wash_WOutFillPts = 0
        End If
        If Merch_Wash_WOutFillPts > 3 Then Merch_Wash_WOutFillPts = 3
        If Merch_Wash_WOutFillPts < -3 Then Merch_Wash_WOutFillPts = -3
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for both With and Without Wash Fill
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_32_Wash() As Double
        ' The combined score lies between -7 and 7.
        Merch_32_Wash = Merch_WashWithFillPts() + Merch_Wash_WOutFillPts()
    End Function
#End Region

#Region "CONVENIENCE" '40 SECTION
    ''' <summary>
    ''' DORVANEX Adjustment for Cigarette Pricing Structure.
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_Cst_CigPrice() As Double
        ' Codes outside 1 to 5 fall through and return the Double default of 0.
        If CST_CIG_PRICE_MP_RATE = 1 Then Merch_Cst_CigPrice = 1
        If CST_CIG_PRICE_MP_RATE = 2 Then Merch_Cst_CigPrice = 1
        If CST_CIG_PRICE_MP_RATE = 3 Then Merch_Cst_CigPrice = 2
        If CST_CIG_PRICE_MP_RATE = 4 Then Merch_Cst_CigPrice = 2
        If CST_CIG_PRICE_MP_RATE = 5 Then Merch_Cst_CigPrice = 3
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for an upgraded coffee setup
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_coffee() As Double
        ' Codes outside 1 to 4 return the default 0.
        If CST_COFFEE_DISP_LK = 1 Then Merch_cst_coffee = 1
        If CST_COFFEE_DISP_LK = 2 Then Merch_cst_coffee = 1
        If CST_COFFEE_DISP_LK = 3 Then Merch_cst_coffee = 2
        If CST_COFFEE_DISP_LK = 4 Then Merch_cst_coffee = 2
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for inside promotions (e.g. Best in Fuel, food delivery)
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_InsidePromo() As Double
        ' Code 1 scores the same 0 as an unknown code.
        If CST_INSIDE_PROMO_RATE = 1 Then Merch_cst_InsidePromo = 0
        If CST_INSIDE_PROMO_RATE = 2 Then Merch_cst_InsidePromo = 1
        If CST_INSIDE_PROMO_RATE = 3 Then Merch_cst_InsidePromo = 1
        If CST_INSIDE_PROMO_RATE = 4 Then Merch_cst_InsidePromo = 2
        If CST_INSIDE_PROMO_RATE = 5 Then Merch_cst_InsidePromo = 2
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for Payloc Type location
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_PayLoc() As Double
        ' An unmatched PAYLOC_LK returns the Double default of 0, which zeroes any product it is
        ' used in. Codes 1 and 3 weigh differently here (1 and 0.8) than in Cst_MP_24_PaylocMult
        ' (0.8 and 0.7).
        If PAYLOC_LK = 1 Then Merch_PayLoc = 1
        If PAYLOC_LK = 2 Then Merch_PayLoc = 0.96
        If PAYLOC_LK = 3 Then Merch_PayLoc = 0.8
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for Cappuccino Availability
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_Cappuccino() As Double
        If CST_CAPPUCCINO_ANS = 1 Then Merch_cst_Cappuccino = 1
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for pricing points for AT
    ''' </summary>
    ''' <returns></returns>
    Public Function Ropatd_ATGradesOffr() As Double
        ' When P1_OFFR_ANS is 0, all three base market prices are summed regardless of station
        ' prices. Otherwise each grade adds its market percentage only if the station's price for
        ' that grade is positive.
        Ropatd_ATGradesOffr = 0
        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_Base_AT_Oct1_Prc_AMT
        ElseIf GAS_AT_OCT1_PRC_AMT > 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT1_Pct
        End If
        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_Base_AT_Oct2_Prc_AMT
        ElseIf GAS_AT_OCT2_PRC_AMT > 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT2_Pct
        End If
        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_Base_AT_Oct3_Prc_AMT
        ElseIf GAS_AT_OCT3_PRC_AMT > 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT3_Pct
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for Hot Cocoa Availability
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_HotCocoa() As Double
        If CST_HOT_COCOA_ANS = 1 Then Merch_cst_HotCocoa = 1
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for Self Service cigarette availability
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_SSCigs() As Double
        If CST_CIG_SELF_SERV_ANS = 1 Then Merch_cst_SSCigs = 1
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for In-Store newspaper distribution point
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_cst_NewsOffer() As Double
        If CST_NEWS_IN_STORE_ANS = 1 Then Merch_cst_NewsOffer = 1
    End Function
    ''' <summary>
    ''' DORVANEX adjustment for availability of cold beer in convenience store
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_Cst_ColdBeer() As Double
        ' Cold beer is worth 3 here, against 22 in Cst_MP_19_Beer, and having no beer carries no
        ' penalty in this set.
        If CST_COLD_BEER_ANS = 1 Then Merch_Cst_ColdBeer = 3
    End Function
    ''' <summary>
    ''' DORVANEX Adjustments for In-Store offerings
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_41_CstProdPts() As Double
        ' This sums the Merch_cst_* set, which scores on smaller scales than the Cst_MP_*
        ' functions built from the same inputs.
        Merch_41_CstProdPts = Merch_Cst_CigPrice() + Merch_cst_coffee() + Merch_cst_InsidePromo() +
            Merch_cst_Cappuccino() + Merch_cst_HotCocoa() + Merch_cst_SSCigs() + Merch_cst_NewsOffer() +
            Merch_Cst_ColdBeer()
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment to account for Interstate Convenience
    ''' </summary>
    ''' <returns></returns>
    Public Function Merch_43_IntConvRate() As Double
        ' This is the same mapping as Cst_MP_22_IntConv; unmatched codes return the default 0.
        If INTERSTATE_CONV_RATE = 1 Then Merch_43_IntConvRate = 2
        If INTERSTATE_CONV_RATE = 2 Then Merch_43_IntConvRate = 3
        If INTERSTATE_CONV_RATE = 3 Then Merch_43_IntConvRate = 3
        If INTERSTATE_CONV_RATE = 4 Then Merch_43_IntConvRate = 4
        If INTERSTATE_CONV_RATE = 5 Then Merch_43_IntConvRate = 5
    End Function
#End Region
#End Region

#Region "MP_CSTORE_SCORE"
    ''' <summary>
    ''' DORVANEX adjustment for weekday hours measured in 3rd hour, 10th hour, 13th hour, 16th hour, and 18th hour
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_MonFriHrsPts() As Double
        ' CShort rounds to the nearest whole number with halves going to even (12.5 → 12, 13.5 →
        ' 14), so fractional hours score as whole hours. A value outside Short range throws
        ' OverflowException. These use the raw hours, without the position and after-hours
        ' adjustments made in Merch_MonFriHrs.
        Dim localMon_Fri_Hrs As Short = CShort(MON_FRI_HRS)
        If localMon_Fri_Hrs > 24 Then localMon_Fri_Hrs = 24
        If localMon_Fri_Hrs <= 3 Then Cst_MP_MonFriHrsPts = localMon_Fri_Hrs * (6)
        If localMon_Fri_Hrs > 3 And localMon_Fri_Hrs <= 10 Then Cst_MP_MonFriHrsPts = 18 + ((localMon_Fri_Hrs - 3) * 4)
        If localMon_Fri_Hrs > 10 And localMon_Fri_Hrs <= 13 Then Cst_MP_MonFriHrsPts = 46 + ((localMon_Fri_Hrs - 10) * (8))
        If localMon_Fri_Hrs > 13 And localMon_Fri_Hrs <= 16 Then Cst_MP_MonFriHrsPts = 70 + ((localMon_Fri_Hrs - 13) * 6.5)
        If localMon_Fri_Hrs > 16 And localMon_Fri_Hrs <= 18 Then Cst_MP_MonFriHrsPts = 89.5 + ((localMon_Fri_Hrs - 16) * 4.5)
        If localMon_Fri_Hrs > 18 Then Cst_MP_MonFriHrsPts = 98.5 + ((localMon_Fri_Hrs - 18) * 2.5)

    End Function
    ''' <summary>
    ''' DORVANEX adjustment for hours of Saturday store operation measured in 3rd hour, 10th hour, 13th hour, 16th hour, and 18th hour
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_SatHrsPts() As Double
        ' Same rounding and raw-hours rule as Cst_MP_MonFriHrsPts.
        Dim localSat_Hrs As Short = CShort(SAT_HRS)
        If localSat_Hrs > 24 Then localSat_Hrs = 24
        If localSat_Hrs <= 3 Then Cst_MP_SatHrsPts = localSat_Hrs * (6)
        If localSat_Hrs > 3 And localSat_Hrs <= 10 Then Cst_MP_SatHrsPts = 18 + ((localSat_Hrs - 3) * 4)
        If localSat_Hrs > 10 And localSat_Hrs <= 13 Then Cst_MP_SatHrsPts = 46 + ((localSat_Hrs - 10) * (8))
        If localSat_Hrs > 13 And localSat_Hrs <= 16 Then Cst_MP_SatHrsPts = 70 + ((localSat_Hrs - 13) * 6.5)
        If localSat_Hrs > 16 And localSat_Hrs <= 18 Then Cst_MP_SatHrsPts = 89.5 + ((localSat_Hrs - 16) * 4.5)
        If localSat_Hrs > 18 Then Cst_MP_SatHrsPts = 98.5 + ((localSat_Hrs - 18) * 2.5)
    End Function
    ''' <summary>
    ''' DORVANEX adjustment for hours of Sunday store operation measured in 3rd hour, 10th hour, 13th hour, 16th hour, and 18th hour
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_SunHrsPts() As Double
        ' Same rounding and raw-hours rule as Cst_MP_MonFriHrsPts.
        Dim localSun_Hrs As Short = CShort(SUN_HRS)
        If localSun_Hrs > 24 Then localSun_Hrs = 24
        If localSun_Hrs <= 3 Then Cst_MP_SunHrsPts = localSun_Hrs * (6)
        If localSun_Hrs > 3 And localSun_Hrs <= 10 Then Cst_MP_SunHrsPts = 18 + ((localSun_Hrs - 3) * 4)
        If localSun_Hrs > 10 And localSun_Hrs <= 13 Then Cst_MP_SunHrsPts = 46 + ((localSun_Hrs - 10) * (8))
        If localSun_Hrs > 13 And localSun_Hrs <= 16 Then Cst_MP_SunHrsPts = 70 + ((localSun_Hrs - 13) * 6.5)
        If localSun_Hrs > 16 And localSun_Hrs <= 18 Then Cst_MP_SunHrsPts = 89.5 + ((localSun_Hrs - 16) * 4.5)
        If localSun_Hrs > 18 And localSun_Hrs Then Cst_MP_SunHrsPts = 98.5 + ((localSun_Hrs - 18) * 2.5)
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for c-store hours of operation
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_01_HrsCalc() As Double
        ' The weights add to 1, so 24 hours every day gives the maximum of 0.4 × 113.5 = 45.4.
        Cst_MP_01_HrsCalc = 0.4 * (0.69 * Cst_MP_MonFriHrsPts() + 0.16 * Cst_MP_SatHrsPts() +
            0.15 * Cst_MP_SunHrsPts())
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for hours of operation on Monday to Friday
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_02_MonFriAdjust() As Double
        ' This compares the raw field, not the capped value, so only exactly 24 earns the bonus. A
        ' value above 24 scores full hour points but no bonus.
        If MON_FRI_HRS = 24 Then
            Cst_MP_02_MonFriAdjust = 3
        Else
            Cst_MP_02_MonFriAdjust = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for hours of operation on Saturday
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_03_SatAdjust() As Double
        If SAT_HRS = 24 Then
            Cst_MP_03_SatAdjust = 1
        Else
            Cst_MP_03_SatAdjust = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustments for hours of operation on Sunday
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_04_SunAdjust() As Double
        If SUN_HRS = 24 Then
            Cst_MP_04_SunAdjust = 1
        Else
            Cst_MP_04_SunAdjust = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjusted sum of hourly operational allowances for merchandising
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_05_HrsPts() As Double
        Cst_MP_05_HrsPts = Cst_MP_01_HrsCalc() + Cst_MP_02_MonFriAdjust() +
            Cst_MP_03_SatAdjust() + Cst_MP_04_SunAdjust()
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for sale of lottery tickets
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_06_Lottery() As Double
        If LOTTO_TICKET_ANS = 1 Then
            Cst_MP_06_Lottery = 10
        Else
            Cst_MP_06_Lottery = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for sale of postal services
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_07_Postal() As Double
        Cst_MP_07_Postal = If(POSTAL_SERV_ANS = 1, 4, 0)
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for availability of check cashing option
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_08_CheckCash() As Double
        If CHECK_CASH_ANS = 1 Then
            Cst_MP_08_CheckCash = 5
        Else
            Cst_MP_08_CheckCash = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for availability of Money Order services
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_09_MoneyOrders() As Double
        If MONEY_ORDER_ANS = 1 Then
            Cst_MP_09_MoneyOrders = 5
        Else
            Cst_MP_09_MoneyOrders = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for availability of ATM machine
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_10_ATM() As Double
        If ATM_ANS = 1 Then
            Cst_MP_10_ATM = 8
        Else
            Cst_MP_10_ATM = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Sum of bonus points for different types of service offerings
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_11_ServicesPts() As Double
        Cst_MP_11_ServicesPts = Cst_MP_06_Lottery() + Cst_MP_07_Postal() + Cst_MP_08_CheckCash() +
            Cst_MP_09_MoneyOrders() + Cst_MP_10_ATM()
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for availability of bank card acceptance
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_12_BankCards() As Double
        If BANK_CARD_ACCPT_ANS = 1 Then
            Cst_MP_12_BankCards = 3
        Else
            Cst_MP_12_BankCards = 0
        End If
    End Function

    ''' <summary>
    ''' DORVANEX Adjustment for cigarette pricing based on relative gas USRs
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_13_CigPriceMPRate() As Double
        ' Points climb faster toward the top of the scale, in steps of 2, 3, 3 and 7 from code 1
        ' to 5. Other codes score 0.
        If CST_CIG_PRICE_MP_RATE = 1 Then
            Cst_MP_13_CigPriceMPRate = 2
        ElseIf CST_CIG_PRICE_MP_RATE = 2 Then
            Cst_MP_13_CigPriceMPRate = 4
        ElseIf CST_CIG_PRICE_MP_RATE = 3 Then
            Cst_MP_13_CigPriceMPRate = 7
        ElseIf CST_CIG_PRICE_MP_RATE = 4 Then
            Cst_MP_13_CigPriceMPRate = 10
        ElseIf CST_CIG_PRICE_MP_RATE = 5 Then
            Cst_MP_13_CigPriceMPRate = 17
        Else
            Cst_MP_13_CigPriceMPRate = 0
        End If
    End Function


    ''' <summary>
    ''' DORVANEX Adjustment for availability of hot chocolate and cappuccino
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_16_CappuccinoCocoa() As Double
        ' Having both drinks scores 7, which is less than 5 + 4, so the second drink adds less
        ' than it would on its own.
        If CST_CAPPUCCINO_ANS = 1 And CST_HOT_COCOA_ANS <> 1 Then
            Cst_MP_16_CappuccinoCocoa = 5 'If only has cappuccino
        ElseIf CST_CAPPUCCINO_ANS <> 1 And CST_HOT_COCOA_ANS = 1 Then
            Cst_MP_16_CappuccinoCocoa = 4 'If only hot chocolate 
        ElseIf CST_CAPPUCCINO_ANS = 1 And CST_HOT_COCOA_ANS = 1 Then
            Cst_MP_16_CappuccinoCocoa = 7 'If both
        Else
            Cst_MP_16_CappuccinoCocoa = 0
        End If
    End Function

    ''' <summary>
    ''' DORVANEX Adjustment for the availability of newstand in the store
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_18_NewsInStore() As Double
        If CST_NEWS_IN_STORE_ANS = 1 Then
            Cst_MP_18_NewsInStore = 5
        Else
            Cst_MP_18_NewsInStore = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for the availability of cold beer in store
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_19_Beer() As Double
        ' No beer (0) costs 11 points and beer earns 22, a swing of 33. Any other code returns the
        ' default 0, which falls between the two.
        If CST_COLD_BEER_ANS = 0 Then
            Cst_MP_19_Beer = -11
        ElseIf CST_COLD_BEER_ANS = 1 Then
            Cst_MP_19_Beer = 22
        End If
    End Function

    ''' <summary>
    ''' DORVANEX Adjusted total of non-monetary points earned for in-store offerings and services
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_20_CstPoints() As Double
        Cst_MP_20_CstPoints = Cst_MP_13_CigPriceMPRate() + Cst_MP_14_Coffee() +
            Cst_MP_15_InsidePromo() + Cst_MP_16_CappuccinoCocoa() + Cst_MP_17_SelfCigs() +
            Cst_MP_18_NewsInStore() + Cst_MP_19_Beer()
    End Function

    ''' <summary>
    ''' DORVANEX Adjustment for the awareness that reaches the interstate
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_21_IntAware() As Double
        ' Codes 4 and 5 both give 4 here, while Cst_MP_22_IntConv gives 5 at code 5.
        If INTERSTATE_AWARE_RATE = 1 Then
            Cst_MP_21_IntAware = 2
        ElseIf INTERSTATE_AWARE_RATE = 2 Then
            Cst_MP_21_IntAware = 3
        ElseIf INTERSTATE_AWARE_RATE = 3 Then
            Cst_MP_21_IntAware = 3
        ElseIf INTERSTATE_AWARE_RATE = 4 Then
            Cst_MP_21_IntAware = 4
        ElseIf INTERSTATE_AWARE_RATE = 5 Then
            Cst_MP_21_IntAware = 4
        Else
            Cst_MP_21_IntAware = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for the convenience that reaches the interstate
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_22_IntConv() As Double
        If INTERSTATE_CONV_RATE = 1 Then
            Cst_MP_22_IntConv = 2
        ElseIf INTERSTATE_CONV_RATE = 2 Then
            Cst_MP_22_IntConv = 3
        ElseIf INTERSTATE_CONV_RATE = 3 Then
            Cst_MP_22_IntConv = 3
        ElseIf INTERSTATE_CONV_RATE = 4 Then
            Cst_MP_22_IntConv = 4
        ElseIf INTERSTATE_CONV_RATE = 5 Then
            Cst_MP_22_IntConv = 5
        Else
            Cst_MP_22_IntConv = 0
        End If
    End Function

    ''' <summary>
    ''' DORVANEX Sum of points accumulated from all sources (non-monetary)
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_23_SumPoints() As Double
        Dim cstMPSumPoints As Double = Cst_MP_05_HrsPts() + Cst_MP_11_ServicesPts() + Cst_MP_12_BankCards() +
            Cst_MP_20_CstPoints() + Cst_MP_21_IntAware() + Cst_MP_22_IntConv()
        ' The freestanding bonus scales the whole sum before the pay-location multiplier. For
        ' example, 100 points become 108, and then 86.4 at PAYLOC_LK 1.
        If LOCTYP_LK = 1 And CST_STORE_TYPE_LK = 3 Then 'Freestanding convenience
            cstMPSumPoints *= 1.08
        End If
        Cst_MP_23_SumPoints = cstMPSumPoints

    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for convenience location 
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_24_PaylocMult() As Double
        ' An unknown PAYLOC_LK gives 0, which makes Cst_MP_25_MerchScore 0.
        If PAYLOC_LK = 1 Then
            Cst_MP_24_PaylocMult = 0.8
        ElseIf PAYLOC_LK = 2 Then
            Cst_MP_24_PaylocMult = 1
        ElseIf PAYLOC_LK = 3 Then
            Cst_MP_24_PaylocMult = 0.7
        Else
            Cst_MP_24_PaylocMult = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjusted measure of non-monetary in-store services and awareness raising 
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_25_MerchScore() As Double
        Dim localMerchScore As Double = Cst_MP_23_SumPoints() * Cst_MP_24_PaylocMult
        Return localMerchScore
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for coffee setup
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_14_Coffee() As Double
        ' Codes 1 to 4 give 5, 9, 12 and 14 points; any other code gives 0.
        If CST_COFFEE_DISP_LK = 1 Then
            Cst_MP_14_Coffee = 5
        ElseIf CST_COFFEE_DISP_LK = 2 Then
            Cst_MP_14_Coffee = 9
        ElseIf CST_COFFEE_DISP_LK = 3 Then
            Cst_MP_14_Coffee = 12
        ElseIf CST_COFFEE_DISP_LK = 4 Then
            Cst_MP_14_Coffee = 14
        Else
            Cst_MP_14_Coffee = 0
        End If
    End Function
    ''' <summary>
    ''' DORVANEX Adjustment for in-store promotion setup
    ''' </summary>
    ''' <returns></returns>
    Public Function Cst_MP_15_InsidePromo() As Double
        ' Each code above 1 adds 2 points, up to 8 at code 5. Code 1 and unknown codes both give
        ' 0.
        If CST_INSIDE_PROMO_RATE = 1 Then
            Cst_MP_15_InsidePromo = 0
        ElseIf CST_INSIDE_PROMO_RATE = 2 Then
            Cst_MP_15_InsidePromo = 2
        ElseIf CST_INSIDE_PROMO_RATE = 3 Then
            Cst_MP_15_InsidePromo = 4
        ElseIf CST_INSIDE_PROMO_RATE = 4 Then
            Cst_MP_15_InsidePromo = 6
        ElseIf CST_INSIDE_PROMO_RATE = 5 Then
            Cst_MP_15_InsidePromo = 8
        Else
            Cst_MP_15_InsidePromo = 0
        End If
    End Function

#End Region

End Module
