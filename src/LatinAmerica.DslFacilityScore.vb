' Computes a site's facility score by adding weighted points from module-level inputs: lot size,
' several 0–5 ratings, pump counts and pump type, bypass lanes, store features, truck wash, oil
' change bays, registers and drive-up. Most inputs go straight into TOTAL_Points. Store features
' first collect in STORE_POINTS, which is scaled down before it is added. Wash features collect in
' WASH_POINTS, which is capped and scaled by bay count. Some features count only when Version1
' passes a threshold (at least 10, or above 17). The function takes no arguments and reads only
' shared module state, so those values must be set before it is called.
Partial Public Module LatinAmerica
    ''' <summary>
    ''' The return type is untyped, and TOTAL_Points is built up step by step. A rating that matches
    ''' no listed Case adds nothing, because only BYPASS_LANES, CST_GONDOLAS and the pump-count
    ''' selects have a Case Else.
    ''' </summary>
    Private Function DSL_FAC_SCR()
        Dim ACCESS_RATING, TOTAL_Points
        Dim x11, X12, SFP_CANOPY_ATTD, SFP_ATTD, SFP_CANOPY_SRV, SFP_SRV, SELF_ATTD, SELF_SRV, SELF_PROD
        Dim TOTAL_PROD, REGISTER_POINTS, PUMP_COUNT, STORE_POINTS, WASH_POINTS
        Dim PUMPS_LEFT As Integer
        x11 = 100
        X12 = 0
        TOTAL_Points = 0
        ' Lot size sets the base score. For example, LOTFRONT 100 and LOTDEPTH 200 give 1.8 * (132
        ' + 216) = 626.4.
        ACCESS_RATING = 1.8 * (LOTFRONT * 1.32 + LOTDEPTH * 1.08)
        TOTAL_Points = TOTAL_Points + ACCESS_RATING
        ' Rating 1 costs 15 points and rating 2 adds nothing, so only ratings of 3 or more raise
        ' the score.
        Select Case (DSL_ACCESS_RATE)
            Case 0
                TOTAL_Points = TOTAL_Points
            Case 1
                TOTAL_Points = TOTAL_Points - 15
            Case 2
                TOTAL_Points = TOTAL_Points + 0
            Case 3
                TOTAL_Points = TOTAL_Points + 15
            Case 4
                TOTAL_Points = TOTAL_Points + 27
            Case 5
                TOTAL_Points = TOTAL_Points + 33
        End Select

        ' There is no Case 0 here, so 0 or any value outside 1–5 adds nothing, while rating 1
        ' subtracts 6.25.
        SELECT CASE VISIBILITY_RATING
            Case 1
                TOTAL_Points = TOTAL_Points - 6.25
            Case 2
                TOTAL_Points = TOTAL_Points + 6.25
            Case 3
                TOTAL_Points = TOTAL_Points + 12.5
            CASE 4
                TOTAL_Points = TOTAL_Points + 17.5
            CASE 5
                TOTAL_Points = TOTAL_Points + 21.25
        END SELECT

        SELECT CASE APPEARANCE_RATING
            CASE 1
                TOTAL_Points = TOTAL_Points - 2.5
            CASE 2
                TOTAL_Points = TOTAL_Points + 3
            CASE 3
                TOTAL_Points = TOTAL_Points + 7
            CASE 4
                TOTAL_Points = TOTAL_Points + 13
            CASE 5
                TOTAL_Points = TOTAL_Points + 15
        End Select

        SELECT CASE INTERSTATE_AWARENESS_RATING
            CASE 0
                TOTAL_Points = TOTAL_Points
            CASE 1
                TOTAL_Points = TOTAL_Points + 2.5
            CASE 2
                TOTAL_Points = TOTAL_Points + 3
            CASE 3
                TOTAL_Points = TOTAL_Points + 4
            CASE 4
                TOTAL_Points = TOTAL_Points + 5.5
            CASE 5
                TOTAL_Points = TOTAL_Points + 7.5
        END SELECT

        SELECT CASE INTERSTATE_CONVENIENCE_RATING
            CASE 0
                TOTAL_Points = TOTAL_Points
            CASE 1
                TOTAL_Points = TOTAL_Points + 4.5
            CASE 2
                TOTAL_Points = TOTAL_Points + 6
            CASE 3
                TOTAL_Points = TOTAL_Points + 7.5
            CASE 4
                TOTAL_Points = TOTAL_Points + 10.5
            CASE 5
                TOTAL_Points = TOTAL_Points + 13.5
        END SELECT
        ' The 15-point bonus needs both conditions at once: Version1 of at least 10 and
        ' TYPE_LOCATION equal to 6.
        If Version1 >= 10 Then
            If TYPE_LOCATION = 6 Then
                TOTAL_Points = TOTAL_Points + 15
            End If
        End If
        ' Each pump count is clamped into 0–10. Any value outside 0–10 falls into Case Else and
        ' becomes 10, and that includes negative or fractional values.
        PUMP_COUNT = DSL_ATTD_CANOPY_SFP
        SELECT CASE PUMP_COUNT
            CASE 0
                SFP_CANOPY_ATTD = 0
            CASE 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_CANOPY_ATTD = PUMP_COUNT * 1
            case else
                SFP_CANOPY_ATTD = 10
        End Select
        PUMP_COUNT = DSL_ATTD_NO_CANOPY_SFP
        ' The canopy and non-canopy attended counts share one budget of 10. For example, canopy 7
        ' and non-canopy 6 leave PUMPS_LEFT = 3, so SFP_ATTD becomes 3.
        PUMPS_LEFT = 10 - SFP_CANOPY_ATTD
        If PUMPS_LEFT = 0 Then
            PUMP_COUNT = 0
        Else
            If PUMP_COUNT > PUMPS_LEFT Then
                PUMP_COUNT = PUMPS_LEFT
            End If
        End If
        Select Case PUMP_COUNT
            Case 0
                SFP_ATTD = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_ATTD = PUMP_COUNT * 1
            Case Else
                SFP_ATTD = 10
        End Select
        PUMP_COUNT = DSL_SELF_CANOPY_SFP
        SELECT CASE PUMP_COUNT
            CASE 0
                SFP_CANOPY_SRV = 0
            CASE 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_CANOPY_SRV = PUMP_COUNT * 1
            case else
                SFP_CANOPY_SRV = 10
        End Select
        ' The self-service pair uses the same 10-slot budget as the attended pair, but it is
        ' tracked separately.
        PUMP_COUNT = DSL_SELF_NO_CANOPY_SFP
        PUMPS_LEFT = 10 - SFP_CANOPY_SRV
        If PUMPS_LEFT = 0 Then
            PUMP_COUNT = 0
        Else
            If PUMP_COUNT > PUMPS_LEFT Then
                PUMP_COUNT = PUMPS_LEFT
            End If
        End If
        Select Case PUMP_COUNT
            Case 0
                SFP_SRV = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_SRV = PUMP_COUNT * 1
            Case Else
                SFP_SRV = 10
        End Select
        SELF_ATTD = 0
        SELF_SRV = 0
        ' SELF_ATTD is built from the self-service counts and SELF_SRV from the attended counts.
        ' Only their sum is used, so the result is the same either way. A canopy pump weighs 7 and
        ' a non-canopy pump 3.5. For example, attended 4 canopy plus 2 open gives 35, and
        ' self-service 3 canopy gives 21. That makes 56, times 2.5 = 140.
        SELF_ATTD = SFP_CANOPY_SRV * 7 + SFP_SRV * 3.5
        SELF_SRV = SFP_CANOPY_ATTD * 7 + SFP_ATTD * 3.5
        SELF_PROD = SELF_ATTD + SELF_SRV
        TOTAL_PROD = SELF_PROD * 2.5

        ' Pump types 1–3 discount the pump score by 15, 10 or 5 percent; any other value keeps it
        ' whole. For example, 140 * 0.9 = 126.
        If Type_Of_Pump = 1 Then
            TOTAL_PROD = TOTAL_PROD * 0.85
        ElseIf Type_Of_Pump = 2 Then
            TOTAL_PROD = TOTAL_PROD * 0.9
        Elseif Type_Of_Pump = 3 Then
            TOTAL_PROD = TOTAL_PROD * 0.95
        End If
        TOTAL_Points = TOTAL_Points + TOTAL_PROD
        ' Case Else gives 13 points for any value not in 0–4, which includes 5 or more.
        SELECT CASE BYPASS_LANES
            CASE 0
                TOTAL_Points = TOTAL_Points
            CASE 1
                TOTAL_Points = TOTAL_Points + 2
            CASE 2
                TOTAL_Points = TOTAL_Points + 5
            CASE 3
                TOTAL_Points = TOTAL_Points + 8
            CASE 4
                TOTAL_Points = TOTAL_Points + 11
            CASE ELSE
                TOTAL_Points = TOTAL_Points + 13
        End Select

        ' Store features collect in STORE_POINTS so they can be scaled as a group before joining
        ' TOTAL_Points.
        STORE_POINTS = 0
        SELECT CASE CST_SELLING_AREA
            CASE 1
                STORE_POINTS = STORE_POINTS + 1
            CASE 2
                STORE_POINTS = STORE_POINTS + 3
            CASE 3
                STORE_POINTS = STORE_POINTS + 5
            CASE 4
                STORE_POINTS = STORE_POINTS + 6
            CASE 5
                STORE_POINTS = STORE_POINTS + 7
            CASE 6
                STORE_POINTS = STORE_POINTS + 8
        End SELECT
        ' Ratings 4 and 5 both add 3, so the top two appearance ratings score the same.
        SELECT CASE CST_INSIDE_APPEARANCE
            CASE 0, 1
                STORE_POINTS = STORE_POINTS + 0
            CASE 2
                STORE_POINTS = STORE_POINTS + 1
            CASE 3
                STORE_POINTS = STORE_POINTS + 2
            CASE 4
                STORE_POINTS = STORE_POINTS + 3
            CASE 5
                STORE_POINTS = STORE_POINTS + 3

        End SELECT
        ' When Version1 is above 17, three things apply: cooler doors, gondolas and registers are
        ' counted, and the store subtotal is scaled by 0.4 and capped at 30. At 17 or below, only
        ' selling area and inside appearance reach the 0.6 step.
        If Version1 > 17 Then
            SELECT CASE CST_COOLER_DOORS
                CASE 1
                    STORE_POINTS = STORE_POINTS + 3
                CASE 2
                    STORE_POINTS = STORE_POINTS + 6
                CASE 3
                    STORE_POINTS = STORE_POINTS + 9
                CASE 4
                    STORE_POINTS = STORE_POINTS + 12
                CASE 5
                    STORE_POINTS = STORE_POINTS + 14
                CASE 6
                    STORE_POINTS = STORE_POINTS + 16
                CASE 7
                    STORE_POINTS = STORE_POINTS + 17
                CASE 8
                    STORE_POINTS = STORE_POINTS + 19
                CASE 9
                    STORE_POINTS = STORE_POINTS + 21
                CASE 10
                    STORE_POINTS = STORE_POINTS + 22
                CASE 11
                    STORE_POINTS = STORE_POINTS + 24
                CASE 12
                    STORE_POINTS = STORE_POINTS + 25
                CASE 13
                    STORE_POINTS = STORE_POINTS + 26
                CASE 14
                    STORE_POINTS = STORE_POINTS + 27
                CASE 15
                    STORE_POINTS = STORE_POINTS + 28
                CASE 16
                    STORE_POINTS = STORE_POINTS + 29
                CASE Is > 16
                    STORE_POINTS = STORE_POINTS + 30
            End SELECT
            SELECT CASE CST_GONDOLAS_SIZE
                CASE 1
                    STORE_POINTS = STORE_POINTS + 2
                CASE 2
                    STORE_POINTS = STORE_POINTS + 4
                CASE 3
                    STORE_POINTS = STORE_POINTS + 6
            End SELECT
            ' Case 0 jumps to l139 and adds nothing. Any count other than 0–3 adds the same 8 as a
            ' count of 4.
            SELECT CASE CST_GONDOLAS
                CASE 0
                    GoTo l139
                CASE 1
                    STORE_POINTS = STORE_POINTS + 2
                CASE 2
                    STORE_POINTS = STORE_POINTS + 4
                CASE 3
                    STORE_POINTS = STORE_POINTS + 6
                CASE 4
                    STORE_POINTS = STORE_POINTS + 8
                CASE Else
                    STORE_POINTS = STORE_POINTS + 8
            End SELECT
l139:
            ' This register bonus goes straight into TOTAL_Points, not into STORE_POINTS.
            ' NO_OF_REGISTERS is also scored again further down when DSL_SELF_NOZ is positive.
            SELECT CASE NO_OF_REGISTERS
                CASE 0
                    TOTAL_Points = TOTAL_Points + 0
                CASE 1
                    TOTAL_Points = TOTAL_Points + 2
                CASE 2
                    TOTAL_Points = TOTAL_Points + 4
                CASE Is >= 3
                    TOTAL_Points = TOTAL_Points + 5
            End SELECT
            ' For example, selling area 6 (8), appearance 4 (3), 17 cooler doors (30), gondola
            ' size 3 (6) and 4 gondolas (8) sum to 55, and 55 * 0.4 gives 22.
            STORE_POINTS = STORE_POINTS * 0.4
            If STORE_POINTS > 30 Then STORE_POINTS = 30
        End If
        ' The 10-point bonus is added after the 0.4 scaling and the cap, so it is never reduced by
        ' them. For example, 22 + 10 = 32, then times 0.6 = 19.2.
        If CST_FF_MODULE = 1 Then
            STORE_POINTS = STORE_POINTS + 10
        End If
        STORE_POINTS = STORE_POINTS * 0.6
        TOTAL_Points = TOTAL_Points + STORE_POINTS
        ' WASH_POINTS starts at 0 so a site without truck washing adds nothing.
        WASH_POINTS = 0
        ' Wash features count only when WSH_TRUCKS is 1. The 8-point cap applies before the bay
        ' multiplier. For example, brush, cloth and dryer make 8, and with 3 bays that becomes 8 *
        ' 1.3 = 10.4, the largest possible wash score.
        If WSH_TRUCKS = 1 Then
            If WSH_BY_HAND = 1 Then
                WASH_POINTS = WASH_POINTS + 1
            End If
            If WSH_BRUSH = 1 Then
                WASH_POINTS = WASH_POINTS + 3
            End If
            If WSH_CLOTH = 1 Then
                WASH_POINTS = WASH_POINTS + 4
            End If
            If WSH_BRUSHLESS = 1 Then
                WASH_POINTS = WASH_POINTS + 5
            End If
            If WSH_DRYER = 1 Then
                WASH_POINTS = WASH_POINTS + 1
            End If
            If WSH_UNDERBODY = 1 Then
                WASH_POINTS = WASH_POINTS + 1
            End If
            If WSH_WAX = 1 Then
                WASH_POINTS = WASH_POINTS + 1
            End If
            If WASH_POINTS > 8 Then
                WASH_POINTS = 8
            End If
            Select Case WSH_BAYS
                Case 0, 1
                    WASH_POINTS = WASH_POINTS
                Case 2
                    WASH_POINTS = WASH_POINTS * 1.2
                Case Else
                    WASH_POINTS = WASH_POINTS * 1.3
            End Select
        End If
        TOTAL_Points = TOTAL_Points + WASH_POINTS
        ' Oil change adds at most 4 points: 3 if there is any quick bay and 1 if there is any
        ' normal bay, and only when SERV_TRUCK_OIL_CHG is 1.
        If SERV_TRUCK_OIL_CHG = 1 Then
            If QUICK_OIL_CHANGE_BAYS > 0 Then
                TOTAL_Points = TOTAL_Points + 3
            End If
            If NORMAL_OIL_CHANGE_BAYS > 0 Then
                TOTAL_Points = TOTAL_Points + 1
            End If

        End If
        ' Each register is worth 3 points, capped at 6. For example, 3 registers give 9, which is
        ' capped to 6.
        If DSL_SELF_NOZ > 0 Then
            REGISTER_POINTS = NO_OF_REGISTERS * 3
            If REGISTER_POINTS > 6 Then REGISTER_POINTS = 6
            TOTAL_Points = TOTAL_Points + REGISTER_POINTS
        End If
        If QSR_Drive_Up = 1 Then
            TOTAL_Points = TOTAL_Points + 3

        End If
        ' Assigning to the function name sets the value returned to the caller.
        DSL_FAC_SCR = TOTAL_Points
    End Function

End Module
