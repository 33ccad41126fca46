Imports System.Runtime.InteropServices.ComTypes
Imports System.Math
Imports Microsoft
Imports Microsoft.VisualBasic
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms
Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Returns the SQL text for one measure picked by var_code (0 to 12). Codes 13 to 20 return
    ''' Nothing because their slots are never filled, and codes above 20 throw an index error.
    ''' </summary>
    Public Function ByBrandQueryGenerator(ByVal prod_code As Integer, ByVal var_code As Integer)

        ' Each call builds a fresh array, and only the slot chosen by var_code is written. Other
        ' slots stay Nothing.
        Dim Sql_Vector(20)

        ' The slots hold the rounded product-wide averages. Cases 2, 3, 4, 5, 7, 9, 10 and 12
        ' splice them into the SQL text as literal numbers or as part of a column heading.
        Dim Mkt_Avg(10)


        Dim ch_DT As New DataTable


        ' Val reads only the leading number, so "12abc" gives 12 and non-numeric text gives 0.
        ' Brands need strictly more outlets than this value.
        Min_Outlets_Per_Brand = Val(Min_N_OUTL.Text)

        ' The column order fixes the Mkt_Avg slots used below: 0 is the volume column, 1 location
        ' volume, 2 facility, 3 brand, 4 merchandising, 5 price, and 6 the site count.
        Sql_Strg = "SELECT Avg(" & Vol_TO_USE & "),Avg(loc_VOL),Avg(FAC_SCR) As Fac_Scr, Avg(BA_SCR) As  BA_Scr, Avg(MERCH_SCR) As Merch_Scr, Avg(Price_SCR) As Price_Scr, Count(*) as N_SITES FROM VVSR_TAC WHERE " & Vol_TO_USE & ">0  And TACTIC_ID=" & Active_TACTIC_ID & "  And Ref_Prod =" & prod_code & " GROUP BY Ref_Prod ;"

        ' The WHERE clause fixes one Ref_Prod and the query groups by Ref_Prod, so it returns at
        ' most one row.
        Dim Mkt_Avg_DT As DataTable = BD.queryDataTable(Sql_Strg)

        ' With no matching rows, every Mkt_Avg slot stays unset, and the cases that splice Mkt_Avg
        ' into the SQL get an empty value.
        If Mkt_Avg_DT.Rows.Count > 0 Then

            ' Row 0 is the only row the averages query can return.
            Dim Mkt_Avg_Row As DataRow = Mkt_Avg_DT.Rows(0)

            ' The loop runs over the seven selected columns in order, so slot Z always holds
            ' column Z.
            For Z As Object = 0 To 6
                ' Int(x + 0.5) rounds halves upward, so 1234.5 becomes 1235 and 1234.4 becomes
                ' 1234.
                Mkt_Avg(Z) = Int(Mkt_Avg_Row.Item(Z) + 0.5)
            Next
        End If

        ' The table can be released here because the cases below read only the copied values in
        ' Mkt_Avg.
        Mkt_Avg_DT.Dispose()

        ' A var_code outside 0 to 12 matches no case, so every slot stays empty.
        Select Case var_code

            ' Brands with more sites than Min_Outlets_Per_Brand get their own row, and the rest
            ' can be pooled into one row. For example, with a threshold of 5, a brand with 6 sites
            ' is listed and a brand with 5 sites is pooled. These rows come from the per-brand
            ' Brand table, and the Market column is a constant 0.
            Case 0
                'Participación EDS 

                Sql_Vector(0) = "SELECT  `BR_NAME` AS Brand, format(`OS`, 1) AS `Participación EDS`, 0 AS `Market`, `N_Sites` AS Outlets  FROM Brand " _
                                & " WHERE `AVG_VOL` > 0 And Ref_Prod=" & prod_code & " and `N_Sites`>" & Min_Outlets_Per_Brand

                ' NZ turns a NULL sum into 0 when no small brands exist. Only when small brands
                ' have sites is an "Other" row added.
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then

                    ' The UNION takes its column names from the first SELECT, so the two halves
                    ' only need matching column counts. This branch has no LIMIT, so every brand
                    ' above the threshold is listed.
                    Sql_Vector(0) = Sql_Vector(0).ToString & " Union " _
                                    & " SELECT  """ & (IIf(Language = "Spanish", "Otros", "Other")) & """ As X, " _
                                    & " Sum(`OS`) AS `Participación EDS`," _
                                    & " 0 AS `Mkt Avg` , " _
                                    & " SUM(`N_Sites`) AS `Outlets` " _
                                    & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & " Order By 4 Desc"

                Else

                    ' LIMIT 0,N means offset 0 and at most N rows.
                    Sql_Vector(0) = Sql_Vector(0).ToString & " Order By `OS` Desc Limit 0," & N_brands & ";"

                End If

            ' Market share follows the same pattern as case 0. The extra Total Vol column is
            ' formatted with thousands separators, so it arrives as text.
            Case 1
                'Participación Mercado
                Sql_Vector(1) = "SELECT `BR_NAME` AS Brand, format(`MS`, 1) AS `Participación Mercado`, 0 AS `Market`, `N_Sites` AS Outlets, format(Total_Vol,'###,###') as `Total Vol` " _
                   & "From Brand " _
                   & "WHERE (`AVG_VOL` > 0) " _
                   & "And (REF_PROD=" & prod_code & ") " _
                   & "And (`N_Sites`>" & Min_Outlets_Per_Brand & ") "

                ' Same "Other" rule as share by site, with an extra Total Vol column on both sides
                ' of the UNION.
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then

                    ' A trailing ORDER BY on a UNION sorts the combined result. Here "Order By 4"
                    ' sorts by the fourth column, Outlets, and not by share. UNION also removes
                    ' exact duplicate rows between the two halves.
                    Sql_Vector(1) = Sql_Vector(1).ToString & " Union " _
                        & " SELECT  """ & (IIf(Language = "Spanish", "Otros", "Other")) & """ As X, " _
                        & " Sum(`MS`) AS `Participación Mercado`," _
                        & " 0 AS `Mkt Avg` , " _
                        & " SUM(`N_Sites`) AS `Outlets` , format(Sum(`Total_Vol`),'###,###') as `Total Vol`" _
                        & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & " Order By 4 Desc"

                Else

                    ' With no small brands, rows are ranked by market share and capped at
                    ' N_brands.
                    Sql_Vector(1) = Sql_Vector(1).ToString & " Order By `MS` Desc Limit 0," & N_brands & ";"

                End If

            ' This case reads the per-site rows in VVSR_TAC, not the Brand table. Sites are
            ' grouped by brand and a brand needs more sites than the threshold. Mkt_Avg(0) is the
            ' same constant on every row, so a value of 1235 puts 1235 in the Mkt Avg column for
            ' each brand.
            Case 2
                'Volume
                Sql_Vector(2) = "SELECT  `BR_NAME` AS Brand, format(Sum(" & Vol_TO_USE & "),0) AS `Total_Vol`, " _
                    & Mkt_Avg(0) & "  As `Mkt Avg`," _
                    & " Count(*)  As `Outlets`" _
                    & " FROM VVSR_TAC WHERE  " & Vol_TO_USE & " >0  And Ref_Prod= " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID _
                    & " GROUP BY BR_NAME " _
                    & " Having Count(*)>" & Min_Outlets_Per_Brand & "  "


                ' The test for small brands reads the Brand table, while the listed brands above
                ' come from VVSR_TAC.
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  And `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then

                    ' The pooled row takes its Mkt Avg from a subquery over sites with positive
                    ' CALC_VOL, not from Mkt_Avg(0). Both halves return Total_Vol as formatted
                    ' text with commas. The final sort strips the commas and casts to a number, so
                    ' "12,345" sorts as 12345 and lands above "9,000", which a text sort would
                    ' place first.
                    Sql_Vector(2) = Sql_Vector(2).ToString & " Union  " _
                         & "Select  """ & (IIf(Language = "Spanish", "Otros", "Other")) & """ As X, " _
                         & " format(Sum(`Total_Vol`),0) As `TOTAL VOL`," _
                         & " Round( ((Select Avg(" & Vol_TO_USE & ") As AvgCalc_VOL" _
                         & " FROM VVSR_TAC WHERE CALC_VOL>0 And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY Ref_Prod HAVING (Ref_Prod)=" & prod_code & ")) ,0)" _
                         & " As `Mkt Avg` , " _
                         & " SUM(`N_Sites`) As `Outlets` " _
                         & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  And `N_Sites`<=" & Min_Outlets_Per_Brand _
                         & " Order By cast(replace(`Total_Vol`, ',', '') as unsigned) Desc"

                Else

                    ' With no pooled row, brands are ranked by summed volume and capped at
                    ' N_brands.
                    Sql_Vector(2) = Sql_Vector(2).ToString & " Order By  Sum(" & Vol_TO_USE & ") Desc Limit 0," & N_brands & ";"

                End If

            ' Market effectiveness divides each brand's rounded average volume by Mkt_Avg(0), so a
            ' brand averaging 1500 against a market average of 1200 scores 1.25. The Market
            ' Average column and its heading are the fixed text "1", because Format(1, "###,###")
            ' yields "1".
            Case 3
                'Score
                Sql_Vector(3) = "Select BR_NAME, Round(Avg(" & Vol_TO_USE & "),0)/" & Mkt_Avg(0) & " As `Market Effectiveness`, '" _
                & Format(1, "###,###") & "' As `Market Average - " & Format(1, "###,###") & "`, Count(" & Vol_TO_USE & ") As `# Outlets` " _
                & " FROM VVSR_TAC WHERE (" & Vol_TO_USE & ">0 And  Ref_Prod=" & prod_code & " )  And TACTIC_ID=" & Active_TACTIC_ID _
                & " GROUP BY BR_NAME " _
                & " HAVING (Count(CALC_VOL)>" & Min_Outlets_Per_Brand & ")" _
                & " Order By Avg(" & Vol_TO_USE & ") Desc" _
                & " Limit 0," & N_brands & ";"

            ' The market average is spliced in as quoted text for both the value and the heading.
            ' For example, 1235 becomes the string '1,235' and the heading "Market Average -
            ' 1,235".
            Case 4
                'VOLUMEN

                Sql_Vector(4) = "Select BR_NAME, Round(Avg(" & Vol_TO_USE & "),0) As `Calculated Vol`, '" & Format(Mkt_Avg(0), "###,###") & "' As `Market Average - " & Format(Mkt_Avg(0), "###,###") & "`, Count(" & Vol_TO_USE & ") As `# Outlets` " _
                & " FROM VVSR_TAC WHERE (" & Vol_TO_USE & ">0 And  Ref_Prod=" & prod_code & " )  And TACTIC_ID=" & Active_TACTIC_ID _
                & " GROUP BY BR_NAME " _
                & " HAVING (Count(CALC_VOL)>" & Min_Outlets_Per_Brand & ")" _
                & " Order By Avg(" & Vol_TO_USE & ") Desc" _
                & " Limit 0," & N_brands & ";"

            ' Only sites with positive loc_VOL count here. The market value column is a subquery
            ' that averages loc_VOL over all brands for this product and tactic. The heading shows
            ' Mkt_Avg(1).
            Case 5
                'Location
                Sql_Vector(5) = "Select `BR_NAME`, Format(Avg(loc_VOL),'###,###') AS `Location Vol`, " _
                     & " Round(((SELECT Avg(loc_VOL) AS AvgCalc_VOL " _
                     & " FROM VVSR_TAC WHERE loc_VOL>0 And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY Ref_Prod HAVING (((Ref_Prod)=" & prod_code & ")))),0)" _
                     & " AS `Market Average- " & Format(Mkt_Avg(1), "###,###") & "`," _
                     & " Count(" & Vol_TO_USE & ") As `# Outlets` " _
                     & " FROM VVSR_TAC WHERE (((loc_VOL)>0) And ((Ref_Prod)=" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " ))" _
                     & " GROUP BY BR_NAME " _
                     & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ")" _
                     & " Order By Avg(loc_VOL) Desc" _
                     & " Limit 0," & N_brands & ";"

            ' This is a ratio of averages, not an average of per-site ratios. For example, brand
            ' averages of 900 actual and 1000 location give 0.90. The market column is a fixed
            ' reference of 1, and format(..., 2) returns the ratio as text with two decimals.
            Case 6
                'Location Efectiveness
                Sql_Vector(6) = "Select `BR_NAME`, format(Avg(" & Vol_TO_USE & ")/Avg(loc_VOL), 2) As 'Location Effectiveness', 1 As `Market Average`, Count(CALC_VOL) As `Outlets` " _
                   & " FROM VVSR_TAC WHERE ((loc_VOL>0) And ((Ref_Prod)=" & prod_code & " )) " _
                   & " And TACTIC_ID=" & Active_TACTIC_ID _
                   & " GROUP BY BR_NAME " _
                   & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ")" _
                   & " ORDER BY Avg(" & Vol_TO_USE & ")/Avg(loc_VOL) DESC" _
                   & " Limit 0," & N_brands & ";"

            ' HAVING Avg(FAC_SCR)>0 drops brands whose average facility score is zero or below.
            ' The market value comes from a subquery over sites with positive CALC_VOL, and the
            ' heading carries Mkt_Avg(2).
            Case 7
                'Facility 
                Sql_Vector(7) = "Select BR_NAME, format(Avg(FAC_SCR), '###,###') AS Facility, Round((SELECT Avg(FAC_SCR) AS `AvgFac` FROM VVSR_TAC where CALC_VOL>0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0)" _
                    & " AS `Mkt Avg - " & Format(Mkt_Avg(2), "###,###") & "`, " _
                    & " Count(" & Vol_TO_USE & ") As `# Outlets` " _
                    & " FROM VVSR_TAC where " & Vol_TO_USE & " > 0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID _
                    & " GROUP BY BR_NAME " _
                    & " HAVING Avg(FAC_SCR)>0 And Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & " Order by Avg(FAC_SCR)Desc" _
                    & " Limit 0," & N_brands & ";"


            ' Brand contribution is the per-site difference BRD_VOL minus FL_VOL, averaged by
            ' brand. There is no positive-average filter here, so brands with a negative
            ' contribution stay in the list and sort last. Unlike cases 7, 9 and 10, the heading
            ' carries no number.
            Case 8
                'Brand Officer 

                Sql_Vector(8) = "SELECT  BR_NAME, format(Avg(`BRD_VOL`-`FL_VOL`), '###,###') AS `Contribución Marca`," _
                     & " Round((SELECT Avg(`BRD_VOL`-`FL_VOL`) AS `AvgBA` FROM VVSR_TAC where CALC_VOL>0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " ),0) AS `Mkt Avg`, " _
                     & " Count(CALC_VOL) As `# Outlets`" _
                     & " FROM VVSR_TAC where CALC_VOL > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID _
                     & " GROUP BY BR_NAME" _
                     & " HAVING  Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(`BRD_VOL`-`FL_VOL`)Desc" _
                     & " Limit 0," & N_brands & ";"

            ' Merchandising follows the facility pattern, with MERCH_SCR values and the heading
            ' taken from Mkt_Avg(4). Site rows are filtered on positive CALC_VOL.
            Case 9
                'Merch

                Sql_Vector(9) = "SELECT BR_NAME, format(Avg(MERCH_SCR), '###,###') AS `Práct Comerciales`," _
                    & " Round((SELECT Avg(MERCH_SCR) AS `AvgMerch ` FROM VVSR_TAC where CALC_VOL>0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0)" _
                    & " AS `Mkt Avg - " & Format(Mkt_Avg(4), "###,###") & "`," _
                    & " Count(CALC_VOL) As `# Outlets`" _
                    & " FROM VVSR_TAC where CALC_VOL > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "" _
                    & " GROUP BY BR_NAME " _
                    & " HAVING Avg(MERCH_SCR)>0 And Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(MERCH_SCR)Desc" _
                    & " Limit 0," & N_brands & ";"

            ' Price follows the same score pattern with Price_SCR. Brands need a positive average
            ' price score, and the heading uses Mkt_Avg(5).
            Case 10
                'Price 


                Sql_Vector(10) = "SELECT BR_NAME, format(Avg(Price_SCR), '###,###') AS `Price Score`," _
                     & " Round((SELECT Avg(Price_SCR) AS `AvgPrice` FROM VVSR_TAC where CALC_VOL>0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0)" _
                     & " AS `Mkt Avg " & Format(Mkt_Avg(5), "###,###") & "`," _
                     & " Count(CALC_VOL) As `# Outlets`" _
                     & " FROM VVSR_TAC where " & Vol_TO_USE & " > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "" _
                     & " GROUP BY BR_NAME" _
                     & " HAVING Avg(Price_SCR)>0 And Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(Price_SCR)Desc" _
                     & " Limit 0," & N_brands & ";"


            ' Operation effectiveness is built like case 6, dividing average volume by average
            ' OPER_VOL, with a fixed market reference of 1.
            Case 11
                'Operation Effectiveness

                Sql_Vector(11) = "Select  BR_NAME, Format(Avg(" & Vol_TO_USE & ") / Avg(OPER_VOL), 2) As `Operation Effectiveness`, 1 As `Market Average`, Count(CALC_VOL) As `Outlets` " _
                    & " FROM VVSR_TAC WHERE (((CALC_VOL)>0) And ((Ref_Prod)=" & prod_code & " ))" _
                    & " And TACTIC_ID=" & Active_TACTIC_ID _
                    & " GROUP BY BR_NAME " _
                    & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ")" _
                    & " ORDER BY Avg(" & Vol_TO_USE & ")/Avg(OPER_VOL) DESC" _
                    & " Limit 0," & N_brands & ";"

            ' This case gives one row per brand with the averages of each volume component side by
            ' side. Rows are ranked by the count of loc_VOL, not by volume. The Mkt Avg value is
            ' the location average Mkt_Avg(1), written as a whole number by Format(..., 0).
            Case 12
                'ALL
                Sql_Vector(12) = "Select  BR_NAME, format(Avg(loc_VOL),'###,###') AS `LOC`," _
                        & " format(Avg(FL_VOL),'###,###')  AS `FAC/LOC`," _
                        & " format(Avg(BRD_VOL),0) AS `Brand`," _
                        & " format(Avg(PRICE_VOL),0) AS" & (If(Language = "Spanish", "Precio", "Price")) & "," _
                        & " format(Avg(OPER_VOL),0) AS `OPER`, " _
                        & " format(Avg(" & Vol_TO_USE & "),0) AS `CALC`, " _
                        & Format(Mkt_Avg(1), 0) & " AS `Mkt Avg - " & Format(Mkt_Avg(1), "###,###") & "` , count(loc_VOL) " _
                        & " FROM VVSR_TAC WHERE (((" & Vol_TO_USE & ") > 0) And ((Ref_Prod) = " & prod_code & ")) " _
                        & "And TACTIC_ID = " & Active_TACTIC_ID & " " _
                        & "GROUP BY BR_NAME " _
                        & "HAVING Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & " order by count(loc_VOL) desc" _
                        & " Limit 0," & N_brands & ";"


        End Select

        ' Only the slot for var_code is ever filled, so this returns that measure's SQL or
        ' Nothing.
        Return Sql_Vector(var_code)

    End Function


End Class
