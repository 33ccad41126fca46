' Adds up a point score for a CNG site from many module-level ratings and returns the total. Each
' rating goes through a Select Case table that adds a bonus or penalty to a running sum, and
' values missing from a table add nothing. Some parts are built as subtotals first: lot size,
' canopy fueling positions, the store and the car wash are each weighted or capped before they
' join the sum. Version1 decides which appearance rating is read and whether a location-type bonus
' applies.
Imports System.Data.SqlClient
Imports Syncfusion.XlsIO
Imports ZedGraph

Partial Public Module LatinAmerica

    ''' <summary>
    ''' Has no return type and every local is Object, so the arithmetic and the Select Case
    ''' comparisons are late-bound at run time.
    ''' </summary>
    Private Function CNG_FacilityScore()
        ' PP later scales the canopy points, so a larger ratio raises the facility share of the
        ' total in direct proportion.
        Dim PP As Object = MKT_PRODUCT_RATIO_CNG
        Dim canopyScore, noCanopyScore, lotScore, FSF_Score, sum As Object
        Dim facilityPoints, zzA, count1 As Object
        Dim sumA As Object
        Dim sumB As Object
        Dim sumpfF, sumST_NoST As Object
        Dim sumWash, sumC, sumD As Object


        sum = 0
        ' Frontage counts more than depth. Example: LOTFRONT 10 and LOTDEPTH 5 give 1.5 × (13.2 +
        ' 5.4) = 27.9, which the cap cuts to 21.6.
        lotScore = 1.5 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08))
        If lotScore > 21.6 Then lotScore = 21.6

        sum = sum + lotScore
        sumA = Class1.NZ(GNV_ACCESS_RATE, 0)
        ' Rating 1 is a 5-point penalty, while 0 and any value outside 0 to 5 add nothing.
        Select Case sumA
            Case 0


            Case 1
                sum = sum - 5
            Case 2
                sum = sum + 5
            Case 3
                sum = sum + 15
            Case 4
                sum = sum + 22
            Case 5
                sum = sum + 26
        End Select

        sumA = VISIBILITY_RATING
        Select Case sumA
            Case 1
                sum = sum - 5
            Case 2
                sum = sum + 5
            Case 3
                sum = sum + 10
            Case 4
                sum = sum + 14
            Case 5
                sum = sum + 17
        End Select

        ' From Version1 5 on, GNV_APPEARANCE is read in place of APPEARANCE_RATING, and both use
        ' the same point table.
        If Version1 >= 5 Then

            sumA = GNV_APPEARANCE
            Select Case sumA
                Case 1
                    sum = sum - 5
                Case 2
                    sum = sum + 6
                Case 3
                    sum = sum + 14
                Case 4
                    sum = sum + 26
                Case 5
                    sum = sum + 30
            End Select


        Else


            sumA = APPEARANCE_RATING
            Select Case sumA
                Case 1
                    sum = sum - 5
                Case 2
                    sum = sum + 6
                Case 3
                    sum = sum + 14
                Case 4
                    sum = sum + 26
                Case 5
                    sum = sum + 30
            End Select


        End If

        ' This 10-point bonus needs both Version1 5 or higher and TYPE_LOCATION exactly 6.
        If (Version1 >= 5) And (TYPE_LOCATION = 6) Then
            sum = sum + 10
        End If
        sumA = INTERSTATE_AWARENESS_RATING
        Select Case sumA
            Case 0


            Case 1
                sum = sum + 2.5
            Case 2
                sum = sum + 3
            Case 3
                sum = sum + 4
            Case 4
                sum = sum + 5.5
            Case 5
                sum = sum + 7.5
        End Select

        sumA = INTERSTATE_CONVENIENCE_RATING
        Select Case sumA
            Case 0


            Case 1
                sum = sum + 3
            Case 2
                sum = sum + 4
            Case 3
                sum = sum + 5
            Case 4
                sum = sum + 7
            Case 5
                sum = sum + 9
        End Select


        'Facility 

        sumA = CNG_CANOPY_SFP
        ' Piecewise scale: positions 1 to 10 earn 1 point each, 11 to 18 earn 0.75, 19 to 22 earn
        ' 0.5, and any other value, including negatives or values between the listed ones, scores
        ' a flat 18. Example: 14 gives 10 + 4 × 0.75 = 13, and 20 gives 16 + 2 × 0.5 = 17.
        Select Case sumA
            Case 0
                canopyScore = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                canopyScore = CNG_CANOPY_SFP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                canopyScore = 10 + ((CNG_CANOPY_SFP - 10) * 0.75)
            Case 19, 20, 21, 22
                canopyScore = 16 + ((CNG_CANOPY_SFP - 18) * 0.5)
            Case Else
                canopyScore = 18
        End Select

        sumA = CNG_NO_CANOPY_SFP
        Select Case sumA
            Case 0
                noCanopyScore = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                noCanopyScore = CNG_NO_CANOPY_SFP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                noCanopyScore = 10 + ((CNG_NO_CANOPY_SFP - 10) * 0.75)
            Case 19, 20, 21, 22
                noCanopyScore = 16 + ((CNG_NO_CANOPY_SFP - 18) * 0.5)
            Case Else
                noCanopyScore = 18
        End Select

        sumpfF = 0

        ' Canopy points count 7 each and non-canopy points 3.5, so the most possible is 18 × 7 +
        ' 18 × 3.5 = 189.
        sumpfF = (canopyScore * 7) + (noCanopyScore * 3.5)

        zzA = sumpfF

        count1 = zzA
        If count1 > 126 Then count1 = 126
        facilityPoints = sumpfF
        ' Uses the uncapped sumpfF. Example: canopy score 13, no non-canopy positions, and PP 100
        ' give 0.01 × 91 × 100 = 91, then 91 × 1.35 = 122.85, which is under the 138.6 cap.
        count1 = 0.01 * (facilityPoints * PP)


        count1 = count1 * 1.35
        If count1 > 138.6 Then count1 = 138.6
        sum = sum + count1

        sumA = Class1.NZ(GNV_FORECOURT_LAYOUT, 0)
        ' Layout 3 earns by far the most, at 23 points.
        Select Case sumA
            Case 0


            Case 1
                sum = sum + 6
            Case 2
                sum = sum + 4
            Case 3
                sum = sum + 23
            Case 4
                sum = sum + 8
            Case 5
                sum = sum + 2
        End Select

        ' This test reads FORECOURT_LAYOUT, not the GNV_FORECOURT_LAYOUT scored above. Five or
        ' more lanes, and any negative value, fall to Case Else for 13.
        If FORECOURT_LAYOUT <> 3 Then
            sumB = BYPASS_LANES
            Select Case sumB

                Case 0


                Case 1
                    sum = sum + 2
                Case 2
                    sum = sum + 5
                Case 3
                    sum = sum + 8
                Case 4
                    sum = sum + 11
                Case Else
                    sum = sum + 13
            End Select

        End If

        ' Store subtotal from selling area, inside appearance, cooler doors and the FF module. It
        ' has no cap, so its maximum is 6 + 3 + 40 + 3 = 52.
        sumST_NoST = 0

        sumB = CST_SELLING_AREA
        Select Case sumB

            Case 1
                sumST_NoST = sumST_NoST + 1
            Case 2
                sumST_NoST = sumST_NoST + 3
            Case 3
                sumST_NoST = sumST_NoST + 5
            Case 4
                sumST_NoST = sumST_NoST + 6
            Case 5
                sumST_NoST = sumST_NoST + 6
        End Select

        sumB = CST_INSIDE_APPEARANCE
        Select Case sumB
            Case 0, 1
                sumST_NoST = sumST_NoST + 0
            Case 2
                sumST_NoST = sumST_NoST + 1
            Case 3
                sumST_NoST = sumST_NoST + 2
            Case 4
                sumST_NoST = sumST_NoST + 3
            Case 5
                sumST_NoST = sumST_NoST + 3
        End Select

        ' Each added cooler door is worth less than the one before it. Eight or more, and any
        ' value not listed, earn 40.
        sumB = CST_COOLER_DOORS
        Select Case sumB

            Case 0
                sumST_NoST = sumST_NoST + 0
            Case 1
                sumST_NoST = sumST_NoST + 6
            Case 2
                sumST_NoST = sumST_NoST + 13
            Case 3
                sumST_NoST = sumST_NoST + 22
            Case 4
                sumST_NoST = sumST_NoST + 28
            Case 5
                sumST_NoST = sumST_NoST + 31
            Case 6
                sumST_NoST = sumST_NoST + 34
            Case 7
                sumST_NoST = sumST_NoST + 37
            Case Else
                sumST_NoST = sumST_NoST + 40
        End Select

        sumB = CST_FF_MODULE
        Select Case sumB

            Case 1
                sumST_NoST = sumST_NoST + 3
        End Select

        sum = sum + sumST_NoST

        ' Feature points are capped at 8 before the type and bay multipliers, and the result is
        ' capped again at 13. Example: cloth, brushless and dryer give 10, cut to 8. Type 2 makes
        ' that 10, and two bays make it 12.
        sumWash = 0
        sumC = WSH_BY_HAND
        Select Case sumC

            Case 1
                sumWash = sumWash + 1
        End Select
        sumC = WSH_BRUSH
        Select Case sumC

            Case 1
                sumWash = sumWash + 3
        End Select
        sumC = WSH_CLOTH
        Select Case sumC

            Case 1
                sumWash = sumWash + 4
        End Select
        sumC = WSH_BRUSHLESS
        Select Case sumC

            Case 1
                sumWash = sumWash + 5
        End Select
        sumC = WSH_DRYER
        Select Case sumC

            Case 1
                sumWash = sumWash + 1
        End Select
        sumC = WSH_UNDERBODY
        Select Case sumC

            Case 1
                sumWash = sumWash + 1
        End Select
        sumC = WSH_WAX
        Select Case sumC
            Case 1
                sumWash = sumWash + 1
        End Select

        If sumWash > 8 Then sumWash = 8

        sumC = WSH_FAC_TYPE
        Select Case sumC
            Case 2
                sumWash = sumWash * 1.25
            Case 1
                sumWash = sumWash * 0.75
        End Select

        sumC = WSH_BAYS
        Select Case sumC
            Case 0, 1

            Case 2
                sumWash = sumWash * 1.2
            Case Else
                sumWash = sumWash * 1.3
        End Select

        If sumWash > 13 Then sumWash = 13

        sum = sum + sumWash

        ' Any repair bays cost 5 points, whatever their number.
        sumC = SERV_AUTO_REPAIR_BAYS
        Select Case sumC
            Case Is > 0
                sum = sum - 5
        End Select

        sumC = QUICK_OIL_CHANGE_BAYS
        ' Normal oil-change bays are counted only when quick-change bays are exactly 0, so a site
        ' gets 2 points or 1 point, never both.
        Select Case sumC
            Case Is > 0
                sum = sum + 2
            Case 0
                sumD = NORMAL_OIL_CHANGE_BAYS
                Select Case sumD
                    Case Is > 0
                        sum = sum + 1
                End Select

        End Select

        sumC = CNG_NOZ
        ' Register points apply only when CNG_NOZ is positive. One register earns 3, and two or
        ' more earn 6.
        Select Case sumC
            Case Is > 0
                sumD = NO_OF_REGISTERS
                Select Case sumD
                    Case 1
                        sum = sum + 3
                    Case 0
                        sum = sum + 0
                    Case 2
                        sum = sum + 6
                    Case Else

                        sum = sum + 6
                End Select
        End Select


        sumC = QSR_Drive_Up
        Select Case sumC
            Case 1
                sum = sum + 3
        End Select

        ' The total has no overall cap or floor, so penalties can in principle push it below zero.
        FSF_Score = sum
        Return FSF_Score
    End Function


End Module
