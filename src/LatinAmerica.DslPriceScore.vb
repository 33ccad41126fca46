' Computes one diesel price score for an outlet. It compares up to four diesel offers (attended
' and self-service, two grades each) against market average, high and low prices, all read from
' module-level values that must be set before the call. For each priced offer, the gap to its
' market average is mapped through an exponential curve to a rating, and the rating is clamped.
' Each rating is then weighted by market product and service ratios and normalised by the combined
' weight of all priced offers. If anything throws, a message box names the outlet and the total
' built so far is returned.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports ZedGraph
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Grouping
Imports Syncfusion.XlsIO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Data.DataColumn
Imports System.Drawing.Drawing2D
Imports GoogleDirections
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting.Chart
Imports System.Security.Claims
Imports System.Windows
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.DataSource
Imports System.Globalization.CultureInfo
Imports Syncfusion.Windows.Forms.Grid.Grouping

Partial Module LatinAmerica

    ''' <summary>
    ''' The function has no As clause, so it returns Object holding the Integer total. An offer adds
    ''' to the score only when both its own price and its market average are above zero.
    ''' </summary>
    Private Function Dsl_PriceScore()
        ' PrceDspt is an Integer, so each Double contribution added to it is rounded to a whole
        ' number (ties to even) at the moment it is added. DCount holds the summed weights that
        ' every contribution is divided by.
        Dim PrceDspt As Integer, DCount As Double

        ' These are untyped locals, so they are Object and reused by all four offers. Each offer
        ' block resets the two score variables before using them.
        Dim Dsl_AtmDWRS, Dsl_AtmDWRS_TMP, Dsl_Pow

        PrceDspt = 0
        DCount = 0

        Try
            ' A price of zero or less means the outlet does not sell that offer. Such an offer is
            ' left out of DCount and skipped in scoring.
            Dim DieSLTodayPrice_AT = DSL_ATTD_GRD1_PRICE
            Dim DieSLTodayPrice_AG = DSL_ATTD_GRD2_PRICE
            Dim DieSLTodayPrice_SG = DSL_SELF_GRD1_PRICE
            Dim DieSLTodayPrice_SGT = DSL_SELF_GRD2_PRICE

            Dim MKT_DSL_ATTD_SERVICE_RATIO = MKT_SERVICE_RATIO_ATTD_DSL
            Dim MKT_DSL_SELF_SERVICE_RATIO = MKT_SERVICE_RATIO_SELF_DSL

            Dim MKT_DSL_G1_PRODUCT_RATIO = MKT_PRODUCT_RATIO_DSL_GRD1 'Per Stations G1
            Dim MKT_DSL_G2_PRODUCT_RATIO = MKT_PRODUCT_RATIO_DSL_GRD2 'Per Stations G2

            'MKT Average Price
            Dim DSL_AVE_PRICE_ATTD_GRD1 = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0)
            Dim DSL_AVE_PRICE_ATTD_GRD2 = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0)
            Dim DSL_AVE_PRICE_SELF_GRD1 = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0)
            Dim DSL_AVE_PRICE_SELF_GRD2 = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0)

            'MKT High Price
            Dim DSL_HI_PRICE_ATTD_GRD1 = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * MKT_DSL_ATTD_GRD1_HI_PCT
            ' The high and low market prices are the average scaled by percentage factors. The
            ' high factor is normally above 1, which makes DFrm_I142 negative; the low factor is
            ' normally below 1, which makes DFrm_I141 positive.
            Dim DSL_HI_PRICE_ATTD_GRD2 = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_HI_PCT, 0)
            Dim DSL_HI_PRICE_SELF_GRD1 = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * MKT_DSL_SELF_GRD1_HI_PCT
            Dim DSL_HI_PRICE_SELF_GRD2 = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_HI_PCT, 0)

            'MKT Low Price
            Dim DSL_LO_PRICE_ATTD_GRD1 = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * MKT_DSL_ATTD_GRD1_LO_PCT

            Dim DSL_LO_PRICE_ATTD_GRD2 = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_LO_PCT, 0)

            Dim DSL_LO_PRICE_SELF_GRD1 = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * MKT_DSL_SELF_GRD1_LO_PCT
            Dim DSL_LO_PRICE_SELF_GRD2 = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_LO_PCT, 0)


            ' These constants are exponents for the rating curve. Exp(1.164) ≈ 3.2 is the rating
            ' at exactly the market average, Exp(1.82547) ≈ 6.2 is the rating at the cheap
            ' threshold, and Exp(-0.6931) ≈ 0.5 is the rating at the market high price.
            Dim Dsl_PtyFctr = 1.82547
            Dim Dsl_Dequ = 1.164
            Dim Dsl_PtyFctr1 = -0.6931


            ' The cheap-side threshold is 0.62895 of the gap between average and low. For example,
            ' an average of 10 with a low of 9 gives a threshold of 0.62895.
            Dim DFrm_I141 = (DSL_AVE_PRICE_ATTD_GRD1 - DSL_LO_PRICE_ATTD_GRD1) * 0.62895
            Dim DFrm_I141_0 = 0

            ' The dear-side threshold is the average minus the high price, which is negative when
            ' the high price exceeds the average. A price above the high price therefore gives a
            ' difference below this value.
            Dim DFrm_I142 = DSL_AVE_PRICE_ATTD_GRD1 - DSL_HI_PRICE_ATTD_GRD1

            Dim DFrm_I220 = (DSL_AVE_PRICE_ATTD_GRD2 - DSL_LO_PRICE_ATTD_GRD2) * 0.62895
            Dim DFrm_I220_0 = 0

            Dim DFrm_I221 = DSL_AVE_PRICE_ATTD_GRD2 - DSL_HI_PRICE_ATTD_GRD2

            Dim DFrm_I284 = (DSL_AVE_PRICE_SELF_GRD1 - DSL_LO_PRICE_SELF_GRD1) * 0.62895
            Dim DFrm_I284_0 = 0

            Dim DFrm_I285 = DSL_AVE_PRICE_SELF_GRD1 - DSL_HI_PRICE_SELF_GRD1

            Dim DFrm_I363 = (DSL_AVE_PRICE_SELF_GRD2 - DSL_LO_PRICE_SELF_GRD2) * 0.62895
            Dim DFrm_I363_0 = 0

            Dim DFrm_I364 = DSL_AVE_PRICE_SELF_GRD2 - DSL_HI_PRICE_SELF_GRD2

            'Diesel Product Ratio

            Dim DSL_P1_SVC_RATIO = (MKT_DSL_G1_PRODUCT_RATIO * MKT_DSL_ATTD_SERVICE_RATIO) * 0.02
            ' Each weight is the product ratio times the service ratio times 0.02. For example,
            ' ratios of 60 and 50 give 60 × 50 × 0.02 = 60.
            Dim DSL_P2_SVC_RATIO = (MKT_DSL_G2_PRODUCT_RATIO * MKT_DSL_ATTD_SERVICE_RATIO) * 0.02
            Dim DSL_P3_SVC_RATIO = (MKT_DSL_G1_PRODUCT_RATIO * MKT_DSL_SELF_SERVICE_RATIO) * 0.02
            Dim DSL_P4_SVC_RATIO = (MKT_DSL_G2_PRODUCT_RATIO * MKT_DSL_SELF_SERVICE_RATIO) * 0.02

            DCount = 0
            PrceDspt = 0

            ' DCount sums the weights of offers that have a price. It counts an offer even when
            ' that offer's market average is zero, although that offer adds nothing to the score.
            If DieSLTodayPrice_AT > 0 Then
                DCount = DCount + DSL_P1_SVC_RATIO
            End If
            If DieSLTodayPrice_AG > 0 Then
                DCount = DCount + DSL_P2_SVC_RATIO
            End If
            If DieSLTodayPrice_SG > 0 Then
                DCount = DCount + DSL_P3_SVC_RATIO
            End If
            If DieSLTodayPrice_SGT > 0 Then
                DCount = DCount + DSL_P4_SVC_RATIO
            End If
            ' When no priced grade carries a market weight, the priced grades weigh the same, so
            ' no grade scores 0/0.
            If DCount = 0 Then
                ' When no offer has a price, DCount stays 0. None of the offer blocks run, so no
                ' division by DCount happens and the result is 0.
                DSL_P1_SVC_RATIO = 1 : DSL_P2_SVC_RATIO = 1 : DSL_P3_SVC_RATIO = 1 : DSL_P4_SVC_RATIO = 1
                For Each p In {DieSLTodayPrice_AT, DieSLTodayPrice_AG, DieSLTodayPrice_SG, DieSLTodayPrice_SGT}
                    If p > 0 Then DCount += 1
                Next
            End If


            If (DieSLTodayPrice_AT > 0 And DSL_AVE_PRICE_ATTD_GRD1 > 0) Then

                Dsl_AtmDWRS = 0
                Dsl_AtmDWRS_TMP = 0
                ' A positive difference means the outlet is cheaper than the market average; a
                ' negative one means it is dearer.
                Dim PDL_AVE_PRICE_ATTD_GRD1 = DSL_AVE_PRICE_ATTD_GRD1 - DieSLTodayPrice_AT
                ' An offer priced above the market high rates 0. Through the formula below, that
                ' rating contributes about -0.033 × weight, so it pulls the total down.
                If PDL_AVE_PRICE_ATTD_GRD1 < DFrm_I142 Then
                    Dsl_AtmDWRS = 0
                ElseIf PDL_AVE_PRICE_ATTD_GRD1 <= 0 Then

                    ' Between the high price and the average, the exponent moves linearly from
                    ' -0.6931 to 1.164, so the rating rises from about 0.5 to about 3.2 as the
                    ' price approaches the average.
                    Dsl_Pow = ((PDL_AVE_PRICE_ATTD_GRD1 * (Dsl_PtyFctr1 - Dsl_Dequ)) / DFrm_I142) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    ' The clamp keeps the rating within 0.5 to 6.2, the range that the weighting
                    ' step maps to 5% and 100% of the weight.
                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If

                ElseIf PDL_AVE_PRICE_ATTD_GRD1 > 0 And PDL_AVE_PRICE_ATTD_GRD1 <= DFrm_I141 Then

                    ' Between the average and the cheap threshold, the exponent moves linearly
                    ' from 1.164 to 1.82547. For example, an average of 10, a threshold of 0.62895
                    ' and a price of 9.8 give a difference of 0.2, an exponent of 1.374 and a
                    ' rating of about 3.95.
                    Dsl_Pow = (PDL_AVE_PRICE_ATTD_GRD1 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I141)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If

                ElseIf PDL_AVE_PRICE_ATTD_GRD1 > DFrm_I141 Then
                    ' Beyond the cheap threshold, the same line is extrapolated upward and capped
                    ' at 9.21, so very cheap prices can earn more than the full weight.
                    Dsl_Pow = (PDL_AVE_PRICE_ATTD_GRD1 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I141)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS > 9.21 Then
                        Dsl_AtmDWRS = 9.21
                    End If
                Else
                    ' This branch is reached only if every comparison above fails, as happens when
                    ' the difference is NaN.
                    Dsl_AtmDWRS = 3.2
                End If

                ' The rating maps linearly to a share of the weight: 0.5 gives 0.05 × weight and
                ' 6.2 gives exactly the full weight. The factor 200/DCount normalises the total,
                ' so every priced offer at 6.2 sums to 200. With one offer rated 3.95, the
                ' contribution is 200 × (0.05 + 3.45/6) ≈ 125.
                Dsl_AtmDWRS_TMP = ((0.05 * DSL_P1_SVC_RATIO) + ((Dsl_AtmDWRS - 0.5) * (DSL_P1_SVC_RATIO / 6))) * (200 / DCount)
                PrceDspt = PrceDspt + Dsl_AtmDWRS_TMP
            End If
            ' Attended grade 2 follows the same steps as grade 1, using its own thresholds and
            ' weight.
            If DieSLTodayPrice_AG > 0 And DSL_AVE_PRICE_ATTD_GRD2 > 0 Then


                Dsl_AtmDWRS = 0
                Dsl_AtmDWRS_TMP = 0
                Dim PDL_AVE_PRICE_ATTD_GRD2 = DSL_AVE_PRICE_ATTD_GRD2 - DieSLTodayPrice_AG

                If PDL_AVE_PRICE_ATTD_GRD2 < DFrm_I221 Then
                    Dsl_AtmDWRS = 0
                ElseIf PDL_AVE_PRICE_ATTD_GRD2 <= 0 Then
                    Dsl_Pow = ((PDL_AVE_PRICE_ATTD_GRD2 * (Dsl_PtyFctr1 - Dsl_Dequ)) / DFrm_I221) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If

                ElseIf PDL_AVE_PRICE_ATTD_GRD2 > 0 And PDL_AVE_PRICE_ATTD_GRD2 <= DFrm_I220 Then
                    Dsl_Pow = (PDL_AVE_PRICE_ATTD_GRD2 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I220)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5

                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If
                ElseIf PDL_AVE_PRICE_ATTD_GRD2 > DFrm_I220 Then
                    Dsl_Pow = (PDL_AVE_PRICE_ATTD_GRD2 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I220)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS > 9.21 Then
                        Dsl_AtmDWRS = 9.21

                    End If

                Else
                    Dsl_AtmDWRS = 3.2
                End If

                ' The contribution uses this grade's weight but the shared DCount, so the size of
                ' each grade's share depends on which other offers have a price.
                Dsl_AtmDWRS_TMP = ((0.05 * DSL_P2_SVC_RATIO) + ((Dsl_AtmDWRS - 0.5) * (DSL_P2_SVC_RATIO / 6))) * (200 / DCount)

                PrceDspt = PrceDspt + Dsl_AtmDWRS_TMP

            End If

            ' Self-service grade 1 repeats the same curve with its own thresholds DFrm_I284 and
            ' DFrm_I285.
            If DieSLTodayPrice_SG > 0 And DSL_AVE_PRICE_SELF_GRD1 > 0 Then
                Dsl_AtmDWRS = 0
                Dsl_AtmDWRS_TMP = 0

                Dim PDL_AVE_PRICE_SELF_GRD1 = DSL_AVE_PRICE_SELF_GRD1 - DieSLTodayPrice_SG
                If PDL_AVE_PRICE_SELF_GRD1 < DFrm_I285 Then
                    Dsl_AtmDWRS = 0
                ElseIf PDL_AVE_PRICE_SELF_GRD1 <= 0 Then
                    Dsl_Pow = ((PDL_AVE_PRICE_SELF_GRD1 * (Dsl_PtyFctr1 - Dsl_Dequ)) / DFrm_I285) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5

                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If
                ElseIf PDL_AVE_PRICE_SELF_GRD1 > 0 And PDL_AVE_PRICE_SELF_GRD1 <= DFrm_I284 Then
                    Dsl_Pow = (PDL_AVE_PRICE_SELF_GRD1 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I284)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If
                ElseIf PDL_AVE_PRICE_SELF_GRD1 > DFrm_I284 Then
                    Dsl_Pow = (PDL_AVE_PRICE_SELF_GRD1 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I284)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS > 9.21 Then
                        Dsl_AtmDWRS = 9.21
                    End If
                Else
                    Dsl_AtmDWRS = 3.2
                End If

                Dsl_AtmDWRS_TMP = ((0.05 * DSL_P3_SVC_RATIO) + ((Dsl_AtmDWRS - 0.5) * (DSL_P3_SVC_RATIO / 6))) * (200 / DCount)
                PrceDspt = PrceDspt + Dsl_AtmDWRS_TMP
            End If

            ' Self-service grade 2 repeats the same curve with its own thresholds DFrm_I363 and
            ' DFrm_I364.
            If DieSLTodayPrice_SGT > 0 And DSL_AVE_PRICE_SELF_GRD2 > 0 Then

                Dsl_AtmDWRS = 0
                Dsl_AtmDWRS_TMP = 0
                Dim PDL_AVE_PRICE_SELF_GRD2 = DSL_AVE_PRICE_SELF_GRD2 - DieSLTodayPrice_SGT

                If PDL_AVE_PRICE_SELF_GRD2 < DFrm_I364 Then
                    Dsl_AtmDWRS = 0
                ElseIf PDL_AVE_PRICE_SELF_GRD2 <= 0 Then
                    Dsl_Pow = ((PDL_AVE_PRICE_SELF_GRD2 * (Dsl_PtyFctr1 - Dsl_Dequ)) / DFrm_I364) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If
                ElseIf PDL_AVE_PRICE_SELF_GRD2 > 0 And PDL_AVE_PRICE_SELF_GRD2 <= DFrm_I363 Then
                    Dsl_Pow = (PDL_AVE_PRICE_SELF_GRD2 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I363)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS < 0.5 Then
                        Dsl_AtmDWRS = 0.5
                    End If
                    If Dsl_AtmDWRS > 6.2 Then
                        Dsl_AtmDWRS = 6.2
                    End If
                ElseIf PDL_AVE_PRICE_SELF_GRD2 > DFrm_I363 Then
                    Dsl_Pow = (PDL_AVE_PRICE_SELF_GRD2 * ((Dsl_PtyFctr - Dsl_Dequ) / DFrm_I363)) + Dsl_Dequ
                    Dsl_AtmDWRS = Exp(Dsl_Pow)


                    If Dsl_AtmDWRS > 9.21 Then
                        Dsl_AtmDWRS = 9.21
                    End If

                Else
                    Dsl_AtmDWRS = 3.2
                End If
                Dsl_AtmDWRS_TMP = ((0.05 * DSL_P4_SVC_RATIO) + ((Dsl_AtmDWRS - 0.5) * (DSL_P4_SVC_RATIO / 6))) * (200 / DCount)
                PrceDspt = PrceDspt + Dsl_AtmDWRS_TMP
            End If

        Catch ex As Exception
            ' The error is reported with the outlet name and is not rethrown. The caller receives
            ' whatever PrceDspt held when the exception occurred.
            MsgBox(ex.Message & " Diesel price score: " & OUTL_NAME)
        End Try

        ' A typical range is about 10 to 200 when every priced offer rates between 0.5 and 6.2.
        ' Offers above the market high can push the total lower, and very cheap offers can push it
        ' up to roughly 300.
        Return PrceDspt

    End Function
End Module
