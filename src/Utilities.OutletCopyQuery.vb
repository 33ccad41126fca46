' Gathers shared helpers for database lookups on the OUTL table, clamping of score values, and
' drawing on a GMap map control. Queries go through BD.queryDataTable and come back as DataTables.
' The two polygon routines read coordinate text from a table, parse it into PointLatLng lists, and
' add each polygon to the shared polygons collection. They then refresh the control passed in.
' Polygons appear only if that collection belongs to an overlay shown on that control.
' Get_Theme_Color reads a module-level application color rather than taking a parameter.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Chart
Imports Newtonsoft.Json
Imports Syncfusion.XlsIO
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.WindowsForms.Markers
Partial Public Module Utilities

    ''' <summary>
    ''' Builds, in qry, one INSERT ... SELECT statement that copies the listed OUTL columns into EDS
    ''' for all OUTL rows at once, since the SELECT has no WHERE clause. The two column lists pair
    ''' up only by position, not by name. A column added to or removed from one list must change in
    ''' the other at the same place. Otherwise values land in the wrong EDS columns, or the counts
    ''' differ and the statement is rejected.
    ''' </summary>
    Sub queries()

        Dim qry As String

        ' Most columns keep the same name on both sides. The pairs that differ are OUTL_ID into
        ' EDS_ID, ADDRESS_PRIMARY into CALLE_PRINCIPAL, ADDRESS_SECONDARY into CALLE_SECUNDARIA,
        ' and COMMENTS into Comentarios. Names are quoted with backticks, which is MySQL-style
        ' identifier quoting.
        qry = "insert into EDS(`EDS_ID`," _
                    & "`EDS_ID_OLD`," _
                    & "`ACCESS_2_PRIMARY_ST`," _
                    & "`ACCESS_TO_3RD_STREET`," _
                    & "`ACCESSIBILITY_RATING`," _
                    & "`CALLE_PRINCIPAL`," _
                    & "`CALLE_SECUNDARIA`," _
                    & "`ADDRESS1_BARRIER`," _
                    & "`ADDRESS1_NEAR_TRAFFIC_CONTROL`," _
                    & "`ADDRESS1_THRU_LANES`," _
                    & "`ADDRESS1_TRAFFIC`," _
                    & "`ADDRESS2_BARRIER`," _
                    & "`ADDRESS2_NEAR_TRAFFIC_CONTROL`," _
                    & "`ADDRESS2_THRU_LANES`, " _
                    & "`ADDRESS2_TRAFFIC`," _
                    & "`APPEARANCE_RATING`," _
                    & "`BYPASS_LANES`," _
                    & "`CNG_ADDR1_TRAFF`," _
                    & "`CNG_ADDR2_TRAFF`," _
                    & "`CNG_CANOPY_SFP`," _
                    & "`CNG_NO_CANOPY_SFP`," _
                    & "`CNG_NOZ`," _
                    & "`CNG_PRICE`," _
                    & "`CNG_PRICE_POST`," _
                    & "`CNG_PUMPS`," _
                    & "`CNG_ACCESS_RATE`," _
                    & "`CNG_LAYOUT`," _
                    & "`CNG_BSNS_CREDIT_DAYS`," _
                    & "`CNG_CREDIT_PCT`," _
                    & "`CREDIT_CARD_BANK`," _
                    & "`CST_COOLER_DOORS`," _
                    & "`CST_DED_PARK_SPACES`," _
                    & "`CST_FF_MODULE`," _
                    & "`CST_GONDOLAS`," _
                    & "`CST_GONDOLAS_SIZE`," _
                    & "`CST_HOT_DRINKS`," _
                    & "`CST_INSIDE_APPEARANCE`," _
                    & "`CST_PED_RATE`," _
                    & "`CST_PRICE_1`," _
                    & "`CST_PRICE_2`," _
                    & "`CST_PRICE_3`, " _
                    & "`CST_SEATS`," _
                    & "`CST_SELLING_AREA`," _
                    & "`CST_STORE_TYPE`," _
                    & "`CST_WINE_LIQUOR`," _
                    & "`DSL_ACCESS_RATE`," _
                    & "`DSL_ADR1_AADT_TRAFF`," _
                    & "`DSL_ADR2_AADT_TRAFF`," _
                    & "`DSL_ATTD_CANOPY_SFP`," _
                    & "`DSL_ATTD_GRD1_PRICE`," _
                    & "`DSL_ATTD_GRD1_PRICE_POST`," _
                    & "`DSL_ATTD_GRD2_PRICE`," _
                    & "`DSL_ATTD_GRD2_PRICE_POST`," _
                    & "`DSL_ATTD_NO_CANOPY_SFP`," _
                    & "`DSL_ATTD_NOZ`," _
                    & "`DSL_ATTD_PUMPS`," _
                    & "`DSL_BSNS_CREDIT_DAYS`, " _
                    & "`DSL_BSNS_CREDIT_PCT`," _
                    & "`DSL_GRD1_SFP`," _
                    & "`DSL_GRD2_SFP`," _
                    & "`DSL_SELF_CANOPY_SFP`," _
                    & "`DSL_SELF_GRD1_PRICE`," _
                    & "`DSL_SELF_GRD1_PRICE_POST`," _
                    & "`DSL_SELF_GRD2_PRICE`," _
                    & "`DSL_SELF_GRD2_PRICE_POST`," _
                    & "`DSL_SELF_NO_CANOPY_SFP`," _
                    & "`DSL_SELF_NOZ`," _
                    & "`DSL_SELF_PUMPS`," _
                    & "`ELECTRONIC_PUMPS`," _
                    & "`FORECOURT_LAYOUT`," _
                    & "`GAS_ALC_POST_DATED_CHECKS_DAYS`," _
                    & "`GAS_ALC_POST_DATED_CHECKS_PCT`," _
                    & "`GAS_ATTD_CANOPY_FP`," _
                    & "`GAS_ATTD_GRD1_PRICE`," _
                    & "`GAS_ATTD_GRD2_PRICE`," _
                    & "`GAS_ATTD_GRD3_PRICE`," _
                    & "`GAS_ATTD_NO_CANOPY_FP`," _
                    & "`GAS_ATTD_NOZZLES`," _
                    & "`GAS_ATTD_OCT1_POSTED`," _
                    & "`GAS_ATTD_OCT2_POSTED`," _
                    & "`GAS_ATTD_OCT3_POSTED`," _
                    & "`GAS_ATTD_PUMPS`," _
                    & "`GAS_CREDIT_DAYS`," _
                    & "`GAS_CREDIT_PCT`," _
                    & "`GAS_OCT1_SFP`," _
                    & "`GAS_OCT2_SFP`," _
                    & "`GAS_OCT3_SFP`," _
                    & "`GAS_SELF_CANOPY_FP`," _
                    & "`GAS_SELF_GRD1_PRICE`," _
                    & "`GAS_SELF_GRD2_PRICE`," _
                    & "`GAS_SELF_GRD3_PRICE`," _
                    & "`GAS_SELF_NO_CANOPY_FP`," _
                    & "`GAS_SELF_NOZZLES`," _
                    & "`GAS_SELF_OCT1_POST`," _
                    & "`GAS_SELF_OCT2_POST`," _
                    & "`GAS_SELF_OCT3_POST`," _
                    & "`GAS_SELF_PUMPS`," _
                    & "`HOURS_ATTD_NOT_OFRD`," _
                    & "`HOURS_CST_NOT_OFRD`," _
                    & "`HOURS_OPEN_MON_FRI`," _
                    & "`HOURS_OPEN_SAT`," _
                    & "`HOURS_OPEN_SUN`," _
                    & "`HYPERMARKET_TYPE`," _
                    & "`INTERSTATE_AWARENESS_RATING`," _
                    & "`INTERSTATE_CONVENIENCE_RATING`," _
                    & "`ISL_GRP_NUM`," _
                    & "`LATY_NUM`," _
                    & "`LONX_NUM`," _
                    & "`LOTDEPTH`," _
                    & "`LOTFRONT`," _
                    & "`MECHANICAL_PUMPS`," _
                    & "`MULTI_HOSE_MPD`," _
                    & "`NEAR_FAR_CORNER`," _
                    & "`NO_OF_REGISTERS`," _
                    & "`NORMAL_OIL_CHANGE_BAYS`," _
                    & "`OIL_CHANGE_VOL`," _
                    & "`OUTL_NAME` ," _
                    & "`P1_BR_NAME`," _
                    & "`P1_OFFR_ANS`," _
                    & "`P1_OVRD_A_SCR`," _
                    & "`P1_VOL`," _
                    & "`P2_BR_NAME`," _
                    & "`P2_OFFR_ANS`," _
                    & "`P2_VOL`," _
                    & "`P3_BR_NAME`," _
                    & "`P3_OFFR_ANS`," _
                    & "`P3_OVRD_A_SCR`," _
                    & "`P3_VOL`," _
                    & "`P4_BR_NAME`," _
                    & "`P4_OFFR_ANS`," _
                    & "`P4_OVRD_A_SCR`," _
                    & "`P4_OVRD_B_SCR_B1_NUM`," _
                    & "`P4_VOL`," _
                    & "`P4VS3_OVRD_VAR_SCR`," _
                    & "`P5_BR_NAME`," _
                    & "`P5_OFFR_ANS`," _
                    & "`P5_OVRD_A_SCR`," _
                    & "`P5_OVRD_B_SCR_B1_NUM`," _
                    & "`P5_VOL`," _
                    & "`P5VS3_OVRD_VAR_SCR`," _
                    & "`PAYMENT_LOCATION`," _
                    & "`PMT_CRED_CARD_ACCEPTOR`," _
                    & "`PMT_EXACT_CHG_AFT_HRS`," _
                    & "`PMT_POST_PAY`," _
                    & "`PMT_PRE_PAY`," _
                    & "`QSR_BREAKFAST_SERVED`," _
                    & "`QSR_CHAIN1`," _
                    & "`QSR_CHAIN2`," _
                    & "`QSR_CHICKEN`," _
                    & "`QSR_DINNER_SERVED`," _
                    & "`QSR_DONUTS`," _
                    & "`QSR_Drive_Up`," _
                    & "`QSR_EMPANADAS`," _
                    & "`QSR_HAMBURGER`," _
                    & "`QSR_INSIDE_SEATS`," _
                    & "`QSR_LUNCH_SERVED`," _
                    & "`QSR_OTHER`," _
                    & "`QSR_PIZZA`," _
                    & "`QSR_SALES`," _
                    & "`QSR_SANDWICH`," _
                    & "`QUICK_OIL_CHANGE_BAYS`," _
                    & "`SERV_ATM`," _
                    & "`SERV_AUTO_REPAIR_BAYS`," _
                    & "`SERV_CHECK_CASHING`," _
                    & "`SERV_KIOSK`," _
                    & "`SERV_LUNCH_BAR`," _
                    & "`SERV_OTHER`," _
                    & "`SERV_RESTAURANT`," _
                    & "`SERV_TBA`," _
                    & "`SERV_TIRE_REPAIR`," _
                    & "`SERV_TRUCK_OIL_CHG`," _
                    & "`SITE_LOCATION`," _
                    & "`SITE_LOCATION_DIRECTION`," _
                    & "`SRVY_DATE`," _
                    & "`STRAT_LK`," _
                    & "`SUB_MKTS_NUM`," _
                    & "`SUBURB`," _
                    & "`TAC_TYPE`," _
                    & "`TYPE_LOCATION`," _
                    & "`TYPE_OF_OPERATION`," _
                    & "`VISIBILITY_RATING`," _
                    & "`WSH_BAYS`," _
                    & "`WSH_BRUSH`," _
                    & "`WSH_BRUSHLESS`," _
                    & "`WSH_BY_HAND`," _
                    & "`WSH_CLOTH`," _
                    & "`WSH_DRYER`," _
                    & "`WSH_FAC_TYPE`," _
                    & "`WSH_TRUCKS`," _
                    & "`WSH_UNDERBODY`," _
                    & "`WSH_VOL`," _
                    & "`WSH_WAX`," _
                    & "`N_TCounts`," _
                    & "`N_TCounts_Final`," _
                    & "`TERRITORY_ID`," _
                    & "`TC_TERR`," _
                    & "`Comentarios`," _
                    & "`REGION`," _
                    & "`CITY`," _
                    & "`GNV_Accesibilidad`," _
                    & "`GNV_CREDITO_DIAS`," _
                    & "`GNV_CREDITO_PERCENT`," _
                    & "`P1_O_OVRD`," _
                    & "`P2_O_OVRD`," _
                    & "`P3_O_OVRD`," _
                    & "`P4_O_OVRD`," _
                    & "`P1_A_OVRD`," _
                    & "`P2_A_OVRD`," _
                    & "`P3_A_OVRD`," _
                    & "`P4_A_OVRD`," _
                    & "`P1_GM_OVRD`," _
                    & "`P2_GM_OVRD`," _
                    & "`P3_GM_OVRD`," _
                    & "`P4_GM_OVRD`," _
                    & "`Disposicion_Islas_GNV`," _
                    & "`ADDRESS`," _
                    & "`Area_Venta`," _
                    & "`GAS_VOL_CONF`," _
                    & "`DSL_VOL_CONF`," _
                    & "`T_C_VOL_CONF`) " _
                    & "select `OUTL_ID`," _
                    & "`EDS_ID_OLD`," _
                    & "`ACCESS_2_PRIMARY_ST`," _
                    & "`ACCESS_TO_3RD_STREET`," _
                    & "`ACCESSIBILITY_RATING`," _
                    & "`ADDRESS_PRIMARY`," _
                    & "`ADDRESS_SECONDARY`," _
                    & "`ADDRESS1_BARRIER`," _
                    & "`ADDRESS1_NEAR_TRAFFIC_CONTROL`," _
                    & "`ADDRESS1_THRU_LANES`," _
                    & "`ADDRESS1_TRAFFIC`," _
                    & "`ADDRESS2_BARRIER`," _
                    & "`ADDRESS2_NEAR_TRAFFIC_CONTROL`," _
                    & "`ADDRESS2_THRU_LANES`," _
                    & "`ADDRESS2_TRAFFIC`," _
                    & "`APPEARANCE_RATING`," _
                    & "`BYPASS_LANES`," _
                    & "`CNG_ADDR1_TRAFF`," _
                    & "`CNG_ADDR2_TRAFF`," _
                    & "`CNG_CANOPY_SFP`," _
                    & "`CNG_NO_CANOPY_SFP`," _
                    & "`CNG_NOZ`," _
                    & "`CNG_PRICE`," _
                    & "`CNG_PRICE_POST`," _
                    & "`CNG_PUMPS`," _
                    & "`CNG_ACCESS_RATE`," _
                    & "`CNG_LAYOUT`," _
                    & "`CNG_BSNS_CREDIT_DAYS`," _
                    & "`CNG_CREDIT_PCT`," _
                    & "`CREDIT_CARD_BANK`," _
                    & "`CST_COOLER_DOORS`," _
                    & "`CST_DED_PARK_SPACES`," _
                    & "`CST_FF_MODULE`," _
                    & "`CST_GONDOLAS`," _
                    & "`CST_GONDOLAS_SIZE`," _
                    & "`CST_HOT_DRINKS`," _
                    & "`CST_INSIDE_APPEARANCE`," _
                    & "`CST_PED_RATE`," _
                    & "`CST_PRICE_1`," _
                    & "`CST_PRICE_2`," _
                    & "`CST_PRICE_3`," _
                    & "`CST_SEATS`," _
                    & "`CST_SELLING_AREA`," _
                    & "`CST_STORE_TYPE`," _
                    & "`CST_WINE_LIQUOR`," _
                    & "`DSL_ACCESS_RATE`," _
                    & "`DSL_ADR1_AADT_TRAFF`," _
                    & "`DSL_ADR2_AADT_TRAFF`," _
                    & "`DSL_ATTD_CANOPY_SFP`," _
                    & "`DSL_ATTD_GRD1_PRICE`," _
                    & "`DSL_ATTD_GRD1_PRICE_POST`," _
                    & "`DSL_ATTD_GRD2_PRICE`," _
                    & "`DSL_ATTD_GRD2_PRICE_POST`," _
                    & "`DSL_ATTD_NO_CANOPY_SFP`," _
                    & "`DSL_ATTD_NOZ`," _
                    & "`DSL_ATTD_PUMPS`," _
                    & "`DSL_BSNS_CREDIT_DAYS`," _
                    & "`DSL_BSNS_CREDIT_PCT`," _
                    & "`DSL_GRD1_SFP`," _
                    & "`DSL_GRD2_SFP`," _
                    & "`DSL_SELF_CANOPY_SFP`," _
                    & "`DSL_SELF_GRD1_PRICE`," _
                    & "`DSL_SELF_GRD1_PRICE_POST`," _
                    & "`DSL_SELF_GRD2_PRICE`," _
                    & "`DSL_SELF_GRD2_PRICE_POST`," _
                    & "`DSL_SELF_NO_CANOPY_SFP`," _
                    & "`DSL_SELF_NOZ`," _
                    & "`DSL_SELF_PUMPS`," _
                    & "`ELECTRONIC_PUMPS`," _
                    & "`FORECOURT_LAYOUT`," _
                    & "`GAS_ALC_POST_DATED_CHECKS_DAYS`," _
                    & "`GAS_ALC_POST_DATED_CHECKS_PCT`," _
                    & "`GAS_ATTD_CANOPY_FP`," _
                    & "`GAS_ATTD_GRD1_PRICE`," _
                    & "`GAS_ATTD_GRD2_PRICE`," _
                    & "`GAS_ATTD_GRD3_PRICE`," _
                    & "`GAS_ATTD_NO_CANOPY_FP`," _
                    & "`GAS_ATTD_NOZZLES`," _
                    & "`GAS_ATTD_OCT1_POSTED`," _
                    & "`GAS_ATTD_OCT2_POSTED`," _
                    & "`GAS_ATTD_OCT3_POSTED`," _
                    & "`GAS_ATTD_PUMPS`," _
                    & "`GAS_CREDIT_DAYS`," _
                    & "`GAS_CREDIT_PCT`," _
                    & "`GAS_OCT1_SFP`," _
                    & "`GAS_OCT2_SFP`," _
                    & "`GAS_OCT3_SFP`," _
                    & "`GAS_SELF_CANOPY_FP`," _
                    & "`GAS_SELF_GRD1_PRICE`," _
                    & "`GAS_SELF_GRD2_PRICE`," _
                    & "`GAS_SELF_GRD3_PRICE`," _
                    & "`GAS_SELF_NO_CANOPY_FP`," _
                    & "`GAS_SELF_NOZZLES`," _
                    & "`GAS_SELF_OCT1_POST`," _
                    & "`GAS_SELF_OCT2_POST`," _
                    & "`GAS_SELF_OCT3_POST`," _
                    & "`GAS_SELF_PUMPS`," _
                    & "`HOURS_ATTD_NOT_OFRD`," _
                    & "`HOURS_CST_NOT_OFRD`," _
                    & "`HOURS_OPEN_MON_FRI`," _
                    & "`HOURS_OPEN_SAT`," _
                    & "`HOURS_OPEN_SUN`," _
                    & "`HYPERMARKET_TYPE`," _
                    & "`INTERSTATE_AWARENESS_RATING`," _
                    & "`INTERSTATE_CONVENIENCE_RATING`," _
                    & "`ISL_GRP_NUM`," _
                    & "`LATY_NUM`," _
                    & "`LONX_NUM`," _
                    & "`LOTDEPTH`," _
                    & "`LOTFRONT`," _
                    & "`MECHANICAL_PUMPS`," _
                    & "`MULTI_HOSE_MPD`," _
                    & "`NEAR_FAR_CORNER`," _
                    & "`NO_OF_REGISTERS`," _
                    & "`NORMAL_OIL_CHANGE_BAYS`," _
                    & "`OIL_CHANGE_VOL`," _
                    & "`OUTL_NAME`," _
                    & "`P1_BR_NAME`," _
                    & "`P1_OFFR_ANS`," _
                    & "`P1_OVRD_A_SCR`," _
                    & "`P1_VOL`," _
                    & "`P2_BR_NAME`," _
                    & "`P2_OFFR_ANS`," _
                    & "`P2_VOL`," _
                    & "`P3_BR_NAME`," _
                    & "`P3_OFFR_ANS`," _
                    & "`P3_OVRD_A_SCR`," _
                    & "`P3_VOL`," _
                    & "`P4_BR_NAME`," _
                    & "`P4_OFFR_ANS`," _
                    & "`P4_OVRD_A_SCR`," _
                    & "`P4_OVRD_B_SCR_B1_NUM`," _
                    & "`P4_VOL`," _
                    & "`P4VS3_OVRD_VAR_SCR`," _
                    & "`P5_BR_NAME`," _
                    & "`P5_OFFR_ANS`," _
                    & "`P5_OVRD_A_SCR`," _
                    & "`P5_OVRD_B_SCR_B1_NUM`," _
                    & "`P5_VOL`," _
                    & "`P5VS3_OVRD_VAR_SCR`," _
                    & "`PAYMENT_LOCATION`," _
                    & "`PMT_CRED_CARD_ACCEPTOR`," _
                    & "`PMT_EXACT_CHG_AFT_HRS`," _
                    & "`PMT_POST_PAY`," _
                    & "`PMT_PRE_PAY`," _
                    & "`QSR_BREAKFAST_SERVED`," _
                    & "`QSR_CHAIN1`," _
                    & "`QSR_CHAIN2`," _
                    & "`QSR_CHICKEN`," _
                    & "`QSR_DINNER_SERVED`," _
                    & "`QSR_DONUTS`," _
                    & "`QSR_Drive_Up`," _
                    & "`QSR_EMPANADAS`," _
                    & "`QSR_HAMBURGER`," _
                    & "`QSR_INSIDE_SEATS`," _
                    & "`QSR_LUNCH_SERVED`," _
                    & "`QSR_OTHER`," _
                    & "`QSR_PIZZA`," _
                    & "`QSR_SALES`," _
                    & "`QSR_SANDWICH`," _
                    & "`QUICK_OIL_CHANGE_BAYS`," _
                    & "`SERV_ATM`," _
                    & "`SERV_AUTO_REPAIR_BAYS`," _
                    & "`SERV_CHECK_CASHING`," _
                    & "`SERV_KIOSK`," _
                    & "`SERV_LUNCH_BAR`," _
                    & "`SERV_OTHER`," _
                    & "`SERV_RESTAURANT`," _
                    & "`SERV_TBA`," _
                    & "`SERV_TIRE_REPAIR`," _
                    & "`SERV_TRUCK_OIL_CHG`," _
                    & "`SITE_LOCATION`," _
                    & "`SITE_LOCATION_DIRECTION`," _
                    & "`SRVY_DATE`," _
                    & "`STRAT_LK`," _
                    & "`SUB_MKTS_NUM`," _
                    & "`SUBURB`," _
                    & "`TAC_TYPE`," _
                    & "`TYPE_LOCATION`," _
                    & "`TYPE_OF_OPERATION`," _
                    & "`VISIBILITY_RATING`," _
                    & "`WSH_BAYS`," _
                    & "`WSH_BRUSH`," _
                    & "`WSH_BRUSHLESS`," _
                    & "`WSH_BY_HAND`," _
                    & "`WSH_CLOTH`," _
                    & "`WSH_DRYER`," _
                    & "`WSH_FAC_TYPE`," _
                    & "`WSH_TRUCKS`," _
                    & "`WSH_UNDERBODY`," _
                    & "`WSH_VOL`," _
                    & "`WSH_WAX`," _
                    & "`N_TCounts`," _
                    & "`N_TCounts_Final`," _
                    & "`TERRITORY_ID`," _
                    & "`TC_TERR`," _
                    & "`COMMENTS`," _
                    & "`REGION`," _
                    & "`CITY`," _
                    & "`GNV_Accesibilidad`," _
                    & "`GNV_CREDITO_DIAS`," _
                    & "`GNV_CREDITO_PERCENT`," _
                    & "`P1_O_OVRD`," _
                    & "`P2_O_OVRD`," _
                    & "`P3_O_OVRD`," _
                    & "`P4_O_OVRD`," _
                    & "`P1_A_OVRD`," _
                    & "`P2_A_OVRD`," _
                    & "`P3_A_OVRD`," _
                    & "`P4_A_OVRD`," _
                    & "`P1_GM_OVRD`," _
                    & "`P2_GM_OVRD`," _
                    & "`P3_GM_OVRD`," _
                    & "`P4_GM_OVRD`," _
                    & "`Disposicion_Islas_GNV`," _
                    & "`ADDRESS`," _
                    & "`Area_Venta`," _
                    & "`GAS_VOL_CONF`," _
                    & "`DSL_VOL_CONF`," _
                    & "`T_C_VOL_CONF` from OUTL"

    End Sub
    ''' <summary>
    ''' Joins year, month and day with hyphens and no zero padding, so month 3 and day 5 give "-3-5"
    ''' rather than "-03-05". Any time of day is dropped. Because the width varies, these strings do
    ''' not sort in date order when compared as text, as "-10-" sorts before "-9-".
    ''' </summary>
    Function AssembleDate(fecha As Date) As String
        Dim fec As String

        fec = fecha.Year & "-" & fecha.Month & "-" & fecha.Day

        Return fec


    End Function

    ''' <summary>
    ''' Returns the largest OUTL_ID in OUTL, or 0 when there is none. MAX over an empty table still
    ''' returns one row whose value is NULL, so the IsDBNull test is needed as well as the row
    ''' count. AndAlso keeps the NULL test from reading a row that is not there.
    ''' </summary>
    Public Function Get_TopOUTL() As Integer
        Dim EDS_id As Integer
        Dim df As New DataTable
        df = BD.queryDataTable("SELECT Max(OUTL.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL;")
        If df.Rows.Count > 0 AndAlso Not IsDBNull(df.Rows(0)(0)) Then
            ' The cell arrives as an Object and is converted implicitly to Integer, which compiles
            ' only with Option Strict off.
            EDS_id = df.Rows(0)(0)
            Return EDS_id
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Counts the OUTL rows with the given OUTL_ID and returns True only when the count is exactly
    ''' 1. A count of 0, or any other count, gives False. Any exception is shown in a message box
    ''' and the method then returns False. False therefore covers both a missing ID and a failed
    ''' lookup.
    ''' </summary>
    Public Function Does_OUTL_ID_exist(ByVal EDSNum As Integer, cnnStr As String) As Boolean
        Dim df As New DataTable
        Dim Result As Boolean = False
        Try
            ' COUNT(*) without GROUP BY returns exactly one row even when nothing matches, so
            ' Rows(0) exists whenever the query succeeds.
            df = BD.queryDataTable("Select  count(*) from OUTL Where OUTL_ID=" & EDSNum & ";")


            ' The count is an Object, so this comparison is resolved at run time and does not
            ' depend on which integer type the provider returns for COUNT(*).
            If df.Rows(0)(0) = 1 Then
                Result = True
            Else
                Result = False
            End If
        Catch ex As Exception
            MsgBox("Error in Does OUTL Exist routine: " & vbCrLf & ex.Message)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Returns the plain average of the vertex latitudes and longitudes, not the area-weighted
    ''' centroid. For (0,0), (0,2) and (2,0) the result is about (0.667, 0.667). Every listed vertex
    ''' counts equally, so a ring that repeats its first point at the end weights that corner twice.
    ''' Clustered vertices pull the result toward their side.
    ''' </summary>
    Public Function CalculateCenterOfPolygon(polyPoints As List(Of PointLatLng)) As PointLatLng
        Dim centerPt As New PointLatLng()

        Dim totalLat As Double = 0
        Dim totalLng As Double = 0
        Dim total As Integer = 0

        For Each mypoint As PointLatLng In polyPoints
            total += 1
            totalLat += mypoint.Lat
            totalLng += mypoint.Lng
        Next

        ' With an empty list, total is 0, and Double division by zero gives NaN rather than an
        ' exception. The returned point then has NaN coordinates.
        totalLat /= total
        totalLng /= total

        centerPt.Lat = totalLat
        centerPt.Lng = totalLng

        Return centerPt

    End Function
    ''' <summary>
    ''' Clamps score into 10 to 599, so 5 becomes 10, 700 becomes 599 and 250 is unchanged. Because
    ''' score is ByRef, the caller's variable is overwritten as well as returned. With no As clause,
    ''' the return type is Object.
    ''' </summary>
    Public Function limit_Var_Range(ByRef score As Double)
        If score < 10 Then
            score = 10
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function
    ''' <summary>
    ''' Same clamp with a floor of 20 instead of 10, so 15 becomes 20, 650 becomes 599 and 300 is
    ''' unchanged. The caller's variable is also updated through ByRef.
    ''' </summary>
    Public Function limit_Price_Var_Range(ByRef score As Double)
        If score < 20 Then
            score = 20
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function
    ''' <summary>
    ''' Draws one hatched polygon per row of D joined to D_POLYGONS. Each polygon is colored by the
    ''' row's MED_HH_INC_AMT band, named from DMD_ID and DMD_TXT, and tagged with DMD_ID. An empty
    ''' result only shows a message. The loop then runs zero times and the control is still
    ''' refreshed.
    ''' </summary>
    Public Sub Draw_DMD_Polies(ByVal _BCGMAP As GMapControl)
        Dim my_DMD As DataTable

        my_DMD = BD.queryDataTable("Select * From D inner Join D_POLYGONS on D.DMD_ID=D_POLYGONS.DMD_ID ;")

        If my_DMD.Rows.Count = 0 Then
            MsgBox("Table D_POLYGONS is empty...")
        Else
        End If

        ' _Mycolor is declared outside the loop, so a row whose value fits no branch keeps the
        ' color chosen for the previous row.
        Dim _Mycolor As Color
        For i As Integer = 0 To my_DMD.Rows.Count - 1
            Dim med_hh_inc = Class1.NZ(my_DMD.Rows(i)("MED_HH_INC_AMT"), 0)
            ' Income bands: 2 and below is gray, 3 to 5 is blue, 6 to 8 is yellow, 9 to 11 is orange,
            ' and above 11 is red.
            If med_hh_inc <= 2 Then
                _Mycolor = Color.Gray
            ElseIf med_hh_inc >= 3 AndAlso med_hh_inc <= 5 Then
                _Mycolor = Color.Blue
            ElseIf med_hh_inc >= 6 AndAlso med_hh_inc <= 8 Then
                _Mycolor = Color.Yellow
            ElseIf med_hh_inc >= 9 AndAlso med_hh_inc <= 11 Then
                _Mycolor = Color.Orange
            ElseIf med_hh_inc > 11 Then
                _Mycolor = Color.Red
            End If
            ' Percent30 paints a 30 percent black hatch over the band color, so the band color
            ' still shows through the pattern.
            Dim tst As New HatchBrush(HatchStyle.Percent30, Color.Black, _Mycolor)
            Dim pointsList As New List(Of PointLatLng)
            ' COORDS is split into vertex pairs on the separator given here, then each pair on a
            ' space. Index 0 is read as latitude and index 1 as longitude.
            Dim puntos As Object() = my_DMD.Rows(i)("COORDS").Trim.split(", ")
            Dim DMD_Vals As String()

            ' Parsing with the invariant culture means the numbers must use a period as the
            ' decimal point, whatever the machine's locale. If a pair fails to parse or has fewer
            ' than two parts, the exception ends the loop silently. The polygon is then built from
            ' the vertices read so far, possibly none.
            Try
                For J = 0 To puntos.Length - 1

                    DMD_Vals = puntos(J).trim.split(" ")
                    pointsList.Add(New PointLatLng(Double.Parse(DMD_Vals(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(DMD_Vals(1), System.Globalization.CultureInfo.InvariantCulture)))

                Next
            Catch ex As Exception

            End Try


            ' The polygon goes into polygons.Polygons, which is state kept outside this method,
            ' not into _BCGMAP itself. Nothing here removes earlier polygons, so calling this
            ' again adds a second copy of each area.
            Dim polygon As New GMapPolygon(pointsList, "polygon")
            ' The name joins the two columns with " -- ", so ID 12 with text North reads "12 --
            ' North".
            polygon.Name = my_DMD.Rows(i)("DMD_ID") & " -- " & my_DMD.Rows(i)("DMD_TXT")
            polygon.Stroke = New Pen(Color.Black, 5)
            polygon.Fill = tst
            ' DMD_ID in Tag lets event-handling code recover which area was hit without parsing
            ' the name. IsHitTestVisible lets the polygon receive those mouse events.
            polygon.Tag = my_DMD.Rows(i)("DMD_ID")
            polygon.IsHitTestVisible = True
            polygons.Polygons.Add(polygon)
        Next

        ' One Refresh after the loop redraws the map once for all the polygons added.
        _BCGMAP.Refresh()

    End Sub

    ''' <summary>
    ''' Draws every row of TableName as a translucent red polygon from the coordinate text in column
    ''' VarName. When _Label is given, the polygon is named from that column. TableName is placed
    ''' directly into the SQL text, so it must be a valid table name for the database. All these
    ''' polygons share the tag TEMP_POLY, which sets them apart from the DMD_ID-tagged areas drawn
    ''' by Draw_DMD_Polies.
    ''' </summary>
    Public Sub Draw_Polies(ByVal _BCGMAP As GMapControl, TableName As String, VarName As String, Optional _Label As String = "")
        Dim my_DMD As DataTable

        my_DMD = BD.queryDataTable("Select * From " & TableName & "  ;")

        If my_DMD.Rows.Count = 0 Then
            MsgBox("Table  is empty...")
        Else
        End If

        For i As Integer = 0 To my_DMD.Rows.Count - 1
            Dim _pointsList As List(Of PointLatLng)
            _pointsList = New List(Of PointLatLng)

            ' Here each pair is read longitude first: index 1 becomes Lat and index 0 becomes Lng.
            ' This is the reverse of Draw_DMD_Polies, so the stored text must be in x y order.
            Dim puntos As Object() = my_DMD.Rows(i)(VarName).Trim.split("; ")
            Dim DMD_Vals As String()

            ' As in Draw_DMD_Polies, a pair that fails to parse ends the loop silently. The
            ' polygon keeps only the vertices read before it.
            Try
                For J = 0 To puntos.Length - 1

                    DMD_Vals = puntos(J).trim.split(" ")
                    _pointsList.Add(New PointLatLng(Double.Parse(DMD_Vals(1), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(DMD_Vals(0), System.Globalization.CultureInfo.InvariantCulture)))

                Next
            Catch ex As Exception

            End Try


            Dim polygon As New GMapPolygon(_pointsList, "polygon")
            ' When _Label is given, the polygon name comes from the row's _Label column, so that
            ' column must exist in TableName.
            If _Label <> "" Then
                polygon.Name = my_DMD.Rows(i)(_Label)
            End If

            polygon.Stroke = New Pen(Color.Black, 5)
            ' An alpha of 30 out of 255 makes the fill mostly transparent, so the map stays
            ' readable underneath.
            polygon.Fill = New SolidBrush(Color.FromArgb(30, Color.Red))
            polygon.Tag = "TEMP_POLY"
            polygon.IsHitTestVisible = True
            polygons.Polygons.Add(polygon)
        Next

        _BCGMAP.Refresh()

    End Sub
    ''' <summary>
    ''' Builds a marker that shows only text. The cross is drawn with a transparent pen, so just the
    ''' tooltip is seen, and ToolTipMode Always keeps the tooltip on screen without hovering. The
    ''' marker is returned rather than added to an overlay, so the caller must add it before it
    ''' appears.
    ''' </summary>
    Public Function TextIcon(my_gmap As GMapControl, _mypoint As PointLatLng, _Mytext As String) As GMap.NET.WindowsForms.Markers.GMarkerCross
        Dim _My_Market_point2 As GMarkerCross
        _My_Market_point2 = New GMarkerCross(_mypoint)
        _My_Market_point2.Pen = New Pen(Color.Transparent, 10)
        _My_Market_point2.ToolTipText = _Mytext
        _My_Market_point2.IsVisible = True
        _My_Market_point2.ToolTipMode = MarkerTooltipMode.Always
        ' A zero offset anchors the tooltip box on the marker point itself.
        _My_Market_point2.ToolTip.Offset = New Point(0, 0)

        _My_Market_point2.ToolTip.Fill = New SolidBrush(Color.FromArgb(255, Color.Azure))
        _My_Market_point2.ToolTip.Stroke = New Pen(Color.Red)
        _My_Market_point2.ToolTip.Font = New Font(FontFamily.GenericMonospace, 10)
        _My_Market_point2.ToolTip.Foreground = New SolidBrush(Color.Red)
        Return _My_Market_point2
    End Function

    ''' <summary>
    ''' Returns the application color only when it equals one of three recognized theme colors. Any
    ''' other value falls through every branch, and the default Color, which is Color.Empty, is
    ''' returned. Color equality also compares how a color was created, so a named color with the
    ''' same ARGB values would not match these FromArgb values.
    ''' </summary>
    Public Function Get_Theme_Color() As Color
        Dim Mycolor As Color
        If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
            Mycolor = Color.FromArgb(187, 212, 246)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            Mycolor = Color.FromArgb(202, 207, 217)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            Mycolor = Color.FromArgb(113, 113, 113)
        End If
        Return Mycolor
    End Function
    Public Sub DORVANEX_Meessage(mensage As String)

    End Sub

End Module
