' Computes one facility score for a convenience-store site from its recorded attributes. A single
' function adds points from lookup tables into one running total. The tables cover drive-up
' service, seating, store interior, cooler doors, food and drink offerings, shelving,
' accessibility, visibility, appearance, interstate ratings, registers, fuel positions, pump type
' and forecourt layout. Version1 and Type_Of_Pump choose which tables or multipliers apply. The
' total is then scaled by dedicated parking spaces and selling area, so these two inputs multiply
' every other contribution rather than adding to it.
Partial Public Module LatinAmerica

#Region "Facility Score"
    ''' <summary>
    ''' All locals are Object, so the arithmetic is late-bound. The function only assigns its own
    ''' locals and result, so the same inputs always give the same score.
    ''' </summary>
    Private Function Cst_FacilityScore() As Object
        'Source: PDF list - DORVANEX Demographic Research Facilities results 6-28-2019.pdf
        Dim OnSiteServiceScore, CstConvenienceScore, InsideSeatsScore, GasCanopysc, GasSubCanopysc, GasSelfCanopysc, GasSelfSubCanopysc, FrontPumpScore, FuelPositions, GasScore, GasScoreSum, FacilityScoreSum As Object
        FacilityScoreSum = 0

        ' A drive-up lane is worth a flat 3 points; any value other than 1 adds nothing.
        If QSR_Drive_Up = 1 Then
            FacilityScoreSum = FacilityScoreSum + 3
        End If
        InsideSeatsScore = 0
        ' Each store or restaurant seat is worth a quarter point, capped at 10 below, so seating
        ' stops counting at 40 seats; for example 30 plus 20 seats gives 12.5, which is cut to 10.
        InsideSeatsScore = (QSR_INSIDE_SEATS + CST_SEATS) * 0.25
        If InsideSeatsScore > 10 Then
            InsideSeatsScore = 10
        End If
        FacilityScoreSum = FacilityScoreSum + InsideSeatsScore
        'Source: PDF list - DORVANEX Demographic Research Facilities results 6-28-2019.pdf
        CstConvenienceScore = 0
        'SUMMARY STATISTICS Building Quality - AF
        Select Case CST_INSIDE_APPEARANCE
            ' Interior ratings 0 and 1 earn nothing, and each step from 2 to 5 adds 2 more points;
            ' values outside 0 to 5 match no case and add nothing.
            Case 0, 1
                CstConvenienceScore = CstConvenienceScore + 0
            Case 2
                CstConvenienceScore = CstConvenienceScore + 2
            Case 3
                CstConvenienceScore = CstConvenienceScore + 4
            Case 4
                CstConvenienceScore = CstConvenienceScore + 6
            Case 5
                CstConvenienceScore = CstConvenienceScore + 8
        End Select
        'MENU: Cooler Doors
        If Version1 >= 18 Then
            ' From Version1 18 on, the door table rises more slowly and reaches its 40-point
            ' ceiling only at 17 or more doors; the empty Case 0 adds nothing.
            Select Case CST_COOLER_DOORS
                Case 0
                Case 1
                    CstConvenienceScore = CstConvenienceScore + 3
                Case 2
                    CstConvenienceScore = CstConvenienceScore + 7
                Case 3
                    CstConvenienceScore = CstConvenienceScore + 11
                Case 4
                    CstConvenienceScore = CstConvenienceScore + 14
                Case 5
                    CstConvenienceScore = CstConvenienceScore + 17
                Case 6
                    CstConvenienceScore = CstConvenienceScore + 19
                Case 7
                    CstConvenienceScore = CstConvenienceScore + 21
                Case 8
                    CstConvenienceScore = CstConvenienceScore + 23
                Case 9
                    CstConvenienceScore = CstConvenienceScore + 26
                Case 10
                    CstConvenienceScore = CstConvenienceScore + 29
                Case 11
                    CstConvenienceScore = CstConvenienceScore + 31
                Case 12
                    CstConvenienceScore = CstConvenienceScore + 33
                Case 13
                    CstConvenienceScore = CstConvenienceScore + 35
                Case 14
                    CstConvenienceScore = CstConvenienceScore + 37
                Case 15
                    CstConvenienceScore = CstConvenienceScore + 38
                Case 16
                    CstConvenienceScore = CstConvenienceScore + 39
                Case Else
                    CstConvenienceScore = CstConvenienceScore + 40
            End Select
        Else
            ' Before version 18 the table climbs faster, for example 3 doors give 22 here but 11
            ' in the newer table, and any count of 8 or more gives the 40-point maximum.
            Select Case CST_COOLER_DOORS
                Case 0
                    CstConvenienceScore = CstConvenienceScore + 0
                Case 1
                    CstConvenienceScore = CstConvenienceScore + 6
                Case 2
                    CstConvenienceScore = CstConvenienceScore + 13
                Case 3
                    CstConvenienceScore = CstConvenienceScore + 22
                Case 4
                    CstConvenienceScore = CstConvenienceScore + 28
                Case 5
                    CstConvenienceScore = CstConvenienceScore + 31
                Case 6
                    CstConvenienceScore = CstConvenienceScore + 34
                Case 7
                    CstConvenienceScore = CstConvenienceScore + 37
                Case Else
                    CstConvenienceScore = CstConvenienceScore + 40
            End Select
        End If
        'Source: PDF list - DORVANEX Demographic Research Facilities results 6-28-2019.pdf
        'column AI to AL
        If Version1 < 17 Then
            ' Before version 17 three offerings each add points, 18 at most; from version 17 only
            ' the fast-food module counts, for 10 points.
            If CST_FF_MODULE = 1 Then
                CstConvenienceScore = CstConvenienceScore + 8
            End If
            If CST_WINE_LIQUOR = 1 Then
                CstConvenienceScore = CstConvenienceScore + 5
            End If
            If CST_HOT_DRINKS = 1 Then
                CstConvenienceScore = CstConvenienceScore + 5
            End If
        ElseIf Version1 >= 17 Then
            If CST_FF_MODULE = 1 Then
                CstConvenienceScore = CstConvenienceScore + 10
            End If
        End If
        'column AO
        Select Case CST_GONDOLAS_SIZE
            ' Gondola size codes 1 to 3 add 2, 3 or 5 points and any other code adds nothing,
            ' while the count below adds 2 points per gondola with no cap.
            Case 1
                CstConvenienceScore = CstConvenienceScore + 2
            Case 2
                CstConvenienceScore = CstConvenienceScore + 3
            Case 3
                CstConvenienceScore = CstConvenienceScore + 5
            Case Else
                CstConvenienceScore = CstConvenienceScore
        End Select
        'MENU: How many gondolas does your facility have?
        CstConvenienceScore = CstConvenienceScore + (CST_GONDOLAS * 2)
        ' The store sub-total joins the running total only here, so cooler and gondola points go
        ' through the same final scaling as everything else.
        FacilityScoreSum = FacilityScoreSum + CstConvenienceScore
        'column G
        Select Case ACCESSIBILITY_RATING
            ' Accessibility is the first rating that can lower the score: a rating of 1 subtracts
            ' 5, and codes outside 0 to 5 leave the total unchanged.
            Case 0
                FacilityScoreSum = FacilityScoreSum
            Case 1
                FacilityScoreSum = FacilityScoreSum - 5
            Case 2
                FacilityScoreSum = FacilityScoreSum + 5
            Case 3
                FacilityScoreSum = FacilityScoreSum + 10
            Case 4
                FacilityScoreSum = FacilityScoreSum + 14
            Case 5
                FacilityScoreSum = FacilityScoreSum + 17
        End Select
        'column H
        Select Case VISIBILITY_RATING
            ' Visibility has no Case 0, so 0 behaves like any unlisted code and changes nothing,
            ' while 1 subtracts 3.
            Case 1
                FacilityScoreSum = FacilityScoreSum - 3
            Case 2
                FacilityScoreSum = FacilityScoreSum + 3
            Case 3
                FacilityScoreSum = FacilityScoreSum + 8
            Case 4
                FacilityScoreSum = FacilityScoreSum + 12
            Case 5
                FacilityScoreSum = FacilityScoreSum + 15
        End Select
        'column I
        Select Case APPEARANCE_RATING
            ' Appearance has the widest range, from minus 5 at rating 1 to plus 30 at rating 5.
            Case 1
                FacilityScoreSum = FacilityScoreSum - 5
            Case 2
                FacilityScoreSum = FacilityScoreSum + 6
            Case 3
                FacilityScoreSum = FacilityScoreSum + 14
            Case 4
                FacilityScoreSum = FacilityScoreSum + 26
            Case 5
                FacilityScoreSum = FacilityScoreSum + 30
        End Select
        'column J
        Select Case INTERSTATE_AWARENESS_RATING
            ' Interstate ratings use fractional steps, so the total can carry halves; rating 1
            ' adds 2.5.
            Case 0
                FacilityScoreSum = FacilityScoreSum
            Case 1
                FacilityScoreSum = FacilityScoreSum + 2.5
            Case 2
                FacilityScoreSum = FacilityScoreSum + 3
            Case 3
                FacilityScoreSum = FacilityScoreSum + 4
            Case 4
                FacilityScoreSum = FacilityScoreSum + 5.5
            Case 5
                FacilityScoreSum = FacilityScoreSum + 7.5
        End Select
        'column K
        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                FacilityScoreSum = FacilityScoreSum
            Case 1
                FacilityScoreSum = FacilityScoreSum + 3
            Case 2
                FacilityScoreSum = FacilityScoreSum + 4
            Case 3
                FacilityScoreSum = FacilityScoreSum + 5
            Case 4
                FacilityScoreSum = FacilityScoreSum + 7
            Case 5
                FacilityScoreSum = FacilityScoreSum + 9
        End Select
        'column L
        Select Case NO_OF_REGISTERS
            ' Registers give 3 points each up to two; any larger count falls to Case Else and
            ' still gives 6.
            Case 0
                FacilityScoreSum = FacilityScoreSum + 0
            Case 1
                FacilityScoreSum = FacilityScoreSum + 3
            Case 2
                FacilityScoreSum = FacilityScoreSum + 6
            Case Else
                FacilityScoreSum = FacilityScoreSum + 6
        End Select

        ' Each of the four fuel-position counts goes through the same piecewise curve: 1 point per
        ' position up to 10, 0.75 per position from 11 to 18, 0.5 per position from 19 to 22, and
        ' a flat 18 above that. The pieces join without jumps, at 10 for 10 positions and 16 for
        ' 18.
        FuelPositions = GAS_ATTD_CANOPY_FP
        Select Case FuelPositions
            Case 0
                GasCanopysc = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                GasCanopysc = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                ' For example 14 positions give 10 plus 4 times 0.75, which is 13.
                GasCanopysc = 10 + (FuelPositions - 10) * 0.75
            Case 19, 20, 21, 22
                GasCanopysc = 16 + (FuelPositions - 18) * 0.5
            ' Any count above 22 lands here and scores 18, the same as 22 positions, which give 16
            ' plus 4 times 0.5.
            Case Else
                GasCanopysc = 18
        End Select

        FuelPositions = GAS_ATTD_NO_CANOPY_FP
        Select Case FuelPositions
            Case 0
                GasSubCanopysc = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                GasSubCanopysc = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                GasSubCanopysc = 10 + (FuelPositions - 10) * 0.75
            Case 19, 20, 21, 22
                GasSubCanopysc = 16 + (FuelPositions - 18) * 0.5
            Case Else
                GasSubCanopysc = 18
        End Select


        FuelPositions = GAS_SELF_CANOPY_FP
        Select Case FuelPositions
            Case 0
                GasSelfCanopysc = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                GasSelfCanopysc = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                GasSelfCanopysc = 10 + (FuelPositions - 10) * 0.75
            Case 19, 20, 21, 22
                GasSelfCanopysc = 16 + (FuelPositions - 18) * 0.5
            Case Else
                GasSelfCanopysc = 18
        End Select

        FuelPositions = GAS_SELF_NO_CANOPY_FP
        Select Case FuelPositions
            Case 0
                GasSelfSubCanopysc = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                GasSelfSubCanopysc = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                GasSelfSubCanopysc = 10 + (FuelPositions - 10) * 0.75
            Case 19, 20, 21, 22
                GasSelfSubCanopysc = 16 + (FuelPositions - 18) * 0.5
            Case Else
                GasSelfSubCanopysc = 18
        End Select
        'column P, Q, R, S(as part of facility layout)
        FrontPumpScore = 0
        OnSiteServiceScore = 0
        ' Canopied positions weigh 7 and uncovered ones 3.5, for self-service here and attended
        ' service on the next line; one group alone can reach 18 times 7 plus 18 times 3.5, which
        ' is 189.
        FrontPumpScore = ((GasSelfCanopysc) * 7 + (GasSelfSubCanopysc) * 3.5)
        OnSiteServiceScore = ((GasCanopysc) * 7 + (GasSubCanopysc) * 3.5)
        'column T
        GasScoreSum = FrontPumpScore + OnSiteServiceScore
        GasScore = GasScoreSum
        ' The cap of 126 applies to the combined self-service and attended total before halving,
        ' so the gas contribution is at most 63 points before the pump factor.
        If GasScore > 126 Then
            GasScore = 126
        End If
        GasScore = GasScore * 0.5
        ' Pump types 1 to 3 cut the gas score by 15, 10 or 5 percent, and any other type keeps it
        ' whole. For example, 12 self-service canopy positions give 11.5 times 7, which is 80.5,
        ' and 4 attended canopy positions give 28. Together they make 108.5, which halves to 54.25
        ' and becomes 48.825 with type 2.
        If Type_Of_Pump = 1 Then
            GasScore = GasScore * 0.85
        ElseIf Type_Of_Pump = 2 Then
            GasScore = GasScore * 0.9
        ElseIf Type_Of_Pump = 3 Then
            GasScore = GasScore * 0.95
        End If
        FacilityScoreSum = FacilityScoreSum + GasScore
        ' column V
        Select Case FORECOURT_LAYOUT
            ' Layout codes are not ordered by value: code 3 is worth the most at 5 points and code
            ' 5 the least at 1.
            Case 0
                FacilityScoreSum = FacilityScoreSum
            Case 1
                FacilityScoreSum = FacilityScoreSum + 3
            Case 2
                FacilityScoreSum = FacilityScoreSum + 2
            Case 3
                FacilityScoreSum = FacilityScoreSum + 5
            Case 4
                FacilityScoreSum = FacilityScoreSum + 4
            Case 5
                FacilityScoreSum = FacilityScoreSum + 1
        End Select

        ' The added 1 keeps a site with no parking or no selling area from being scored zero, and
        ' the 0.3 and 0.5 powers make both factors grow slowly. For example, a sum of 100 with 7
        ' spaces and 99 area units gives 100 times 8^0.3 (about 1.866) times 10, divided by 2.5,
        ' about 746.4. Any term added after this line would escape the scaling.
        FacilityScoreSum = ((FacilityScoreSum) *
            ((CST_DED_PARK_SPACES + 1) ^ 0.3) * ((CST_SELLING_AREA + 1) ^ 0.5)) / 2.5
        ' Assigning to the function name and then returning it hands back the same value either
        ' way.
        Cst_FacilityScore = FacilityScoreSum
        Return Cst_FacilityScore
    End Function

#End Region

End Module
