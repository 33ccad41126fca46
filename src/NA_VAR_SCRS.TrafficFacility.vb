' Computes retail site scores from the module's shared answer and market fields: a traffic score,
' a facility score, a merchandise score, and the helpers they use. No function here writes shared
' state. Each call recomputes its result from the current field values, so callers need no call
' order, but the fields must be set before the result functions are read. For traffic, each
' address gets a product of lane, turn, control, speed and interstate factors. That scales its
' count, the barrier factor weights it, and the sum goes through a 0.7 power. Fuel-grade share
' ratios divide each grade's market percentage by the total for offered grades, and they weight
' the price-difference terms. The P1/P2 result functions round the scores to Short.
Partial Public Module NA_VAR_SCRS


#Region "  RETAIL  "

#Region "  Calculations  "

    '***TRAFFIC

    Public Function Traf_Adr2SpeedMult() As Double
        ' ADDR2_NR_TRAF_CTRL_ANS = 1 or a non-positive posted speed skips the ratio, which also
        ' keeps the division away from zero. For example, a limit of 35 against a posted 45 gives
        ' 0.778.
        If ADDR2_NR_TRAF_CTRL_ANS <> 1 And ADDR2_POSTED_SPEED_NUM > 0 Then
            Traf_Adr2SpeedMult = Traf_SpeedLimit() / ADDR2_POSTED_SPEED_NUM
        Else
            Traf_Adr2SpeedMult = 1
        End If
        ' A ratio above 1, e.g. limit 50 over posted 40, is capped, so this factor can only reduce
        ' traffic.
        If Traf_Adr2SpeedMult > 1 Then Traf_Adr2SpeedMult = 1
    End Function

    Public Function Traf_IstateConv() As Double
        ' Codes 1 to 4 raise traffic by 10%, 20%, 40% and 70%. Code 5 and any other value leave it
        ' unchanged.
        If INTERSTATE_CONV_RATE = 1 Then
            Traf_IstateConv = 1.1
        ElseIf INTERSTATE_CONV_RATE = 2 Then
            Traf_IstateConv = 1.2
        ElseIf INTERSTATE_CONV_RATE = 3 Then
            Traf_IstateConv = 1.4
        ElseIf INTERSTATE_CONV_RATE = 4 Then
            Traf_IstateConv = 1.7
        ElseIf INTERSTATE_CONV_RATE = 5 Then
            Traf_IstateConv = 1
        Else
            Traf_IstateConv = 1
        End If
    End Function

    Public Function Traf_16_Adr1Multiplier() As Double
        ' Address 1 gets its traffic-control factor through Traf_CornerLocAdjustment, not
        ' directly, so the corner discount applies only to this address.
        Traf_16_Adr1Multiplier = Traf_Adr1ThruLane() * Traf_Adr1DedTurn() * Traf_CornerLocAdjustment() * Traf_Adr1SpeedMult() * Traf_IstateConv()
    End Function

    Public Function Traf_17_Adr2Multiplier() As Double
        ' The product is multiplicative, so a single zero factor zeroes the whole address.
        Traf_17_Adr2Multiplier = Traf_Adr2ThruLane() * Traf_Adr2DedTurn() * Traf_Adr2TrafCtrl() * Traf_Adr2SpeedMult() * Traf_IstateConv()
    End Function

    Public Function Traf_20_Adr1AdjustedTrafCount() As Double
        Traf_20_Adr1AdjustedTrafCount = Traf_Adr1TrafCount() * Traf_16_Adr1Multiplier()
    End Function

    Public Function Traf_21_Adr2AdjustedTrafCount() As Double
        Traf_21_Adr2AdjustedTrafCount = Traf_Adr2TrafCount() * Traf_17_Adr2Multiplier()
    End Function

    Public Function Traf_22_TrafficScore() As Double
        ' Each adjusted count is weighted by its barrier factor, then the sum is scaled by 30 and
        ' raised to 0.7. For example, a weighted sum of 100 gives 3000^0.7 ≈ 271.5. A negative sum
        ' would make the fractional power return NaN.
        Traf_22_TrafficScore = ((30 * ((Traf_20_Adr1AdjustedTrafCount() * Traf_18_Adr1BarrierMult()) + (Traf_21_Adr2AdjustedTrafCount() * Traf_19_Adr2BarrierMult()))) ^ 0.7)
    End Function

    Public Function Traf_Adr1ThruLane() As Double
        ' Counts 0 and 1 both give 1. Each extra lane up to 4 lowers the factor by 0.1, and 5 or
        ' more lanes, or a negative count, give 0.6.
        If ADDR1_THRU_LANE_CNT = 0 Then
            Traf_Adr1ThruLane = 1
        ElseIf ADDR1_THRU_LANE_CNT = 1 Then
            Traf_Adr1ThruLane = 1
        ElseIf ADDR1_THRU_LANE_CNT = 2 Then
            Traf_Adr1ThruLane = 0.9
        ElseIf ADDR1_THRU_LANE_CNT = 3 Then
            Traf_Adr1ThruLane = 0.8
        ElseIf ADDR1_THRU_LANE_CNT = 4 Then
            Traf_Adr1ThruLane = 0.7
        Else
            Traf_Adr1ThruLane = 0.6
        End If
    End Function

    Public Function Traf_CornerLocAdjustment() As Double
        ' This default is always overwritten by one of the two branches below.
        Traf_CornerLocAdjustment = 1
        ' A corner location combined with ADDR1_NR_TRAF_CTRL_ANS = 1 takes 80% of the address-1
        ' traffic-control factor.
        If OUTLLOC_CORNER_LK = 1 And ADDR1_NR_TRAF_CTRL_ANS = 1 Then
            Traf_CornerLocAdjustment = Traf_Adr1TrafCtrl() * 0.8
        Else
            Traf_CornerLocAdjustment = Traf_Adr1TrafCtrl()
        End If
    End Function

    '****CREDIT

    Public Function Merch_56_MerchScore() As Double
        ' Five factors are multiplied, so any factor of zero makes the score zero.
        ' P1VS5_VAR_SCR_Result then raises such a score to 10.
        Merch_56_MerchScore = Merch_51_AdjustedPayLoc() * Merch_55_CreditPoints() * Merch_46_SumPoints() * Merch_Automat() * Merch_HyperMkt()
    End Function

