' Computes four range-limited variable scores for one product of one outlet and returns them in an
' integer grid indexed by product and score. Each call reloads the MKT table and keeps its first
' row in drMKT. It then stores the outlet row in drVarScr and runs InitGlobalVars. Only after that
' does it ask that product's four VS4 to VS7 result functions for values, passing each through a
' range limiter. Everything lives in module-level fields, so state set by one call is still there
' for the next and is visible to every member of the partial module.
Imports System.Data.OleDb
Imports ZALLALIA.Utilities

Partial Public Module LatinAmerica
    ' Left unconstructed: Mono's OleDbConnection throws NotImplementedException, which would make the whole module fail to load (none of the three is used).
    Dim con As OleDbConnection
    Dim cmd As OleDbCommand
    Dim da As OleDbDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Replaced on every call of Calc_LA_Scores_2012 by the result of the MKT query; the initial
    ''' empty table only stands until the first call.
    ''' </summary>
    Dim dtMKT As New DataTable
    Dim ds As New DataSet

#Region " Score Calculation Functions "

    ''' <summary>
    ''' Points at the outlet row given to the most recent call and is not cleared after it returns.
    ''' </summary>
    Dim drVarScr As DataRow
    ''' <summary>
    ''' drMKT is set only when the MKT query returns rows; with an empty table it keeps the row from
    ''' an earlier call, or Nothing if no earlier call found one.
    ''' </summary>
    Dim drD, drMKT As DataRow

    ''' <summary>
    ''' Like every field in this block, declared As Object with no initializer, so it holds Nothing
    ''' until assigned and then keeps its value between calls, since module fields live for the
    ''' whole run of the program.
    ''' </summary>
    Dim CST_MERCH_RATE As Object
    Dim PMT_EXACT_CHG_AFT_HRS As Object
    Dim PMT_CRED_CARD_ACCEPTOR As Object
    Dim CST_HOT_DRINKS As Object
    Dim CST_WINE_LIQUOR As Object
    Dim FORECOURT_LAYOUT As Object
    Dim GNV_FORECOURT_LAYOUT As Object
    Dim QSR_CHAIN1 As Object
    Dim QSR_BREAKFAST_SERVED As Object
    Dim QSR_LUNCH_SERVED As Object
    Dim QSR_DINNER_SERVED As Object
    Dim SERV_TRUCK_OIL_CHG As Object
    Dim SERV_LUNCH_BAR As Object
    Dim CST_SEATS As Object
    Dim SERV_ATM As Object
    Dim SERV_CHECK_CASHING As Object
    Dim OUTL_NAME As Object
    Dim CST_PED_RATE As Object
    Dim CST_DED_PARK_SPACES As Object
    Dim QSR_INSIDE_SEATS As Object
    Dim DSL_SELF_CANOPY_SFP As Object
    Dim DSL_SELF_GRD1_PRICE As Object
    Dim DSL_SELF_GRD1_PRICE_POST As Object
    Dim NORMAL_OIL_CHANGE_BAYS As Object
    Dim WSH_TRUCKS As Object
    Dim NO_OF_REGISTERS As Object
    Dim DSL_SELF_NO_CANOPY_SFP As Object
    Dim DSL_SELF_NOZ As Object
    Dim GAS_OCT1_SFP As Object
    Dim QSR_EMPANADAS As Object
    Dim QSR_SALES As Object
    Dim WSH_VOL As Object
    Dim OIL_CHANGE_VOL As Object
    Dim SERV_RESTAURANT As Object
    Dim SERV_KIOSK As Object
    Dim SERV_TIRE_REPAIR As Object
    Dim QSR_SANDWICH As Object
    Dim CST_COOLER_DOORS As Object
    Dim DSL_SELF_GRD2_PRICE As Object
    Dim DSL_SELF_GRD2_PRICE_POST As Object
    Dim DSL_ATTD_GRD1_PRICE As Object
    Dim SERV_TBA As Object
    Dim CREDIT_CARD_BANK As Object
    Dim GAS_CREDIT_PCT As Object
    Dim GAS_CREDIT_DAYS As Object
    Dim PMT_POST_PAY As Object
    Dim PMT_PRE_PAY As Object
    Dim INTERSTATE_AWARENESS_RATING As Object
    Dim GAS_SELF_NOZZLES As Object
    Dim GAS_ATTD_CANOPY_FP As Object
    Dim GAS_ATTD_NO_CANOPY_FP As Object
    Dim BYPASS_LANES As Object
    Dim LOTFRONT As Object
    Dim GAS_ATTD_OCT3_POSTED As Object
    Dim GAS_SELF_OCT1_POST As Object
    Dim TYPE_LOCATION As Object
    Dim GAS_ATTD_GRD1_PRICE As Object
    Dim GAS_ATTD_GRD2_PRICE As Object
    Dim GAS_ATTD_GRD3_PRICE As Object
    Dim MKT_DSL_PRICE_ATTD_GRD1_AVG As Object
    Dim WSH_FAC_TYPE As Object
    Dim GAS_SELF_OCT3_POST As Object
    Dim HOURS_OPEN_MON_FRI As Object
    Dim HOURS_OPEN_SAT As Object
    Dim HOURS_OPEN_SUN As Object
    Dim HOURS_CST_NOT_OFRD As Object
    Dim LOTDEPTH As Object
    Dim VISIBILITY_RATING As Object
    Dim GNV_APPEARANCE As Object
    Dim APPEARANCE_RATING As Object
    Dim P1_OFFR_ANS As Object
    Dim WSH_CLOTH As Object
    Dim MKT_CNTRY_CODE As Object
    Dim MKT_CST_PRICE_1_AVG As Object
    Dim CNG_CANOPY_SFP As Object
    Dim CNG_NO_CANOPY_SFP As Object
    Dim ADDRESS1_TRAFFIC As Object
    Dim ADDRESS2_TRAFFIC As Object
    Dim GAS_ATTD_OCT1_POSTED As Object
    Dim GAS_ATTD_OCT2_POSTED As Object
    Dim MKT_CST_PRICE_2_AVG As Object
    Dim MKT_CST_PRICE_3_AVG As Object
    Dim MKT_CST_SALES_AVG As Object
    Dim MKT_DSL_ATTD_GRD1_HI_PCT As Object
    Dim MKT_DSL_ATTD_GRD1_LO_PCT As Object
    Dim MKT_DSL_ATTD_GRD2_HI_PCT As Object
    Dim MKT_DSL_ATTD_GRD2_LO_PCT As Object
    Dim DSL_ATTD_GRD1_PRICE_POST As Object
    Dim GAS_OCT2_SFP As Object
    Dim GAS_OCT3_SFP As Object
    Dim WSH_UNDERBODY As Object
    Dim SERV_AUTO_REPAIR_BAYS As Object
    Dim QUICK_OIL_CHANGE_BAYS As Object
    Dim WSH_WAX As Object
    Dim CST_FF_MODULE As Object
    Dim CST_INSIDE_APPEARANCE As Object
    Dim QSR_Drive_Up As Object
    Dim WSH_BAYS As Object
    Dim WSH_BY_HAND As Object
    Dim WSH_BRUSH As Object
    Dim QSR_DONUTS As Object
    Dim QSR_OTHER As Object
    Dim DSL_ATTD_GRD2_PRICE_POST As Object
    Dim DSL_ATTD_NO_CANOPY_SFP As Object
    Dim GAS_SELF_GRD2_PRICE As Object
    Dim GAS_SELF_GRD3_PRICE As Object
    Dim CST_STORE_TYPE As Object
    Dim DSL_ACCESS_RATE As Object
    Dim GNV_ACCESS_RATE As Object
    Dim DSL_ADR1_AADT_TRAFF As Object
    Dim DSL_ADR2_AADT_TRAFF As Object
    Dim CST_GONDOLAS_SIZE As Object
    Dim CST_GONDOLAS As Object
    Dim CST_HEALTHY_FOODS As Object
    Dim CST_BAKERY As Object
    Dim CST_FRIED_CHICKEN As Object
    Dim CST_LOTO As Object
    Dim CST_BEER As Object
    Dim CST_CIGARRETES As Object
    Dim CST_BURGERS As Object
    Dim CST_PIZZA As Object
    Dim CST_LOCAL_FOOD As Object
    Dim CST_HOT_DOGS As Object
    Dim CST_SANDWICH As Object
    Dim CST_OTHER As Object
    Dim CST_OTHER_NON_FOOD As Object
    Dim CST_UTILITY_PAYMENT As Object
    Dim CST_FF_PREPARED_ONSITE As Object
    Dim CST_COFFEE As Object
    Dim CST_PROMOTION_RATE As Object
    Dim P2_OFFR_ANS As Object
    Dim P3_OFFR_ANS As Object
    Dim P4_OFFR_ANS As Object
    Dim WSH_BRUSHLESS As Object
    Dim WSH_DRYER As Object
    Dim ACCESSIBILITY_RATING As Object
    Dim CNG_PRICE_POST As Object
    Dim CNG_NOZ As Object
    Dim CST_PRICE_Rate As Object
    Dim CST_PRICE_1 As Object
    Dim CST_PRICE_2 As Object
    Dim CST_PRICE_3 As Object
    Dim DSL_ATTD_CANOPY_SFP As Object
    Dim GAS_SELF_OCT2_POST As Object
    Dim GAS_SELF_GRD1_PRICE As Object
    Dim CST_SELLING_AREA As Object
    Dim DSL_ATTD_GRD2_PRICE As Object
    Dim GAS_SELF_CANOPY_FP As Object
    Dim GAS_SELF_NO_CANOPY_FP As Object
    Dim QSR_CHICKEN As Object
    Dim QSR_CHAIN2 As Object
    Dim HOURS_ATTD_NOT_OFRD As Object
    Dim QSR_PIZZA As Object
    Dim QSR_HAMBURGER As Object
    Dim PAYMENT_LOCATION As Object
    Dim MKT_DSL_PRICE_ATTD_GRD2_AVG As Object
    Dim MKT_DSL_PRICE_SELF_GRD1_AVG As Object
    Dim MKT_DSL_PRICE_SELF_GRD2_AVG As Object
    Dim MKT_DSL_SELF_GRD1_HI_PCT As Object
    Dim MKT_DSL_SELF_GRD1_LO_PCT As Object
    Dim MKT_DSL_SELF_GRD2_HI_PCT As Object
    Dim MKT_DSL_SELF_GRD2_LO_PCT As Object
    Dim MKT_GAS_ATTD_GRD1_HI_PCT As Object
    Dim MKT_GAS_ATTD_GRD1_LO_PCT As Object
    Dim MKT_GAS_ATTD_GRD2_HI_PCT As Object
    Dim MKT_GAS_ATTD_GRD2_LO_PCT As Object
    Dim MKT_GAS_ATTD_GRD3_HI_PCT As Object
    Dim MKT_GAS_ATTD_GRD3_LO_PCT As Object
    Dim MKT_GAS_PRICE_ATTD_GRD1_AVG As Object
    Dim MKT_GAS_PRICE_ATTD_GRD2_AVG As Object
    Dim MKT_GAS_PRICE_ATTD_GRD3_AVG As Object
    Dim MKT_GAS_PRICE_SELF_GRD1_AVG As Object
    Dim MKT_GAS_PRICE_SELF_GRD2_AVG As Object
    Dim MKT_GAS_PRICE_SELF_GRD3_AVG As Object
    Dim MKT_GAS_SELF_GRD1_HI_PCT As Object
    Dim MKT_GAS_SELF_GRD1_LO_PCT As Object
    Dim MKT_GAS_SELF_GRD2_HI_PCT As Object
    Dim MKT_GAS_SELF_GRD2_LO_PCT As Object
    Dim MKT_GAS_SELF_GRD3_HI_PCT As Object
    Dim MKT_GAS_SELF_GRD3_LO_PCT As Object
    Dim MKT_OIL_CHANGE_AVG As Object
    Dim MKT_PRODUCT_RATIO_DSL_GRD1 As Object
    Dim MKT_PRODUCT_RATIO_DSL_GRD2 As Object
    Dim MKT_PRODUCT_RATIO_GAS_GRD1 As Object
    Dim MKT_PRODUCT_RATIO_GAS_GRD2 As Object
    Dim MKT_PRODUCT_RATIO_GAS_GRD3 As Object
    Dim MKT_QSR_SALES_AVG As Object
    Dim MKT_SERVICE_RATIO_ATTD_DSL As Object
    Dim MKT_SERVICE_RATIO_ATTD_GAS As Object
    Dim MKT_SERVICE_RATIO_SELF_DSL As Object
    Dim MKT_SERVICE_RATIO_SELF_GAS As Object
    Dim MKT_WASH_PRICE_AVG As Object
    Dim MKT_WSH_VOL_AVG As Object
    Dim Type_Of_Pump As Object
    Dim P1_VOL As Object


    ''' <summary>
    ''' Returns a 5-by-5 grid in which only row ProdID, columns 1 to 4, is filled: column 1 from
    ''' VS4, 2 from VS5, 3 from VS6 and 4 from VS7. For example, ProdID 3 fills s(3,1) to s(3,4)
    ''' from the P3VS4 to P3VS7 results and leaves every other cell at 0, including row 0 and column
    ''' 0.
    ''' </summary>
    Public Function Calc_LA_Scores_2012(My_DR_OUTL_TAC As DataRow, ProdID As Integer) As Integer(,)
        ' The whole MKT table is read on every call, but only its first row is used below.
        Dim str As String = "Select * From MKT;"
        dtMKT = queryDataTable(str)

        ' Checking Count first avoids an index error on Rows(0) when MKT is empty.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' VB array bounds are upper indices, so this allocates 5 by 5 cells, all starting at 0.
        Dim s(4, 4) As Integer

        ' Both module rows are set before InitGlobalVars and the score functions run, so anything
        ' these read from drVarScr or drMKT sees the current call's rows rather than the previous
        ' call's.
        drVarScr = My_DR_OUTL_TAC

        ' Called outside the Try, as is the MKT query, so an exception from either reaches the
        ' caller without the message box.
        InitGlobalVars()

        ' Label used only by the error message; each Case overwrites it before its scores run, so
        ' the message names the product whose score failed.
        Dim ProdName As String = "Gasoline"

        Try

            'Set a Variable Fuel Score

            Select Case ProdID

                ' A ProdID outside 1 to 4 matches no Case, so no score function runs and an
                ' all-zero grid is returned without error.
                Case 1 'Gasoline
                    ProdName = "Gasoline"
                    ' Each score is computed by its own result function and clamped before it is
                    ' stored, so the grid never holds an unclamped value. The four are computed in
                    ' order, so a failure in a later one leaves earlier cells set only in the
                    ' local grid.
                    s(1, 1) = limit_Var_Range(P1VS4_VAR_SCR_Result())
                    s(1, 2) = limit_Var_Range(P1VS5_VAR_SCR_Result())
                    ' From Version1 9 onward the third gasoline score, from VS6, is clamped by
                    ' limit_Price_Var_Range instead of limit_Var_Range. At 8 or lower it uses the
                    ' general limiter like the other columns.
                    If Version1 >= 9 Then
                        s(1, 3) = limit_Price_Var_Range(P1VS6_VAR_SCR_Result())
                    Else
                        s(1, 3) = limit_Var_Range(P1VS6_VAR_SCR_Result())
                    End If
                    s(1, 4) = limit_Var_Range(P1VS7_VAR_SCR_Result())


                Case 2 'Diesel
                    ProdName = "Diesel"
                    s(2, 1) = limit_Var_Range(P2VS4_VAR_SCR_Result())
                    s(2, 2) = limit_Var_Range(P2VS5_VAR_SCR_Result())
                    ' Same Version1 split as gasoline: only diesel's column 3 switches to
                    ' limit_Price_Var_Range at 9 and above.
                    If Version1 >= 9 Then
                        s(2, 3) = limit_Price_Var_Range(P2VS6_VAR_SCR_Result())
                    Else
                        s(2, 3) = limit_Var_Range(P2VS6_VAR_SCR_Result())
                    End If
                    s(2, 4) = limit_Var_Range(P2VS7_VAR_SCR_Result())


                ' C-store and GNV have no Version1 branch; all four of their scores go through
                ' limit_Var_Range whatever the version.
                Case 3 'C-store
                    ProdName = "C-store"
                    s(3, 1) = limit_Var_Range(P3VS4_VAR_SCR_Result())
                    s(3, 2) = limit_Var_Range(P3VS5_VAR_SCR_Result())
                    s(3, 3) = limit_Var_Range(P3VS6_VAR_SCR_Result())
                    s(3, 4) = limit_Var_Range(P3VS7_VAR_SCR_Result())

                Case 4 'GNV
                    ProdName = "GNV"
                    s(4, 1) = limit_Var_Range(P4VS4_VAR_SCR_Result())
                    s(4, 2) = limit_Var_Range(P4VS5_VAR_SCR_Result())
                    s(4, 3) = limit_Var_Range(P4VS6_VAR_SCR_Result())
                    s(4, 4) = limit_Var_Range(P4VS7_VAR_SCR_Result())
            End Select


        Catch ex As Exception
            ' The message reads the "outl_id" column, so the row must contain it. If it is
            ' missing, this line throws from inside the Catch. After the message the error is
            ' passed on to the caller, so a partly filled grid is never returned.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...   outl id:" & My_DR_OUTL_TAC("outl_id") & " Product:" & ProdName)
            Throw
        End Try

        ' The grid is returned only when every score for the product was calculated.
        Return s

    End Function


#End Region


End Module
