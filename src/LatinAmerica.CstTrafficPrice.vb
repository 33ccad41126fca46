' Computes two scores from module-level state: a traffic score, which adjusts New_Traffic() by
' CST_PED_RATE, and a price score, which combines Gas_PriceScore() with a weight chosen by
' CST_PRICE_Rate. Both functions branch on Version1, so that global must be set before either is
' called.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports Catfood.Shapefile
Imports GoogleDirections
Imports System.Math
Imports Newtonsoft.Json
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Data.OleDb
Imports System.Data.SqlTypes

Partial Public Module LatinAmerica

    Private Function Cst_TrafficScore()

        ' Up to version 16, each pedestrian-rate step adds 6 points linearly, so rate 3 adds 18.
        ' From 17 on, a fixed table applies and rate 3 leaves the value unchanged.
        If Version1 <= 16 Then
            Cst_TrafficScore = New_Traffic() + CST_PED_RATE * 6
        ElseIf Version1 >= 17 Then
            Select Case CST_PED_RATE
                Case 1
                    Cst_TrafficScore = New_Traffic() - 12
                Case 2
                    Cst_TrafficScore = New_Traffic() - 5
                Case 3
                    Cst_TrafficScore = New_Traffic()
                Case 4
                    Cst_TrafficScore = New_Traffic() + 4
                Case 5
                    Cst_TrafficScore = New_Traffic() + 10
                Case 6
                    Cst_TrafficScore = New_Traffic() + 18
                Case 7
                    Cst_TrafficScore = New_Traffic() + 25
                ' Rates outside 1 to 7, including 0, leave the New_Traffic() value unchanged.
                Case Else
                    Cst_TrafficScore = New_Traffic()
            End Select
        End If

    End Function

    Private Function Cst_PriceScore()

        Dim CST_PRICE_WT As Integer = 0
        Dim ScratchArea As Object
        ScratchArea = Gas_PriceScore()
        ' When P1_OFFR_ANS is 0, the base is forced to 100 whatever Gas_PriceScore() returned.
        If P1_OFFR_ANS = 0 Then
            ScratchArea = 100
        End If
        ' Versions 6 to 15 return the table weight alone, and only 16 averages it with the base. A
        ' rate outside 1 to 5 leaves the weight at 0.
        If Version1 <= 16 And Version1 >= 6 Then
            Select Case CST_PRICE_Rate
                Case 1
                    CST_PRICE_WT = 50
                Case 2
                    CST_PRICE_WT = 80
                Case 3
                    CST_PRICE_WT = 100
                Case 4
                    CST_PRICE_WT = 130
                Case 5
                    CST_PRICE_WT = 180
            End Select
            If Version1 = 16 Then
                CST_PRICE_WT = Int((((ScratchArea + CST_PRICE_WT) / 2) + 0.5))
            End If
        ElseIf Version1 >= 17 Then
            Select Case CST_PRICE_Rate
                Case 1
                    CST_PRICE_WT = 50
                Case 2
                    CST_PRICE_WT = 80
                Case 3
                    CST_PRICE_WT = 100
                Case 4
                    CST_PRICE_WT = 120
                Case 5
                    CST_PRICE_WT = 160
            End Select
            ' Averages base and weight, rounding half up. For example, base 90 with rate 4 gives
            ' Int((90+120)/2+0.5)=105.
            CST_PRICE_WT = Int(((ScratchArea + CST_PRICE_WT) / 2) + 0.5)
        Else
            Dim I1 As Object
            Dim I2 As Object
            Dim I3 As Object
            Dim I4 As Object
            ' Below version 6, the base is scaled by the product of market average over own price
            ' for three prices. A zero price or average gives a factor of 1, which avoids dividing
            ' by zero.
            If CST_PRICE_1 <> 0 And MKT_CST_PRICE_1_AVG <> 0 Then
                I1 = MKT_CST_PRICE_1_AVG / CST_PRICE_1
            Else
                I1 = 1
            End If

            If CST_PRICE_2 <> 0 And MKT_CST_PRICE_2_AVG <> 0 Then
                I2 = MKT_CST_PRICE_2_AVG / CST_PRICE_2
            Else
                I2 = 1
            End If

            If CST_PRICE_3 <> 0 And MKT_CST_PRICE_3_AVG <> 0 Then
                I3 = MKT_CST_PRICE_3_AVG / CST_PRICE_3
            Else
                I3 = 1
            End If

            I4 = (I1 * I2 * I3)
            CST_PRICE_WT = Int((ScratchArea * I4) + 0.5)

        End If
        Cst_PriceScore = CST_PRICE_WT

    End Function

End Module
