''' <summary>
''' Computes one outlet's demand score for one product. Demand points in D within distance 10 of the
''' given coordinates are fetched, and each product demand is divided by e^(distance*att). The
''' results are summed and returned without touching the database.
''' </summary>
Module DEMAND_TACTIC
    ''' <summary>
    ''' Update Demand Score for One Outlet
    ''' </summary>
    ''' <param name="OutletNum"></param>
    ''' <param name="Latitud"></param>
    ''' <param name="Longitud"></param>
    ''' <returns></returns>
    Public Function Calc_DMD_SCR_ALL_OUTLS(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal dmdProd As Integer) As Double
        Dim PcPt As Double
        Dim Dmd As Double
        Dim Distance As Double
        Dim Demand12M As Double = 0
        Dim att As Double

        ' att is 1 for LAGAS and NAGAS and 2.8 otherwise, so at distance 2 a point keeps
        ' demand/7.4 or demand/270 respectively.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            att = 1
        Else
            att = 2.8
        End If
        Dim ProdName() As String
        If Model = "LAGAS" Or Model = "NAGAS" Then
            ProdName = {"", "GAS_Demand", "DSL_Demand", "CST_Demand", "GNV_Demand"}
        ElseIf Model = "CLSUPER" Then
            ProdName = {"", "SUPER_Demand"}
        Else
            ProdName = {"", "CST_Demand", "CST_Demand", "CST_Demand", "GNV_Demand"}
        End If

        Dim dsDmd As DataSet = queryDataSet("Select DMD_ID," & ProdName(dmdProd) & ",LATY_NUM,LONX_NUM From D where getDistance(LATY_NUM,LONX_NUM," & Latitud & "," & Longitud & ") <= 10;")

        Demand12M = 0
        For i = 0 To dsDmd.Tables(0).Rows.Count - 1
            Dmd = 0
            Distance = Distance1(dsDmd.Tables(0).Rows(i)("LONX_NUM"), dsDmd.Tables(0).Rows(i)("LATY_NUM"), Longitud, Latitud)
            If Distance <= 10 Then
                Dim SvyVol = Math.Exp(Distance * att)
                ' A null demand counts as 0 through NZ.
                Dmd = NZ(dsDmd.Tables(0).Rows(i)(ProdName(dmdProd)), 0) / SvyVol
                Demand12M = Demand12M + Dmd
            End If
        Next
        Calc_DMD_SCR_ALL_OUTLS = Demand12M

    End Function
End Module
