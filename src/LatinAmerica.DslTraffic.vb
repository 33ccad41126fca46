' Scores a site's traffic from the counts on its two addresses. Each count is scaled by the
' convenience multiplier, then by a lane and traffic-control factor, then by a barrier factor. The
' second address is weighted by 0.5 + 0.5 × ACCESS_2_PRIMARY_ST, the weighted sum is raised to the
' 0.7 power, and 5 is added when the third-street flag is set. Utilities.Version1 chooses how that
' flag is set and the scaling used in the final formula.
Partial Public Module LatinAmerica
    Private Function New_Dsl_Traffic()
        Dim convenienceRating : convenienceRating = Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        Dim nearFarCorner : nearFarCorner = NEAR_FAR_CORNER
        Dim barrier1 : barrier1 = ADDRESS1_BARRIER
        Dim barrier2 : barrier2 = ADDRESS2_BARRIER
        Dim traffic1 : traffic1 = DSL_ADR1_AADT_TRAFF
        Dim thruLanes1 : thruLanes1 = ADDRESS1_THRU_LANES
        Dim traffic2 : traffic2 = DSL_ADR2_AADT_TRAFF
        Dim thruLanes2 : thruLanes2 = ADDRESS2_THRU_LANES
        Dim tc1 : tc1 = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Dim tc2 : tc2 = ADDRESS2_NEAR_TRAFFIC_CONTROL
        Dim s : s = SITE_LOCATION

        Dim f5
        ' From version 12 on, the third-street flag comes from SITE_LOCATION being 3 instead of
        ' ACCESS_TO_3RD_STREET, and the second-address adjustment applies at site location 1
        ' instead of 4.
        If (Utilities.Version1 >= 12) Then
            If (SITE_LOCATION = 3) Then
                f5 = 1
            Else
                f5 = 0
            End If
            If (s = 1) And (traffic2 > 0) Then
                ' Barrier codes 1 and 3 halve the second address's traffic. Codes 0 and 2 are then
                ' recoded to 1, so every adjusted case gets f6 = 0.5 below. For example, barrier 3
                ' with traffic 10000 gives 5000 × 0.5 = 2500 effective.
                If (barrier2 = 1) Or (barrier2 = 3) Then
                    traffic2 = traffic2 / 2
                End If
                If ((barrier2 = 2) Or (barrier2 = 0)) Then
                    barrier2 = 1
                End If
            End If
        Else
            f5 = ACCESS_TO_3RD_STREET
            If (s = 4) And (traffic2 > 0) Then
                If (barrier2 = 1) Or (barrier2 = 3) Then
                    traffic2 = traffic2 / 2
                End If
                If ((barrier2 = 2) Or (barrier2 = 0)) Then
                    barrier2 = 1
                End If
            End If
        End If

        Dim f1 : f1 = 1
        Dim f6 : f6 = 1
        Dim TraffAdtValue : TraffAdtValue = 0

        ' Barrier codes 1 and 3 give 0.5 and code 2 gives 0.75. Any other code leaves the factor
        ' at 1.
        If barrier1 = 1 Then
            f1 = 0.5
        ElseIf barrier1 = 2 Then
            f1 = 0.75
        ElseIf barrier1 = 3 Then
            f1 = 0.5
        End If

        If barrier2 = 1 Then
            f6 = 0.5
        ElseIf barrier2 = 2 Then
            f6 = 0.75
        ElseIf barrier2 = 3 Then
            f6 = 0.5
        End If

        Dim f3 : f3 = 1
        Dim f7 : f7 = 1
        Dim f8 : f8 = 1
        Dim f9 : f9 = 1
        Dim f11 : f11 = 1
        Dim f12 : f12 = 1

        ' One lane or fewer keeps the factor at 1. Each extra lane takes off 0.1, down to 0.6 for
        ' more than four lanes.
        If (thruLanes1 = 2) Then
            f3 = f3 * 0.9
        ElseIf (thruLanes1 = 3) Then
            f3 = f3 * 0.8
        ElseIf (thruLanes1 = 4) Then
            f3 = f3 * 0.7
        ElseIf (thruLanes1 > 4) Then
            f3 = f3 * 0.6
        End If

        If (thruLanes2 = 2) Then
            f7 = f7 * 0.9
        ElseIf (thruLanes2 = 3) Then
            f7 = f7 * 0.8
        ElseIf (thruLanes2 = 4) Then
            f7 = f7 * 0.7
        ElseIf (thruLanes2 > 4) Then
            f7 = f7 * 0.6
        End If

        ' When both conditions hold, this 0.8 is combined with the 1.2 below to give 0.96. A
        ' traffic control alone gives 1.2.
        If ((nearFarCorner = 1) And (tc1 = 1)) Then
            f11 = f11 * 0.8
        End If

        If (tc1 = 1) Then
            f11 = f11 * 1.2
        End If

        If (tc2 = 1) Then
            f12 = f12 * 1.2
        End If

        f3 = f3 * f11
        f7 = f7 * f12

        Dim q1 : q1 = 0
        Dim q2 : q2 = 0
        Dim c1 : c1 = 1

        If (convenienceRating = 0) Then
            c1 = 1
        ElseIf (convenienceRating = 1) Then
            c1 = 1.1
        ElseIf (convenienceRating = 2) Then
            c1 = 1.2
        ElseIf (convenienceRating = 3) Then
            c1 = 1.4
        ElseIf (convenienceRating = 4) Then
            c1 = 1.7
        ElseIf (convenienceRating = 5) Then
            c1 = 1
        End If

        Dim c1e1 : c1e1 = c1 * f3
        Dim c1e2 : c1e2 = c1 * f7

        ' These multipliers repeat the c1 table. A rating outside 0 to 5 leaves q1, and q2 below,
        ' at 0.
        If (convenienceRating = 0) Then
            q1 = traffic1 * 1 * f3
        ElseIf (convenienceRating = 1) Then
            q1 = traffic1 * 1.1 * f3
        ElseIf (convenienceRating = 2) Then
            q1 = traffic1 * 1.2 * f3
        ElseIf (convenienceRating = 3) Then
            q1 = traffic1 * 1.4 * f3
        ElseIf (convenienceRating = 4) Then
            q1 = traffic1 * 1.7 * f3
        ElseIf (convenienceRating = 5) Then
            q1 = traffic1 * 1 * f3
        End If

        If (convenienceRating = 0) Then
            q2 = traffic2 * 1 * f7
        ElseIf (convenienceRating = 1) Then
            q2 = traffic2 * 1.1 * f7
        ElseIf (convenienceRating = 2) Then
            q2 = traffic2 * 1.2 * f7
        ElseIf (convenienceRating = 3) Then
            q2 = traffic2 * 1.4 * f7
        ElseIf (convenienceRating = 4) Then
            q2 = traffic2 * 1.7 * f7
        ElseIf (convenienceRating = 5) Then
            q2 = traffic2 * 1 * f7
        End If

        ' Versions 5 and up work in thousands, and version 6 and later also multiply by 1.3. For
        ' example, at version 6 with q1 = 10000, f1 = 1 and q2 = 0: 30 × 50 = 1500, 1500^0.7 ≈
        ' 167, and × 1.3 ≈ 217. Versions below 5 use the raw counts.
        If (Utilities.Version1 = 5) Then
            TraffAdtValue = (30 * ((((q1 / 1000) * f1) * 5) + ((5 * ((q2 / 1000) * f6)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        ElseIf (Utilities.Version1 >= 6) Then
            TraffAdtValue = 1.3 * ((30 * ((((q1 / 1000) * f1) * 5) + ((5 * ((q2 / 1000) * f6)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7)
        Else
            TraffAdtValue = (30 * (((q1 * f1) * 5) + ((5 * (q2 * f6)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        End If

        ' The third-street bonus is a flat addition made after the power, so it is not scaled.
        If (f5 = 1) Then
            TraffAdtValue = TraffAdtValue + 5
        End If

        New_Dsl_Traffic = TraffAdtValue
    End Function
End Module
