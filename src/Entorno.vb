''' <summary>
''' Derives an area score for a location from survey records within distance 3. Each record
''' contributes the ratio Survey_Vol / (yhat_a * BC_SCR), weighted by e^(-distance*lambda), and the
''' ratios are averaged together with a starting ratio of 1. The average is square-rooted except for
''' LAGAS and NAGAS, clamped, and multiplied by 100 before DORVANEXRound. Entorno_SCR_2012 reads
''' VVSR_PROCESSING for one product and returns the score. Entorno_SCR reads Logs and stores the
''' score in area_scr of the row whose Site_id is OutletNum.
''' </summary>
Module Entorno
    ''' <summary>
    ''' returns and sends area score
    ''' </summary>
    ''' <param name="OutletNum"></param>
    ''' <param name="prod"></param>
    ''' <param name="latitud"></param>
    ''' <param name="longitud"></param>
    ''' <returns></returns>
    Public Function Entorno_SCR_2012(ByVal OutletNum As Long, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)

        Dim a As Integer
        Dim dist_coef As Double
        Dim yhat_coef As Double
        Dim coeff_sum As Double = 0
        Dim yhat_svy_sum As Double = 0
        Dim Svy_Dist As Double = 0
        Dim exp As Double
        Dim yhat_svy_single As Double = 0
        ' sum and enct start at 1, so a location with no qualifying record gets ratio 1 and scores
        ' 100. One record at distance 0 with ratio 4 gives sum 5 and enct 2, hence 2.5 for
        ' LAGAS/NAGAS or about 1.58 otherwise.
        Dim sum As Double = 1
        Dim enct As Double = 1
        Dim Area_BC As Double = 0

        Dim dsLayoutLogs As New DataSet

        Dim lambda As Single

        dist_coef = 1
        yhat_coef = 1
        yhat_svy_sum = 0

        'lambda With gasoline and diesel were greater than survey one meter.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            ' lambda sets how fast survey weight falls: at distance 1 a record weighs e^-3 ≈ 0.05
            ' for LAGAS/NAGAS but e^-0.5 ≈ 0.61 for other models.
            lambda = 3
        Else
            lambda = 0.5
        End If
        dsLayoutLogs = queryDataSet("Select * From VVSR_PROCESSING Where Ref_Prod=" & prod & ";")

        Dim Counter = dsLayoutLogs.Tables(0).Rows.Count - 1
        For a = 0 To Counter
            Area_BC = 0
            Svy_Dist = Distance1(longitud, latitud, dsLayoutLogs.Tables(0).Rows(a)("LONX_NUM"), dsLayoutLogs.Tables(0).Rows(a)("LATY_NUM"))
            ' Records with Tac_Type 2 are left out of the average whatever their distance.
            If Svy_Dist <= 3 AndAlso dsLayoutLogs.Tables(0).Rows(a)("Tac_Type") <> 2 Then

                With dsLayoutLogs.Tables(0).Rows(a)
                    exp = Math.Exp(Svy_Dist * lambda)
                    coeff_sum = 1.0 / exp
                    yhat_svy_single = .Item("Survey_Vol") / (.Item("yhat_a") * .Item("BC_SCR"))
                    sum = sum + coeff_sum * yhat_svy_single
                    enct = enct + coeff_sum
                End With
            End If
        Next

        If enct <> 0 Then
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Area_BC = sum / enct
            Else
                Area_BC = (sum / enct) ^ 0.5
            End If
        End If

        ' The clamp keeps the factor within 0.5 to 2.5, so the value passed for rounding lies
        ' between 50 and 250.
        If Area_BC < 0.5 Then
            Area_BC = 0.5
        ElseIf Area_BC > 2.5 Then
            Area_BC = 2.5
        End If

        Return LA_DEMAND.DORVANEXRound(Area_BC * 100, 5)

    End Function

    ''' <summary>
    ''' returns and sends area score
    ''' </summary>
    ''' <param name="OutletNum"></param>
    ''' <param name="prod"></param>
    ''' <param name="latitud"></param>
    ''' <param name="longitud"></param>
    Public Sub Entorno_SCR(ByVal OutletNum As Long, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)
        Dim a As Integer
        Dim dist_coef As Double
        Dim yhat_coef As Double
        Dim coeff_sum As Double = 0
        Dim yhat_svy_sum As Double = 0
        Dim Svy_Dist As Double = 0
        Dim exp As Double
        Dim yhat_svy_single As Double = 0
        Dim sum As Double = 1
        Dim enct As Double = 1
        Dim Area_BC As Double = 0
        Dim dsLayoutLogs As New DataSet
        Dim lambda As Single

        dist_coef = 1
        yhat_coef = 1
        yhat_svy_sum = 0
        'lambda With gasoline and diesel were greater than survey one meter.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            lambda = 3
        Else
            lambda = 0.5
        End If

        ' All Logs rows are read whatever their product, unlike Entorno_SCR_2012, which filters by
        ' Ref_Prod.
        dsLayoutLogs = queryDataSet("Select * from Logs;")
        Dim Counter = dsLayoutLogs.Tables(0).Rows.Count - 1
        For a = 0 To Counter
            Area_BC = 0
            Svy_Dist = Distance1(longitud, latitud, dsLayoutLogs.Tables(0).Rows(a)("LONX_NUM"), dsLayoutLogs.Tables(0).Rows(a)("LATY_NUM"))
            If Svy_Dist <= 3 AndAlso dsLayoutLogs.Tables(0).Rows(a)("Tac_Type") <> 2 Then

                With dsLayoutLogs.Tables(0).Rows(a)
                    exp = Math.Exp(Svy_Dist * lambda)
                    coeff_sum = 1.0 / exp
                    yhat_svy_single = .Item("Survey_Vol") / (.Item("yhat_a") * .Item("BC_SCR"))
                    Debug.Print(.Item("SITE_ID") & vbTab & .Item("Survey_Vol") & vbTab & .Item("yhat_a") & vbTab & .Item("BC_SCR") & vbTab & coeff_sum & vbTab & exp)
                    sum = sum + coeff_sum * yhat_svy_single
                    Debug.Print(sum)
                    enct = enct + coeff_sum
                End With
            End If
        Next

        ' If either total is zero, Area_BC stays 0 and the clamp below raises it to 0.5.
        If enct <> 0 And sum <> 0 Then
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Area_BC = sum / enct
            Else
                Area_BC = (sum / enct) ^ 0.5
            End If
        End If
        ' When Version1 is 10 or above, the upper bound tightens from 2.5 to 1.8, capping the
        ' stored score at 180.
        If Version1 >= 10 Then
            If Area_BC < 0.5 Then
                Area_BC = 0.5
            ElseIf Area_BC > 1.8 Then
                Area_BC = 1.8
            End If
        Else
            If Area_BC < 0.5 Then
                Area_BC = 0.5
            ElseIf Area_BC > 2.5 Then
                Area_BC = 2.5
            End If
        End If

        ' The score is written in place on the Logs row matched by OutletNum rather than returned.
        queryUpdate("UPDATE Logs SET area_scr = " & DORVANEXRound(Area_BC * 100, 5) & " where Logs.Site_id=" & OutletNum & ";")
    End Sub

End Module
