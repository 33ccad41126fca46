' Scores a site from coded answers, market percentages and counts held in module-level variables.
' Lookup functions turn each code into a point value or a multiplier, and combining functions
' merge them: Merch_46_SumPoints, Merch_23_AddlServices and Merch_27_CreditCardPoints add points,
' while Merch_51_AdjustedPayLoc and Merch_55_CreditPoints multiply factors. Every function reads
' the shared variables when it is called, so they must be filled before any score is requested.
' Most lookups give 0 points, or a neutral multiplier of 1, for codes they do not handle. The
' traffic functions adjust each address's count, barrier code and speed ratio.
Partial Public Module NA_VAR_SCRS

    ''' <summary>
    ''' HYPTYP_CODE picks one of two scales, and the scale for a code of 0 is larger at each
    ''' VIS_RATE (rate 4 gives 14 rather than 5.6). A negative HYPTYP_CODE matches neither branch,
    ''' so the function returns the Double default of 0.
    ''' </summary>
    Public Function fac_33_Visib() As Double

        If HYPTYP_CODE = 0 Then
            If VIS_RATE = 1 Then
                fac_33_Visib = -5
            ElseIf VIS_RATE = 2 Then
                fac_33_Visib = 5
            ElseIf VIS_RATE = 3 Then
                fac_33_Visib = 10
            ElseIf VIS_RATE = 4 Then
                fac_33_Visib = 14
            ElseIf VIS_RATE = 5 Then
                fac_33_Visib = 17
            Else : fac_33_Visib = 0
            End If
        ElseIf HYPTYP_CODE > 0 Then
            If VIS_RATE = 1 Then
                fac_33_Visib = -2
            ElseIf VIS_RATE = 2 Then
                fac_33_Visib = 2
            ElseIf VIS_RATE = 3 Then
                fac_33_Visib = 4
            ElseIf VIS_RATE = 4 Then
                fac_33_Visib = 5.6
            ElseIf VIS_RATE = 5 Then
                fac_33_Visib = 6.8
            Else : fac_33_Visib = 0
            End If
        End If

    End Function

    ''' <summary>
    ''' Maps APP_RATE 1 to 5 onto -5, 6, 14, 26 and 30 points. Any other value scores 0.
    ''' </summary>
    Public Function fac_34_appear() As Double

        If APP_RATE = 1 Then
            fac_34_appear = -5
        ElseIf APP_RATE = 2 Then
            fac_34_appear = 6
        ElseIf APP_RATE = 3 Then
            fac_34_appear = 14
        ElseIf APP_RATE = 4 Then
            fac_34_appear = 26
        ElseIf APP_RATE = 5 Then
            fac_34_appear = 30
        Else : fac_34_appear = 0
        End If


    End Function


    ''' <summary>
    ''' Both inputs are percentages from 0 to 100, so each is scaled by 0.01 and the product is a
    ''' fraction. For example, 60 and 50 give 0.6 × 0.5 = 0.3. The sibling functions below follow
    ''' the same pattern.
    ''' </summary>
    Public Function Merch_Pct_AtOct2() As Double

        Merch_Pct_AtOct2 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01

    End Function

    Public Function Merch_Pct_AtOct1() As Double

        Merch_Pct_AtOct1 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01

    End Function

    Public Function Merch_Pct_AtOct3() As Double

        Merch_Pct_AtOct3 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01

    End Function

    Public Function Merch_Pct_SfOct1() As Double

        Merch_Pct_SfOct1 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01

    End Function
    Public Function Merch_Pct_SfOct2() As Double

        Merch_Pct_SfOct2 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01

    End Function
    Public Function Merch_Pct_SfOct3() As Double

        Merch_Pct_SfOct3 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01

    End Function

    Public Function Merch_Pct_AmOct2() As Double

        Merch_Pct_AmOct2 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01

    End Function

    Public Function Merch_Pct_AmOct3() As Double

        Merch_Pct_AmOct3 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01

    End Function


    ''' <summary>
    ''' Ratings 1 to 5 collapse to three point levels: 2, then 3 and 3, then 4 and 4. Unrated or
    ''' out-of-range codes score 0.
    ''' </summary>
    Public Function Merch_42_IntAwareRate() As Double

        If INTERSTATE_AWARE_RATE = 1 Then
            Merch_42_IntAwareRate = 2
        ElseIf INTERSTATE_AWARE_RATE = 2 Then
            Merch_42_IntAwareRate = 3
        ElseIf INTERSTATE_AWARE_RATE = 3 Then
            Merch_42_IntAwareRate = 3
        ElseIf INTERSTATE_AWARE_RATE = 4 Then
            Merch_42_IntAwareRate = 4
        ElseIf INTERSTATE_AWARE_RATE = 5 Then
            Merch_42_IntAwareRate = 4
        Else : Merch_42_IntAwareRate = 0
        End If


    End Function

    ''' <summary>
    ''' Merch_IMV_Calc is consulted only when both interstate rates are positive. If either rate is
    ''' 0 or below, no points are added.
    ''' </summary>
    Public Function Merch_44_IMV() As Double

        If INTERSTATE_AWARE_RATE > 0 And INTERSTATE_CONV_RATE > 0 Then
            Merch_44_IMV = Merch_IMV_Calc()
        Else : Merch_44_IMV = 0
        End If

    End Function
    ''' <summary>
    ''' Adds the C and NC counts for the AT, SF and AM groups. This total is the denominator used by
    ''' Merch_AttdPct.
    ''' </summary>
    Public Function Merch_Tot_FPos() As Double

        Merch_Tot_FPos = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT

    End Function

    ''' <summary>
    ''' Gives the AT group's share of all counted positions. The zero check prevents division by
    ''' zero when no counts are entered. For example, 4 AT of 10 total gives 0.4.
    ''' </summary>
    Public Function Merch_AttdPct() As Double

        If Merch_Tot_FPos() > 0 Then
            Merch_AttdPct = (GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT) / Merch_Tot_FPos()
        Else : Merch_AttdPct = 0
        End If

    End Function


    ''' <summary>
    ''' Scales the share to at most 25 points. A share of 0.4 gives 10.
    ''' </summary>
    Public Function Merch_45_AttdPts() As Double

        Merch_45_AttdPts = 25 * Merch_AttdPct()

    End Function

    ''' <summary>
    ''' Adds twelve component scores. Penalties such as Merch_14_NoProdPenalty are negative, so they
    ''' reduce the sum rather than being subtracted separately.
    ''' </summary>
    Public Function Merch_46_SumPoints() As Double

        Merch_46_SumPoints = Merch_10_PostPts() + Merch_14_NoProdPenalty() + Merch_17_ExtraProd() + Merch_23_AddlServices() + _
                            Merch_27_CreditCardPoints() + Merch_29_Hours() + Merch_32_Wash() + Merch_41_CstProdPts() + _
                            Merch_42_IntAwareRate() + Merch_43_IntConvRate() + Merch_44_IMV() + Merch_45_AttdPts()

    End Function


    Public Function Merch_23_AddlServices() As Double

        Merch_23_AddlServices = Merch_Lottery() + Merch_Postal() + Merch_CheckCash() + Merch_MoneyOrders() + Merch_ATM()

    End Function

    ''' <summary>
    ''' Both branches return 1, so AM_AFT_HRS_ANS does not currently change the product in
    ''' Merch_51_AdjustedPayLoc.
    ''' </summary>
    Public Function Merch_AutoAfterHrsMult() As Double

        If AM_AFT_HRS_ANS = 1 Then
            Merch_AutoAfterHrsMult = 1
        Else : Merch_AutoAfterHrsMult = 1.0
        End If

    End Function


    ''' <summary>
    ''' Pre-pay alone cuts the value to 0.86. Pre-pay alongside post-pay cuts it only to 0.97, and
    ''' without pre-pay the value stays at 1.
    ''' </summary>
    Public Function Merch_PrePayMult() As Double

        If PRE_PAY_ANS = 1 And POST_PAY_ANS <> 1 Then
            Merch_PrePayMult = 0.86
        ElseIf PRE_PAY_ANS = 1 And POST_PAY_ANS = 1 Then
            Merch_PrePayMult = 0.97
        Else : Merch_PrePayMult = 1
        End If

    End Function

    Public Function Merch_ExactChgMult() As Double

        If EXACT_CHG_AFT_HRS_ANS = 1 Then
            Merch_ExactChgMult = 0.97
        Else : Merch_ExactChgMult = 1
        End If


    End Function

    ''' <summary>
    ''' Multiplies the base value by three factors. For example, with pre-pay only and exact change
    ''' after hours, the result is Merch_PayLoc × 1 × 0.86 × 0.97 = Merch_PayLoc × 0.8342.
    ''' </summary>
    Public Function Merch_51_AdjustedPayLoc() As Double

        Merch_51_AdjustedPayLoc = Merch_PayLoc() * Merch_AutoAfterHrsMult() * Merch_PrePayMult() * Merch_ExactChgMult()

    End Function

    Public Function Merch_CCardAccept() As Double

        If PAY_AT_PUMP_ANS = 1 Then
            Merch_CCardAccept = 1.1
        Else : Merch_CCardAccept = 1
        End If

    End Function


    ''' <summary>
    ''' Barrier codes 1 and 3 halve the value, code 2 keeps three quarters, and every other code
    ''' leaves it at 1.
    ''' </summary>
    Public Function Traf_18_Adr1BarrierMult() As Double

        If Traf_Adr1Barrier() = 1 Then
            Traf_18_Adr1BarrierMult = 0.50
        ElseIf Traf_Adr1Barrier = 2 Then
            Traf_18_Adr1BarrierMult = 0.75
        ElseIf Traf_Adr1Barrier() = 3 Then
            Traf_18_Adr1BarrierMult = 0.50
        Else : Traf_18_Adr1BarrierMult = 1
        End If

    End Function

    Public Function Merch_BillAcept() As Double

        If BILL_ACPTR_ANS = 1 Then
            Merch_BillAcept = 1.05
        Else : Merch_BillAcept = 1
        End If

    End Function

    ''' <summary>
    ''' The debit bonus depends on PAY_AT_PUMP_ANS. It is 1.05 when that answer is 1, 1.01 when it
    ''' is 0, and neutral for any other value, including when debit is not accepted.
    ''' </summary>
    Public Function Merch_DebitAccept() As Double

        If DEBT_CARD_ACPTR_ANS = 1 Then
            If PAY_AT_PUMP_ANS = 1 Then
                Merch_DebitAccept = 1.05
            ElseIf PAY_AT_PUMP_ANS = 0 Then
                Merch_DebitAccept = 1.01
            Else : Merch_DebitAccept = 1
            End If
        Else
            Merch_DebitAccept = 1
        End If


    End Function

    ''' <summary>
    ''' The three factors compound: 1.1 × 1.05 × 1.05 ≈ 1.213. The cap holds the result at 1.13, so
    ''' pay-at-pump plus either one extra factor (1.155) is already capped.
    ''' </summary>
    Public Function Merch_55_CreditPoints() As Double

        Dim pts As Double = Merch_CCardAccept() * Merch_BillAcept() * Merch_DebitAccept()
        If pts > 1.13 Then pts = 1.13
        Merch_55_CreditPoints = pts

    End Function
    Public Function Traf_Adr1DedTurn() As Double
        If ADDR1_DED_TURN_LANE_ANS = 1 Then
            Traf_Adr1DedTurn = 0.94
        Else : Traf_Adr1DedTurn = 1
        End If

    End Function
    Public Function Traf_Adr2DedTurn() As Double
        If ADDR2_DED_TURN_LANE_ANS = 1 Then
            Traf_Adr2DedTurn = 0.94
        Else : Traf_Adr2DedTurn = 1
        End If

    End Function

    ''' <summary>
    ''' Starts at the neutral 1 and rises to 1.2 only when ADDR1_NR_TRAF_CTRL_ANS is 1.
    ''' Traf_Adr2TrafCtrl gives the same result using an If/Else.
    ''' </summary>
    Public Function Traf_Adr1TrafCtrl() As Double

        Traf_Adr1TrafCtrl = 1
        If ADDR1_NR_TRAF_CTRL_ANS = 1 Then Traf_Adr1TrafCtrl = 1.2

    End Function

    Public Function Traf_Adr2TrafCtrl() As Double

        If ADDR2_NR_TRAF_CTRL_ANS = 1 Then
            Traf_Adr2TrafCtrl = 1.2
        Else : Traf_Adr2TrafCtrl = 1.0
        End If

    End Function


    Public Function Traf_Adr1Barrier() As Double

        Traf_Adr1Barrier = ADDR1_BARR_LK

    End Function

    ''' <summary>
    ''' When OUTLLOC_LK is 4 and address 2 has traffic, barrier codes 0 and 2 are reported as 1.
    ''' This works together with Traf_Adr2TrafCount, which halves the count only for codes 1 and 3.
    ''' As a result, a raw code of 0 or 2 keeps its full count while being treated as barrier 1.
    ''' </summary>
    Public Function Traf_Adr2Barrier() As Double

        Traf_Adr2Barrier = ADDR2_BARR_LK

        If OUTLLOC_LK = 4 And ADDR2_TRAF_CNT > 0 Then
            If ADDR2_BARR_LK = 2 Or ADDR2_BARR_LK = 0 Then
                Traf_Adr2Barrier = 1
            End If
        End If

    End Function

    ''' <summary>
    ''' When OUTLLOC_LK is 4 and the barrier code is 1 or 3, only half of ADDR2_TRAF_CNT is used.
    ''' For example, 20000 becomes 10000. In every other case the raw count passes through.
    ''' </summary>
    Public Function Traf_Adr2TrafCount() As Double

        Traf_Adr2TrafCount = ADDR2_TRAF_CNT

        If OUTLLOC_LK = 4 And ADDR2_TRAF_CNT > 0 Then
            If ADDR2_BARR_LK = 1 Or ADDR2_BARR_LK = 3 Then
                Traf_Adr2TrafCount = ADDR2_TRAF_CNT / 2
            End If
        End If

    End Function


    Public Function Traf_Adr1TrafCount() As Double

        Traf_Adr1TrafCount = ADDR1_TRAF_CNT

    End Function

    ''' <summary>
    ''' The base limit is 45, and 72 is used when MKT_Cntry_Code is 2 or 4.
    ''' </summary>
    Public Function Traf_SpeedLimit() As Double

        Traf_SpeedLimit = 45
        If MKT_Cntry_Code = 2 Or MKT_Cntry_Code = 4 Then Traf_SpeedLimit = 72

    End Function


    ''' <summary>
    ''' The positive-speed check guards the division, and a traffic control answer of 1 skips the
    ''' ratio entirely. The ratio is capped at 1, so posted speeds below the limit never raise the
    ''' multiplier. For example, a limit of 45 with a posted 60 gives 0.75, while a posted 30 gives
    ''' 1.5, which is capped to 1.
    ''' </summary>
    Public Function Traf_Adr1SpeedMult() As Double

        If ADDR1_NR_TRAF_CTRL_ANS <> 1 And ADDR1_POSTED_SPEED_NUM > 0 Then
            Traf_Adr1SpeedMult = Traf_SpeedLimit() / ADDR1_POSTED_SPEED_NUM
        Else : Traf_Adr1SpeedMult = 1.0
        End If
        If Traf_Adr1SpeedMult > 1 Then Traf_Adr1SpeedMult = 1


    End Function


    ''' <summary>
    ''' AT shares are weighted by their answer values directly. SF and AM shares share one flag per
    ''' product, which is 1 if either group answered 1. The combined fraction is then scaled by 8.
    ''' For example, an AT share of 0.42 with answer 1 contributes 3.36 points.
    ''' </summary>
    Public Function Merch_10_PostPts() As Double

        Dim x1 As Double = (Merch_Pct_AtOct1() * GAS_AT_OCT1_PRC_POST_ANS) + (Merch_Pct_AtOct2() * GAS_AT_OCT2_PRC_POST_ANS) + (Merch_Pct_AtOct3() * GAS_AT_OCT3_PRC_POST_ANS)

        Dim y1, y2, y3 As Double
        If GAS_SF_OCT1_PRC_POST_ANS = 1 Or GAS_AM_OCT1_PRC_POST_ANS = 1 Then y1 = 1 Else y1 = 0
        If GAS_SF_OCT2_PRC_POST_ANS = 1 Or GAS_AM_OCT2_PRC_POST_ANS = 1 Then y2 = 1 Else y2 = 0
        If GAS_SF_OCT3_PRC_POST_ANS = 1 Or GAS_AM_OCT3_PRC_POST_ANS = 1 Then y3 = 1 Else y3 = 0

        Dim x2 As Double = ((Merch_Pct_SfOct1() + Merch_Pct_AmOct1()) * y1) + ((Merch_Pct_SfOct2() + Merch_Pct_AmOct2()) * y2) + ((Merch_Pct_SfOct3() + Merch_Pct_AmOct3()) * y3)

        Dim result As Double = 8 * (x1 + x2)

        Merch_10_PostPts = result

    End Function

    ''' <summary>
    ''' Applies a penalty only when no group has a price for this product. The penalty is 50 points
    ''' scaled by the product's market percentage: 40% gives -20. When any price is nonzero, the
    ''' result is the Double default of 0.
    ''' </summary>
    Public Function Merch_Oct1_Sold() As Double

        If GAS_AT_OCT1_PRC_AMT = 0 And GAS_SF_OCT1_PRC_AMT = 0 And GAS_AM_OCT1_PRC_AMT = 0 Then
            Merch_Oct1_Sold = -50 * MKT_Gas_OCT1_Pct * 0.01
        End If

    End Function

    Public Function Merch_Oct2_Sold() As Double

        If GAS_AT_OCT2_PRC_AMT = 0 And GAS_SF_OCT2_PRC_AMT = 0 And GAS_AM_OCT2_PRC_AMT = 0 Then
            Merch_Oct2_Sold = -50 * MKT_Gas_OCT2_Pct * 0.01
        End If

    End Function

    Public Function Merch_Oct3_Sold() As Double

        If GAS_AT_OCT3_PRC_AMT = 0 And GAS_SF_OCT3_PRC_AMT = 0 And GAS_AM_OCT3_PRC_AMT = 0 Then
            Merch_Oct3_Sold = -50 * MKT_Gas_OCT3_Pct * 0.01
        End If


    End Function


    ''' <summary>
    ''' The result is zero or negative, since each part is either 0 or a negative penalty.
    ''' </summary>
    Public Function Merch_14_NoProdPenalty() As Double
        Merch_14_NoProdPenalty = Merch_Oct1_Sold() + Merch_Oct2_Sold() + Merch_Oct3_Sold()

    End Function
    Public Function Merch_17_ExtraProd() As Double

        Merch_17_ExtraProd = Merch_Oct4_Offr_Ans() + Merch_Oct5_Offr_Ans()

    End Function

    Public Function Merch_Lottery() As Double

        If LOTTO_TICKET_ANS = 1 Then
            Merch_Lottery = 10
        Else : Merch_Lottery = 0
        End If

    End Function

    Public Function Merch_Postal() As Double

        If POSTAL_SERV_ANS = 1 Then
            Merch_Postal = 3
        Else : Merch_Postal = 0
        End If

    End Function

    Public Function Merch_CheckCash() As Double

        If CHECK_CASH_ANS = 1 Then
            Merch_CheckCash = 4
        Else : Merch_CheckCash = 0
        End If

    End Function

    Public Function Merch_MoneyOrders() As Double

        If MONEY_ORDER_ANS = 1 Then
            Merch_MoneyOrders = 2
        Else : Merch_MoneyOrders = 0
        End If

    End Function

    Public Function QSR_BakeryPts() As Double

        If CST_BAKERY_ANS = 1 Then
            QSR_BakeryPts = 10
        Else : QSR_BakeryPts = 0
        End If

    End Function

    ''' <summary>
    ''' Codes 1 to 7 give rising points from -5 to 35. Code 0 earns 7 only when P3_OFFR_ANS is 1,
    ''' and otherwise scores nothing.
    ''' </summary>
    Public Function QSR_Cstore() As Double

        If CST_SELL_AREA_LK = 1 Then
            QSR_Cstore = -5
        ElseIf CST_SELL_AREA_LK = 2 Then
            QSR_Cstore = 3
        ElseIf CST_SELL_AREA_LK = 3 Then
            QSR_Cstore = 12
        ElseIf CST_SELL_AREA_LK = 4 Then
            QSR_Cstore = 18
        ElseIf CST_SELL_AREA_LK = 5 Then
            QSR_Cstore = 24
        ElseIf CST_SELL_AREA_LK = 6 Then
            QSR_Cstore = 30
        ElseIf CST_SELL_AREA_LK = 7 Then
            QSR_Cstore = 35
        ElseIf CST_SELL_AREA_LK = 0 And P3_OFFR_ANS = 1 Then
            QSR_Cstore = 7
        Else : QSR_Cstore = 0
        End If

    End Function

    Public Function QSR_DeliPts() As Double

        If CST_DELI_ANS = 1 Then
            QSR_DeliPts = 10
        Else : QSR_DeliPts = 0
        End If

    End Function

    ''' <summary>
    ''' Coffee codes 1 to 4 step through 5, 9, 14 and 17 points.
    ''' </summary>
    Public Function QSR_CoffeeDisp() As Double

        If CST_COFFEE_DISP_LK = 1 Then
            QSR_CoffeeDisp = 5
        ElseIf CST_COFFEE_DISP_LK = 2 Then
            QSR_CoffeeDisp = 9
        ElseIf CST_COFFEE_DISP_LK = 3 Then
            QSR_CoffeeDisp = 14
        ElseIf CST_COFFEE_DISP_LK = 4 Then
            QSR_CoffeeDisp = 17
        Else
            QSR_CoffeeDisp = 0
        End If

    End Function

    Public Function Merch_ATM() As Double

        If ATM_ANS = 1 Then
            Merch_ATM = 6
        Else : Merch_ATM = 0
        End If

    End Function

    Public Function Merch_CompanyCard() As Double

        If COMP_CARD_ACCPT_ANS = 1 Then
            Merch_CompanyCard = 10
        Else : Merch_CompanyCard = 0
        End If

    End Function

    Public Function Merch_BankCard() As Double

        If BANK_CARD_ACCPT_ANS = 1 Then
            Merch_BankCard = 8
        Else : Merch_BankCard = 0
        End If

    End Function

    Public Function Merch_OtherCards() As Double

        If OTH_OIL_CARD_ACCPT_ANS = 1 Then
            Merch_OtherCards = 3
        Else : Merch_OtherCards = 0
        End If

    End Function

    ''' <summary>
    ''' Card points are additive, so accepting all three card types gives 10 + 8 + 3 = 21.
    ''' </summary>
    Public Function Merch_27_CreditCardPoints() As Double

        Merch_27_CreditCardPoints = Merch_CompanyCard() + Merch_BankCard() + Merch_OtherCards()

    End Function

    ''' <summary>
    ''' Hours are scored in tiers with a falling marginal rate. Up to 3 hours earn 6 each, the next
    ''' 7 earn 4 each, and hours past 10 earn 8 each up to 13. After that, hours earn 6.5 each up to
    ''' 16, 4.5 each up to 18, and 2.5 each beyond 18. The tier totals reach 18, 46, 70, 89.5 and
    ''' 98.5 points. For example, 12 hours gives 18 + 28 + 2 × 8 = 62, and 24 hours gives 98.5 + 6 ×
    ''' 2.5 = 113.5.
    ''' </summary>
    Public Function Merch_MonFriHrsPts() As Double

        If Merch_MonFriHrs() <= 3 Then Merch_MonFriHrsPts = Merch_MonFriHrs() * 6

        If Merch_MonFriHrs() > 3 And Merch_MonFriHrs() <= 10 Then
            Merch_MonFriHrsPts = 3 * 6 + (Merch_MonFriHrs() - 3) * 4
        End If

        If Merch_MonFriHrs() > 10 And Merch_MonFriHrs() <= 13 Then
            Merch_MonFriHrsPts = 3 * 6 + 7 * 4 + (Merch_MonFriHrs() - 10) * 8
        End If

        If Merch_MonFriHrs() > 13 And Merch_MonFriHrs() <= 16 Then
            Merch_MonFriHrsPts = 3 * 6 + 7 * 4 + 3 * 8 + (Merch_MonFriHrs() - 13) * 6.5
        End If

        If Merch_MonFriHrs() > 16 And Merch_MonFriHrs() <= 18 Then
            Merch_MonFriHrsPts = 3 * 6 + 7 * 4 + 3 * 8 + 3 * 6.5 + (Merch_MonFriHrs() - 16) * 4.5
        End If

        If Merch_MonFriHrs() > 18 Then
            Merch_MonFriHrsPts = 3 * 6 + 7 * 4 + 3 * 8 + 3 * 6.5 + 2 * 4.5 + (Merch_MonFriHrs() - 18) * 2.5
        End If

    End Function


End Module
