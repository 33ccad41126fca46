' Holds module-wide state: DataRow, DataTable and DataSet references, a long run of fields
' declared with no type, and two small helpers, NVL and IIf_Renamed. Because the fields are
' module-level Dim declarations, they are private to the module and keep their values between
' calls, so any procedure that reads one sees whatever the last assignment left there. The untyped
' fields are Object, so each can hold a number, a string, Nothing or DBNull.Value. NVL turns
' DBNull.Value into Nothing before a value is stored, and IIf_Renamed picks one of two values the
' caller has already evaluated.
Partial Public Module NA_VAR_SCRS

    ''' <summary>
    ''' These row references start as Nothing, so reading a column through one before it is assigned
    ''' raises a NullReferenceException.
    ''' </summary>
    Dim drVarScr As DataRow
    Dim drD As DataRow
    Dim drMKT As DataRow

    ''' <summary>
    ''' dt, dtMKT and ds are created once, when the module is first used, and are shared by every
    ''' procedure in it, so rows or tables added earlier stay until something clears them.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtMKT As New DataTable
    Dim ds As New DataSet

    ''' <summary>
    ''' These fields have no As clause, so they are Object and start as Nothing. Storing NVL of a
    ''' DBNull value also leaves one as Nothing, which converts to 0 in numeric use and to False in
    ''' Boolean use.
    ''' </summary>
    Dim D_AUTO_CNT
    Dim D_PED_CNT
    Dim D_DSL_AUTO_CNT
    Dim ADDRESS
    Dim P1_VOL
    Dim P2_VOL
    Dim P1_OFFR_ANS
    Dim P3_VOL
    Dim OUTLLOC_CORNER_LK
    Dim GAS_SF_C_FPOS_CNT
    Dim GAS_SF_OCT1_PRC_POST_ANS
    Dim GAS_SF_OCT2_PRC_POST_ANS
    Dim GAS_SF_NC_FPOS_CNT
    Dim GAS_AM_C_FPOS_CNT
    Dim GAS_AM_NC_FPOS_CNT
    Dim WSH_BRUSH_ANS
    Dim GAS_AM_OCT1_PRC_POST_ANS
    Dim D_EMP_CNT
    Dim D_ENROLL1_CNT
    Dim D_ENROLL2_CNT
    Dim D_ENROLL3_CNT
    Dim D_ETH_GRP_LK
    Dim GAS_AT_NC_FPOS_CNT
    Dim D_AREA
    Dim D_AGE6_CNT
    Dim GAS_AM_OCT3_PRC_POST_ANS
    Dim CST_FOUNTAIN_DRINK_SPG_CNT
    Dim GAS_SF_OCT3_PRC_AMT
    Dim GAS_SF_OCT2_PRC_AMT
    Dim D_TAXI_CNT
    Dim GAS_AM_OCT1_PRC_AMT
    Dim OPERATION_TYPE
    Dim COMP_CARD_ACCPT_ANS
    Dim BANK_CARD_ACCPT_ANS
    Dim D_AGE3_CNT
    Dim D_AGE4_CNT
    Dim D_AGE5_CNT
    Dim DSL_OBS_VOL
    Dim TAC_ID
    Dim STRAT_LK
    Dim CLNT_OUTL_ANS
    Dim P4_VOL
    Dim P5_VOL
    Dim P2_OFFR_ANS
    Dim BYPASS_LANE_CNT
    Dim GAS_AT_OCT1_PRC_AMT
    Dim GAS_SF_OCT3_PRC_POST_ANS
    Dim GAS_AT_OCT2_PRC_AMT
    Dim GAS_AT_OCT3_PRC_AMT
    Dim GAS_AT_OCT3_PRC_POST_ANS
    Dim GAS_OCT4_TYPE_LK
    Dim GAS_OCT5_TYPE_LK
    Dim OTH_OIL_CARD_ACCPT_ANS
    Dim AVG_DFC_CREDIT_DIFF_NUM
    Dim CREDIT_CARD_PCT
    Dim PRE_PAY_ANS
    Dim POST_PAY_ANS
    Dim EXACT_CHG_AFT_HRS_ANS
    Dim GAS_AT_OCT2_PRC_POST_ANS
    Dim GAS_AT_OCT1_PRC_POST_ANS
    Dim OUTLLOC_LK
    Dim MULTI_HOSE_MPD_PUMP_ANS
    Dim MON_FRI_HRS
    Dim SUN_HRS
    Dim WSH_TOUCHLESS_ANS
    Dim WSH_DRYER_ANS
    Dim WSH_WAX_ANS
    Dim WSH_WF_PRC_AMT
    Dim WSH_WOF_PRC_AMT
    Dim LOT_FRONT_RANGE_LK
    Dim LOT_DEPTH_RANGE_LK
    Dim ACC_RATE
    Dim VIS_RATE
    Dim APP_RATE
    Dim INTERSTATE_AWARE_RATE
    Dim ELECTRONIC_PUMP_ANS
    Dim SNGL_HOSE_MPD_PUMP_ANS
    Dim D_ETH1_CNT
    Dim D_DMD_ID
    Dim D_DMD_TXT
    Dim D_ETH2_CNT
    Dim D_ETH3_CNT
    Dim CLNT_OUTL_ID
    Dim D_ETH4_CNT
    Dim D_ETH5_CNT
    Dim D_FEM_CNT
    Dim D_HSEHLD_CNT
    Dim D_LATY_NUM
    Dim D_LONX_NUM
    Dim D_MALE_CNT
    Dim D_MED_HH_INC_AMT
    Dim D_MULTI_DWELL_CNT
    Dim D_TAC_ID
    Dim GAS_AM_OCT2_PRC_POST_ANS
    Dim MECHANICAL_PUMP_ANS
    Dim D_AGE1_CNT
    Dim D_AGE2_CNT
    Dim GAS_AM_PUMP_CNT
    Dim GAS_AT_PUMP_CNT
    Dim GAS_SF_PUMP_CNT
    Dim WSH_WAREHOUSE_ANS
    Dim WSH_SHORT_CONVEYOR_ANS
    Dim WSH_LONG_CONVEYOR_ANS
    Dim WSH_SHORT_DRV_THRU_ANS
    Dim WSH_LONG_DRV_THRU_ANS
    Dim CST_NEWS_IN_STORE_ANS
    Dim CST_DELI_ANS
    Dim CST_BAKERY_ANS
    Dim CST_COFFEE_DISP_LK
    Dim CST_CAPPUCCINO_ANS
    Dim CST_HOT_COCOA_ANS
    Dim CST_COLD_BEER_ANS
    Dim CST_CIG_SELF_SERV_ANS
    Dim CST_INSIDE_APP_RATE
    Dim CST_COOL_DOOR_CNT
    Dim CST_CIG_PRICE_MP_RATE
    Dim CST_INSIDE_PROMO_RATE
    Dim QSR_INSIDE_SEAT_CNT
    Dim WSH_BLDG_TYPE_LK
    Dim WSH_IN_BAY_ANS
    Dim WSH_BAY_CNT
    Dim WSH_CLOTH_ANS
    Dim BILL_ACPTR_ANS
    Dim DEBT_CARD_ACPTR_ANS
    Dim SAT_HRS
    Dim CST_SELL_AREA_LK
    Dim CST_STORE_TYPE_LK
    Dim CST_BREAD_RACK_LK
    Dim CST_CAKE_RACK_LK
    Dim GAS_AM_OCT4_PRC_POST_ANS
    Dim GAS_AM_OCT5_PRC_AMT
    Dim GAS_AM_OCT5_PRC_POST_ANS
    Dim DSL_PRC_AMT
    Dim DSL_PRC_POST_ANS
    Dim AT_NOT_OFFR_HRS
    Dim CST_CHIP_RACK_LK
    Dim AM_AFT_HRS_ANS
    Dim LOTTO_TICKET_ANS
    Dim POSTAL_SERV_ANS
    Dim ATM_ANS
    Dim CHECK_CASH_ANS
    Dim MONEY_ORDER_ANS
    Dim PAYLOC_LK
    Dim PAY_AT_PUMP_ANS
    Dim REGISTER_CNT
    Dim WSH_FULL_SERV_ANS
    Dim WSH_HAND_HELD_ANS
    Dim P3_OFFR_ANS
    Dim P4_OFFR_ANS
    Dim P5_OFFR_ANS
    Dim P1_BR_NAME
    Dim P2_BR_NAME
    Dim P3_BR_NAME
    Dim P4_BR_NAME
    Dim P5_BR_NAME
    Dim INTERSTATE_CONV_RATE
    Dim ADDR1_THRU_LANE_CNT
    Dim ADDR1_BARR_LK
    Dim ADDR1_TRAF_CNT
    Dim ADDR1_POSTED_SPEED_NUM
    Dim ADDR1_NR_TRAF_CTRL_ANS
    Dim ADDR2_BARR_LK
    Dim ADDR2_DED_TURN_LANE_ANS
    Dim ADDR2_TRAF_CNT
    Dim ADDR2_THRU_LANE_CNT
    Dim ADDR2_POSTED_SPEED_NUM
    Dim ADDR2_NR_TRAF_CTRL_ANS
    Dim ADDR1_DED_TURN_LANE_ANS
    Dim CST_DED_PARK_CNT
    Dim LOCTYP_LK
    Dim GAS_AT_C_FPOS_CNT
    Dim GAS_AM_OCT2_PRC_AMT
    Dim GAS_AM_OCT3_PRC_AMT
    Dim P1VS3_OVRD_VAR_SCR
    Dim P2VS3_OVRD_VAR_SCR
    Dim P3VS3_OVRD_VAR_SCR
    Dim P4VS3_OVRD_VAR_SCR
    Dim P5VS3_OVRD_VAR_SCR
    Dim LATY_NUM
    Dim LONX_NUM
    Dim OUTL_ID
    Dim SUBURB
    Dim OUTL_NAME
    Dim P1_OVRD_A_SCR
    Dim P2_OVRD_A_SCR
    Dim GAS_SF_OCT1_PRC_AMT
    Dim WSH_PAY_AT_PUMP_ANS
    Dim AUTO_PAY_TECH_ANS
    Dim SITE_DIRECTION
    Dim GAS_AT_NOZ_CNT
    Dim QOC_BAY_CNT
    Dim GAS_SF_NOZ_CNT
    Dim GAS_AM_NOZ_CNT
    Dim DSL_NC_FPOS_CNT
    Dim DSL_NOZ_CNT
    Dim ADDR2_ACC_3RD_ST_ANS
    Dim AUTO_REPAIR_BAY_CNT
    Dim DSL_PUMP_CNT
    Dim DSL_C_FPOS_CNT
    Dim P3_OVRD_A_SCR
    Dim P4_OVRD_A_SCR
    Dim P5_OVRD_A_SCR
    Dim P1_OVRD_B_SCR_B1_NUM
    Dim P2_OVRD_B_SCR_B1_NUM
    Dim P3_OVRD_B_SCR_B1_NUM
    Dim P4_OVRD_B_SCR_B1_NUM
    Dim P5_OVRD_B_SCR_B1_NUM
    Dim HYPTYP_CODE
    Dim QSR_PIZZA_ANS
    Dim QSR_HAMBURGER_ANS
    Dim QSR_CHICKEN_ANS
    Dim QSR_SANDWICH_ANS
    Dim QSR_MEXICAN_ANS
    Dim QSR_FISH_ANS
    Dim QSR_DONUTS_ANS
    Dim QSR_OTH_ANS
    Dim QSR_LUNCH_ANS
    Dim QSR_BREAKFAST_ANS
    Dim QSR_DINNER_ANS
    Dim QSR_CHAIN2_BR_NAME
    Dim QSR_CHAIN3_BR_NAME
    Dim PHONE_Num
    Dim GAS_AT_OCT1_Num
    Dim GAS_AT_OCT2_Num
    Dim GAS_AT_OCT3_Num
    Dim GAS_AT_OCT4_Num
    Dim GAS_AT_OCT5_Num
    Dim GAS_AT_OCT4_PRC_AMT
    Dim GAS_AT_OCT4_PRC_POST_ANS
    Dim GAS_AT_OCT5_PRC_AMT
    Dim GAS_AT_OCT5_PRC_POST_ANS
    Dim GAS_SF_OCT4_PRC_AMT
    Dim GAS_SF_OCT4_PRC_POST_ANS
    Dim GAS_SF_OCT5_PRC_AMT
    Dim GAS_SF_OCT5_PRC_POST_ANS
    Dim GAS_AM_OCT4_PRC_AMT

    Dim QSR_DRV_UP_ANS
    Dim FORECOURT_LAYOUT_LK
    Dim E_SERVICES_ANS
    Dim WSH_OBS_VOL

    ''' <summary>
    ''' The MKT_ fields are declared apart from the fields above, next to dtMKT and drMKT, but
    ''' behave the same way: Object, Nothing at start, and holding their last value until
    ''' reassigned.
    ''' </summary>
    Dim MKT_Cntry_Code
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Hi_Num
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Low_Num
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Mid_Num
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Hi_Num
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Low_Num
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Mid_Num
    Dim MKT_Gas_AM_Pct
    Dim MKT_Gas_AT_Pct
    Dim MKT_Gas_Attd_Oct1_Int_Num
    Dim MKT_Gas_Attd_Oct2_Int_Num
    Dim MKT_Gas_Attd_Oct3_Int_Num
    Dim MKT_Gas_Auto_Oct1_Int_Num
    Dim MKT_Gas_Auto_Oct2_Int_Num
    Dim MKT_Gas_Auto_Oct3_Int_Num
    Dim MKT_Gas_Base_AM_Oct1_Prc_AMT
    Dim MKT_Gas_Base_AM_Oct2_Prc_AMT
    Dim MKT_Gas_Base_AM_Oct3_Prc_AMT
    Dim MKT_Gas_Base_AT_Oct1_Prc_AMT
    Dim MKT_Gas_Base_AT_Oct2_Prc_AMT
    Dim MKT_Gas_Base_AT_Oct3_Prc_AMT
    Dim MKT_Gas_Base_Prc_Slope_AT_Hi_Num
    Dim MKT_Gas_Base_Prc_Slope_AT_Low_Num
    Dim MKT_Gas_Base_Prc_Slope_AT_Mid_Num
    Dim MKT_Gas_Base_Prc_Slope_SF_Hi_Num
    Dim MKT_Gas_Base_Prc_Slope_SF_Low_Num
    Dim MKT_Gas_Base_Prc_Slope_SF_Mid_Num
    Dim MKT_Gas_Base_SF_Oct1_Prc_AMT
    Dim MKT_Gas_Base_SF_Oct2_Prc_AMT
    Dim MKT_Gas_Base_SF_Oct3_Prc_AMT
    Dim MKT_Gas_OCT1_Pct
    Dim MKT_Gas_OCT2_Pct
    Dim MKT_Gas_OCT3_Pct
    Dim MKT_Gas_Self_Oct1_Int_Num
    Dim MKT_Gas_Self_Oct2_Int_Num
    Dim MKT_Gas_Self_Oct3_Int_Num
    Dim MKT_Gas_SF_Pct
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Hi_Num
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Low_Num
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Mid_Num
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Hi_Num
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Low_Num
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Mid_Num
    Dim MKT_P1_Aggr_Prc_Diff_Num
    Dim MKT_P1_Aggr_Prc_Slope_Num
    Dim MKT_Wash_Base_Price_With_Fill
    Dim MKT_Wash_Base_Price_Without_Fill

    ''' <summary>
    ''' vVal has no type, so it is Object, and although it is ByRef the function never writes it, so
    ''' the caller's value stays unchanged. For example, NVL(DBNull.Value) returns Nothing, NVL(5)
    ''' returns 5 and NVL(Nothing) returns Nothing.
    ''' </summary>
    Public Function NVL(ByRef vVal) As Object
        ' IsDBNull is true only for DBNull.Value, so Nothing and every other value take the Else
        ' branch and come back as they were passed.
        If IsDBNull(vVal) Then
            Return Nothing
        Else
            Return vVal
        End If
    End Function

    ''' <summary>
    ''' Returns the chosen argument as it is. For example, IIf_Renamed(x &gt; 0, 5, 0) returns 5 or 0.
    ''' Both vTrue and vFalse are evaluated by the caller before the call, unlike the If operator.
    ''' </summary>
    Public Function IIf_Renamed(ByRef vBool As Boolean, ByRef vTrue As Object, ByRef vFalse As Object) As Object
        ' Comparing with True gives the same result as testing vBool directly. Because both
        ' branches are evaluated before the call, IIf_Renamed(s IsNot Nothing, s.Length, 0) still
        ' throws when s is Nothing, even though the condition would choose 0.
        If vBool = True Then
            Return vTrue
        Else
            ' Any False condition ends here, including a Nothing argument, which converts to False
            ' when passed as a Boolean.
            Return vFalse
        End If
    End Function

End Module
