' Builds a single facility score for a gas site by adding up points from module-level ratings and
' counts. These cover lot size, access, visibility, appearance, interstate ratings, fueling
' positions weighted by product ratios, forecourt layout, bypass lanes, convenience store, car
' wash, service bays, registers and drive-up. Every input is read from shared module state, so
' those values must be filled in before the function is called. Version1 picks between an older
' and a newer convenience-store table. Several parts are capped on their own before they join the
' running total in TakeVal.
Imports DGVPrinterHelper
Imports System.Math
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports GoogleDirections
Imports System.Drawing.Drawing2D
Imports ZALLALIA.Utilities
Imports ZALLALIA.Utilities.XmlWriter

Partial Module LatinAmerica

    ''' <summary>
    ''' Most locals are Object, so all the arithmetic is late-bound, and the result is returned as
    ''' Object. In every Select Case below, a value that matches no listed case and has no Case Else
    ''' adds nothing.
    ''' </summary>
    Private Function Gas_FacilityScore()
        Dim SELFPD As Double = 0
        Dim Recsf As Double = 0
        Dim Carwashsf As Double = 0
        Dim Sum, Total, Y2005, Y2008, Y2009, Y2010, Y2011, TakeVal As Object
        Dim TotRT As Object
        Dim KK1 As Object
        Dim SELLFP As Object
        Dim SELFP As Object
        Dim STREETFP As Object
        Dim ATTACHED As Object
        Dim Uleft As Object
        Dim conv As Object
        Dim WshFromCurb As Object
        ' These three product ratios act as percentages: the 0.01 factor in the fuel step scales
        ' them. They weight the fuel-position sum by the share of each grade.
        Dim mycs = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim mycs2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim mycs3 = MKT_PRODUCT_RATIO_GAS_GRD3
        TakeVal = 0
        '-----------------------------------------------------------------------------------------------
        '                    LOT DIMENSION POINTS
        '-----------------------------------------------------------------------------------------------
        KK1 = (1.5 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08)))
        ' Front counts 1.32 and depth 1.08, and the whole is scaled by 1.5. For example, front 5
        ' and depth 5 give 1.5*(6.6+5.4)=18.0. Front 10 and depth 5 give 27.9, which is capped to
        ' 21.6.
        If KK1 > 21.6 Then KK1 = 21.6
        TakeVal += KK1
        '-----------------------------------------------------------------------------------------------
        '                    ACCESSIBIULITY TO TRAFFIC POINTS
        '-----------------------------------------------------------------------------------------------
        Select Case ACCESSIBILITY_RATING
            ' A rating of 1 takes points away. Only ratings 2 to 5 add points.
            Case 0
                TakeVal = TakeVal
            Case 1
                TakeVal -= 5
            Case 2
                TakeVal += 5
            Case 3
                TakeVal += 15
            Case 4
                TakeVal += 22
            Case 5
                TakeVal += 26
        End Select

        '-----------------------------------------------------------------------------------------------
        '                     VISIBILITY POINTS
        '-----------------------------------------------------------------------------------------------
        Select Case VISIBILITY_RATING
            ' There is no Case 0 here, so a visibility rating of 0 adds nothing, the same as any
            ' unlisted value.
            Case 1
                TakeVal -= 5
            Case 2
                TakeVal += 5
            Case 3
                TakeVal += 10
            Case 4
                TakeVal += 14
            Case 5
                TakeVal += 17
        End Select

        '-----------------------------------------------------------------------------------------------
        '                       APPEARANCE POINTS
        '-----------------------------------------------------------------------------------------------
        Select Case APPEARANCE_RATING
            Case 1
                TakeVal -= 5
            Case 2
                TakeVal += 6
            Case 3
                TakeVal += 14
            Case 4
                TakeVal += 26
            Case 5
                TakeVal += 30
        End Select


        '-----------------------------------------------------------------------------------------------
        '                     INTERSTATE PROXIMITY POINTS
        '-----------------------------------------------------------------------------------------------
        Select Case NZ(INTERSTATE_AWARENESS_RATING, 0)
            ' Awareness steps up in half-point amounts, from 2.5 at rating 1 to 7.5 at rating 5.
            Case 0
                TakeVal = TakeVal
            Case 1
                TakeVal += 2.5
            Case 2
                TakeVal += 3
            Case 3
                TakeVal += 4
            Case 4
                TakeVal += 5.5
            Case 5
                TakeVal += 7.5
        End Select

        Select Case NZ(INTERSTATE_CONVENIENCE_RATING, 0)
            Case 0
                TakeVal = TakeVal
            Case 1
                TakeVal += 3
            Case 2
                TakeVal += 4
            Case 3
                TakeVal += 5
            Case 4
                TakeVal += 7
            Case 5
                TakeVal += 9
        End Select

        '-----------------------------------------------------------------------------------------------
        '                    TOTAL SFP POINTS
        '-----------------------------------------------------------------------------------------------
        Y2005 = GAS_ATTD_CANOPY_FP
        ' Each fueling-position count goes through the same falling curve. Counts 1 to 10 earn 1
        ' point each, 11 to 18 earn 0.75 each, and 19 to 22 earn 0.5 each, reaching 18 at 22. For
        ' example, 14 gives 10+4*0.75=13, and 20 gives 16+2*0.5=17. Any value not in the lists,
        ' including counts above 22, negatives or fractions, gets the flat 18.
        Select Case Y2005
            Case 0
                Y2008 = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Y2008 = (Y2005 * 1)
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Y2008 = (10 + ((Y2005 - 10) * 0.75))
            Case 19, 20, 21, 22
                Y2008 = (16 + ((Y2005 - 18) * 0.5))
            Case Else
                Y2008 = 18
        End Select

        ' Y2005 is reused as scratch for each of the four counts in turn. The same curve runs for
        ' each.
        Y2005 = GAS_ATTD_NO_CANOPY_FP
        Select Case Y2005
            Case 0
                Y2009 = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Y2009 = (Y2005 * 1)
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Y2009 = (10 + ((Y2005 - 10) * 0.75))
            Case 19, 20, 21, 22
                Y2009 = (16 + ((Y2005 - 18) * 0.5))
            Case Else
                Y2009 = 18
        End Select

        Y2005 = GAS_SELF_CANOPY_FP
        Select Case Y2005
            Case 0
                Y2010 = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Y2010 = (Y2005 * 1)
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Y2010 = (10 + ((Y2005 - 10) * 0.75))
            Case 19, 20, 21, 22
                Y2010 = (16 + ((Y2005 - 18) * 0.5))
            Case Else
                Y2010 = 18
        End Select

        Y2005 = GAS_SELF_NO_CANOPY_FP
        Select Case Y2005
            Case 0
                Y2011 = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Y2011 = (Y2005 * 1)
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Y2011 = (10 + ((Y2005 - 10) * 0.75))
            Case 19, 20, 21, 22
                Y2011 = (16 + ((Y2005 - 18) * 0.5))
            Case Else
                Y2011 = 18
        End Select


        SELLFP = 0
        SELFP = 0
        ' Canopy positions are weighted 7 and no-canopy positions 3.5. For example, a self canopy
        ' count of 14 (curve value 13) and a self no-canopy count of 4 give 13*7+4*3.5=105.
        SELLFP = (Y2010 * 7) + (Y2011 * 3.5)
        SELFP = (Y2008 * 7) + (Y2009 * 3.5)

        Sum = SELLFP + SELFP

        Total = Sum
        If Total > 126 Then Total = 126
        ' The shares use the raw position counts, not the curved values. When all four counts are
        ' 0, the shares stay 0 and the division is skipped, so the fuel term below adds nothing.
        TotRT = GAS_ATTD_CANOPY_FP + GAS_ATTD_NO_CANOPY_FP + GAS_SELF_CANOPY_FP + GAS_SELF_NO_CANOPY_FP
        If TotRT <> 0 Then
            SELFPD = GAS_OCT1_SFP / TotRT
            Recsf = GAS_OCT2_SFP / TotRT
            Carwashsf = GAS_OCT3_SFP / TotRT
        End If


        ' The weighted Sum is split by each grade's share of positions and multiplied by that
        ' grade's ratio. For example, Sum 105 with every position on the first grade (share 1) and
        ' a ratio of 80 gives 105*80*0.01=84. Scaling by 1.35 makes that 113.4, which is under the
        ' 138.6 cap.
        STREETFP = Sum * SELFPD
        ATTACHED = Sum * Recsf
        WshFromCurb = Sum * Carwashsf
        Total = 0.01 * ((STREETFP * mycs) + (ATTACHED * mycs2) + (WshFromCurb * mycs3))
        Total = Total * 1.35
        If Total > 138.6 Then Total = 138.6
        TakeVal = TakeVal + Total

        ' Layout 3 earns the most points, and it is also the one layout that gets no bypass-lane
        ' points below.
        Select Case FORECOURT_LAYOUT
            Case 0
                TakeVal = TakeVal
            Case 1
                TakeVal += 6
            Case 2
                TakeVal += 4
            Case 3
                TakeVal += 23
            Case 4
                TakeVal += 8
            Case 5
                TakeVal += 2
        End Select


        '-----------------------------------------------------------------------------------------------
        '                    FORECOURT BYPASS LANE POINTS
        '-----------------------------------------------------------------------------------------------
        If FORECOURT_LAYOUT <> 3 Then
            ' Any count of 5 or more reaches Case Else and earns the top 13 points.
            Select Case BYPASS_LANES
                Case 0
                    TakeVal = TakeVal
                Case 1
                    TakeVal += 2
                Case 2
                    TakeVal += 5
                Case 3
                    TakeVal += 8
                Case 4
                    TakeVal += 11
                Case Else
                    TakeVal += 13
            End Select
        End If
        '-----------------------------------------------------------------------------------------------
        '                    CONVENIENCE STORE POINTS
        '-----------------------------------------------------------------------------------------------

        Uleft = 0

        ' Ratings 4 and 5 both give 3. Ratings above 5 give nothing.
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                Uleft += 0
            Case 2
                Uleft += 1
            Case 3
                Uleft += 2
            Case 4
                Uleft += 3
            Case 5
                Uleft += 3
        End Select


        ' Below version 18 the store points are added raw, with no scaling or cap; at most that is
        ' 3+3+6+40=52. From version 18 on, gondola items and wider tables are added, and the total
        ' is later scaled and capped.
        If Version1 < 18 Then


            ' Under the older scoring a fast-food module is worth 3. The version 18 branch gives
            ' 10 for the same flag.
            If CST_FF_MODULE = 1 Then Uleft += 3

            Select Case CST_SELLING_AREA
                Case 1
                    Uleft += 1
                Case 2
                    Uleft += 3
                Case 3
                    Uleft += 5
                Case 4
                    Uleft += 6
                Case 5
                    Uleft += 6
            End Select
        ElseIf Version1 >= 18 Then
            '-----------------------------------------------------------------------------------------------
            ' New Convenience Store Scoring for 2018
            '-----------------------------------------------------------------------------------------------
            If CST_FF_MODULE = 1 Then Uleft += 10

            Select Case CST_SELLING_AREA
                Case 1
                    Uleft += 1
                Case 2
                    Uleft += 3
                Case 3
                    Uleft += 5
                Case 4
                    Uleft += 6
                Case 5
                    Uleft += 7
                Case 6
                    Uleft += 8
            End Select

            ' A gondola size of 0 or above 3 adds nothing. A gondola count of 4 or more is held at
            ' 8.
            Select Case CST_GONDOLAS_SIZE
                Case 1
                    Uleft += 2
                Case 2
                    Uleft += 4
                Case 3
                    Uleft += 6
                Case Else
            End Select

            Select Case CST_GONDOLAS
                Case 0
                Case 1
                    Uleft += 2
                Case 2
                    Uleft += 4
                Case 3
                    Uleft += 6
                Case 4
                    Uleft += 8
                Case Else
                    Uleft += 8
            End Select
        End If

        If Version1 < 18 Then
            ' The older cooler-door table rises quickly and stays at 40 for 8 or more doors.
            Select Case CST_COOLER_DOORS
                Case 0
                    Uleft += 0
                Case 1
                    Uleft += 6
                Case 2
                    Uleft += 13
                Case 3
                    Uleft += 22
                Case 4
                    Uleft += 28
                Case 5
                    Uleft += 31
                Case 6
                    Uleft += 34
                Case 7
                    Uleft += 37
                Case Else
                    Uleft += 40
            End Select
        ElseIf Version1 >= 18 Then
            '-----------------------------------------------------------------------------------------------
            ' New Convenience Store Scoring for 2018
            '-----------------------------------------------------------------------------------------------
            Select Case CST_COOLER_DOORS
                ' The newer table climbs more gently per door and reaches its 40-point ceiling
                ' only at 17 or more doors.
                Case 0

                Case 1
                    Uleft += 3
                Case 2
                    Uleft += 7
                Case 3
                    Uleft += 11
                Case 4
                    Uleft += 14
                Case 5
                    Uleft += 17
                Case 6
                    Uleft += 19
                Case 7
                    Uleft += 21
                Case 8
                    Uleft += 23
                Case 9
                    Uleft += 26
                Case 10
                    Uleft += 29
                Case 11
                    Uleft += 31
                Case 12
                    Uleft += 33
                Case 13
                    Uleft += 35
                Case 14
                    Uleft += 37
                Case 15
                    Uleft += 38
                Case 16
                    Uleft += 39
                Case Else
                    Uleft += 40
            End Select

        End If

        '-----------------------------------------------------------------------------------------------
        '                      CARWASHES/CONVENIENCE STORE POINTS
        '-----------------------------------------------------------------------------------------------

        If Version1 >= 18 Then
            ' The top newer-store total is 3+10+8+6+8+40=75. Scaling by 0.55 gives 41.25, which
            ' the cap cuts to 38.
            Uleft = (Uleft * 0.55)
            If Uleft > 38 Then Uleft = 38
        End If

        TakeVal = TakeVal + Uleft


        '-----------------------------------------------------------------------------------------------
        '                      EXTERIOR SERVICE POINTS
        '-----------------------------------------------------------------------------------------------
        conv = 0
        ' Wash features add up first and are capped at 8. Then facility type scales the total
        ' (type 2 by 1.25, type 1 by 0.75), and the bay count scales it again. For example,
        ' 8*1.25*1.3 gives exactly the final cap of 13.
        If WSH_BY_HAND = 1 Then conv = conv + 1
        If WSH_BRUSH = 1 Then conv = conv + 3
        If WSH_CLOTH = 1 Then conv = conv + 4
        If WSH_BRUSHLESS = 1 Then conv = conv + 5
        If WSH_DRYER = 1 Then conv = conv + 1
        If WSH_UNDERBODY = 1 Then conv = conv + 1
        If WSH_WAX = 1 Then conv = conv + 1
        If conv > 8 Then conv = 8
        If WSH_FAC_TYPE = 2 Then
            conv = conv * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            conv = conv * 0.75
        End If
        ' Two bays multiply by 1.2. Any other value besides 0 or 1, including three or more bays,
        ' multiplies by 1.3.
        Select Case WSH_BAYS
            Case 0, 1
                conv = conv
            Case 2
                conv = conv * 1.2
            Case Else
                conv = conv * 1.3
        End Select
        If conv > 13 Then conv = 13

        TakeVal = TakeVal + conv

        ' Having any auto repair bay lowers the score by 5.
        If SERV_AUTO_REPAIR_BAYS > 0 Then TakeVal = TakeVal - 5

        If QUICK_OIL_CHANGE_BAYS > 0 Then TakeVal = TakeVal + 2

        ' A normal oil-change bay counts only when there is no quick oil-change bay. This holds
        ' the oil-change points to at most 2.
        If QUICK_OIL_CHANGE_BAYS = 0 Then
            If NORMAL_OIL_CHANGE_BAYS > 0 Then TakeVal = TakeVal + 1
        End If

        ' Register points count only when the site has self-serve nozzles. Any register count
        ' other than 0 or 1 adds 6.
        If GAS_SELF_NOZZLES > 0 Then
            Select Case NO_OF_REGISTERS
                Case 1
                    TakeVal = TakeVal + 3
                Case 0
                    TakeVal = TakeVal + 0
                Case 2
                    TakeVal = TakeVal + 6
                Case Else
                    TakeVal = TakeVal + 6
            End Select
        End If
        ' A drive-up flag of exactly 1 adds 3. Other values add nothing.
        If QSR_Drive_Up = 1 Then TakeVal = TakeVal + 3
        ' The result is returned by assigning to the function name. It carries the Object type of
        ' the running total.
        Gas_FacilityScore = TakeVal
    End Function
End Module
