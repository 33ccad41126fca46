' Demand.Calculate_Demand_Scores calls Calc_NA_DMD() for NAGAS before it
' scales D's GAS_DEMAND and CST_DEMAND to the surveyed volumes. No NA demand formula is applied, so
' D's demand columns are used as they were loaded.
Module NA_DEMAND
    Public Sub Calc_NA_DMD()
    End Sub
End Module
