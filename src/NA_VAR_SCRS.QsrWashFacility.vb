' Scores a site's quick-service restaurant, merchandising, convenience-store and car-wash features
' from answers, ratings and counts held at module level in the partial module. Most functions turn
' one or a few of those values into points or a multiplier through fixed tables or thresholds.
' Aggregators sum them: QSR_FacilityScore, QSR_Merch1 (scaled by QSR_PaylocMult in
' QSR_FinalMerch), fac_cstPoints (scaled by fueling type in fac_15_store) and fac_31_Wash. No
' function keeps state between calls, and each rereads the shared values when called, so the order
' of calls does not change any result.
Partial Public Module NA_VAR_SCRS
    ''' <summary>
    ''' Starts from the inside seat count, adds 15 when the drive-up answer is 1, and subtracts 15
    ''' only when there is neither a drive-up nor any seat. For example, 0 seats with no drive-up
    ''' gives -15, and 20 seats with a drive-up gives 35. pts is an Object, so the additions are
    ''' late-bound and the result is converted to Double on return.
    ''' </summary>
    Public Function QSR_Seats_DrvUp() As Double
        Dim rtrn As Double
        Dim pts As Object = 0
        Dim intcntr As Object = 0

        intcntr = QSR_INSIDE_SEAT_CNT
        pts = intcntr
        If QSR_DRV_UP_ANS = 1 Then pts += 15
        If (QSR_DRV_UP_ANS <> 1 And QSR_INSIDE_SEAT_CNT = 0) Then pts -= 15

        rtrn = pts

        Return rtrn
    End Function
    ''' <summary>
    ''' Weights fueling positions at 7 for each C count and 5 for each NC count across the AT, SF
    ''' and AM groups, then multiplies by 1.2. For example, 2 C and 4 NC positions give
    ''' 1.2*(14+20)=40.8. A mechanical-only site keeps 21.25%, giving 8.67, and the sell-area step
    ''' then takes 20% of that, giving about 1.73.
    ''' </summary>
    Public Function QSR_FuelPos() As Double
        Dim rtrn As Double
        Dim intcntr As Double = 0
        Dim totcnsl As Double = 0

        intcntr = 1.2 * (7 * (GAS_AT_C_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_AM_C_FPOS_CNT) + 5 * (GAS_AT_NC_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_NC_FPOS_CNT))

        ' A mechanical-only site keeps 21.25% and an electronic site without MPD pumps keeps
        ' 22.5%. Any MPD pump or other combination keeps the full value. The second branch does
        ' not test the mechanical answer, so a site with both mechanical and electronic pumps
        ' takes the 22.5% case.
        If MECHANICAL_PUMP_ANS = 1 And ELECTRONIC_PUMP_ANS = 0 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            totcnsl = intcntr * (1 - 0.7875)
        ElseIf ELECTRONIC_PUMP_ANS = 1 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            totcnsl = intcntr * (1 - 0.775)
        Else
            totcnsl = intcntr
        End If

        ' A sell-area lookup below 3 zeroes the fuel score whatever the pumps. At 3 or above, only
        ' 20% of the pump-adjusted value counts.
        If CST_SELL_AREA_LK >= 3 Then
            totcnsl = 0.2 * totcnsl

        Else
            totcnsl = 0
        End If

        rtrn = totcnsl

        Return rtrn
    End Function
    Public Function QSR_FacilityScore() As Double
        ' QSR_Accessibility can return -7 and QSR_Seats_DrvUp can return -15, so this total can
        ' fall below zero.
        Return QSR_ParkingSpaces() + QSR_FuelPos() + QSR_Accessibility() + QSR_Visibility() + QSR_Appearance() + QSR_Seats_DrvUp()
    End Function
    Public Function QSR_CredCards() As Double
        Dim rtrn As Double
        Dim pts As Double = 0

        ' Any positive answer earns 3; zero or a negative answer earns nothing.
        If BANK_CARD_ACCPT_ANS > 0 Then pts = 3

        rtrn = pts

        Return rtrn
    End Function
    ''' <summary>
    ''' Caps each day type at 24 hours and maps the hours through the same piecewise-linear curve.
    ''' It then takes a 69/16/15 weighted average, scales it by 0.4 and adds bonuses for 24-hour
    ''' operation. When all three day types are open 24 hours, each scores 113.5, so the result is
    ''' 0.4*113.5+3+1+1=50.4.
    ''' </summary>
    Public Function QSR_Hours() As Double
        Dim rtrn As Double

        ' Values above 24 are cut to 24. A negative value falls into the first segment and yields
        ' negative points.
        Dim wkday As Short = MON_FRI_HRS
        Dim sat As Short = SAT_HRS

        Dim sun As Short = SUN_HRS
        If wkday > 24 Then wkday = 24
        If sat > 24 Then sat = 24
        If sun > 24 Then sun = 24

        Dim wkdaypts As Double
        Dim pts As Double = 0

        Dim satpts As Double
        Dim sunpts As Double

        pts = wkday
        ' The segments join without gaps: 3 h scores 18, 10 h scores 46, 13 h scores 70, 16 h
        ' scores 89.5 and 18 h scores 98.5. The slopes per hour are 6, 4, 8, 6.5, 4.5 and 2.5. For
        ' example, 12 weekday hours give 46+2*8=62.
        If pts <= 3 Then wkdaypts = pts * 6
        If pts > 3 And pts <= 10 Then wkdaypts = 18 + (pts - 3) * 4
        If pts > 10 And pts <= 13 Then wkdaypts = 46 + (pts - 10) * 8
        If pts > 13 And pts <= 16 Then wkdaypts = 70 + (pts - 13) * 6.5
        If pts > 16 And pts <= 18 Then wkdaypts = 89.5 + (pts - 16) * 4.5
        If pts > 18 Then wkdaypts = 98.5 + (pts - 18) * 2.5


        pts = sat

        If pts <= 3 Then satpts = pts * 6
        If pts > 3 And pts <= 10 Then satpts = 18 + (pts - 3) * 4
        If pts > 10 And pts <= 13 Then satpts = 46 + (pts - 10) * 8
        If pts > 13 And pts <= 16 Then satpts = 70 + (pts - 13) * 6.5
        If pts > 16 And pts <= 18 Then satpts = 89.5 + (pts - 16) * 4.5
        If pts > 18 Then satpts = 98.5 + (pts - 18) * 2.5

        pts = sun
        If pts <= 3 Then sunpts = pts * 6
        If pts > 3 And pts <= 10 Then sunpts = 18 + (pts - 3) * 4
        If pts > 10 And pts <= 13 Then sunpts = 46 + (pts - 10) * 8
        If pts > 13 And pts <= 16 Then sunpts = 70 + (pts - 13) * 6.5
        If pts > 16 And pts <= 18 Then sunpts = 89.5 + (pts - 16) * 4.5
        If pts > 18 Then sunpts = 98.5 + (pts - 18) * 2.5

        ' The weights sum to 1, so this is a weighted average of the three day scores before the
        ' 0.4 scaling.
        pts = 0.69 * wkdaypts + 0.16 * satpts + 0.15 * sunpts
        pts = 0.4 * pts

        ' The bonuses test the capped values, so any input of 24 or more counts as open around the
        ' clock.
        If wkday = 24 Then pts = pts + 3
        If sat = 24 Then pts = pts + 1
        If sun = 24 Then pts = pts + 1

        rtrn = pts

        Return rtrn
    End Function
    Public Function QSR_NewsPts() As Double
        Dim rtrn As Double
        Dim pts As Double

        If CST_NEWS_IN_STORE_ANS > 0 Then pts = 5

        rtrn = pts

        Return rtrn
    End Function
    Public Function QSR_HotCocoa() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Cappuccino alone earns 5, cocoa alone earns 4 and both earn 7. Any answer other than 0
        ' or 1 leaves pts at 0.
        If CST_HOT_COCOA_ANS = 0 And CST_CAPPUCCINO_ANS = 1 Then pts = 5
        If CST_HOT_COCOA_ANS = 1 And CST_CAPPUCCINO_ANS = 0 Then pts = 4
        If CST_HOT_COCOA_ANS = 1 And CST_CAPPUCCINO_ANS = 1 Then pts = 7

        rtrn = pts
        Return rtrn
    End Function
    Public Function QSR_InsidePromo() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Rates 0 and 1 earn nothing and rates 2 to 5 step up by 2 points each. A rate outside 0
        ' to 5 leaves 0.
        If CST_INSIDE_PROMO_RATE = 0 Then pts = 0
        If CST_INSIDE_PROMO_RATE = 1 Then pts = 0
        If CST_INSIDE_PROMO_RATE = 2 Then pts = 2
        If CST_INSIDE_PROMO_RATE = 3 Then pts = 4
        If CST_INSIDE_PROMO_RATE = 4 Then pts = 6
        If CST_INSIDE_PROMO_RATE = 5 Then pts = 8

        rtrn = pts
        Return rtrn
    End Function
    Public Function QSR_IntAwareness() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Rates 1 to 5 map to 2, 3, 3, 4 and 4 points. Any rate outside that range gives 0.
        If INTERSTATE_AWARE_RATE = 0 Then pts = 0
        If INTERSTATE_AWARE_RATE = 1 Then pts = 2
        If INTERSTATE_AWARE_RATE = 2 Then pts = 3
        If INTERSTATE_AWARE_RATE = 3 Then pts = 3
        If INTERSTATE_AWARE_RATE = 4 Then pts = 4
        If INTERSTATE_AWARE_RATE = 5 Then pts = 4

        rtrn = pts
        Return rtrn
    End Function
    Public Function QSR_IntConvenience() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Uses the same table as the awareness score except that rate 5 earns 5.
        If INTERSTATE_CONV_RATE = 0 Then pts = 0
        If INTERSTATE_CONV_RATE = 1 Then pts = 2
        If INTERSTATE_CONV_RATE = 2 Then pts = 3
        If INTERSTATE_CONV_RATE = 3 Then pts = 3
        If INTERSTATE_CONV_RATE = 4 Then pts = 4
        If INTERSTATE_CONV_RATE = 5 Then pts = 5

        rtrn = pts
        Return rtrn
    End Function
    Public Function QSR_FfoodPts() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Each cuisine answered exactly 1 adds its points, with 54 if all eight apply. The three
        ' meal periods add up to 32 more, so the maximum is 86.
        If QSR_PIZZA_ANS = 1 Then pts += 9
        If QSR_HAMBURGER_ANS = 1 Then pts += 12
        If QSR_MEXICAN_ANS = 1 Then pts += 6
        If QSR_SANDWICH_ANS = 1 Then pts += 10
        If QSR_CHICKEN_ANS = 1 Then pts += 7
        If QSR_FISH_ANS = 1 Then pts += 4
        If QSR_DONUTS_ANS = 1 Then pts += 1
        If QSR_OTH_ANS = 1 Then pts += 5


        If QSR_BREAKFAST_ANS = 1 Then pts += 4
        If QSR_LUNCH_ANS = 1 Then pts += 20
        If QSR_DINNER_ANS = 1 Then pts += 8

        rtrn = pts

        Return rtrn
    End Function
    Public Function QSR_Merch1() As Double
        Dim rtrn As Double

        ' The nine parts are summed unweighted; the payment-location discount is applied only in
        ' QSR_FinalMerch.
        rtrn = QSR_CredCards() + QSR_Hours() + QSR_NewsPts() + QSR_CoffeeDisp() + QSR_HotCocoa() +
                QSR_InsidePromo() + QSR_IntAwareness() + QSR_IntConvenience() + QSR_FfoodPts()

        Return rtrn
    End Function
    Public Function QSR_PaylocMult() As Double
        Dim rtrn As Double
        Dim intcntr As Object = 1
        ' Lookup 1 gives 0.8, lookup 3 gives 0.7 and any other value gives 1. intcntr is an
        ' Object, so the multiplication is late-bound.
        If PAYLOC_LK = 1 Then intcntr *= 0.8   '20% Discount if owner operated (very heavy discount)
        If PAYLOC_LK = 3 Then intcntr *= 0.7

        rtrn = intcntr

        Return rtrn
    End Function
    Public Function QSR_FinalMerch() As Double
        ' For example, a base merchandising score of 60 with lookup 3 gives 60*0.7=42.
        Return QSR_Merch1() * QSR_PaylocMult()
    End Function
    ''' <summary>
    ''' Returns a multiplier of 1 unless the AT and SF position counts are both zero and the AM
    ''' count is positive. In that case the multiplier is 1.1 when HYPTYP_CODE is positive and 0.9
    ''' when it is zero. A negative code leaves 1.
    ''' </summary>
    Public Function Merch_Automat() As Double
        Dim rtrn As Double
        Dim siteText As Object
        Dim atmpts As Object
        Dim sfpts As Object
        Dim ampts As Object

        'Atm to Pump
        atmpts = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT

        'Self Fill
        sfpts = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT

        'Attendent Fill
        ampts = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        siteText = 1


        If atmpts = 0 And sfpts = 0 And ampts > 0 Then
            If HYPTYP_CODE > 0 Then siteText = 1.1
            If HYPTYP_CODE = 0 Then siteText = 0.9
        End If

        rtrn = siteText

        Return rtrn
    End Function
    Public Function Merch_HyperMkt() As Double
        Dim rtrn As Double
        Dim siteText As Double
        siteText = 1

        ' Codes 1 and 2 give 1.2, code 3 gives 1.4 and any other code gives 1.
        If HYPTYP_CODE = 1 Then siteText = 1.2
        If HYPTYP_CODE = 2 Then siteText = 1.2
        If HYPTYP_CODE = 3 Then siteText = 1.4


        rtrn = siteText

        Return rtrn
    End Function
    Public Function QSR_Accessibility() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Rates 1 to 5 map to -7, 0, 5, 10 and 14. Any rate outside 1 to 5 leaves 0.
        If ACC_RATE = 1 Then pts = -7
        If ACC_RATE = 2 Then pts = 0
        If ACC_RATE = 3 Then pts = 5
        If ACC_RATE = 4 Then pts = 10
        If ACC_RATE = 5 Then pts = 14

        rtrn = pts

        Return rtrn
    End Function
    Public Function fac_sellspace() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Lookups 0 to 3 map to 0, 1.25, 3.75 and 5. Any other value, including a negative one,
        ' takes the top score of 6.25.
        If CST_SELL_AREA_LK = 0 Then
            pts = 0
        ElseIf CST_SELL_AREA_LK = 1 Then
            pts = 1.25
        ElseIf CST_SELL_AREA_LK = 2 Then
            pts = 3.75
        ElseIf CST_SELL_AREA_LK = 3 Then
            pts = 5
        Else
            pts = 6.25
        End If


        rtrn = pts

        Return rtrn
    End Function
    Public Function fac_Deli() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Any nonzero answer earns 2.5, whether it is positive or negative; the bakery score below
        ' follows the same rule.
        If CST_DELI_ANS = 0 Then
            pts = 0
        Else
            pts = 2.5
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_Bakery() As Double
        Dim rtrn As Double
        Dim pts As Double

        If CST_BAKERY_ANS = 0 Then
            pts = 0
        Else
            pts = 2.5
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_cstPoints() As Double
        ' The nine store-feature scores are summed before fac_15_store scales the total by fueling
        ' type.
        Return fac_sellspace() + fac_spigots() + fac_insideApp() + fac_coolerDoors() +
            fac_Deli() + fac_Bakery() + fac_Bread() + fac_chip() + fac_cake()
    End Function
    Public Function fac_15_store() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Type 1 halves the store points and type 3 keeps three quarters. Types 2 and 4, and 0
        ' when there are no positions at all, keep the full value.
        If Service_type() = 1 Then
            pts = 0.5 * fac_cstPoints()
        ElseIf Service_type() = 3 Then
            pts = 0.75 * fac_cstPoints()
        Else
            pts = fac_cstPoints()
        End If

        rtrn = pts

        Return rtrn
    End Function
    ''' <summary>
    ''' Returns 1 when only AT positions exist and 2 when only SF positions exist. It returns 3 when
    ''' both exist, and 4 when neither exists but there are AM positions. Type 1 ignores the AM
    ''' count, and a site with no positions returns 0.
    ''' </summary>
    Public Function Service_type() As Double
        Dim rtrn As Double
        Dim fpatpts As Double = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        Dim fpsfpts As Double = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        Dim fpampts As Double = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT

        If fpatpts > 0 And fpsfpts = 0 Then rtrn = 1  'attendant fueling only
        If fpatpts = 0 And fpsfpts > 0 Then rtrn = 2  'Self fueling only
        If fpatpts > 0 And fpsfpts > 0 Then rtrn = 3 'attendant and self fueling
        If fpatpts = 0 And fpsfpts = 0 And fpampts > 0 Then rtrn = 4  'Truck or commercial only

        Return rtrn
    End Function
    Public Function fac_bypass_lanes() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Zero or one bypass lane earns nothing; two to four lanes earn 4, 8 and 12. Five or more
        ' lanes, or a negative count, fall to the Else branch and earn 20.
        If BYPASS_LANE_CNT = 0 Then
            pts = 0
        ElseIf BYPASS_LANE_CNT = 1 Then
            pts = 0
        ElseIf BYPASS_LANE_CNT = 2 Then
            pts = 4
        ElseIf BYPASS_LANE_CNT = 3 Then
            pts = 8
        ElseIf BYPASS_LANE_CNT = 4 Then
            pts = 12
        Else
            pts = 20
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_insideApp() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Rates 0 and 1 earn nothing, rate 2 earns 2.5 and rate 3 earns 5. Any other value earns
        ' 6.25.
        If CST_INSIDE_APP_RATE = 0 Then
            pts = 0
        ElseIf CST_INSIDE_APP_RATE = 1 Then
            pts = 0
        ElseIf CST_INSIDE_APP_RATE = 2 Then
            pts = 2.5
        ElseIf CST_INSIDE_APP_RATE = 3 Then
            pts = 5
        Else
            pts = 6.25
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_Bread() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Lookup 0 earns nothing, 1 earns 1.25 and any other value earns 2.5.
        If CST_BREAD_RACK_LK = 0 Then
            pts = 0
        ElseIf CST_BREAD_RACK_LK = 1 Then
            pts = 1.25
        Else
            pts = 2.5
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_washBldg() As Double

        Dim rtrn As Double
        Dim pts As Double

        ' Only building type 2 earns its 2 points.
        If WSH_BLDG_TYPE_LK = 2 Then pts = 2
        If WSH_BLDG_TYPE_LK <> 2 Then pts = 0

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_cake() As Double

        Dim rtrn As Double
        Dim pts As Double

        ' Any nonzero cake-rack lookup earns 1.25; the chip-rack score uses the same rule through
        ' an Object variable.
        If CST_CAKE_RACK_LK = 0 Then
            pts = 0
        Else
            pts = 1.25
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_chip() As Double

        Dim rtrn As Double
        Dim pts As Object

        If CST_CHIP_RACK_LK = 0 Then
            pts = 0
        Else
            pts = 1.25
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_coolerDoors() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Any nonzero cooler-door count earns a flat 3.75, however many doors there are.
        If CST_COOL_DOOR_CNT = 0 Then
            pts = 0
        Else
            pts = 3.75
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_bays() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Any nonzero bay count earns a flat 1 point.
        If WSH_BAY_CNT = 0 Then
            pts = 0
        Else
            pts = 1
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_washInBay() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Only an answer of exactly 1 scores here and in the warehouse check, whereas most other
        ' wash checks accept any nonzero answer.
        If WSH_IN_BAY_ANS = 1 Then
            pts = 1 'have washbay
        Else
            pts = 0
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_washWarehouse() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_WAREHOUSE_ANS = 1 Then
            pts = 1 'have warehouse wash
        Else
            pts = 0
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_shortConveyor() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' The conveyor and drive-thru checks each award points independently, with 3 for short and
        ' 4 for long conveyors and 5 for short and 6 for long drive-thrus. A site answering
        ' several of them collects all the matching points.
        If WSH_SHORT_CONVEYOR_ANS = 0 Then
            pts = 0
        Else
            pts = 3
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_longConveyor() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_LONG_CONVEYOR_ANS = 0 Then
            pts = 0
        Else
            pts = 4
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_shortDrivethru() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_SHORT_DRV_THRU_ANS = 0 Then
            pts = 0
        Else
            pts = 5
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_longDrivethru() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_LONG_DRV_THRU_ANS = 0 Then
            pts = 0
        Else
            pts = 6
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_FullServ() As Double
        Dim rtrn As Double
        Dim pts As Double

        ' Full service, hand-held, dryer and wax each add 1 point for any nonzero answer. Brush
        ' adds 2, cloth adds 3 and touchless adds 4.
        If WSH_FULL_SERV_ANS = 0 Then
            pts = 0
        Else
            pts = 1
        End If


        rtrn = pts

        Return rtrn
    End Function
    Public Function fac_wash_HandHeld() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_HAND_HELD_ANS = 0 Then
            pts = 0
        Else
            pts = 1
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_brush() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_BRUSH_ANS = 0 Then
            pts = 0
        Else
            pts = 2
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_cloth() As Double

        Dim rtrn As Double
        Dim pts As Double

        If WSH_CLOTH_ANS = 0 Then
            pts = 0
        Else
            pts = 3
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_touchless() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_TOUCHLESS_ANS = 0 Then
            pts = 0
        Else
            pts = 4
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_dryer() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_DRYER_ANS = 0 Then
            pts = 0
        Else
            pts = 1
        End If


        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_wash_wax() As Double
        Dim rtrn As Double
        Dim pts As Double

        If WSH_WAX_ANS = 0 Then
            pts = 0
        Else
            pts = 1
        End If

        rtrn = pts
        Return rtrn
    End Function
    Public Function fac_31_Wash() As Double
        Dim rtrn As Double
        Dim pts As Double
        ' The fifteen wash parts can reach at most 36 raw points, which the 1.375 factor turns
        ' into 49.5.
        pts = (fac_washBldg() + fac_washInBay() + fac_washWarehouse() + fac_wash_shortConveyor() + fac_wash_longConveyor() + fac_wash_shortDrivethru() +
               fac_wash_longDrivethru() + fac_wash_bays() + fac_wash_FullServ() + fac_wash_HandHeld() + fac_wash_brush() + fac_wash_cloth() +
               fac_wash_touchless() + fac_wash_dryer() + fac_wash_wax())

        rtrn = 1.375 * pts
        Return rtrn
    End Function
    Public Function fac_32_Access() As Double
        Dim rtrn As Double
        Dim pts As Double = 0

        ' The table depends on whether HYPTYP_CODE is zero or positive. A low rate costs far more
        ' at a zero code, -41.25 against -2. A negative code, or a rate outside 1 to 5, leaves 0.
        If HYPTYP_CODE = 0 Then
            If ACC_RATE = 1 Then pts = -41.25
            If ACC_RATE = 2 Then pts = -8.25
            If ACC_RATE = 3 Then pts = 16.25
            If ACC_RATE = 4 Then pts = 26.25
            If ACC_RATE = 5 Then pts = 35.25
        ElseIf HYPTYP_CODE > 0 Then
            If ACC_RATE = 1 Then pts = -2
            If ACC_RATE = 2 Then pts = 8.25
            If ACC_RATE = 3 Then pts = 16.25
            If ACC_RATE = 4 Then pts = 22.5
            If ACC_RATE = 5 Then pts = 27.5
        End If

        rtrn = pts
        Return rtrn
    End Function

End Module