#End Region


#Region "  Facility Score  "

    Public Function fac_35_FacilityScore() As Double
        ' Nine component scores are summed.
        fac_35_FacilityScore = fac_01_lotsize() + fac_02_layout() + fac_03_fueling() + fac_04_registers() + fac_15_store() + fac_31_Wash() + fac_32_Access() + fac_33_Visib() + fac_34_appear()
        ' HYPTYP_CODE > 0 adds a flat 15 here, and it also doubles fac_01_lotsize, so it raises
        ' the total twice.
        If HYPTYP_CODE > 0 Then
            fac_35_FacilityScore += 15
        End If
    End Function

    Public Function fac_01_lotsize() As Double
        ' For example, front 3 and depth 2 give (3.3 + 1.6)^1.1 × 2.5 ≈ 5.74 × 2.5 ≈ 14.4.
        fac_01_lotsize = (((LOT_FRONT_RANGE_LK * 1.1) + (LOT_DEPTH_RANGE_LK * 0.8)) ^ 1.1) * 2.5
        If HYPTYP_CODE > 0 Then fac_01_lotsize *= 2
    End Function

    Public Function fac_02_layout() As Double
        ' Layout code 3 scores a fixed 20. All other codes are scored by fac_bypass_lanes.
        If FORECOURT_LAYOUT_LK = 3 Then
            fac_02_layout = 20
        Else
            fac_02_layout = fac_bypass_lanes()
        End If
    End Function

    Public Function fac_fuel_positions() As Double
        ' Each of the three _C_ position counts weighs 7 and each _NC_ count weighs 3.5, with the
        ' total scaled by 1.2. For example, 4 and 2 give (28 + 7) × 1.2 = 42.
        fac_fuel_positions = 1.2 * ((7 * (GAS_AT_C_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_AM_C_FPOS_CNT)) + 3.5 * (GAS_AT_NC_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_NC_FPOS_CNT))
    End Function

    Public Function fac_03_fueling() As Double
        ' Order matters. This branch needs mechanical pumps with no electronic or MPD pumps. A
        ' site with both mechanical and electronic pumps but no MPD falls to the 0.9 branch. Any
        ' MPD pump gives the full value, e.g. 42 becomes 35.7, 37.8 or 42.
        If MECHANICAL_PUMP_ANS = 1 And ELECTRONIC_PUMP_ANS = 0 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            fac_03_fueling = fac_fuel_positions() * 0.85
        ElseIf ELECTRONIC_PUMP_ANS = 1 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            fac_03_fueling = fac_fuel_positions() * 0.9
        Else
            fac_03_fueling = fac_fuel_positions()
        End If
    End Function

    Public Function fac_04_registers() As Double
        ' Each register adds 3 points, so four or more registers hit the cap of 12.
        fac_04_registers = 3 * REGISTER_CNT
        If fac_04_registers > 12 Then fac_04_registers = 12
    End Function

    Public Function fac_spigots() As Double
        fac_spigots = 0
        ' Spigot bands are 1–5, 6–10, 11–20 and over 20. A count of zero or a negative count
        ' scores 0.
        If CST_FOUNTAIN_DRINK_SPG_CNT > 20 Then
            fac_spigots = 7.5
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 10 And CST_FOUNTAIN_DRINK_SPG_CNT <= 20 Then
            fac_spigots = 6.25
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 5 And CST_FOUNTAIN_DRINK_SPG_CNT <= 10 Then
            fac_spigots = 5
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 0 And CST_FOUNTAIN_DRINK_SPG_CNT <= 5 Then
            fac_spigots = 3.75
        Else
            fac_spigots = 0
        End If
    End Function

    Public Function Ropslf_SFGradesOffr() As Double
        Ropslf_SFGradesOffr = 0
        ' When P1_OFFR_ANS = 0, the three base self-serve prices are added. Otherwise the market
        ' percentage of each grade with a positive self-serve price is added. The sum is the
        ' denominator for the Ropslf ratio functions.
        If P1_OFFR_ANS = 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_Base_SF_Oct1_Prc_AMT
        ElseIf GAS_SF_OCT1_PRC_AMT > 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_OCT1_Pct
        End If

        If P1_OFFR_ANS = 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_Base_SF_Oct2_Prc_AMT
        ElseIf GAS_SF_OCT2_PRC_AMT > 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_OCT2_Pct
        End If

        If P1_OFFR_ANS = 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_Base_SF_Oct3_Prc_AMT
        ElseIf GAS_SF_OCT3_PRC_AMT > 0 Then
            Ropslf_SFGradesOffr += MKT_Gas_OCT3_Pct
        End If

    End Function

    Public Function Auto_Only() As Double
        ' Returns 1 only for service type 4.
        If Service_type() = 4 Then
            Auto_Only = 1
        Else
            Auto_Only = 0
        End If
    End Function

    Public Function Ropaut_AUGradesOffr() As Double
        Ropaut_AUGradesOffr = 0
        If P1_OFFR_ANS = 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_Base_AM_Oct1_Prc_AMT
        ElseIf GAS_AM_OCT1_PRC_AMT > 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_OCT1_Pct
        End If
        If P1_OFFR_ANS = 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_Base_AM_Oct2_Prc_AMT
        ElseIf GAS_AM_OCT2_PRC_AMT > 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_OCT2_Pct
        End If
        If P1_OFFR_ANS = 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_Base_AM_Oct3_Prc_AMT
        ElseIf GAS_AM_OCT3_PRC_AMT > 0 Then
            Ropaut_AUGradesOffr += MKT_Gas_OCT3_Pct
        End If
    End Function

    Public Function Attd_Offered() As Double
        ' Service types 1 and 3 count as offering attended service.
        If Service_type() = 1 Or Service_type() = 3 Then
            Attd_Offered = 1
        Else
            Attd_Offered = 0
        End If
        ' P1_OFFR_ANS = 0 with P2_OFFR_ANS = 1 forces 1 whatever the service type.
        If P1_OFFR_ANS = 0 And P2_OFFR_ANS = 1 Then Attd_Offered = 1
    End Function

    Public Function Self_Offered() As Double
        ' Service types 2 and 3 count as offering self service. The same P1/P2 override follows.
        If Service_type() = 2 Or Service_type() = 3 Then
            Self_Offered = 1
        Else
            Self_Offered = 0
        End If
        If P1_OFFR_ANS = 0 And P2_OFFR_ANS = 1 Then Self_Offered = 1
    End Function

    Public Function Ropatd1_ATOct1Ratio() As Double
        ' Yields the grade's share of the offered attended grades. A non-positive denominator
        ' returns 0 instead of dividing. Ropatd_ATGradesOffr is evaluated twice.
        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd1_ATOct1Ratio = MKT_Gas_OCT1_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd1_ATOct1Ratio = 0
        End If
    End Function

    Public Function Ropatd2_ATOct2Ratio() As Double
        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd2_ATOct2Ratio = MKT_Gas_OCT2_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd2_ATOct2Ratio = 0
        End If
    End Function

    Public Function Ropatd3_ATOct3Ratio() As Double
        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd3_ATOct3Ratio = MKT_Gas_OCT3_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd3_ATOct3Ratio = 0
        End If
    End Function

    Public Function Ropslf1_SFOct1Ratio() As Double
        ' For example, grade percentages 60 and 30 as the only priced self-serve grades give a
        ' denominator of 90, so this ratio is 0.667.
        If Ropslf_SFGradesOffr() > 0 Then
            Ropslf1_SFOct1Ratio = MKT_Gas_OCT1_Pct / Ropslf_SFGradesOffr()
        Else
            Ropslf1_SFOct1Ratio = 0
        End If
    End Function

    Public Function Traf_19_Adr2BarrierMult() As Double
        ' Barrier codes 1 and 3 halve address-2 traffic and code 2 keeps 75%. Every other code
        ' leaves it whole.
        If Traf_Adr2Barrier() = 1 Then
            Traf_19_Adr2BarrierMult = 0.5
        ElseIf Traf_Adr2Barrier() = 2 Then
            Traf_19_Adr2BarrierMult = 0.75
        ElseIf Traf_Adr2Barrier() = 3 Then
            Traf_19_Adr2BarrierMult = 0.5
        Else
            Traf_19_Adr2BarrierMult = 1
        End If
    End Function

    Public Function Traf_Adr2ThruLane() As Double
        ' Uses the same lane table as Traf_Adr1ThruLane, applied to address 2.
        If ADDR2_THRU_LANE_CNT = 0 Then
            Traf_Adr2ThruLane = 1
        ElseIf ADDR2_THRU_LANE_CNT = 1 Then
            Traf_Adr2ThruLane = 1
        ElseIf ADDR2_THRU_LANE_CNT = 2 Then
            Traf_Adr2ThruLane = 0.9
        ElseIf ADDR2_THRU_LANE_CNT = 3 Then
            Traf_Adr2ThruLane = 0.8
        ElseIf ADDR2_THRU_LANE_CNT = 4 Then
            Traf_Adr2ThruLane = 0.7
        Else
            Traf_Adr2ThruLane = 0.6
        End If
    End Function

    Public Function Ropslf2_SFOct2Ratio() As Double
        If Ropslf_SFGradesOffr() > 0 Then
            Ropslf2_SFOct2Ratio = MKT_Gas_OCT2_Pct / Ropslf_SFGradesOffr()
        Else
            Ropslf2_SFOct2Ratio = 0
        End If
    End Function

    Public Function Ropaut1_AUOct1Ratio() As Double
        ' A zero total of offered auto grades returns 0, which avoids dividing by zero.
        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut1_AUOct1Ratio = MKT_Gas_OCT1_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut1_AUOct1Ratio = 0
        End If
    End Function

    Public Function Ropaut2_AUOct2Ratio() As Double
        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut2_AUOct2Ratio = MKT_Gas_OCT2_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut2_AUOct2Ratio = 0
        End If
    End Function

    Public Function Ropaut3_AUOct3Ratio() As Double
        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut3_AUOct3Ratio = MKT_Gas_OCT3_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut3_AUOct3Ratio = 0
        End If
    End Function

    Public Function Attdmlt1_AtOct1PrcDiffWtOct1Ratio() As Double
        Attdmlt1_AtOct1PrcDiffWtOct1Ratio = 0
        ' With P1_OFFR_ANS = 0 the base price itself is returned. Otherwise, when the station
        ' prices this grade, the result is (base − station price) × grade share. For example,
        ' (3.00 − 2.90) × 0.667 ≈ 0.067, which is positive when the station is below base. An
        ' unpriced grade stays 0.
        If P1_OFFR_ANS = 0 Then
            Attdmlt1_AtOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_AT_Oct1_Prc_AMT
        ElseIf GAS_AT_OCT1_PRC_AMT > 0 Then
            Attdmlt1_AtOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_AT_Oct1_Prc_AMT - GAS_AT_OCT1_PRC_AMT) * Ropatd1_ATOct1Ratio()
        End If
    End Function

    Public Function Attdmlt2_AtOct2PrcDiffWtOct2Ratio() As Double
        Attdmlt2_AtOct2PrcDiffWtOct2Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Attdmlt2_AtOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_AT_Oct2_Prc_AMT
        ElseIf GAS_AT_OCT2_PRC_AMT > 0 Then
            Attdmlt2_AtOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_AT_Oct2_Prc_AMT - GAS_AT_OCT2_PRC_AMT) * Ropatd2_ATOct2Ratio()
        End If
    End Function

    Public Function Attdmlt3_AtOct3PrcDiffWtOct3Ratio() As Double
        Attdmlt3_AtOct3PrcDiffWtOct3Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Attdmlt3_AtOct3PrcDiffWtOct3Ratio = MKT_Gas_Base_AT_Oct3_Prc_AMT
        ElseIf GAS_AT_OCT3_PRC_AMT > 0 Then
            Attdmlt3_AtOct3PrcDiffWtOct3Ratio = (MKT_Gas_Base_AT_Oct3_Prc_AMT - GAS_AT_OCT3_PRC_AMT) * Ropatd3_ATOct3Ratio()
        End If
    End Function

    Public Function Selfmlt1_SfOct1PrcDiffWtOct1Ratio() As Double
        Selfmlt1_SfOct1PrcDiffWtOct1Ratio = 0
        ' Follows the same three-way rule as Attdmlt1, using self-serve prices and the Ropslf1
        ' share.
        If P1_OFFR_ANS = 0 Then
            Selfmlt1_SfOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_SF_Oct1_Prc_AMT
        ElseIf GAS_SF_OCT1_PRC_AMT > 0 Then
            Selfmlt1_SfOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_SF_Oct1_Prc_AMT - GAS_SF_OCT1_PRC_AMT) * Ropslf1_SFOct1Ratio()
        End If
    End Function

    Public Function Selfmlt2_SFOct2PrcDiffWtOct2Ratio() As Double
        Selfmlt2_SFOct2PrcDiffWtOct2Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Selfmlt2_SFOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_SF_Oct2_Prc_AMT
        ElseIf GAS_SF_OCT2_PRC_AMT > 0 Then
            Selfmlt2_SFOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_SF_Oct2_Prc_AMT - GAS_SF_OCT2_PRC_AMT) * Ropslf2_SFOct2Ratio()
        End If
    End Function

    Public Function Selfmlt3_SfOct3PrcDiffWtOct3Ratio() As Double
        Selfmlt3_SfOct3PrcDiffWtOct3Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Selfmlt3_SfOct3PrcDiffWtOct3Ratio = MKT_Gas_Base_SF_Oct3_Prc_AMT
        ElseIf GAS_SF_OCT3_PRC_AMT > 0 Then
            Selfmlt3_SfOct3PrcDiffWtOct3Ratio = (MKT_Gas_Base_SF_Oct3_Prc_AMT - GAS_SF_OCT3_PRC_AMT) * Ropslf3_SFOct3Ratio()
        End If
    End Function

    Public Function Automlt1_AUOct1PrcDiffWtOct1Ratio() As Double
        Automlt1_AUOct1PrcDiffWtOct1Ratio = 0
        ' Follows the same rule for the auto grade-1 price and the Ropaut1 share.
        If P1_OFFR_ANS = 0 Then
            Automlt1_AUOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_AM_Oct1_Prc_AMT
        ElseIf GAS_AM_OCT1_PRC_AMT > 0 Then
            Automlt1_AUOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_AM_Oct1_Prc_AMT - GAS_AM_OCT1_PRC_AMT) * Ropaut1_AUOct1Ratio()
        End If
    End Function

    Public Function Automlt2_AUOct2PrcDiffWtOct2Ratio() As Double
        Automlt2_AUOct2PrcDiffWtOct2Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Automlt2_AUOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_AM_Oct2_Prc_AMT
        ElseIf GAS_AM_OCT2_PRC_AMT > 0 Then
            Automlt2_AUOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_AM_Oct2_Prc_AMT - GAS_AM_OCT2_PRC_AMT) * Ropaut2_AUOct2Ratio()
        End If
    End Function

    Public Function Merch_Pct_AmOct1() As Double
        ' Turns two percentages into fractions and multiplies them. For example, 40% and 60% give
        ' 0.24.
        Merch_Pct_AmOct1 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01
    End Function

    Public Function P1VS4_VAR_SCR_Result() As Short
        ' Int(x + 0.5) rounds halves upward, e.g. 27.5 to 28. Any result under 10, such as 9.4,
        ' becomes 10. CShort raises an OverflowException above 32767.
        If Int(fac_35_FacilityScore() + 0.5) < 10 Then
            Return 10
        Else
            Return CShort(Int(fac_35_FacilityScore() + 0.5))
        End If
    End Function

    Public Function P2VS4_VAR_SCR_Result() As Short
        ' Unlike P1VS4, this result has no floor of 10, so a score below 9.5 is returned as is.
        P2VS4_VAR_SCR_Result = CShort(Int(Cst_Fac_23_FacilityScore() + 0.5))
    End Function

    Public Function P1VS5_VAR_SCR_Result() As Short
        ' Uses the same rounding and floor of 10 as P1VS4_VAR_SCR_Result. It applies them to the
        ' merchandise product, which can be zero.
        If Int(Merch_56_MerchScore() + 0.5) < 10 Then
            Return 10
        Else
            Return CShort(Int(Merch_56_MerchScore() + 0.5))
        End If
    End Function

    Public Function P2VS5_VAR_SCR_Result() As Short
        ' Is rounded the same way but has no floor of 10.
        P2VS5_VAR_SCR_Result = CShort(Int(Cst_MP_25_MerchScore() + 0.5))
    End Function

#End Region

#End Region


#Region "  C-STORE  "

    Public Function Cst_MP_17_SelfCigs() As Double
        ' Scores 8 only for answer 1. Any other value scores 0.
        If CST_CIG_SELF_SERV_ANS = 1 Then
            Cst_MP_17_SelfCigs = 8
        Else
            Cst_MP_17_SelfCigs = 0
        End If
    End Function


#End Region


End Module
