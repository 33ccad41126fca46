' Exposes variable score results, each rounding a score routine's Double to the nearest whole
' number by adding 0.5 and flooring with Int. For example, 72.5 gives 73 and 72.49 gives 72. The
' price-based results substitute a fixed score when P1_OFFR_ANS is 0.
Partial Public Module NA_VAR_SCRS


    Public Function P1VS6_VAR_SCR_Result() As Short
        ' Int floors, so for negatives -2.5 gives -2 and -2.6 gives -3. Converting to Short throws
        ' above 32767.
        Return Int(Price_Scr_CommonPriceScr() + 0.5)
    End Function

    Public Function P2VS6_VAR_SCR_Result() As Short
        Dim z As Double
        Dim x

        ' When the offer answer is 0, the score is fixed at 159 and the price routine is not
        ' called.
        If P1_OFFR_ANS = 0 Then
            x = 159
        Else

            x = Int(Price_Scr_CommonPriceScr() + 0.5)
        End If

        z = x

        Return z
    End Function

    Public Function P1VS7_VAR_SCR_Result() As Short
        Return Int(Traf_22_TrafficScore() + 0.5)
    End Function

    Public Function P2VS7_VAR_SCR_Result() As Short
        Return Int(Traf_22_TrafficScore() + 0.5)
    End Function

    Public Function P3VS4_VAR_SCR_Result() As Short
        Return Int(QSR_FacilityScore() + 0.5)
    End Function

    Public Function P3VS5_VAR_SCR_Result() As Short
        Return Int(QSR_FinalMerch() + 0.5)
    End Function

    Public Function P3VS6_VAR_SCR_Result() As Short
        Dim z As Double
        Dim x As Int16

        ' Same as P2VS6, but the fixed score here is 150.
        If P1_OFFR_ANS = 0 Then
            x = 150
        Else

            x = Int(Price_Scr_CommonPriceScr() + 0.5)
        End If

        z = x

        Return z
    End Function


    ''' <summary>
    ''' Returns Double, but the value is still a rounded whole number.
    ''' </summary>
    Public Function P3VS7_VAR_SCR_Result() As Double
        Return Int(Traf_22_TrafficScore() + 0.5)
    End Function
End Module
