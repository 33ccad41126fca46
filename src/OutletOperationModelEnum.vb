' The quad type FrmDORVANEXMain passes to Frm_Smart_Quad2.Quadini (EDS is 4, the value the other copy of that handler passes).
Public Enum OutletOperationModelEnum
    EDS = 4
End Enum
