''' <summary>
''' Updates here carry no WHERE, so every MKT row receives the same averages.
''' </summary>
Module JapanMktAvg
    Public Sub Calculate_Market_Atributes_JP()
        'Calculate Simple Averages for those atributes that are not binary
        Dim Arr_Fields_1 As String() = {"DEDICATED_PARKING_CNT",
          "FREEZER_DOOR_CNT",
"OPEN_CASE_WIDTH",
"PRICE_BREAD",
"PRICE_EGG",
"PRICE_MILK",
"PRICE_RICE",
"PRICE_HAPPO_SHU",
"REFRIGERATOR_DOOR_CNT",
"SALES_AREA_SIZE",
"HOTCHEF_WIDTH"}
        ' Zeros are left out and types 2 and 3 never count. DEDICATED_PARKING_CNT is overwritten
        ' below with 13 and 14 also excluded, so that statement must stay after the loop.
        For i = 0 To Arr_Fields_1.Length - 1
            QueryUpdate("Update MKT Set AVG_" & Arr_Fields_1(i) & "=Round((Select AVG(" & Arr_Fields_1(i) & ") From OUTL Where " & Arr_Fields_1(i) & " >0    AND     (OUTL.TYPE_BUSINESS_LK<>3 And OUTL.TYPE_BUSINESS_LK<>2) ));")
        Next
        'Calculate Averages for Attributes with exception condition of TYPE_BUSINESS_LK != 14 and !=13

        QueryUpdate("Update MKT Set AVG_DEDICATED_PARKING_CNT=Round((Select AVG(DEDICATED_PARKING_CNT) From OUTL Where DEDICATED_PARKING_CNT >0    AND     (OUTL.TYPE_BUSINESS_LK<>3 And OUTL.TYPE_BUSINESS_LK<>2  And OUTL.TYPE_BUSINESS_LK<>14  And OUTL.TYPE_BUSINESS_LK<>13) ));")
    End Sub
End Module
