' Computes scores for a convenience-store site from fields shared across the NA_VAR_SCRS module: a
' facility score, expected gallon gains for attended and self-serve gasoline, card-acceptance
' points and a QSR total weighted by parking. The functions shown only read module fields and
' assign locals, so their results depend solely on those fields at call time. Higher results are
' built by calling lower ones each time: Cst_Fac_23 pulls Cst_Fac_20, which multiplies the
' product-point sum by a parking factor chained through Cst_Fac_16 to 19. The import supplies the
' Exp used in the gallon curves.
Imports System.Math

Partial Public Module NA_VAR_SCRS

#Region "C-Store Facility Score"
    ''' <summary>
    ''' Maps bread rack codes 1, 2 and 3 to 4, 8 and 12 points; any other code, including 0, scores
    ''' 0.
    ''' </summary>
    Function Cst_Fac_12_Bread() As Double
        Dim ANS = If(CST_BREAD_RACK_LK = 1, 4, If(CST_BREAD_RACK_LK = 2, 8, If(CST_BREAD_RACK_LK = 3, 12, 0)))
        Return ANS
    End Function

    ''' <summary>
    ''' Chip racks score 3 points per code step, so code 2 gives 6; codes outside 1 to 3 give 0.
    ''' </summary>
    Function Cst_Fac_13_Chip() As Double
        Dim ANS = If(CST_CHIP_RACK_LK = 1, 3, If(CST_CHIP_RACK_LK = 2, 6, If(CST_CHIP_RACK_LK = 3, 9, 0)))

        Return ANS
    End Function

    ''' <summary>
    ''' Cake racks score 2 points per code step, so code 3 gives 6; codes outside 1 to 3 give 0.
    ''' </summary>
    Function Cst_Fac_14_Cake() As Double
        Dim ANS = If(CST_CAKE_RACK_LK = 1, 2, If(CST_CAKE_RACK_LK = 2, 4, If(CST_CAKE_RACK_LK = 3, 6, 0)))

        Return ANS
    End Function

    ''' <summary>
    ''' Sums the product scores from Cst_Fac_05 through Cst_Fac_14; this sum is later scaled by the
    ''' parking factor in Cst_Fac_20.
    ''' </summary>
    Function Cst_Fac_15_ProductPoints() As Double
        Return (Cst_Fac_05_Registers() + Cst_Fac_06_SellSpace() + Cst_Fac_07_Spigots() + Cst_Fac_08_InsideApp() +
            Cst_Fac_09_CoolerDoors() + Cst_Fac_10_Deli() + Cst_Fac_11_Bakery() +
        Cst_Fac_12_Bread() + Cst_Fac_13_Chip() + Cst_Fac_14_Cake())
    End Function

    ''' <summary>
    ''' Counts each fueling position as a quarter of a parking space and divides by 10, e.g. 8
    ''' spaces and 8 positions give (8 + 2) / 10 = 1.0; the 0.2 floor keeps the power in Cst_Fac_17
    ''' away from zero.
    ''' </summary>
    Function Cst_Fac_16_OutletLoc() As Double
        Dim ANS As Double = (CST_DED_PARK_CNT + (0.25 * (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT))) / 10
        If ANS < 0.2 Then ANS = 0.2
        Return ANS
    End Function

    ''' <summary>
    ''' The 0.3 power flattens growth: 1.0 stays 1.0, 0.2 becomes about 0.62, and 4.0 becomes about
    ''' 1.52.
    ''' </summary>
    Function Cst_Fac_17_Loctyp() As Double
        Return Cst_Fac_16_OutletLoc() ^ 0.3
    End Function

    ''' <summary>
    ''' For store type 3 at location type 1 the factor is floored at 0.8; VB's And does not
    ''' short-circuit, so Cst_Fac_17 is evaluated here up to twice.
    ''' </summary>
    Function Cst_Fac_18_StoreType() As Double
        Dim ANS As Double = If(CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 And Cst_Fac_17_Loctyp() < 0.8, 0.8, Cst_Fac_17_Loctyp())
        Return ANS
    End Function

    ''' <summary>
    ''' Scales the location factor by 1.25, so the 8-space, 8-position example gives 1.25 and the
    ''' 0.8 floor gives 1.0.
    ''' </summary>
    Function Cst_Fac_19_DedParking() As Double
        Return 1.25 * Cst_Fac_18_StoreType()
    End Function

    ''' <summary>
    ''' Product points times the parking factor, e.g. 40 product points at factor 1.25 give 50.
    ''' </summary>
    Function Cst_Fac_20_CstPoints() As Double
        Return Cst_Fac_15_ProductPoints() * Cst_Fac_19_DedParking()
    End Function

    ''' <summary>
    ''' Takes 0.25 points off per inside seat, bottoming out at -10 once there are 40 or more seats;
    ''' store type 3 at location type 1 is exempt and scores 0.
    ''' </summary>
    Function Cst_Fac_21_FastFood() As Double
        Dim ANS As Double = QSR_INSIDE_SEAT_CNT * -0.25
        If QSR_INSIDE_SEAT_CNT > 0 And ANS < -10 Then ANS = -10
        If CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 Then ANS = 0
        Return ANS
    End Function

    ''' <summary>
    ''' Adds 10% of the fueling score only when the selling-area code is 3 or higher.
    ''' </summary>
    Function Cst_Fac_22_FuelPosPts() As Double
        Dim ANS As Double = If(CST_SELL_AREA_LK >= 3, 0.1 * Cst_Fac_04_Fueling(), 0)
        Return ANS
    End Function

    ''' <summary>
    ''' The sum is held in a Single, so it is rounded to single precision before being widened back
    ''' to Double on return.
    ''' </summary>
    Function Cst_Fac_23_FacilityScore() As Double
        Dim ANS As Single = Cst_Fac_01_Access() + Cst_Fac_02_Vis() + Cst_Fac_03_Appear() + Cst_Fac_20_CstPoints() +
            Cst_Fac_21_FastFood() + Cst_Fac_22_FuelPosPts()
        ' Store type 3 at location type 1 gets an 8% uplift on the whole score, on top of its
        ' parking floor and seating exemption.
        If LOCTYP_LK = 1 And CST_STORE_TYPE_LK = 3 Then ANS = ANS * 1.08
        Return ANS
    End Function
#End Region

    ''' <summary>
    ''' Estimates extra gallons across up to three attended grades by turning each grade's price gap
    ''' against the market into a frequency on a piecewise log curve, then weighting it by that
    ''' grade's share of total volume.
    ''' </summary>
    Function Cstore_Attd() As Double
        Dim Cst_At_o1, Cst_At_o2, Cst_At_o3, Cst_SF_o1, Cst_SF_o2, Cst_SF_o3 As Double
        Dim Gas_AT_Pct, Gas_SF_Pct, Gas_Oct1_Pct, Gas_Oct2_Pct, Gas_Oct3_Pct As Double
        Dim Mkt_Gas_AT_Oct1_Px_amt, Mkt_Gas_AT_Oct2_Px_amt, Mkt_Gas_AT_Oct3_Px_amt As Double
        Dim Mkt_Gas_SF_Oct1_Px_amt, Mkt_Gas_SF_Oct2_Px_amt, Mkt_Gas_SF_Oct3_Px_amt As Double
        Dim Mkt_Gas_AT_Oct1_Px_amt_h, Mkt_Gas_AT_Oct2_Px_amt_h, Mkt_Gas_AT_Oct3_Px_amt_h As Double
        Dim Mkt_Gas_SF_Oct1_Px_amt_h, Mkt_Gas_SF_Oct2_Px_amt_h, Mkt_Gas_SF_Oct3_Px_amt_h As Double
        Dim Mkt_Gas_AT_Oct1_Px_amt_l, Mkt_Gas_AT_Oct2_Px_amt_l, Mkt_Gas_AT_Oct3_Px_amt_l As Double
        Dim Mkt_Gas_SF_Oct1_Px_amt_l, Mkt_Gas_SF_Oct2_Px_amt_l, Mkt_Gas_SF_Oct3_Px_amt_l As Double
        Dim Ln_Freq_Hi, Ln_Freq_Mid, Ln_Freq_Lo As Double
        Dim Mkt_Gas_Oct1_Lg_Dif, Mkt_Gas_Oct2_Lg_Dif, Mkt_Gas_Oct3_Lg_Dif, Mkt_Gas_Oct1_Lg_Dif_sf
        Dim Mkt_Gas_Oct2_Lg_Dif_sf, Mkt_Gas_Oct3_Lg_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Md_Dif, Mkt_Gas_Oct2_Md_Dif, Mkt_Gas_Oct3_Md_Dif, Mkt_Gas_Oct1_Md_Dif_sf
        Dim Mkt_Gas_Oct2_Md_Dif_sf, Mkt_Gas_Oct3_Md_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Sm_Dif, Mkt_Gas_Oct2_Sm_Dif, Mkt_Gas_Oct3_Sm_Dif, Mkt_Gas_Oct1_Sm_Dif_sf
        Dim Mkt_Gas_Oct2_Sm_Dif_sf, Mkt_Gas_Oct3_Sm_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Mar, Mkt_Gas_Oct2_Mar, Mkt_Gas_Oct3_Mar, Mkt_Gas_Oct1_Mar_sf, Mkt_Gas_Oct2_Mar_sf
        Dim Mkt_Gas_Oct3_Mar_sf As Double
        Dim Mkt_Gas_Base_Tot_Gal, Mkt_Gas_SF_Base_Tot_Gal, Mkt_Gas_Oct_Tot_Gal As Double
        Dim pct_point, freq_back, Y, Mkt_inc_gal_a As Double


        ' Only when P1_OFFR_ANS is 0 are the store prices set, to the market base prices;
        ' otherwise all six stay at their default of zero, every grade test below fails, and the
        ' function returns 0.
        If P1_OFFR_ANS = 0 Then '15-Oct-18
            Cst_At_o1 = MKT_Gas_Base_AT_Oct1_Prc_AMT
            Cst_At_o2 = MKT_Gas_Base_AT_Oct2_Prc_AMT
            Cst_At_o3 = MKT_Gas_Base_AT_Oct3_Prc_AMT
            Cst_SF_o1 = MKT_Gas_Base_SF_Oct1_Prc_AMT
            Cst_SF_o2 = MKT_Gas_Base_SF_Oct2_Prc_AMT
            Cst_SF_o3 = MKT_Gas_Base_SF_Oct3_Prc_AMT
        End If

        ' Copies the attended and self-serve volume shares and the per-grade shares used to build
        ' each grade's weight.
        Gas_AT_Pct = MKT_Gas_AT_Pct
        Gas_SF_Pct = MKT_Gas_SF_Pct
        Gas_Oct1_Pct = MKT_Gas_OCT1_Pct
        Gas_Oct2_Pct = MKT_Gas_OCT2_Pct
        Gas_Oct3_Pct = MKT_Gas_OCT3_Pct

        Mkt_Gas_AT_Oct1_Px_amt = MKT_Gas_Base_AT_Oct1_Prc_AMT
        Mkt_Gas_AT_Oct2_Px_amt = MKT_Gas_Base_AT_Oct2_Prc_AMT
        Mkt_Gas_AT_Oct3_Px_amt = MKT_Gas_Base_AT_Oct3_Prc_AMT

        ' High and low reference prices sit 6% above and below the attended base price for each
        ' grade.
        Mkt_Gas_AT_Oct1_Px_amt_h = 1.06 * Mkt_Gas_AT_Oct1_Px_amt       '03/10/13 (1.05 to 1.06)
        Mkt_Gas_AT_Oct2_Px_amt_h = 1.06 * Mkt_Gas_AT_Oct2_Px_amt
        Mkt_Gas_AT_Oct3_Px_amt_h = 1.06 * Mkt_Gas_AT_Oct3_Px_amt

        Mkt_Gas_AT_Oct1_Px_amt_l = 0.94 * Mkt_Gas_AT_Oct1_Px_amt       '03/10/13 (.95 to .94)
        Mkt_Gas_AT_Oct2_Px_amt_l = 0.94 * Mkt_Gas_AT_Oct2_Px_amt
        Mkt_Gas_AT_Oct3_Px_amt_l = 0.94 * Mkt_Gas_AT_Oct3_Px_amt

        ' The code raises these to Exp, giving about 6.21 for Hi, 3.20 for Mid and 0.50 for Lo;
        ' these anchor the ends of each curve segment.
        Ln_Freq_Hi = 1.82547
        Ln_Freq_Mid = 1.164
        Ln_Freq_Lo = -0.6931

        '                       -0.6931+l(x)*0.62895    '11/03/2011
        Mkt_Gas_Oct1_Lg_Dif = (Mkt_Gas_AT_Oct1_Px_amt - Mkt_Gas_AT_Oct1_Px_amt_l) * 0.62895
        ' Lg_Dif above is 6% of the price times 0.62895, e.g. a price of 3.00 gives 0.1132; Md_Dif
        ' is fixed at zero, and Sm_Dif is the price minus 106% of it, -0.18 at 3.00.
        Mkt_Gas_Oct1_Md_Dif = 0
        Mkt_Gas_Oct1_Sm_Dif = Mkt_Gas_AT_Oct1_Px_amt - Mkt_Gas_AT_Oct1_Px_amt_h
        Mkt_Gas_Oct2_Lg_Dif = (Mkt_Gas_AT_Oct2_Px_amt - Mkt_Gas_AT_Oct2_Px_amt_l) * 0.62895
        Mkt_Gas_Oct2_Md_Dif = 0
        Mkt_Gas_Oct2_Sm_Dif = Mkt_Gas_AT_Oct2_Px_amt - Mkt_Gas_AT_Oct2_Px_amt_h
        Mkt_Gas_Oct3_Lg_Dif = (Mkt_Gas_AT_Oct3_Px_amt - Mkt_Gas_AT_Oct3_Px_amt_l) * 0.62895
        Mkt_Gas_Oct3_Md_Dif = 0
        Mkt_Gas_Oct3_Sm_Dif = Mkt_Gas_AT_Oct3_Px_amt - Mkt_Gas_AT_Oct3_Px_amt_h
        Mkt_Gas_Oct1_Lg_Dif_sf = (Mkt_Gas_SF_Oct1_Px_amt - Mkt_Gas_SF_Oct1_Px_amt_l) * 0.62895
        Mkt_Gas_Oct1_Md_Dif_sf = 0
        Mkt_Gas_Oct1_Sm_Dif_sf = Mkt_Gas_SF_Oct1_Px_amt - Mkt_Gas_SF_Oct1_Px_amt_h
        Mkt_Gas_Oct2_Lg_Dif_sf = (Mkt_Gas_SF_Oct2_Px_amt - Mkt_Gas_SF_Oct2_Px_amt_l) * 0.62895
        Mkt_Gas_Oct2_Md_Dif_sf = 0
        Mkt_Gas_Oct2_Sm_Dif_sf = Mkt_Gas_SF_Oct2_Px_amt - Mkt_Gas_SF_Oct2_Px_amt_h
        Mkt_Gas_Oct3_Lg_Dif_sf = (Mkt_Gas_SF_Oct3_Px_amt - Mkt_Gas_SF_Oct3_Px_amt_l) * 0.62895
        Mkt_Gas_Oct3_Md_Dif_sf = 0
        Mkt_Gas_Oct3_Sm_Dif_sf = Mkt_Gas_SF_Oct3_Px_amt - Mkt_Gas_SF_Oct3_Px_amt_h


        ' Each grade's weight is its grade share times the attended share times 0.02, e.g. shares
        ' 50 and 60 give 0.6.
        Mkt_Gas_Oct1_Mar = Gas_Oct1_Pct * Gas_AT_Pct * 0.02
        Mkt_Gas_Oct2_Mar = Gas_Oct2_Pct * Gas_AT_Pct * 0.02
        Mkt_Gas_Oct3_Mar = Gas_Oct3_Pct * Gas_AT_Pct * 0.02
        Mkt_Gas_Oct1_Mar_sf = Gas_Oct1_Pct * Gas_SF_Pct * 0.02
        Mkt_Gas_Oct2_Mar_sf = Gas_Oct2_Pct * Gas_SF_Pct * 0.02
        Mkt_Gas_Oct3_Mar_sf = Gas_Oct3_Pct * Gas_SF_Pct * 0.02


        Mkt_Gas_SF_Base_Tot_Gal = 0
        Mkt_Gas_Base_Tot_Gal = 0
        Mkt_inc_gal_a = 0

        ' The denominator adds the weights of every priced grade, attended and self-serve, so each
        ' grade's result below is scaled by its fraction of all offered volume.
        If Cst_At_o1 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct1_Mar
        If Cst_At_o2 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct2_Mar
        If Cst_At_o3 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct3_Mar
        If Cst_SF_o1 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct1_Mar_sf
        If Cst_SF_o2 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct2_Mar_sf
        If Cst_SF_o3 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct3_Mar_sf

        ' Each grade is scored only when both the store price and the market price are positive;
        ' grades 2 and 3 repeat this block with their own values.
        If Cst_At_o1 > 0 And Mkt_Gas_AT_Oct1_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            ' The gap is the market price minus the store price; with P1_OFFR_ANS at 0 both come
            ' from the same base price, so the gap is 0.
            pct_point = Mkt_Gas_AT_Oct1_Px_amt - Cst_At_o1

            ' Gaps larger than Lg_Dif fall on the top segment.
            If pct_point > Mkt_Gas_Oct1_Lg_Dif Then
                ' At a gap equal to Lg_Dif this gives Y = Hi, joining the middle segment, and Y
                ' rises by (Hi - Mid) / Lg_Dif for each unit beyond that.
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct1_Lg_Dif * Ln_Freq_Mid)) / (Mkt_Gas_Oct1_Lg_Dif)
                ' Capping Y at 174 keeps Exp well inside the range a Double can hold.
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                ' Top-segment frequency is capped at 9.21, above the 6.2 cap used for the middle
                ' segments.
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                ' A gap below Sm_Dif means the store is more than 6% above the base price, and the
                ' frequency drops to 0.
                If pct_point < Mkt_Gas_Oct1_Sm_Dif Then
                    freq_back = 0
                Else
                    ' Because Md_Dif is 0, this runs Y linearly from Mid at a gap of 0 to Hi at a
                    ' gap of Lg_Dif, so the frequency climbs from about 3.20 to about 6.2.
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct1_Lg_Dif) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct1_Md_Dif - Mkt_Gas_Oct1_Lg_Dif)) + Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        ' With Sm_Dif at zero the interpolation below would divide by zero, so the
                        ' midpoint frequency of 3.2 is used directly.
                        If Mkt_Gas_Oct1_Sm_Dif = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            ' Runs Y from Mid at a gap of 0 down to Lo at a gap of Sm_Dif; a gap
                            ' of 0 gives Y = 1.164, for a frequency of about 3.20.
                            Y = (((pct_point - Mkt_Gas_Oct1_Md_Dif) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct1_Sm_Dif - Mkt_Gas_Oct1_Md_Dif)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            ' Gallons = weight times (0.05 + (freq - 0.5) / 6) times 200 / total weight; for a
            ' single offered grade, freq 0.5 gives 10, 3.2 gives about 100, 6.2 gives 200, and
            ' freq 0 gives about -6.7.
            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct1_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct1_Mar / 6))) * (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_a = Mkt_inc_gal_a + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Same scoring as grade 1, using the grade-2 attended price, thresholds and weight.
        If Cst_At_o2 > 0 And Mkt_Gas_AT_Oct2_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            pct_point = Mkt_Gas_AT_Oct2_Px_amt - Cst_At_o2

            If pct_point > Mkt_Gas_Oct2_Lg_Dif Then
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct2_Lg_Dif * Ln_Freq_Mid)) / (Mkt_Gas_Oct2_Lg_Dif)
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                If pct_point < Mkt_Gas_Oct2_Sm_Dif Then
                    freq_back = 0
                Else
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct2_Lg_Dif) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct2_Md_Dif - Mkt_Gas_Oct2_Lg_Dif)) + Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        If Mkt_Gas_Oct2_Sm_Dif = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            Y = (((pct_point - Mkt_Gas_Oct2_Md_Dif) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct2_Sm_Dif - Mkt_Gas_Oct2_Md_Dif)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct2_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct2_Mar / 6))) * (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_a = Mkt_inc_gal_a + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Same scoring as grade 1, using the grade-3 attended price, thresholds and weight.
        If Cst_At_o3 > 0 And Mkt_Gas_AT_Oct3_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            pct_point = Mkt_Gas_AT_Oct3_Px_amt - Cst_At_o3

            If pct_point > Mkt_Gas_Oct3_Lg_Dif Then
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct3_Lg_Dif * Ln_Freq_Mid)) / (Mkt_Gas_Oct3_Lg_Dif)
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                If pct_point < Mkt_Gas_Oct3_Sm_Dif Then
                    freq_back = 0
                Else
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct3_Lg_Dif) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct3_Md_Dif - Mkt_Gas_Oct3_Lg_Dif)) + Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        If Mkt_Gas_Oct3_Sm_Dif = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            Y = (((pct_point - Mkt_Gas_Oct3_Md_Dif) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct3_Sm_Dif - Mkt_Gas_Oct3_Md_Dif)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct3_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct3_Mar / 6))) * (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_a = Mkt_inc_gal_a + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Returns the sum over scored attended grades, or 0 when none qualify.
        Cstore_Attd = Mkt_inc_gal_a
    End Function

    ''' <summary>
    ''' Mirrors Cstore_Attd for self-serve prices; the Mar and Mar_sf names are swapped, so here Mar
    ''' holds the self-serve weights and Mar_sf the attended ones.
    ''' </summary>
    Function CStore_Self() As Double
        Dim Cst_At_o1, Cst_At_o2, Cst_At_o3, Cst_SF_o1, Cst_SF_o2, Cst_SF_o3 As Double
        Dim Gas_AT_Pct, Gas_SF_Pct, Gas_Oct1_Pct, Gas_Oct2_Pct, Gas_Oct3_Pct As Double
        Dim Mkt_Gas_SF_Oct1_Px_amt, Mkt_Gas_SF_Oct2_Px_amt, Mkt_Gas_SF_Oct3_Px_amt As Double
        Dim Mkt_Gas_AT_Oct1_Px_amt_h, Mkt_Gas_AT_Oct2_Px_amt_h, Mkt_Gas_AT_Oct3_Px_amt_h As Double
        Dim Mkt_Gas_SF_Oct1_Px_amt_l, Mkt_Gas_SF_Oct2_Px_amt_l, Mkt_Gas_SF_Oct3_Px_amt_l As Double
        Dim Ln_Freq_Hi, Ln_Freq_Mid, Ln_Freq_Lo As Double
        Dim Mkt_Gas_Oct1_Lg_Dif_sf, Mkt_Gas_Oct2_Lg_Dif_sf, Mkt_Gas_Oct3_Lg_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Md_Dif_sf, Mkt_Gas_Oct2_Md_Dif_sf, Mkt_Gas_Oct3_Md_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Sm_Dif_sf, Mkt_Gas_Oct2_Sm_Dif_sf, Mkt_Gas_Oct3_Sm_Dif_sf As Double
        Dim Mkt_Gas_Oct1_Mar, Mkt_Gas_Oct2_Mar, Mkt_Gas_Oct3_Mar, Mkt_Gas_Oct1_Mar_sf, Mkt_Gas_Oct2_Mar_sf
        Dim Mkt_Gas_Oct3_Mar_sf As Double
        Dim Mkt_Gas_Base_Tot_Gal, Mkt_Gas_Oct_Tot_Gal As Double
        Dim pct_point, freq_back, Y, Mkt_inc_gal_sf As Double

        ' As in Cstore_Attd, the store prices are set only when P1_OFFR_ANS is 0; otherwise they
        ' stay zero and the result is 0.
        If P1_OFFR_ANS = 0 Then
            Cst_SF_o1 = MKT_Gas_Base_SF_Oct1_Prc_AMT
            Cst_SF_o2 = MKT_Gas_Base_SF_Oct2_Prc_AMT
            Cst_SF_o3 = MKT_Gas_Base_SF_Oct3_Prc_AMT
            Cst_At_o1 = MKT_Gas_Base_AT_Oct1_Prc_AMT
            Cst_At_o2 = MKT_Gas_Base_AT_Oct2_Prc_AMT
            Cst_At_o3 = MKT_Gas_Base_AT_Oct3_Prc_AMT
        End If

        Mkt_Gas_SF_Oct1_Px_amt = MKT_Gas_Base_SF_Oct1_Prc_AMT
        Mkt_Gas_SF_Oct2_Px_amt = MKT_Gas_Base_SF_Oct2_Prc_AMT
        Mkt_Gas_SF_Oct3_Px_amt = MKT_Gas_Base_SF_Oct3_Prc_AMT
        ' Despite the AT in their names, these high references are 106% of the self-serve base
        ' prices and feed the self-serve Sm_Dif thresholds.
        Mkt_Gas_AT_Oct1_Px_amt_h = 1.06 * MKT_Gas_Base_SF_Oct1_Prc_AMT       '10/24/14 (1.05 to 1.06)
        Mkt_Gas_AT_Oct2_Px_amt_h = 1.06 * MKT_Gas_Base_SF_Oct2_Prc_AMT
        Mkt_Gas_AT_Oct3_Px_amt_h = 1.06 * MKT_Gas_Base_SF_Oct3_Prc_AMT
        Mkt_Gas_SF_Oct1_Px_amt_l = 0.94 * MKT_Gas_Base_SF_Oct1_Prc_AMT      '10/24/14 (.95 to .94)
        Mkt_Gas_SF_Oct2_Px_amt_l = 0.94 * MKT_Gas_Base_SF_Oct2_Prc_AMT
        Mkt_Gas_SF_Oct3_Px_amt_l = 0.94 * MKT_Gas_Base_SF_Oct3_Prc_AMT
        Gas_AT_Pct = MKT_Gas_AT_Pct
        Gas_SF_Pct = MKT_Gas_SF_Pct
        Gas_Oct1_Pct = MKT_Gas_OCT1_Pct
        Gas_Oct2_Pct = MKT_Gas_OCT2_Pct
        Gas_Oct3_Pct = MKT_Gas_OCT3_Pct

        Ln_Freq_Hi = 1.82547
        Ln_Freq_Mid = 1.164
        Ln_Freq_Lo = -0.6931

        '                                -0.6931+l(x)*0.62895    '11/03/2011
        Mkt_Gas_Oct1_Lg_Dif_sf = (Mkt_Gas_SF_Oct1_Px_amt - Mkt_Gas_SF_Oct1_Px_amt_l) * 0.62895
        Mkt_Gas_Oct1_Md_Dif_sf = 0
        Mkt_Gas_Oct1_Sm_Dif_sf = Mkt_Gas_SF_Oct1_Px_amt - Mkt_Gas_AT_Oct1_Px_amt_h
        Mkt_Gas_Oct2_Lg_Dif_sf = (Mkt_Gas_SF_Oct2_Px_amt - Mkt_Gas_SF_Oct2_Px_amt_l) * 0.62895
        Mkt_Gas_Oct2_Md_Dif_sf = 0
        Mkt_Gas_Oct2_Sm_Dif_sf = Mkt_Gas_SF_Oct2_Px_amt - Mkt_Gas_AT_Oct2_Px_amt_h
        Mkt_Gas_Oct3_Lg_Dif_sf = (Mkt_Gas_SF_Oct3_Px_amt - Mkt_Gas_SF_Oct3_Px_amt_l) * 0.62895
        Mkt_Gas_Oct3_Md_Dif_sf = 0
        Mkt_Gas_Oct3_Sm_Dif_sf = Mkt_Gas_SF_Oct3_Px_amt - Mkt_Gas_AT_Oct3_Px_amt_h
        ' Mar_sf weights here use the attended share and Mar below uses the self-serve share, so
        ' the total built next equals the denominator in Cstore_Attd.
        Mkt_Gas_Oct1_Mar_sf = Gas_Oct1_Pct * Gas_AT_Pct * 0.02
        Mkt_Gas_Oct2_Mar_sf = Gas_Oct2_Pct * Gas_AT_Pct * 0.02
        Mkt_Gas_Oct3_Mar_sf = Gas_Oct3_Pct * Gas_AT_Pct * 0.02

        Mkt_Gas_Oct1_Mar = Gas_Oct1_Pct * Gas_SF_Pct * 0.02
        Mkt_Gas_Oct2_Mar = Gas_Oct2_Pct * Gas_SF_Pct * 0.02
        Mkt_Gas_Oct3_Mar = Gas_Oct3_Pct * Gas_SF_Pct * 0.02

        Mkt_Gas_Base_Tot_Gal = 0
        Mkt_inc_gal_sf = 0
        ' The denominator again covers every priced grade in both service types, so the attended
        ' and self-serve results are on the same scale.
        If Cst_SF_o1 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct1_Mar
        If Cst_SF_o2 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct2_Mar
        If Cst_SF_o3 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct3_Mar
        If Cst_At_o1 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct1_Mar_sf
        If Cst_At_o2 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct2_Mar_sf
        If Cst_At_o3 > 0 Then Mkt_Gas_Base_Tot_Gal = Mkt_Gas_Base_Tot_Gal + Mkt_Gas_Oct3_Mar_sf

        ' Scores self-serve grade 1 with the same curve as the attended case, using the self-serve
        ' gap and thresholds.
        If Cst_SF_o1 > 0 And Mkt_Gas_SF_Oct1_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            pct_point = Mkt_Gas_SF_Oct1_Px_amt - Cst_SF_o1

            If pct_point > Mkt_Gas_Oct1_Lg_Dif_sf Then
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct1_Lg_Dif_sf * Ln_Freq_Mid)) / (Mkt_Gas_Oct1_Lg_Dif_sf)
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                If pct_point < Mkt_Gas_Oct1_Sm_Dif_sf Then
                    freq_back = 0
                Else
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct1_Lg_Dif_sf) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct1_Md_Dif_sf - Mkt_Gas_Oct1_Lg_Dif_sf)) +
                            Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        If Mkt_Gas_Oct1_Sm_Dif_sf = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            Y = (((pct_point - Mkt_Gas_Oct1_Md_Dif_sf) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct1_Sm_Dif_sf - Mkt_Gas_Oct1_Md_Dif_sf)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            ' Uses the self-serve weight Mar, so a single offered self-serve grade at a zero gap
            ' again yields about 100.
            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct1_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct1_Mar / 6))) *
                                   (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_sf = Mkt_inc_gal_sf + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Same scoring as self-serve grade 1, using the grade-2 values.
        If Cst_SF_o2 > 0 And Mkt_Gas_SF_Oct2_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            pct_point = Mkt_Gas_SF_Oct2_Px_amt - Cst_SF_o2

            If pct_point > Mkt_Gas_Oct2_Lg_Dif_sf Then
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct2_Lg_Dif_sf * Ln_Freq_Mid)) / (Mkt_Gas_Oct2_Lg_Dif_sf)
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                If pct_point < Mkt_Gas_Oct2_Sm_Dif_sf Then
                    freq_back = 0
                Else
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct2_Lg_Dif_sf) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct2_Md_Dif_sf - Mkt_Gas_Oct2_Lg_Dif_sf)) +
                            Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        If Mkt_Gas_Oct2_Sm_Dif_sf = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            Y = (((pct_point - Mkt_Gas_Oct2_Md_Dif_sf) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct2_Sm_Dif_sf - Mkt_Gas_Oct2_Md_Dif_sf)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct2_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct2_Mar / 6))) *
                                   (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_sf = Mkt_inc_gal_sf + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Same scoring as self-serve grade 1, using the grade-3 values.
        If Cst_SF_o3 > 0 And Mkt_Gas_SF_Oct3_Px_amt > 0 Then
            freq_back = 0
            Mkt_Gas_Oct_Tot_Gal = 0

            pct_point = Mkt_Gas_SF_Oct3_Px_amt - Cst_SF_o3

            If pct_point > Mkt_Gas_Oct3_Lg_Dif_sf Then
                Y = ((pct_point * (Ln_Freq_Hi - Ln_Freq_Mid)) + (Mkt_Gas_Oct3_Lg_Dif_sf * Ln_Freq_Mid)) / (Mkt_Gas_Oct3_Lg_Dif_sf)
                If Y < 174 Then Y = Y Else Y = 174
                freq_back = Exp(Y)
                If freq_back > 9.21 Then freq_back = 9.21
            Else
                If pct_point < Mkt_Gas_Oct3_Sm_Dif_sf Then
                    freq_back = 0
                Else
                    If pct_point > 0 Then
                        Y = (((pct_point - Mkt_Gas_Oct3_Lg_Dif_sf) * (Ln_Freq_Mid - Ln_Freq_Hi)) / (Mkt_Gas_Oct3_Md_Dif_sf - Mkt_Gas_Oct3_Lg_Dif_sf)) +
                            Ln_Freq_Hi
                        If Y < 174 Then Y = Y Else Y = 174
                        freq_back = Exp(Y)
                        If freq_back < 0.5 Then freq_back = 0.5
                        If freq_back > 6.2 Then freq_back = 6.2

                    Else
                        If Mkt_Gas_Oct3_Sm_Dif_sf = 0 Then '05/18/09
                            freq_back = 3.2     '05/18/09 - Gasoline (12/12/08)
                        Else
                            Y = (((pct_point - Mkt_Gas_Oct3_Md_Dif_sf) * (Ln_Freq_Lo - Ln_Freq_Mid)) / (Mkt_Gas_Oct3_Sm_Dif_sf - Mkt_Gas_Oct3_Md_Dif_sf)) + Ln_Freq_Mid
                            If Y < 174 Then Y = Y Else Y = 174
                            freq_back = Exp(Y)
                            If freq_back < 0.5 Then freq_back = 0.5
                            If freq_back > 6.2 Then freq_back = 6.2
                        End If
                    End If
                End If
            End If

            Mkt_Gas_Oct_Tot_Gal = ((0.05 * Mkt_Gas_Oct3_Mar) + ((freq_back - 0.5) * (Mkt_Gas_Oct3_Mar / 6))) *
                                   (200 / Mkt_Gas_Base_Tot_Gal)
            Mkt_inc_gal_sf = Mkt_inc_gal_sf + Mkt_Gas_Oct_Tot_Gal
        End If

        ' Returns the sum over scored self-serve grades, or 0 when none qualify.
        CStore_Self = Mkt_inc_gal_sf
    End Function

#Region "Merch-oil Section"
    ''' <summary>
    ''' Flags grade 4 as offered (1) whenever its type code is positive.
    ''' </summary>
    Function Merch_Oct4_Offr_Ans() As Double
        Dim ANS = If(GAS_OCT4_TYPE_LK > 0, 1, 0)
        Return ANS
    End Function

    ''' <summary>
    ''' Flags grade 5 as offered (1) whenever its type code is positive.
    ''' </summary>
    Function Merch_Oct5_Offr_Ans() As Double
        Dim ANS = If(GAS_OCT5_TYPE_LK > 0, 1, 0)
        Return ANS
    End Function

    ''' <summary>
    ''' Bank-card or debit-card acceptance adds a single 10 points, even when both are accepted.
    ''' </summary>
    Function Merch_IMV_Bank_or_Credit_Card() As Double
        Dim ANS = If(BANK_CARD_ACCPT_ANS = 1 Or DEBT_CARD_ACPTR_ANS = 1, 10, 0)
        Return ANS
    End Function

    ''' <summary>
    ''' Combines company-card and bank/debit points, from 0 up to 20.
    ''' </summary>
    Function Merch_IMV_Calc() As Double
        Dim ANS = Merch_IMV_Company() + Merch_IMV_Bank_or_Credit_Card()
        Return ANS
    End Function

    Function Merch_IMV_Company() As Double
        Dim ANS = If(COMP_CARD_ACCPT_ANS = 1, 10, 0)
        Return ANS
    End Function
#End Region

#Region "QSR Mod"
    ''' <summary>
    ''' Ratings 1 to 5 map to -5, 0, 4, 7 and 9; any other rating leaves Vals at its default of 0.
    ''' </summary>
    Function QSR_Visibility() As Double
        Dim Vals, ANS As Double
        If VIS_RATE = 1 Then Vals = -5
        If VIS_RATE = 2 Then Vals = 0
        If VIS_RATE = 3 Then Vals = 4
        If VIS_RATE = 4 Then Vals = 7
        If VIS_RATE = 5 Then Vals = 9
        ANS = Vals
        Return ANS
    End Function

    ''' <summary>
    ''' Ratings 1 to 5 map to -5, 2, 9, 15 and 20; any other rating scores 0.
    ''' </summary>
    Function QSR_Appearance() As Double
        Dim Val, ANS As Double
        If APP_RATE = 1 Then Val = -5
        If APP_RATE = 2 Then Val = 2
        If APP_RATE = 3 Then Val = 9
        If APP_RATE = 4 Then Val = 15
        If APP_RATE = 5 Then Val = 20
        ANS = Val
        Return ANS
    End Function

    ''' <summary>
    ''' Weights the frontage code by 1.1 and the depth code by 0.8, raises the sum to the power 1.1
    ''' and scales by 2.5, e.g. codes 2 and 3 give 4.6^1.1 * 2.5, about 13.4.
    ''' </summary>
    Function QSR_LotSize() As Double
        Dim ANS As Double = 0

        ANS = ((LOT_FRONT_RANGE_LK * 1.1) + (LOT_DEPTH_RANGE_LK * 0.8)) ^ 1.1 * 2.5
        ' The smallest lot, codes 1 and 1, scores 0 rather than about 5.1.
        If LOT_FRONT_RANGE_LK = 1 And LOT_DEPTH_RANGE_LK = 1 Then ANS = 0

        Return ANS
    End Function

    Function QSR_Registers() As Double
        ' Gives 2.5 points per register capped at 8, so three registers give 7.5 and four or more
        ' give 8.
        Dim ANS As Double = REGISTER_CNT * 2.5
        If ANS > 8 Then ANS = 8
        Return ANS
    End Function

    Function QSR_Spigots() As Double
        ' Gives one point per fountain spigot up to 20.
        Dim ANS As Double = If(CST_FOUNTAIN_DRINK_SPG_CNT > 20, 20, CST_FOUNTAIN_DRINK_SPG_CNT)
        Return ANS
    End Function

    Function QSR_InsideAppearance() As Double
        Dim Val As Double = 0, ANS As Double
        ' Ratings 1 to 5 map to -5, 0, 5, 10 and 14; any other rating scores 0 unless the next
        ' line applies.
        If CST_INSIDE_APP_RATE = 1 Then Val = -5
        If CST_INSIDE_APP_RATE = 2 Then Val = 0
        If CST_INSIDE_APP_RATE = 3 Then Val = 5
        If CST_INSIDE_APP_RATE = 4 Then Val = 10
        If CST_INSIDE_APP_RATE = 5 Then Val = 14
        ' An unrated inside (0) scores as a mid rating of 5 when P3_OFFR_ANS is 1.
        If CST_INSIDE_APP_RATE = 0 And P3_OFFR_ANS = 1 Then Val = 5
        ANS = Val
        Return ANS
    End Function

    Function QSR_Total1() As Double
        Dim Vals As Double
        ' Adds the QSR store, inside, spigot, register, deli, bakery and lot scores into the base
        ' that QSR_ParkingSpaces scales.
        Vals = QSR_Cstore() + QSR_InsideAppearance() + QSR_Spigots() + QSR_Registers() + QSR_DeliPts() + QSR_BakeryPts() + QSR_LotSize()
        Return Vals
    End Function

    Function QSR_ParkingSpaces() As Double
        Dim ANS As Double

        Dim PK_SPC As Double = 0
        Dim LOCTYP_FAC As Double = 0
        Dim PK_HR_VEH_RTE As Double = 0
        Dim GROUP_PK_HR_VEH_RTE As Double = 0


        ' Uses the same spaces-plus-quarter-positions count as Cst_Fac_16, but bounded to 0.2
        ' through 45.
        PK_SPC = (CST_DED_PARK_CNT + (0.25 * (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT))) / 10
        If PK_SPC < 0.2 Then PK_SPC = 0.2
        If PK_SPC > 45 Then PK_SPC = 45

        ' The cap of 45 limits the factor to about 3.13 after the 0.3 power.
        LOCTYP_FAC = PK_SPC ^ 0.3

        ' Store type 3 at location type 1 is floored at 1 here, not at the 0.8 used by Cst_Fac_18.
        If CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 And LOCTYP_FAC < 1 Then LOCTYP_FAC = 1

        ' With the 1.25 scale the factor runs from about 0.78 up to about 3.92.
        PK_HR_VEH_RTE = 1.25 * LOCTYP_FAC

        ' Multiplies the QSR total by the parking factor, e.g. a total of 40 at factor 1.25 gives
        ' 50.
        GROUP_PK_HR_VEH_RTE = QSR_Total1() * PK_HR_VEH_RTE

        ANS = GROUP_PK_HR_VEH_RTE
        Return ANS
    End Function
#End Region

End Module
