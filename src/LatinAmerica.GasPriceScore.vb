' Scores a station's gasoline prices against market averages for three grades in both attended and
' self service, six price slots in all. Market service and product ratios give each slot a weight.
' The weights of the slots that carry a price form the divisor that sets every slot's share. Each
' slot's gap between market average and station price runs through a piecewise exponential curve
' to a rating, and the weighted ratings add up to the result. Every input is read from values
' outside the function, so they must be set before it runs.
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping
Imports Syncfusion.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.GridExcelConverter

Partial Module LatinAmerica

    ''' <summary>
    ''' Returns the summed score untyped. It is 0 when no slot has a positive price: cnt then stays
    ''' 0 and every scoring block is skipped, so 200 / cnt is never evaluated.
    ''' </summary>
    Private Function Gas_PriceScore()
        Dim score

        ' Station prices per slot; a value of 0 or less excludes the slot from both the weight
        ' total and the score.
        Dim Attd_Grd1 = GAS_ATTD_GRD1_PRICE
        Dim Attd_Grd2 = GAS_ATTD_GRD2_PRICE
        Dim Attd_Grd3 = GAS_ATTD_GRD3_PRICE

        Dim SELF_Grd1 = GAS_SELF_GRD1_PRICE
        Dim SELF_Grd2 = GAS_SELF_GRD2_PRICE
        Dim SELF_Grd3 = GAS_SELF_GRD3_PRICE

        ' Service mix times grade mix gives each slot's weight below.
        Dim A_ratio = MKT_SERVICE_RATIO_ATTD_GAS
        Dim S_ratio = MKT_SERVICE_RATIO_SELF_GAS

        Dim G1_Prod_ratio = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim G2_Prod_ratio = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim G3_Prod_ratio = MKT_PRODUCT_RATIO_GAS_GRD3

        ' NZ with 0 turns a missing market average into 0, which stops that slot from being scored
        ' while its weight still counts in cnt.
        Dim A_Grd1_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim A_Grd2_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim A_Grd3_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)

        Dim S_Grd1_AVG = NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim S_Grd2_AVG = NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim S_Grd3_AVG = NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Each Hi delta is the slot's Hi percentage times its market average; subtracting it from
        ' the average forms the r_Hi cutoff.
        Dim A_Delta1_Hi = MKT_GAS_ATTD_GRD1_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim A_Delta2_Hi = MKT_GAS_ATTD_GRD2_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim A_Delta3_Hi = MKT_GAS_ATTD_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim S_Delta1_Hi = MKT_GAS_SELF_GRD1_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim S_Delta2_Hi = MKT_GAS_SELF_GRD2_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim S_Delta3_Hi = MKT_GAS_SELF_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Lo deltas feed the e_Lo limits: an average of 4.00 with a Lo percentage of 0.10 gives a
        ' delta of 0.40 and e_Lo = (4.00 - 0.40) * 0.62895 ≈ 2.264.
        Dim A_Delta1_Lo = MKT_GAS_ATTD_GRD1_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim A_Delta2_Lo = MKT_GAS_ATTD_GRD2_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim A_Delta3_Lo = MKT_GAS_ATTD_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim S_Delta1_Lo = MKT_GAS_SELF_GRD1_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim S_Delta2_Lo = MKT_GAS_SELF_GRD2_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim S_Delta3_Lo = MKT_GAS_SELF_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Math.Exp gives about 3.20 at pMin, 6.2 at pMax and 0.50 at pC1, matching the 3.2
        ' fallback and the 0.5 and 6.2 clamps used below.
        Dim pMax = 1.82547
        Dim pMin = 1.164
        Dim pC1 = -0.6931

        ' e_Lo is the gap at which the curve reaches pMax, scaled by the fixed factor 0.62895; the
        ' same form holds for all six slots.
        Dim a_e_Lo = (A_Grd1_AVG - A_Delta1_Lo) * 0.62895
        Dim a_r_Lo = 0
        ' Gaps below r_Hi rate 0. In the t ≤ 0 branch the exponent runs from pMin at t = 0 to pC1
        ' at t = r_Hi.
        Dim a_r_Hi = (A_Grd1_AVG - A_Delta1_Hi)

        Dim b_e_Lo = (A_Grd2_AVG - A_Delta2_Lo) * 0.62895
        Dim b_r_Lo = 0
        Dim b_r_Hi = (A_Grd2_AVG - A_Delta2_Hi)

        Dim c_e_Lo = (A_Grd3_AVG - A_Delta3_Lo) * 0.62895
        Dim c_r_Lo = 0
        Dim c_r_Hi = (A_Grd3_AVG - A_Delta3_Hi)

        Dim d_e_Lo = (S_Grd1_AVG - S_Delta1_Lo) * 0.62895
        Dim d_r_Lo = 0
        Dim d_r_Hi = (S_Grd1_AVG - S_Delta1_Hi)

        Dim e_e_Lo = (S_Grd2_AVG - S_Delta2_Lo) * 0.62895
        Dim e_r_Lo = 0
        Dim e_r_Hi = (S_Grd2_AVG - S_Delta2_Hi)

        Dim f_e_Lo = (S_Grd3_AVG - S_Delta3_Lo) * 0.62895
        Dim f_r_Lo = 0
        Dim f_r_Hi = (S_Grd3_AVG - S_Delta3_Hi)

        ' Every weight carries the 0.02 factor, and so does cnt, so the factor cancels in the w /
        ' cnt ratio that rp uses.
        Dim aP1 = (G1_Prod_ratio * A_ratio) * 0.02
        Dim bP1 = (G2_Prod_ratio * A_ratio) * 0.02
        Dim cP1 = (G3_Prod_ratio * A_ratio) * 0.02
        Dim dP1 = (G1_Prod_ratio * S_ratio) * 0.02
        Dim eP1 = (G2_Prod_ratio * S_ratio) * 0.02
        Dim fP1 = (G3_Prod_ratio * S_ratio) * 0.02

        ' cnt sums the weights of priced slots, and z accumulates their scores.
        Dim cnt As Double = 0
        Dim z As Double = 0

        ' A slot's weight enters cnt when the station prices it, whether or not a market average
        ' exists for it.
        If Attd_Grd1 > 0 Then
            cnt += aP1
        End If
        If Attd_Grd2 > 0 Then
            cnt += bP1
        End If
        If Attd_Grd3 > 0 Then
            cnt += cP1
        End If
        If SELF_Grd1 > 0 Then
            cnt += dP1
        End If
        If SELF_Grd2 > 0 Then
            cnt += eP1
        End If
        If SELF_Grd3 > 0 Then
            cnt += fP1
        End If
        ' When no priced grade carries a market weight, the priced grades weigh the same, so no
        ' grade scores 0/0.
        If cnt = 0 Then
            aP1 = 1 : bP1 = 1 : cP1 = 1 : dP1 = 1 : eP1 = 1 : fP1 = 1
            ' With every weight set to 1, each scored slot gets the share 1 / n. If no slot is
            ' priced, cnt stays 0, and no block below runs.
            For Each p In {Attd_Grd1, Attd_Grd2, Attd_Grd3, SELF_Grd1, SELF_Grd2, SELF_Grd3}
                If p > 0 Then cnt += 1
            Next
        End If


        ' The six blocks differ only in their slot data, so keep them in step. Each block needs
        ' both a station price and a positive market average.
        If Attd_Grd1 > 0 And A_Grd1_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            ' A price below the average gives a positive gap. For example, an average of 4.00 and
            ' a price of 3.80 give t = 0.20.
            Dim t = A_Grd1_AVG - Attd_Grd1
            ' A rating of 0 makes rp negative; see the rp formula.
            If t < a_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                ' Reached when r_Hi ≤ t ≤ 0. The exponent moves linearly from pMin toward pC1, so
                ' before clamping the rating falls from about 3.20 toward 0.50.
                Dim a = ((((t * (pC1 - pMin)) / a_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= a_e_Lo Then
                ' For 0 < t ≤ e_Lo the exponent runs from pMin to pMax. With e_Lo ≈ 2.264 and t =
                ' 0.20, a ≈ 1.164 + 0.20 × 0.2922 ≈ 1.222, so r ≈ 3.40.
                Dim a = (((t * ((pMax - pMin) / a_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > a_e_Lo Then
                ' With a positive e_Lo, the same line continues past pMax, so r exceeds about 6.2
                ' and only the 9.21 cap applies.
                Dim a = (((t * ((pMax - pMin) / a_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                ' Fallback rating, used only when none of the comparisons above hold.
                r = 3.2
            End If

            ' rp = (0.05 + (r − 0.5) / 6) × w × 200 / cnt. The factor is 0.05 at r = 0.5, 0.5 at r
            ' = 3.2, exactly 1.0 at r = 6.2, about 1.50 at r = 9.21 and about −0.033 at r = 0. If
            ' every priced slot scores r = 6.2, the total is 200.
            rp = ((0.05 * aP1) + ((r - 0.5) * (aP1 / 6))) * (200 / cnt)
            z += rp
        End If
        ' Attended grade 2, scored with its own b_ limits and bP1 weight.
        If Attd_Grd2 > 0 And A_Grd2_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            Dim t = A_Grd2_AVG - Attd_Grd2
            If t < b_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                Dim a = ((((t * (pC1 - pMin)) / b_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= b_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / b_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > b_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / b_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                r = 3.2
            End If

            rp = ((0.05 * bP1) + ((r - 0.5) * (bP1 / 6))) * (200 / cnt)
            z += rp
        End If
        ' Attended grade 3, using the c_ limits and cP1.
        If Attd_Grd3 > 0 And A_Grd3_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            Dim t = A_Grd3_AVG - Attd_Grd3
            If t < c_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                Dim a = ((((t * (pC1 - pMin)) / c_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= c_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / c_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > c_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / c_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                r = 3.2
            End If

            rp = ((0.05 * cP1) + ((r - 0.5) * (cP1 / 6))) * (200 / cnt)
            z += rp
        End If

        ' Self-service grade 1, using the d_ limits and dP1.
        If SELF_Grd1 > 0 And S_Grd1_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            Dim t = S_Grd1_AVG - SELF_Grd1
            If t < d_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                Dim a = ((((t * (pC1 - pMin)) / d_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= d_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / d_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > d_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / d_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                r = 3.2
            End If

            rp = ((0.05 * dP1) + ((r - 0.5) * (dP1 / 6))) * (200 / cnt)
            z += rp
        End If
        ' Self-service grade 2, using the e_ limits and eP1.
        If SELF_Grd2 > 0 And S_Grd2_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            Dim t = S_Grd2_AVG - SELF_Grd2
            If t < e_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                Dim a = ((((t * (pC1 - pMin)) / e_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= e_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / e_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > e_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / e_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                r = 3.2
            End If

            rp = ((0.05 * eP1) + ((r - 0.5) * (eP1 / 6))) * (200 / cnt)
            z += rp
        End If
        ' Self-service grade 3, using the f_ limits and fP1.
        If SELF_Grd3 > 0 And S_Grd3_AVG > 0 Then
            Dim r As Double = 0
            Dim rp As Double = 0
            Dim t = S_Grd3_AVG - SELF_Grd3
            If t < f_r_Hi Then
                r = 0
            ElseIf t <= 0 Then
                Dim a = ((((t * (pC1 - pMin)) / f_r_Hi) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > 0 And t <= f_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / f_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r < 0.5 Then
                    r = 0.5
                End If
                If r > 6.2 Then
                    r = 6.2
                End If
            ElseIf t > f_e_Lo Then
                Dim a = (((t * ((pMax - pMin) / f_e_Lo)) + pMin))
                r = (Math.Exp(a))
                If r > 9.21 Then
                    r = 9.21
                End If
            Else
                r = 3.2
            End If

            rp = ((0.05 * fP1) + ((r - 0.5) * (fP1 / 6))) * (200 / cnt)
            z += rp
        End If

        ' No final clamp is applied, so the sum can drop below 0 or rise above 200.
        score = z


        Return score
    End Function

End Module
