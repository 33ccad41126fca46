''' <summary>
''' Scores retail outlets for a Japanese market from survey data and market averages. Each outlet
''' row and one market row are copied into module-level Object fields by InitGlobalVarsJP, and many
''' small point functions turn those fields into four integer variable scores: P1VS4 from
''' Facility_Pts, P1VS5 from Merchandising_Pts, P1VS6 from Price_Pts and P1VS7 from TrafficScore.
''' The entry points load the market row from MKT, loop over outlet rows and call InitGlobalVarsJP
''' for each row, then write the scores back with SQL updates, return them in an array, or dump
''' intermediate points to CSV files. All scoring functions share that one set of fields, so the
''' order is fixed: set drMKT, set drVarScr, call InitGlobalVarsJP, then score; a point function
''' called without that refresh answers for the previously loaded row. Many tables and weights
''' change with Version1, which comes from the market row's version column.
''' </summary>
Public Module Japan
    ''' <summary>
    ''' dt and dtMKT are reassigned by every entry point and disposed at the end of both
    ''' CalcHokkaidoScores overloads. drVarScr is the outlet row currently being scored and drMKT
    ''' the single market row; both must be set before InitGlobalVarsJP runs, because it reads every
    ''' column from them.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtMKT As New DataTable
    Dim ds As New DataSet

    Dim drVarScr As DataRow
    Dim drD As DataRow
    Dim drMKT As DataRow

    ''' <summary>
    ''' Every survey field is a late-bound Object, so comparisons such as RATE &gt; 0 and the
    ''' arithmetic on them are resolved at run time from whatever value InitGlobalVarsJP copied in.
    ''' These fields hold only the most recently loaded row and are shared by every scoring
    ''' function.
    ''' </summary>
    Dim PEDESTRIAN_TRAFFIC, P2_OFFR_ANS, LOT_FRONT_RANGE_LK, LOT_DEPTH_RANGE_LK, STREET_TYPE_LK, EX_TYPE_BUSINESS_ABBR_TEXT As Object
    Dim ACC_RATE, VIS_RATE, BUILDING_APPEARANCE_RATE, D_ETH1_CNT, D_DMD_ID, D_DMD_TXT, D_ETH2_CNT, D_ETH3_CNT As Object
    Dim CLNT_OUTL_ID, D_ETH4_CNT, D_ETH5_CNT, D_FEM_CNT, D_HSEHLD_CNT, D_LATY_NUM, D_LONX_NUM, D_MALE_CNT As Object
    Dim D_MED_HH_INC_AMT, D_MULTI_DWELL_CNT, D_TAC_ID, D_AGE1_CNT, D_AGE2_CNT As Object
    Dim LICENSE_RICE, FF_FRIED_CHICKEN, FF_NOODLES, FF_OTHER, FF_HOTCHEF, LUXURY_GOODS_OFFR, MISC_GOODS_OFFR As Object
    Dim EX_COMPANY_OUTLET, ADDRESS, P1_VOL, P2_VOL, P1_OFFR_ANS, P3_VOL As Object
    Dim D_EMP_CNT, D_ENROLL1_CNT, D_ENROLL2_CNT, D_ENROLL3_CNT, D_AUTO_CNT, D_PED_CNT, D_DSL_AUTO_CNT, D_ETH_GRP_LK As Object
    Dim D_AREA, D_AGE6_CNT, D_TAXI_CNT, OPERATION_TYPE, D_AGE3_CNT, D_AGE4_CNT, D_AGE5_CNT As Object
    Dim TAC_ID, STRAT_LK, CLEANNESS_RATE, CLNT_OUTL_ANS, P4_VOL, P5_VOL, TYPE_BUSINESS_LK, CLERK_SERVICE_RATE As Object
    Dim SEAWEEDS_OFFR, BREAD_OFFR, MEAT_OFFR, FROZEN_OFFR, PRODUCE_OFFR, DELI_OFFR, P3_OFFR_ANS, P4_OFFR_ANS, P5_OFFR_ANS As Object
    Dim PRICE_CARD_DISPLAY_RATE, APPARATUS_UTENSIL_RATE, P1_BR_NAME, P2_BR_NAME, P3_BR_NAME, P4_BR_NAME, P5_BR_NAME As Object
    Dim MON_FRI_HOURS, SRVY_DATE, SAT_HOURS, P1_O_OVRD, LATY_NUM, LONX_NUM, NEW_ALTER_CLOSE_LK, OUTL_ID, SUBURB, OUTL_NAME As Object
    Dim P1_A_OVRD, P2_OVRD_A_SCR, P3_OVRD_A_SCR, P4_OVRD_A_SCR, SHUKEI_CODE, P5_OVRD_A_SCR As Object
    Dim P1_OVRD_B_SCR_B1_NUM, P2_OVRD_B_SCR_B1_NUM, P3_OVRD_B_SCR_B1_NUM, P4_OVRD_B_SCR_B1_NUM, P5_OVRD_B_SCR_B1_NUM As Object
    Dim NEATNESS_OF_ITEM_DISPLAY_RATE, REGION_CODE, EX_BRAND_CODE, SEC_TRAF_LK, LOCATION_CORNER, LICENSE_TOBACCO, LICENSE_LIQUOR As Object
    Dim GONDOLA_SIZE_BENTO, GONDOLA_SIZE_FRESH_MEAT, GONDOLA_SIZE_ROOM_TEMP_LIQUORS, MULTIMEDIA_STATION_OFFR, UTILITY_PMT_OFFR, ATM_OFFR As Object
    Dim FF_ODEN, FF_HAMBURGER, PRICE_HAPPO_SHU, PRICE_RICE, PRICE_EGG, PRICE_MILK, PRICE_BREAD As Object
    Dim OUT_OF_STOCK_RATING, INSIDE_PROMO_MERCH_RATE, GONDOLA_SIZE_PRODUCE, GONDOLA_SIZE_FRESH_FISH, GONDOLA_SIZE_DAIRY As Object
    Dim LOCATION_T_INT, LOCATION_INSIDE_OTHER, LOCATION_SHOPPING, LOCATION_RESIDENTIAL, PRI_TRAF_LK, SUN_HOURS, DAY_CLOSED_PER_WEEK As Object
    Dim SALES_AREA_SIZE, REGULAR_REGISTER_CNT, EXPRESS_REGISTER_CNT, FREEZER_DOOR_CNT, REFRIGERATOR_DOOR_CNT, OPEN_CASE_WIDTH As Object
    Dim GONDOLA_SIZE_DELI, GONDOLA_SIZE_BREAD, GONDOLA_SIZE_COOKED_NOODLES As Object
    Dim PROX_SUBWAY_RAIL_RATE, PROXIMITY_SCHOOLS_RATE, PROXIMITY_MAJOR_PARKING_RATE, PROXIMITY_OTHER_RATE, DEDICATED_PARKING_CNT As Object
    Dim CURB_PARKING_RATE, PARKING_ACCESS_FRONT_CODE, PARKING_ACCESS_SIDE_CODE As Object
    Dim EX_DATE_OPENED_TXT, EX_DATE_REHAB_TXT, EX_DATE_CLOSED_TXT, SALES_LAST_YEAR, SALES_TWO_YEARS_AGO, COMMENT_TXT As Object
    Dim SWEETS_OFFR, BEVERAGES_OFFR, SPICES_OFFR, DAIRY_OFFR, EX_TERRITORY, EX_CARDTYPE, EX_SUBURB_CODE, EX_OLD_CHAINCODE As Object
    Dim EX_ORIG_OUTLET, EX_SHUKEI_NAME_TXT, EX_REGION_NAME_TXT, EX_KANJI_BRAND, FRONT_STREET_LANE_CNT, SIDE_STREET_LANE_CNT As Object
    Dim PARKING_ENTRANCES_CNT, PARKING_CONVENIENCE_RATE, MAILBOX_OFFR, FF_MUSHI_MANJU, SHIOBOSHI_OFFR, BENTO_OFFR As Object
    Dim RAW_NOODLES_OFFR, ICECREAM_OFFR, LIQUOR_OFFR, BREAD_PRODUCTS_RATE As Object
    ''' <summary>
    ''' MKT_ fields come from the one market row and serve as denominators and reference prices for
    ''' the ratio scores; they stay the same for every outlet scored in a loop.
    ''' </summary>
    Dim MKT_AVG_DEDICATED_PARKING_CNT, MKT_AVG_FREEZER_DOOR_CNT, MKT_AVG_OPEN_CASE_WIDTH, MKT_AVG_PRICE_BREAD, MKT_AVG_PRICE_EGG As Object
    Dim MKT_AVG_PRICE_HAPPO_SHU, MKT_AVG_PRICE_MILK, MKT_AVG_PRICE_RICE, MKT_AVG_REFRIGERATOR_DOOR_CNT, MKT_AVG_SALES_AREA_SIZE As Object
    Dim MKT_AVG_HOTCHEF_WIDTH, MKT_Cntry_Code, MKT_DISTRIB_MEAN, MKT_DISTRIB_STDEV, MKT_STD_PRICE_BREAD, MKT_STD_PRICE_EGG As Object
    Dim MKT_STD_PRICE_HAPPOSHU, MKT_STD_PRICE_MILK, MKT_STD_PRICE_RICE As Object
    Dim fresh_baked_bread_OFFR, HOTCHEF_SALES, HOTCHEF_BUSSINESS_DAYS, HOTCHEF_WIDTH, HOTCHEF_EAT_IN, FRESH_BREWED_COFFEE_OFFR As Object
    Dim HOTCHEF_BAKERY, HOTCHEF_TYPE, HOTCHEF_FRESH_COFFEE As Object

    ''' <summary>
    ''' Maps a database null to Nothing and passes every other value through unchanged.
    ''' </summary>
    Private Function NVL(ByVal vVal) As Object
        If IsDBNull(vVal) Then Return Nothing Else Return vVal
    End Function

    ''' <summary>
    ''' Rounds half up to vDecPlaces decimals by scaling, adding 0.5 and flooring with Int. Example:
    ''' 3.456 with 2 places gives tmp = 100 and Int(345.6 + 0.5) = 346, so 3.46. Because Int floors,
    ''' negative halves move toward positive infinity: -2.5 with 0 places gives Int(-2.0) = -2.
    ''' </summary>
    Private Function DORVANEXRound(vVal, vDecPlaces) As Object
        If vDecPlaces = 0 Then Return Int(vVal + 0.5)
        Dim tmp = 10 ^ vDecPlaces
        Return Int(vVal * tmp + 0.5) / tmp
    End Function

    ''' <summary>
    ''' Copies one outlet row (drVarScr) and the market row (drMKT) into the module fields, so it
    ''' must run after both rows are set and before any point function. Each named column must exist
    ''' in its row or the DataRow indexer throws. Several fields read a column with another name,
    ''' such as OPERATION_TYPE from Type_OF_OPERATION, TAC_ID from TAC_TYPE, the EX_DATE_*_TXT
    ''' fields from DATE_OPENED, DATE_REHAB and DATE_CLOSED, and MKT_STD_PRICE_HAPPOSHU from
    ''' STD_PRICE_HAPPO_SHU. Always returns True.
    ''' </summary>
    Private Function InitGlobalVarsJP() As Object 'Human Variables
        'This is subroutine creates the ARC 2.2+ JAPANESE variables

        fresh_baked_bread_OFFR = NZ(drVarScr("fresh_baked_bread_OFFR"), 0)
        PEDESTRIAN_TRAFFIC = NZ(drVarScr("PEDESTRIAN_TRAFFIC"), 0)
        LICENSE_RICE = NZ(drVarScr("LICENSE_RICE"), 0)
        FF_FRIED_CHICKEN = NZ(drVarScr("FF_FRIED_CHICKEN"), 0)
        FF_NOODLES = NZ(drVarScr("FF_NOODLES"), 0)
        FF_OTHER = NZ(drVarScr("FF_OTHER"), 0)
        FF_HOTCHEF = NZ(drVarScr("FF_HOTCHEF"), 0)
        LUXURY_GOODS_OFFR = NZ(drVarScr("LUXURY_GOODS_OFFR"), 0)
        MISC_GOODS_OFFR = NZ(drVarScr("MISC_GOODS_OFFR"), 0)
        ADDRESS = NZ(drVarScr("ADDRESS"), 0)
        P1_VOL = NZ(drVarScr("P1_VOL"), 0)
        P2_VOL = NZ(drVarScr("P2_VOL"), 0)
        P1_OFFR_ANS = NZ(drVarScr("P1_OFFR_ANS"), 0)
        P2_OFFR_ANS = NZ(drVarScr("P2_OFFR_ANS"), 0)

        LOT_FRONT_RANGE_LK = NZ(drVarScr("LOT_FRONT_RANGE_LK"), 0)
        LOT_DEPTH_RANGE_LK = NZ(drVarScr("LOT_DEPTH_RANGE_LK"), 0)
        STREET_TYPE_LK = NZ(drVarScr("STREET_TYPE_LK"), 0)
        EX_TYPE_BUSINESS_ABBR_TEXT = NZ(drVarScr("EX_TYPE_BUSINESS_ABBR_TEXT"), 0)
        ACC_RATE = NZ(drVarScr("ACC_RATE"), 0)
        VIS_RATE = NZ(drVarScr("VIS_RATE"), 0)
        BUILDING_APPEARANCE_RATE = NZ(drVarScr("BUILDING_APPEARANCE_RATE"), 0)
        CLNT_OUTL_ID = NZ(drVarScr("CLNT_OUTL_ID"), 0)
        OPERATION_TYPE = NZ(drVarScr("Type_OF_OPERATION"), 0)
        TAC_ID = NZ(drVarScr("TAC_TYPE"), 0)
        CLEANNESS_RATE = NZ(drVarScr("CLEANNESS_RATE"), 0)
        CLNT_OUTL_ANS = NZ(drVarScr("CLNT_OUTL_ANS"), 0)
        TYPE_BUSINESS_LK = NZ(drVarScr("TYPE_BUSINESS_LK"), 0)
        CLERK_SERVICE_RATE = NZ(drVarScr("CLERK_SERVICE_RATE"), 0)
        SEAWEEDS_OFFR = NZ(drVarScr("SEAWEEDS_OFFR"), 0)
        ' From Version1 7 BREAD_OFFR is derived instead of read: a bread gondola size of 2 or more
        ' gives 1, and size 0 or 1 gives 0. Version1 here still holds its value from before this
        ' call, because it is reassigned only at the end. The entry points therefore call this
        ' once on row 0 before their loops, so every loop iteration sees the market's version.
        If Version1 >= 7 Then BREAD_OFFR = If(NZ(drVarScr("GONDOLA_SIZE_BREAD"), 0) > 1, 1, 0) Else BREAD_OFFR = NZ(drVarScr("BREAD_OFFR"), 0)
        MEAT_OFFR = NZ(drVarScr("MEAT_OFFR"), 0)
        FROZEN_OFFR = NZ(drVarScr("FROZEN_OFFR"), 0)
        PRODUCE_OFFR = NZ(drVarScr("PRODUCE_OFFR"), 0)
        DELI_OFFR = NZ(drVarScr("DELI_OFFR"), 0)
        P3_OFFR_ANS = NZ(drVarScr("P3_OFFR_ANS"), 0)
        BREAD_PRODUCTS_RATE = NZ(drVarScr("BREAD_PRODUCTS_RATE"), 0)
        PRICE_CARD_DISPLAY_RATE = NZ(drVarScr("PRICE_CARD_DISPLAY_RATE"), 0)
        APPARATUS_UTENSIL_RATE = NZ(drVarScr("APPARATUS_UTENSIL_RATE"), 0)
        P1_BR_NAME = NZ(drVarScr("P1_BR_NAME"), 0)
        P2_BR_NAME = NZ(drVarScr("P2_BR_NAME"), 0)
        P3_BR_NAME = NZ(drVarScr("P3_BR_NAME"), 0)
        P4_BR_NAME = NZ(drVarScr("P4_BR_NAME"), 0)
        MON_FRI_HOURS = NZ(drVarScr("MON_FRI_HOURS"), 0)
        SRVY_DATE = NZ(drVarScr("SRVY_DATE"), 0)
        SAT_HOURS = NZ(drVarScr("SAT_HOURS"), 0)
        P1_O_OVRD = NZ(drVarScr("P1_O_OVRD"), 0)
        LATY_NUM = NZ(drVarScr("LATY_NUM"), 0)
        LONX_NUM = NZ(drVarScr("LONX_NUM"), 0)
        NEW_ALTER_CLOSE_LK = NZ(drVarScr("NEW_ALTER_CLOSE_LK"), 0)
        OUTL_ID = NZ(drVarScr("OUTL_ID"), 0)
        SUBURB = NZ(drVarScr("SUBURB"), 0)
        OUTL_NAME = NZ(drVarScr("OUTL_NAME"), 0)
        P1_A_OVRD = NZ(drVarScr("P1_A_OVRD"), 0)
        SHUKEI_CODE = NZ(drVarScr("SHUKEI_CODE"), 0)
        NEATNESS_OF_ITEM_DISPLAY_RATE = NZ(drVarScr("NEATNESS_OF_ITEM_DISPLAY_RATE"), 0)
        REGION_CODE = NZ(drVarScr("REGION_CODE"), 0)
        EX_BRAND_CODE = NZ(drVarScr("EX_BRAND_CODE"), 0)
        SEC_TRAF_LK = NZ(drVarScr("SEC_TRAF_LK"), 0)
        LOCATION_CORNER = NZ(drVarScr("LOCATION_CORNER"), 0)
        LICENSE_TOBACCO = NZ(drVarScr("LICENSE_TOBACCO"), 0)
        LICENSE_LIQUOR = NZ(drVarScr("LICENSE_LIQUOR"), 0)
        GONDOLA_SIZE_BENTO = NZ(drVarScr("GONDOLA_SIZE_BENTO"), 0)
        GONDOLA_SIZE_FRESH_MEAT = NZ(drVarScr("GONDOLA_SIZE_FRESH_MEAT"), 0)
        GONDOLA_SIZE_ROOM_TEMP_LIQUORS = NZ(drVarScr("GONDOLA_SIZE_ROOM_TEMP_LIQUORS"), 0)
        MULTIMEDIA_STATION_OFFR = NZ(drVarScr("MULTIMEDIA_STATION_OFFR"), 0)
        UTILITY_PMT_OFFR = NZ(drVarScr("UTILITY_PMT_OFFR"), 0)
        ATM_OFFR = NZ(drVarScr("ATM_OFFR"), 0)
        FF_ODEN = NZ(drVarScr("FF_ODEN"), 0)
        FF_HAMBURGER = NZ(drVarScr("FF_HAMBURGER"), 0)
        PRICE_HAPPO_SHU = NZ(drVarScr("PRICE_HAPPO_SHU"), 0)
        PRICE_RICE = NZ(drVarScr("PRICE_RICE"), 0)
        PRICE_EGG = NZ(drVarScr("PRICE_EGG"), 0)
        PRICE_MILK = NZ(drVarScr("PRICE_MILK"), 0)

        PRICE_BREAD = NZ(drVarScr("PRICE_BREAD"), 0)
        OUT_OF_STOCK_RATING = NZ(drVarScr("OUT_OF_STOCK_RATING"), 0)
        INSIDE_PROMO_MERCH_RATE = NZ(drVarScr("INSIDE_PROMO_MERCH_RATE"), 0)
        GONDOLA_SIZE_PRODUCE = NZ(drVarScr("GONDOLA_SIZE_PRODUCE"), 0)
        GONDOLA_SIZE_FRESH_FISH = NZ(drVarScr("GONDOLA_SIZE_FRESH_FISH"), 0)
        GONDOLA_SIZE_DAIRY = NZ(drVarScr("GONDOLA_SIZE_DAIRY"), 0)

        LOCATION_T_INT = NZ(drVarScr("LOCATION_T_INT"), 0)
        LOCATION_INSIDE_OTHER = NZ(drVarScr("LOCATION_INSIDE_OTHER"), 0)
        LOCATION_SHOPPING = NZ(drVarScr("LOCATION_SHOPPING"), 0)
        LOCATION_RESIDENTIAL = NZ(drVarScr("LOCATION_RESIDENTIAL"), 0)
        PRI_TRAF_LK = NZ(drVarScr("PRI_TRAF_LK"), 0)

        SUN_HOURS = NZ(drVarScr("SUN_HOURS"), 0)
        DAY_CLOSED_PER_WEEK = NZ(drVarScr("DAY_CLOSED_PER_WEEK"), 0)
        SALES_AREA_SIZE = NZ(drVarScr("SALES_AREA_SIZE"), 0)
        REGULAR_REGISTER_CNT = NZ(drVarScr("REGULAR_REGISTER_CNT"), 0)
        EXPRESS_REGISTER_CNT = NZ(drVarScr("EXPRESS_REGISTER_CNT"), 0)
        FREEZER_DOOR_CNT = NZ(drVarScr("FREEZER_DOOR_CNT"), 0)
        REFRIGERATOR_DOOR_CNT = NZ(drVarScr("REFRIGERATOR_DOOR_CNT"), 0)
        OPEN_CASE_WIDTH = NZ(drVarScr("OPEN_CASE_WIDTH"), 0)
        GONDOLA_SIZE_DELI = NZ(drVarScr("GONDOLA_SIZE_DELI"), 0)
        GONDOLA_SIZE_COOKED_NOODLES = NZ(drVarScr("GONDOLA_SIZE_COOKED_NOODLES"), 0)

        PROX_SUBWAY_RAIL_RATE = NZ(drVarScr("PROX_SUBWAY_RAIL_RATE"), 0)
        PROXIMITY_SCHOOLS_RATE = NZ(drVarScr("PROXIMITY_SCHOOLS_RATE"), 0)
        PROXIMITY_MAJOR_PARKING_RATE = NZ(drVarScr("PROXIMITY_MAJOR_PARKING_RATE"), 0)
        PROXIMITY_OTHER_RATE = NZ(drVarScr("PROXIMITY_OTHER_RATE"), 0)
        DEDICATED_PARKING_CNT = NZ(drVarScr("DEDICATED_PARKING_CNT"), 0)
        CURB_PARKING_RATE = NZ(drVarScr("CURB_PARKING_RATE"), 0)
        PARKING_ACCESS_FRONT_CODE = NZ(drVarScr("PARKING_ACCESS_FRONT_CODE"), 0)
        PARKING_ACCESS_SIDE_CODE = NZ(drVarScr("PARKING_ACCESS_SIDE_CODE"), 0)

        EX_DATE_OPENED_TXT = NZ(drVarScr("DATE_OPENED"), 0)
        EX_DATE_REHAB_TXT = NZ(drVarScr("DATE_REHAB"), 0)
        EX_DATE_CLOSED_TXT = NZ(drVarScr("DATE_CLOSED"), 0)
        SALES_LAST_YEAR = NZ(drVarScr("SALES_LAST_YEAR"), 0)
        SALES_TWO_YEARS_AGO = NZ(drVarScr("SALES_TWO_YEARS_AGO"), 0)
        COMMENT_TXT = NZ(drVarScr("COMMENT_TXT"), 0)

        SWEETS_OFFR = NZ(drVarScr("SWEETS_OFFR"), 0)
        BEVERAGES_OFFR = NZ(drVarScr("BEVERAGES_OFFR"), 0)
        SPICES_OFFR = NZ(drVarScr("SPICES_OFFR"), 0)
        DAIRY_OFFR = NZ(drVarScr("DAIRY_OFFR"), 0)

        EX_SUBURB_CODE = NZ(drVarScr("EX_SUBURB_CODE"), 0)
        EX_REGION_NAME_TXT = NZ(drVarScr("EX_REGION_NAME_TXT"), 0)
        EX_KANJI_BRAND = NZ(drVarScr("EX_KANJI_BRAND"), 0)
        FRONT_STREET_LANE_CNT = NZ(drVarScr("FRONT_STREET_LANE_CNT"), 0)
        SIDE_STREET_LANE_CNT = NZ(drVarScr("SIDE_STREET_LANE_CNT"), 0)
        PARKING_ENTRANCES_CNT = NZ(drVarScr("PARKING_ENTRANCES_CNT"), 0)
        PARKING_CONVENIENCE_RATE = NZ(drVarScr("PARKING_CONVENIENCE_RATE"), 0)

        MAILBOX_OFFR = NZ(drVarScr("MAILBOX_OFFR"), 0)
        FF_MUSHI_MANJU = NZ(drVarScr("FF_MUSHI_MANJU"), 0)
        BENTO_OFFR = NZ(drVarScr("BENTO_OFFR"), 0)
        RAW_NOODLES_OFFR = NZ(drVarScr("RAW_NOODLES_OFFR"), 0)
        ICECREAM_OFFR = NZ(drVarScr("ICECREAM_OFFR"), 0)
        LIQUOR_OFFR = NZ(drVarScr("LIQUOR_OFFR"), 0)
        HOTCHEF_SALES = NZ(drVarScr("HOTCHEF_SALES"), 0)
        HOTCHEF_WIDTH = NZ(drVarScr("HOTCHEF_WIDTH"), 0)
        HOTCHEF_EAT_IN = NZ(drVarScr("HOTCHEF_EAT_IN"), 0)
        HOTCHEF_FRESH_COFFEE = NZ(drVarScr("HOTCHEF_FRESH_COFFEE"), 0)
        HOTCHEF_BAKERY = NZ(drVarScr("HOTCHEF_BAKERY"), 0)
        HOTCHEF_TYPE = NZ(drVarScr("HOTCHEF_TYPE"), 0)
        FRESH_BREWED_COFFEE_OFFR = NZ(drVarScr("FRESH_BREWED_COFFEE_OFFR"), 0)

        ' If the MKT query returned no rows, the callers leave drMKT unchanged, so these values
        ' come from whatever market row was loaded earlier, or the indexer fails when none ever
        ' was.
        MKT_AVG_DEDICATED_PARKING_CNT = NZ(drMKT("AVG_DEDICATED_PARKING_CNT"), 0)
        MKT_AVG_FREEZER_DOOR_CNT = NZ(drMKT("AVG_FREEZER_DOOR_CNT"), 0)
        MKT_AVG_OPEN_CASE_WIDTH = NZ(drMKT("AVG_OPEN_CASE_WIDTH"), 0)
        MKT_AVG_PRICE_BREAD = NZ(drMKT("AVG_PRICE_BREAD"), 0)
        MKT_AVG_PRICE_EGG = NZ(drMKT("AVG_PRICE_EGG"), 0)
        MKT_AVG_PRICE_HAPPO_SHU = NZ(drMKT("AVG_PRICE_HAPPO_SHU"), 0)
        MKT_AVG_PRICE_MILK = NZ(drMKT("AVG_PRICE_MILK"), 0)
        MKT_AVG_PRICE_RICE = NZ(drMKT("AVG_PRICE_RICE"), 0)
        MKT_AVG_REFRIGERATOR_DOOR_CNT = NZ(drMKT("AVG_REFRIGERATOR_DOOR_CNT"), 0)
        MKT_AVG_SALES_AREA_SIZE = NZ(drMKT("AVG_SALES_AREA_SIZE"), 0)
        MKT_AVG_HOTCHEF_WIDTH = NZ(drMKT("AVG_HOTCHEF_WIDTH"), 0)

        MKT_Cntry_Code = NZ(drMKT("Cntry_Code"), 0)
        MKT_DISTRIB_MEAN = NZ(drMKT("DISTRIB_MEAN"), 0)
        MKT_DISTRIB_STDEV = NZ(drMKT("DISTRIB_STDEV"), 0)
        MKT_STD_PRICE_BREAD = NZ(drMKT("STD_PRICE_BREAD"), 0)
        MKT_STD_PRICE_EGG = NZ(drMKT("STD_PRICE_EGG"), 0)
        MKT_STD_PRICE_HAPPOSHU = NZ(drMKT("STD_PRICE_HAPPO_SHU"), 0)
        MKT_STD_PRICE_MILK = NZ(drMKT("STD_PRICE_MILK"), 0)
        MKT_STD_PRICE_RICE = NZ(drMKT("STD_PRICE_RICE"), 0)

        ' Version1 is assigned last, after every other field has been read, and selects the
        ' scoring tables the point functions use for this market.
        Version1 = NZ(drMKT("version"), 0)

        Return True

    End Function

    ''' <summary>
    ''' Loads the market row, makes My_DR_OUTL_TAC the current outlet and returns its four variable
    ''' scores in the array. The MKT query and InitGlobalVarsJP run again on every call.
    ''' </summary>
    Function Calc_JP_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)

        '********************************************
        'This is the main driver used by ARC 2.x.
        'It calculates the JP scores in ARC 2.x.
        '********************************************

        'ensure MKT table has been cached
        Dim sql = "Select * From MKT;"
        dtMKT = queryDataTable(sql)
        ' With an empty MKT table, drMKT keeps its previous row, and InitGlobalVarsJP then reads
        ' market values from that row.
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)

        ' The caller's row becomes the current outlet; InitGlobalVarsJP below copies its columns
        ' into the shared fields that the P1VS functions read.
        drVarScr = My_DR_OUTL_TAC

        Call InitGlobalVarsJP()

        ' Indexes run 0..4, but only [1..2, 1..4] are filled. Index 0 and rows 3 and 4 stay 0.
        Dim va(4, 4) As Integer
        Try
            ' Column 1 holds the facility score (P1VS4 from Facility_Pts), column 2 merchandising
            ' (P1VS5), column 3 price (P1VS6) and column 4 traffic (P1VS7). Each result goes
            ' through limit_Var_Range before it is stored.
            va(1, 1) = limit_Var_Range(P1VS4_VAR_SCR_Result)
            va(1, 2) = limit_Var_Range(P1VS5_VAR_SCR_Result)
            va(1, 3) = limit_Var_Range(P1VS6_VAR_SCR_Result)
            va(1, 4) = limit_Var_Range(P1VS7_VAR_SCR_Result)

            ' Row 2 receives the same four results as row 1, each recomputed by a second call.
            va(2, 1) = limit_Var_Range(P1VS4_VAR_SCR_Result)
            va(2, 2) = limit_Var_Range(P1VS5_VAR_SCR_Result)
            va(2, 3) = limit_Var_Range(P1VS6_VAR_SCR_Result)
            va(2, 4) = limit_Var_Range(P1VS7_VAR_SCR_Result)

        Catch ex As Exception
            ' After the message the error is passed on, so a partly filled array is never returned.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...")
            Throw
        End Try

        Calc_JP_Scores_2012 = va

    End Function

    ''' <summary>
    ''' Scores every outlet in OUTL and writes its four scores into VVSR by OUTL_ID. Outlets whose
    ''' P1_OFFR_ANS is 1 get computed scores, and every other outlet gets all four set to 0. A
    ''' failure on one row is shown in a message box and the loop moves on, so VVSR can end up with
    ''' some rows updated and others left as they were.
    ''' </summary>
    Public Sub CalcHokkaidoScores()

        'ensure MKT table has been cached
        dtMKT = QueryView("Select * From MKT")
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)

        dt = QueryView("Select * From OUTL")
        If dt.Rows.Count > 0 Then
            ' Row 0 is loaded once before the loop so that Version1 is already set from the market
            ' row when the loop's first InitGlobalVarsJP reads it.
            drVarScr = dt.Rows(0)
            Call InitGlobalVarsJP()
            Dim sql As String
            Dim vFRM, vACC, vAPP, vOTR As Double
            If dt.Rows.Count > 0 Then
                For k As Integer = 0 To dt.Rows.Count - 1
                    ' Each iteration reloads the shared fields from row k; every point function
                    ' called below reads only those fields.
                    drVarScr = dt.Rows(k)
                    Call InitGlobalVarsJP()
                    Try
                        'calculate Sapporo scores
                        If P1_OFFR_ANS = 1 Then

                            vFRM = P1VS4_VAR_SCR_Result()
                            vACC = P1VS5_VAR_SCR_Result()
                            vAPP = P1VS6_VAR_SCR_Result()
                            vOTR = P1VS7_VAR_SCR_Result()

                            ' Facility, merchandising and price scores are floored at 10, and the
                            ' traffic score is clamped to 10..400. Example: vFRM = 7, vACC = 55,
                            ' vAPP = 141 and vOTR = 450 write 10, 55, 141 and 400.
                            sql = "Update VVSR  set Fac_Scr =" & If(vFRM > 10, vFRM, 10) & ", Merch_SCR=" & If(vACC > 10, vACC, 10) & ", Price_SCR=" & If(vAPP > 10, vAPP, 10) & ", Traffic_SCR=" & If(vOTR < 10, 10, If(vOTR > 400, 400, vOTR)) & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & "));"
                        Else
                            ' An outlet without P1_OFFR_ANS = 1 is still updated, with all scores
                            ' zeroed, instead of being skipped.
                            sql = "Update VVSR  set Fac_Scr =0, Merch_SCR=0, Price_SCR=0, Traffic_SCR=0 Where ((OUTL_ID=" & drVarScr("OUTL_ID") & "));"
                        End If
                        QueryUpdate(sql)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                Next
            End If
        End If

        ' Both tables are released once the loop ends; drMKT and drVarScr still refer to rows from
        ' them.
        dt.Dispose()
        dtMKT.Dispose()

    End Sub
    ''' <summary>
    ''' Per-tactic variant. It scores the OUTL_TAC rows of mytacticid and writes the unclamped
    ''' scores, plus survey volume and brand name, into VVSR_PROCESSING for Ref_Prod 1. Unlike the
    ''' parameterless overload, it has no P1_OFFR_ANS test and no floor or ceiling on the scores.
    ''' </summary>
    Public Sub CalcHokkaidoScores(ByVal mytacticid As Integer)

        'ensure MKT table has been cached
        Dim sql = "Select * From MKT;"
        dtMKT = queryDataTable(sql)
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)

        ' Rows whose Tac_Type is 3, or not above 0, are left out of the query, so their
        ' VVSR_PROCESSING entries are not touched.
        dt = queryDataTable("Select * from OUTL_TAC  Where (Tac_Type>0) and (Tac_Type<>3) and  tactic_ID=" & mytacticid)
        If dt.Rows.Count > 0 Then
            ' As in the other overload, row 0 is loaded once first so Version1 is set before the
            ' loop reads it.
            drVarScr = dt.Rows(0)
            Call InitGlobalVarsJP()
            Dim prod As Integer
            Dim vFRM, vACC, vAPP, vOTR As Double
            If dt.Rows.Count > 0 Then
                For k As Integer = 0 To dt.Rows.Count - 1
                    drVarScr = dt.Rows(k)
                    Call InitGlobalVarsJP()
                    Try

                        ' prod selects which Ref_Prod row is updated; it is 1 for every outlet
                        ' here.
                        prod = 1

                        vFRM = P1VS4_VAR_SCR_Result()
                        vACC = P1VS5_VAR_SCR_Result()
                        vAPP = P1VS6_VAR_SCR_Result()
                        vOTR = P1VS7_VAR_SCR_Result()

                        ' Survey_Vol becomes the literal NULL when P1_VOL is a database null.
                        ' Br_Name is wrapped in double quotes, with backslashes doubled and
                        ' embedded quotes doubled, so the name A"B\C is written as "A""B\\C".
                        sql = "Update VVSR_PROCESSING Set Fac_Scr =" & _
                              vFRM & ", Merch_SCR=" & vACC & ", Price_SCR=" & vAPP & ", Traffic_SCR=" & vOTR & _
                              ", Survey_Vol=" & IIf(IsDBNull(drVarScr("P1_VOL")), "NULL", drVarScr("P1_VOL")) & ", Br_Name=" & Chr(34) & Replace(Replace(drVarScr("P1_BR_NAME").ToString, "\", "\\"), Chr(34), Chr(34) & Chr(34)) & Chr(34) & _
                              " where ((OUTL_ID=" & _
                              drVarScr("OUTL_ID") & ") And (Ref_Prod=" & prod & ") And (TACTIC_ID=" & mytacticid & "));"

                        QueryUpdate(sql)

                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                Next
            End If
        End If

        dt.Dispose()
        dtMKT.Dispose()

    End Sub

    ''' <summary>
    ''' Maps apparatus ratings 1, 2 and 3 to 1, 16 and 23 and scales them by 0.1, giving 0.1, 1.6 or
    ''' 2.3. A rating of 0, a negative rating or a rating above 3 gives 0. The result is added into
    ''' Ratings and so into Facility_Pts.
    ''' </summary>
    Private Function Apparatus_Pts() As Double
        Dim l_varValue As Integer = 0
        If APPARATUS_UTENSIL_RATE > 0 Then
            If APPARATUS_UTENSIL_RATE = 1 Then l_varValue = 1
            If APPARATUS_UTENSIL_RATE = 2 Then l_varValue = 16
            If APPARATUS_UTENSIL_RATE = 3 Then l_varValue = 23
        Else
            l_varValue = 0
        End If

        Return (l_varValue * 0.1)
    End Function
    ''' <summary>
    ''' Unlike the other shelf ratings, a price-card rating of 0 is penalised. Ratings 0, 1, 2 and 3
    ''' map to -2, -1, 1 and 3, which times 1.5 gives -3, -1.5, 1.5 or 4.5; any other value gives 0.
    ''' </summary>
    Private Function PriceCard_Pts() As Double
        Dim l_varValue As Double = 0

        If PRICE_CARD_DISPLAY_RATE = 0 Then l_varValue = -2
        If PRICE_CARD_DISPLAY_RATE = 1 Then l_varValue = -1
        If PRICE_CARD_DISPLAY_RATE = 2 Then l_varValue = 1
        If PRICE_CARD_DISPLAY_RATE = 3 Then l_varValue = 3

        Return (l_varValue * 1.5)
    End Function

    ''' <summary>
    ''' Ratings 1, 2 and 3 give -1.5, 1.5 and 4.5 after the 1.5 scale; 0 and unlisted values give 0.
    ''' </summary>
    Private Function Neatness_Pts() As Double
        Dim l_varValue As Double = 0
        If NEATNESS_OF_ITEM_DISPLAY_RATE > 0 Then

            If NEATNESS_OF_ITEM_DISPLAY_RATE = 1 Then l_varValue = -1
            If NEATNESS_OF_ITEM_DISPLAY_RATE = 2 Then l_varValue = 1
            If NEATNESS_OF_ITEM_DISPLAY_RATE = 3 Then l_varValue = 3
        Else
            l_varValue = 0
        End If

        Return (l_varValue * 1.5)
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 map to -3, 2 and 4, which times 1.5 gives -4.5, 3 or 6; 0 and unlisted
    ''' values give 0. InsidePromo_Pts uses the same scale.
    ''' </summary>
    Private Function OutOfStock_Pts() As Double
        Dim l_varValue As Double = 0
        If OUT_OF_STOCK_RATING > 0 Then

            If OUT_OF_STOCK_RATING = 1 Then l_varValue = -3
            If OUT_OF_STOCK_RATING = 2 Then l_varValue = 2
            If OUT_OF_STOCK_RATING = 3 Then l_varValue = 4
        Else
            l_varValue = 0
        End If

        Return (l_varValue * 1.5)
    End Function
    ''' <summary>
    ''' Builds the merchandising total from the hours score (halved from Version1 7), clerk service,
    ''' registers, special services, store ratings, fast food, item sizes and the offered-goods
    ''' groups, then adds liquor and tobacco points. P1VS5_VAR_SCR_Result turns this total into the
    ''' stored score.
    ''' </summary>
    Private Function Merchandising_Pts() As Double
        Dim res, varS, mult As Double

        If Version1 >= 7 Then mult = 0.5 Else mult = 1

        varS = HoursOpen() * mult _
               + Clerk_Service_Pts() _
               + REGISTERS() _
               + SpecialServices() _
               + StoreRatings() _
               + FastFoodOffered() _
               + ItemRatings() _
               + Perishables_Offered() _
               + NonPerishables_Offered() _
               + Novelties_Offered() _
               + Perishables_Offered()

        If LICENSE_LIQUOR > 0 Then varS += 26 'whole liquor case

        ' From Version1 7, a licensed outlet also gains points by room-temperature liquor gondola
        ' size, scaled by 1.35. Size 2 adds 5.2 x 1.35 = 7.02, size 3 adds 14.04, size 4 adds
        ' 21.06, size 5 adds 28.08 and any larger size adds 35.1; sizes 0 and 1 add nothing.
        If Version1 >= 7 Then 'one shelf each 6 feet. ' HC: 0 cm, 1 shelf empty ' 1830cm, 2 shelves ' etc
            Dim amt As Single = 1.35
            If LICENSE_LIQUOR > 0 Then

                Select Case GONDOLA_SIZE_ROOM_TEMP_LIQUORS
                    Case 2 : varS += (26 / 5) * amt
                    Case 3 : varS += (26 / 2.5) * amt
                    Case 4 : varS += 15.6 * amt
                    Case 5 : varS += (26 / 1.25) * amt
                    Case Is > 5 : varS += (26) * amt
                End Select
            End If
        Else
            If LICENSE_LIQUOR > 0 Then varS += 26 'whole liquor case
        End If


        ' In this single-line form the Else belongs to the inner If. A tobacco licence therefore
        ' adds 80 from Version1 7 and 40 below it, and no licence adds nothing.
        If LICENSE_TOBACCO > 0 Then If Version1 >= 7 Then varS += 40 * 2 Else varS += 40
        res = varS

        Return (res)
    End Function

    ''' <summary>
    ''' Regular registers add 0 to 2 and ExpressReg_Pts adds 0 for every count, so the total lies
    ''' between 0 and 2.
    ''' </summary>
    Private Function REGISTERS() As Double
        Dim res As Double = RegularReg_Pts() + ExpressReg_Pts()
        Return (res)
    End Function

    Private Function InsidePromo_Pts() As Double
        Dim l_varValue As Double = 0

        If INSIDE_PROMO_MERCH_RATE > 0 Then

            If INSIDE_PROMO_MERCH_RATE = 1 Then l_varValue = -3
            If INSIDE_PROMO_MERCH_RATE = 2 Then l_varValue = 2
            If INSIDE_PROMO_MERCH_RATE = 3 Then l_varValue = 4
        Else
            l_varValue = 0
        End If

        Return (l_varValue * 1.5)
    End Function
    ''' <summary>
    ''' From Version1 8, accessibility uses a five-level scale (-5, 5, 10, 14, 17); earlier versions
    ''' use three levels (-5, 10, 17). The points are then multiplied by the parking-convenience
    ''' factor and by 0.2. Example: Version1 8, ACC_RATE 3 and parking rate 2 give 10 x 0.75 x 0.2 =
    ''' 1.5. A parking rate of 0 or an unlisted value makes the factor 0, which also wipes out the
    ''' -5 penalty.
    ''' </summary>
    Private Function Accessibility_Pts() As Double
        Dim l_varValue As Double = 0

        If Version1 >= 8 Then
            If ACC_RATE > 0 Then

                If ACC_RATE = 1 Then l_varValue = -5
                If ACC_RATE = 2 Then l_varValue = 5
                If ACC_RATE = 3 Then l_varValue = 10
                If ACC_RATE = 4 Then l_varValue = 14
                If ACC_RATE = 5 Then l_varValue = 17
            Else
                l_varValue = 0
            End If
        Else
            If ACC_RATE > 0 Then

                If ACC_RATE = 1 Then l_varValue = -5
                If ACC_RATE = 2 Then l_varValue = 10
                If ACC_RATE = 3 Then l_varValue = 17
            Else
                l_varValue = 0
            End If
        End If

        l_varValue *= ParkingConvenience_Mult()

        Return (l_varValue * 0.2)
    End Function

    ''' <summary>
    ''' Sums the six gondola-size scores and scales the sum by 1.4; varP stays 0. Example: produce
    ''' 10 and deli 5, with the rest 0, give 21.
    ''' </summary>
    Private Function ItemRatings() As Double
        Dim res, varS, varP As Double
        varP = 0
        varS =
            ProduceSize_Pts() _
            + FishSize_Pts() _
            + MeatSize_Pts() _
            + DairySize_Pts() _
            + DeliSize_Pts() _
            + CookedNoodlesSize_Pts()

        varS = varS * 1.4

        res = varS + varP
        Return (res)
    End Function

    ''' <summary>
    ''' Adds rice, tobacco, liquor-size and bento points; from Version1 7 the liquor-size part is
    ''' weighted by 1.4. Example: on Version1 7 a licensed outlet with liquor gondola 6 gets 7 x 1.5
    ''' = 10.5 from LiquorSize_Pts, which becomes 14.7 here. This sum is part of Facility_Pts.
    ''' </summary>
    Private Function PrimaryProductsGondolas() As Double
        Dim res As Double
        Dim varS As Double
        Dim m As Single = 1
        If Version1 >= 7 Then m = 1.4
        varS = RiceSold_Pts() + TobaccoSold_Pts() + LiquorSize_Pts() * m + BentoSize_Pts() 'This variable is LIQUOR SIZE
        res = varS
        Return (res)
    End Function

    ''' <summary>
    ''' Weights lot frontage 0.75 and depth 0.25, multiplies by 5, then doubles the result from
    ''' Version1 7 or halves it below. Example: front 4 and depth 2 give (3 + 0.5) x 5 = 17.5, so 35
    ''' or 8.75.
    ''' </summary>
    Private Function LotSize() As Double
        Dim res As Double = 0

        res = ((LOT_FRONT_RANGE_LK * 0.75) + (LOT_DEPTH_RANGE_LK * 0.25)) * 5
        If Version1 >= 7 Then res *= 2 Else res *= 0.5

        Return (res)
    End Function
    ''' <summary>
    ''' Compares freezer doors, refrigerator doors and open-case width with the market averages. The
    ''' three weights add up to exactly 1, so an outlet at the market average on all three scores
    ''' 10. Each market average must be nonzero for a finite result. Example: twice the average
    ''' open-case width with average door counts gives (0.0656 + 0.3613 + 1.1461) x 10, about 15.73.
    ''' </summary>
    Private Function SpecialFixture() As Double

        Dim l_varValue As Double = ((FREEZER_DOOR_CNT / MKT_AVG_FREEZER_DOOR_CNT) * 0.065645169) +
                                   ((REFRIGERATOR_DOOR_CNT / MKT_AVG_REFRIGERATOR_DOOR_CNT) * 0.361292745) +
                                   ((OPEN_CASE_WIDTH / MKT_AVG_OPEN_CASE_WIDTH) * 0.573062086)
        l_varValue *= 10
        Return l_varValue
    End Function

    ''' <summary>
    ''' Sums the accessibility, visibility, building, cleanliness and apparatus ratings, each
    ''' already scaled by its own factor; the total feeds Facility_Pts.
    ''' </summary>
    Private Function Ratings() As Double
        Dim result As Double = 0
        result =
            Accessibility_Pts() _
            + Vis_Pts() _
            + BldgApp_Pts() _
            + Clean_Pts() _
            + Apparatus_Pts()

        Return (result)
    End Function

    ''' <summary>
    ''' Facility total made of lot size, sales area, fixtures, hot-food counter width, ratings, both
    ''' parking scores and primary-product gondolas. P1VS4_VAR_SCR_Result adds 25.5 to it and floors
    ''' the result.
    ''' </summary>
    Private Function Facility_Pts() As Double
        Dim res, varS, varP As Double

        varS = LotSize() _
               + SalesAreaSize_Pts() _
               + SpecialFixture() _
               + HotChef_Width_Pts() _
               + Ratings() _
               + OnStreet_Parking_Pts() _
               + Ded_Parking_Pts() _
               + PrimaryProductsGondolas()

        res = varS
        Return (res)
    End Function

    Private Function HoursOpen() As Double 'old 2015 function

        Dim res, varS, varP, f As Double

        ' Weights weekday, Saturday and Sunday points by 0.659, 0.185 and 0.156, which sum to 1,
        ' then divides by 2.6. Example: open 24 hours every day gives 123 points each, so 123 /
        ' 2.6 is about 47.31. Merchandising_Pts halves this from Version1 7.
        varS = MonFri_Pts() * 0.659 _
               + Sat_Pts() * 0.185 _
               + Sun_Pts() * 0.156

        res = varS / 2.6
        Return (res)
    End Function
    Private Function StoreRatings() As Double

        ' The total of the four shelf ratings runs from -13.5 (price card 0 and the other three at
        ' 1) to 21 (all four at 3).
        Dim res As Double = PriceCard_Pts() + Neatness_Pts() + OutOfStock_Pts() + InsidePromo_Pts()

        Return (res)
    End Function
    Private Function FastFoodOffered() As Double

        Dim res As Double = 0
        ' Fast-food items count only when TYPE_BUSINESS_LK is 1; every other business type gets 0.
        ' Example: oden, fried chicken and hamburger give 1 + 1 + 11 = 13, plus whatever
        ' HotChef_Pts returns.
        If TYPE_BUSINESS_LK = 1 Then
            res =
                Manju_Pts() _
                    + Oden_Pts() _
                    + Noodles_Pts() _
                    + FriedChicken_Pts() _
                    + HotChef_Pts() _
                    + Hamburger_Pts()
        Else
            res = 0
        End If

        Return (res)
    End Function
    ''' <summary>
    ''' Each item ratio is (market average - own price) / market average, so a price below the
    ''' average is positive; the five weights total 99.8. Example: eggs at 180 against an average of
    ''' 200 give 0.1 x 8.7 = 0.87. HappoShu_Pts contributes only below Version1 5.
    ''' </summary>
    Private Function Price_Pts() As Double

        Return (
            Egg_Pts() * 8.7 _
                + Milk_Pts() * 29.6 _
                + Bread_Pts() * 19.1 _
                + HappoShu_Pts() * 25.7 _
                + Rice_Pts() * 16.7
                )


    End Function


    ''' <summary>
    ''' Front-street lanes damp the primary traffic term: 0 or 1 lane keeps 1.0, and 2 to 5 lanes
    ''' give 0.9, 0.8, 0.7 and 0.6. Any other count, including more than 5, gives 0, so the primary
    ''' term becomes 0.
    ''' </summary>
    Private Function Lanes_Primary_Mult() As Double

        Dim l_varValue As Double = 0
        If FRONT_STREET_LANE_CNT = 0 Then l_varValue = 1
        If FRONT_STREET_LANE_CNT = 1 Then l_varValue = 1
        If FRONT_STREET_LANE_CNT = 2 Then l_varValue = 0.9
        If FRONT_STREET_LANE_CNT = 3 Then l_varValue = 0.8
        If FRONT_STREET_LANE_CNT = 4 Then l_varValue = 0.7
        If FRONT_STREET_LANE_CNT = 5 Then l_varValue = 0.6

        Return l_varValue
    End Function

    ''' <summary>
    ''' Uses the same lane scale for the side street and applies it to the secondary traffic term.
    ''' </summary>
    Private Function Lanes_Secondary_Mult() As Double

        Dim l_varValue As Double = 0

        If SIDE_STREET_LANE_CNT = 0 Then l_varValue = 1
        If SIDE_STREET_LANE_CNT = 1 Then l_varValue = 1
        If SIDE_STREET_LANE_CNT = 2 Then l_varValue = 0.9
        If SIDE_STREET_LANE_CNT = 3 Then l_varValue = 0.8
        If SIDE_STREET_LANE_CNT = 4 Then l_varValue = 0.7
        If SIDE_STREET_LANE_CNT = 5 Then l_varValue = 0.6

        Return l_varValue
    End Function
    ''' <summary>
    ''' Gives a factor of 0, 0.5, 0.75 or 1 for ratings 0 to 3, and 0 for unlisted ratings. Only
    ''' Accessibility_Pts is scaled by it.
    ''' </summary>
    Private Function ParkingConvenience_Mult() As Double
        Dim l_varValue As Double = 0
        If PARKING_CONVENIENCE_RATE = 0 Then l_varValue = 0
        If PARKING_CONVENIENCE_RATE = 1 Then l_varValue = 0.5
        If PARKING_CONVENIENCE_RATE = 2 Then l_varValue = 0.75
        If PARKING_CONVENIENCE_RATE = 3 Then l_varValue = 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Measures how far the rice price sits below the market average, as a fraction of that
    ''' average. A missing price (0) is replaced by the average so it scores 0, and a market average
    ''' of 0 or less leaves the result at 0. Example: average 2000 and price 2200 give -0.1.
    ''' </summary>
    Private Function Rice_Pts() As Double
        Dim l_varValue As Double = 0
        Dim tmp = PRICE_RICE
        If MKT_AVG_PRICE_RICE > 0 Then
            ' RICE PRICE
            If tmp = 0 Then
                tmp = MKT_AVG_PRICE_RICE
            End If
            l_varValue = (MKT_AVG_PRICE_RICE - tmp) / MKT_AVG_PRICE_RICE
        End If
        Return l_varValue
    End Function
    ''' <summary>
    ''' Returns 0 from Version1 5 on; below that it uses the same ratio as Rice_Pts.
    ''' </summary>
    Private Function HappoShu_Pts() As Double
        Dim l_varValue As Double = 0
        If Version1 < 5 Then
            Dim tmp1 = PRICE_HAPPO_SHU
            If MKT_AVG_PRICE_HAPPO_SHU > 0 Then
                ' HAPPO SHU PRICE
                If tmp1 = 0 Then
                    tmp1 = MKT_AVG_PRICE_HAPPO_SHU
                End If
                l_varValue = (MKT_AVG_PRICE_HAPPO_SHU - tmp1) / MKT_AVG_PRICE_HAPPO_SHU
            End If

        End If
        Return l_varValue
    End Function
    ''' <summary>
    ''' Not offering an ATM (0) costs 0.5, offering one (1) gives 1, and any other value gives 0.
    ''' The result is part of SpecialServices.
    ''' </summary>
    Private Function ATM_Pts() As Double
        Dim l_varValue As Double

        Dim vAns As Double = 0

        l_varValue = 0
        vAns = CDbl(ATM_OFFR)
        If vAns = 0 Then l_varValue = -0.5
        If vAns = 1 Then l_varValue = 1


        Return l_varValue
    End Function
    ''' <summary>
    ''' Gives 1 when oden is offered and 0 otherwise.
    ''' </summary>
    Private Function Oden_Pts() As Double
        Dim res As Double
        Dim l_varValue As Double
        Dim vAns As Double = 0
        l_varValue = 0
        vAns = CDbl(FF_ODEN)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1


        res = l_varValue
        Return (res)
    End Function
    ''' <summary>
    ''' Gives 1 when the item is offered and 0 otherwise.
    ''' </summary>
    Private Function Manju_Pts() As Double
        Dim res As Double
        Dim l_varValue As Double
        Dim vAns As Double = 0

        l_varValue = 0
        vAns = CDbl(FF_MUSHI_MANJU)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1


        res = l_varValue
        Return (res)
    End Function
    ''' <summary>
    ''' Bento gondola sizes 1 to 8 map to 0, 1, 2, 3, 4, 4, 5 and 5; sizes above 8, 0 and negatives
    ''' give 0. The points are kept as they are from Version1 7 and doubled below it, so size 5
    ''' gives 4 or 8.
    ''' </summary>
    Private Function BentoSize_Pts() As Double
        Dim l_varValue As Double = 0

        Dim vVal As Double = GONDOLA_SIZE_BENTO
        If vVal > 0 Then
            If vVal = 1 Then l_varValue = 0
            If vVal = 2 Then l_varValue = 1
            If vVal = 3 Then l_varValue = 2
            If vVal = 4 Then l_varValue = 3
            If vVal = 5 Then l_varValue = 4
            If vVal = 6 Then l_varValue = 4
            If vVal = 7 Then l_varValue = 5
            If vVal = 8 Then l_varValue = 5
        Else
            l_varValue = 0
        End If

        If Version1 >= 7 Then l_varValue *= 1 Else l_varValue *= 2

        Return l_varValue

    End Function

    ''' <summary>
    ''' Only a licensed outlet scores here. Sizes 2 and 3 give 3, size 4 gives 4, size 5 gives 5 and
    ''' anything above 5 gives 7; the result is then multiplied by 1.5 from Version1 7 and by 0.75
    ''' below it. Size 4 thus gives 6 or 3.
    ''' </summary>
    Private Function LiquorSize_Pts() As Double

        Dim res As Object
        Dim l_varValue As Double = 0

        Dim vVal As Double = GONDOLA_SIZE_ROOM_TEMP_LIQUORS

        If LICENSE_LIQUOR > 0 Then

            If vVal = 1 Then l_varValue = 0
            If vVal = 2 Then l_varValue = 3
            If vVal = 3 Then l_varValue = 3
            If vVal = 4 Then l_varValue = 4
            If vVal = 5 Then l_varValue = 5
            If vVal > 5 Then l_varValue = 7
        Else
            l_varValue = 0
        End If

        If Version1 >= 7 Then l_varValue *= 1.5 Else l_varValue *= 0.75

        res = l_varValue
        Return (res)

    End Function
    ''' <summary>
    ''' Later tests override earlier ones: a licence gives 10, but business type 3 gives 13 and type
    ''' 4 gives 12 whether or not the licence is present.
    ''' </summary>
    Private Function TobaccoSold_Pts() As Double
        Dim l_varValue As Double = 0
        If LICENSE_TOBACCO > 0 Then l_varValue = 10
        If TYPE_BUSINESS_LK = 3 Then l_varValue = 13
        If TYPE_BUSINESS_LK = 4 Then l_varValue = 12


        Return l_varValue
    End Function
    ''' <summary>
    ''' Fresh-fish gondola sizes 2 to 9 rise from 0.5 to 15, while sizes 0 and 1 and any size
    ''' outside 0..9 give 0. The business-type multipliers below are all 1, so the type does not
    ''' change the result.
    ''' </summary>
    Private Function FishSize_Pts() As Double
        Dim l_varValue As Double = 0

        If GONDOLA_SIZE_FRESH_FISH = 0 Then l_varValue = 0
        If GONDOLA_SIZE_FRESH_FISH = 1 Then l_varValue = 0
        If GONDOLA_SIZE_FRESH_FISH = 2 Then l_varValue = 0.5
        If GONDOLA_SIZE_FRESH_FISH = 3 Then l_varValue = 1
        If GONDOLA_SIZE_FRESH_FISH = 4 Then l_varValue = 1.5
        If GONDOLA_SIZE_FRESH_FISH = 5 Then l_varValue = 2.5
        If GONDOLA_SIZE_FRESH_FISH = 6 Then l_varValue = 5
        If GONDOLA_SIZE_FRESH_FISH = 7 Then l_varValue = 7.5
        If GONDOLA_SIZE_FRESH_FISH = 8 Then l_varValue = 11
        If GONDOLA_SIZE_FRESH_FISH = 9 Then l_varValue = 15

        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Uses the same size scale as FishSize_Pts for fresh meat, topping out at 15 for size 9. The
    ''' business-type multipliers are all 1.
    ''' </summary>
    Private Function MeatSize_Pts() As Double
        Dim l_varValue As Double = 0

        If GONDOLA_SIZE_FRESH_MEAT = 0 Then l_varValue = 0
        If GONDOLA_SIZE_FRESH_MEAT = 1 Then l_varValue = 0
        If GONDOLA_SIZE_FRESH_MEAT = 2 Then l_varValue = 0.5
        If GONDOLA_SIZE_FRESH_MEAT = 3 Then l_varValue = 1
        If GONDOLA_SIZE_FRESH_MEAT = 4 Then l_varValue = 1.5
        If GONDOLA_SIZE_FRESH_MEAT = 5 Then l_varValue = 2.5
        If GONDOLA_SIZE_FRESH_MEAT = 6 Then l_varValue = 5
        If GONDOLA_SIZE_FRESH_MEAT = 7 Then l_varValue = 7.5
        If GONDOLA_SIZE_FRESH_MEAT = 8 Then l_varValue = 11
        If GONDOLA_SIZE_FRESH_MEAT = 9 Then l_varValue = 15

        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Dairy sizes 2 to 10 rise from 0.5 to 15, with size 9 at 13; other sizes give 0. The
    ''' business-type multipliers are all 1.
    ''' </summary>
    Private Function DairySize_Pts() As Double
        Dim l_varValue As Double = 0

        If GONDOLA_SIZE_DAIRY = 0 Then l_varValue = 0
        If GONDOLA_SIZE_DAIRY = 1 Then l_varValue = 0
        If GONDOLA_SIZE_DAIRY = 2 Then l_varValue = 0.5
        If GONDOLA_SIZE_DAIRY = 3 Then l_varValue = 1
        If GONDOLA_SIZE_DAIRY = 4 Then l_varValue = 1.5
        If GONDOLA_SIZE_DAIRY = 5 Then l_varValue = 2.5
        If GONDOLA_SIZE_DAIRY = 6 Then l_varValue = 5
        If GONDOLA_SIZE_DAIRY = 7 Then l_varValue = 7.5
        If GONDOLA_SIZE_DAIRY = 8 Then l_varValue = 11
        If GONDOLA_SIZE_DAIRY = 9 Then l_varValue = 13
        If GONDOLA_SIZE_DAIRY = 10 Then l_varValue = 15

        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Deli sizes 2 to 10 rise from 1 to 30, the steepest of the size tables; other sizes give 0.
    ''' The business-type multipliers are all 1.
    ''' </summary>
    Private Function DeliSize_Pts() As Double
        Dim l_varValue As Double = 0

        If GONDOLA_SIZE_DELI = 0 Then l_varValue = 0
        If GONDOLA_SIZE_DELI = 1 Then l_varValue = 0
        If GONDOLA_SIZE_DELI = 2 Then l_varValue = 1
        If GONDOLA_SIZE_DELI = 3 Then l_varValue = 2
        If GONDOLA_SIZE_DELI = 4 Then l_varValue = 3
        If GONDOLA_SIZE_DELI = 5 Then l_varValue = 5
        If GONDOLA_SIZE_DELI = 6 Then l_varValue = 10
        If GONDOLA_SIZE_DELI = 7 Then l_varValue = 15
        If GONDOLA_SIZE_DELI = 8 Then l_varValue = 22
        If GONDOLA_SIZE_DELI = 9 Then l_varValue = 26
        If GONDOLA_SIZE_DELI = 10 Then l_varValue = 30

        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Sizes 2 to 8 map to 0.5, 1, 2, 4, 6, 7 and 8, and every other size gives 0. The
    ''' business-type multipliers are all 1.
    ''' </summary>
    Private Function CookedNoodlesSize_Pts() As Double
        Dim l_varValue As Double = 0

        If GONDOLA_SIZE_DAIRY = 0 Then l_varValue = 0
        If GONDOLA_SIZE_DAIRY = 1 Then l_varValue = 0
        If GONDOLA_SIZE_DAIRY = 2 Then l_varValue = 0.5
        If GONDOLA_SIZE_DAIRY = 3 Then l_varValue = 1
        If GONDOLA_SIZE_DAIRY = 4 Then l_varValue = 2
        If GONDOLA_SIZE_DAIRY = 5 Then l_varValue = 4
        If GONDOLA_SIZE_DAIRY = 6 Then l_varValue = 6
        If GONDOLA_SIZE_DAIRY = 7 Then l_varValue = 7
        If GONDOLA_SIZE_DAIRY = 8 Then l_varValue = 8

        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 1
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 1


        Return l_varValue
    End Function

    ''' <summary>
    ''' From Version1 6, only an outlet whose upper-cased brand name matches and whose HOTCHEF_TYPE
    ''' is above 0 scores. It gets a base of 1, plus 1, 2 or 7 for types 1, 2 and 3, plus 10 for a
    ''' bakery; below Version1 9 it also gets 1 for eat-in and 2 for fresh coffee. The total is
    ''' multiplied by 5 from Version1 7. Example: type 3 with bakery, eat-in and coffee on Version1
    ''' 7 gives (1 + 7 + 10 + 1 + 2) x 5 = 105, and on Version1 9 it gives 90.
    ''' </summary>
    Public Function HotChef_Pts()
        Dim res As Object
        Dim l_varValue As Double = 0
        Dim vAns As Double

        'hot chef is a brand
        'only limited to seicomart brand
        ' and may be removed before the next Plan in the below condition
        If Version1 >= 6 Then

            If P1_BR_NAME.ToString.ToUpper = "SEICOMART" Then

                If (HOTCHEF_TYPE > 0) Then

                    l_varValue = 1
                    Select Case HOTCHEF_TYPE
                        Case 1
                            l_varValue += 1
                        Case 2
                            l_varValue += 2
                        Case 3
                            l_varValue += 7
                    End Select

                    If HOTCHEF_BAKERY > 0 Then l_varValue += 10

                    If Version1 < 9 Then If HOTCHEF_EAT_IN > 0 Then l_varValue += 1

                    If Version1 < 9 Then If HOTCHEF_FRESH_COFFEE > 0 Then l_varValue += 2

                    If Version1 >= 7 Then l_varValue *= 5

                End If
            End If
        Else
            ' Below Version1 6 the score is a flat 4 when the brand name matches exactly, case
            ' included, and FF_HOTCHEF is 1.
            vAns = CDbl(FF_HOTCHEF)
            l_varValue = If(P1_BR_NAME = "SEICOMART" And vAns = 1, 4, 0)
        End If


        res = l_varValue

        Return res
    End Function

    ''' <summary>
    ''' For a matching brand from Version1 6 with a hot-food type, scores counter width against the
    ''' market average as (width / average) x 3 + 2, rounded to two decimals and capped at 15. A
    ''' width of 0 still yields the base 2. From Version1 7 any outlet with HOTCHEF_TYPE above 0
    ''' gets 10 more, whatever its brand. Example: width 120 against an average of 90 gives 4 + 2 =
    ''' 6, then 16; width 600 gives 22, which is capped to 15, then 25.
    ''' </summary>
    Public Function HotChef_Width_Pts()
        Dim res As Object
        Dim l_varValue As Single = 0

        If (Version1 >= 6) And (P1_BR_NAME.ToString.ToUpper = "SEICOMART") Then

            If (HOTCHEF_TYPE > 0) Then

                If HOTCHEF_WIDTH > 0 Then
                    l_varValue = (HOTCHEF_WIDTH / MKT_AVG_HOTCHEF_WIDTH) * 3
                Else
                    l_varValue = 0
                End If
                l_varValue = DORVANEXRound(l_varValue + 2, 2)
                If l_varValue > 15 Then l_varValue = 15
            End If
        End If

        If Version1 >= 7 Then
            If (HOTCHEF_TYPE > 0) Then l_varValue += 10
        End If

        res = l_varValue

        Return res
    End Function
    ''' <summary>
    ''' Returns the unweighted sum of the same five price ratios that Price_Pts weights.
    ''' </summary>
    Private Function IntSum_Pts() As Double
        Dim l_varValue
        l_varValue =
            Egg_Pts() _
                + Milk_Pts() _
                + Bread_Pts() _
                + HappoShu_Pts() _
                + Rice_Pts()

        Return l_varValue
    End Function


    ''' <summary>
    ''' Public entry that lets outside code load an outlet row and a market row into the shared
    ''' fields directly. Call it before any public point function such as HotChef_Pts.
    ''' </summary>
    Public Sub InIAS(ByVal aa As DataRow, ByVal m As DataRow)
        drVarScr = aa
        drMKT = m
        Call InitGlobalVarsJP()
    End Sub
    ''' <summary>
    ''' Weights vehicle traffic by 14, proximity by 2.8 x 1.7 = 4.76 and pedestrian traffic by 5.
    ''' Example: vehicle traffic 13.73, proximity 0 and pedestrian 15 give 192.2 + 75 = 267.2, which
    ''' P1VS7 turns into Int(277.7) = 277.
    ''' </summary>
    Private Function TrafficScore() As Double

        Dim res, varS, varP As Double


        ' Didn't exihibit a cleaner structure than the one shown below
        varS = VehicleTraffic() * 14 _
               + Proximity() * 2.8 * 1.7 _
               + PedestrianTraffic() * 5
        varP = 0


        res = varS + varP
        Return (res)
    End Function

    ''' <summary>
    ''' Older traffic formula. Traffic classes 1 to 10 map to vehicle counts from 1250 to 50000, and
    ''' a corner site with no side traffic is given 2000 side vehicles. From Version1 3, the
    ''' lane-adjusted primary count per thousand is weighted by 1.6, added to the secondary count
    ''' and raised to 0.7. Below Version1 3, because ^ binds tighter than *, the result is 1.6 x
    ''' (primary per thousand x lane factor)^0.7.
    ''' </summary>
    Private Function VehicleTrafficOLD() As Double
        Dim vehCnt1 As Double
        Dim vehCnt2 As Double
        Dim res As Double
        Dim varS As Double
        Dim varP As Double

        varS = 0
        varP = 0
        vehCnt1 = 0
        vehCnt2 = 0
        If PRI_TRAF_LK = 0 Then vehCnt1 = 0
        If PRI_TRAF_LK = 1 Then vehCnt1 = 1250
        If PRI_TRAF_LK = 2 Then vehCnt1 = 3750
        If PRI_TRAF_LK = 3 Then vehCnt1 = 6000
        If PRI_TRAF_LK = 4 Then vehCnt1 = 8500
        If PRI_TRAF_LK = 5 Then vehCnt1 = 12500
        If PRI_TRAF_LK = 6 Then vehCnt1 = 17500
        If PRI_TRAF_LK = 7 Then vehCnt1 = 22500
        If PRI_TRAF_LK = 8 Then vehCnt1 = 30000
        If PRI_TRAF_LK = 9 Then vehCnt1 = 40000
        If PRI_TRAF_LK = 10 Then vehCnt1 = 50000

        If SEC_TRAF_LK = 0 Then vehCnt2 = 0
        If SEC_TRAF_LK = 1 Then vehCnt2 = 1250
        If SEC_TRAF_LK = 2 Then vehCnt2 = 3750
        If SEC_TRAF_LK = 3 Then vehCnt2 = 6000
        If SEC_TRAF_LK = 4 Then vehCnt2 = 8500
        If SEC_TRAF_LK = 5 Then vehCnt2 = 12500
        If SEC_TRAF_LK = 6 Then vehCnt2 = 17500
        If SEC_TRAF_LK = 7 Then vehCnt2 = 22500
        If SEC_TRAF_LK = 8 Then vehCnt2 = 30000
        If SEC_TRAF_LK = 9 Then vehCnt2 = 40000
        If SEC_TRAF_LK = 10 Then vehCnt2 = 50000

        If LOCATION_CORNER = 1 And vehCnt2 = 0 Then vehCnt2 = 2000

        'This calc is new as of  2015 survey (Sapporo's)
        If Version1 >= 3 Then
            res = ((1.6 * (vehCnt1 / 1000) * Lanes_Primary_Mult() + (vehCnt2 / 1000) * Lanes_Secondary_Mult()) ^ 0.7)
        Else
            res = (1.6 * ((vehCnt1 / 1000) * Lanes_Primary_Mult()) ^ 0.7)
        End If

        Return (res)
    End Function
    ''' <summary>
    ''' Current traffic formula used by TrafficScore. Class codes outside 0..10 leave the vehicle
    ''' count at 0.
    ''' </summary>
    Private Function VehicleTraffic() As Double
        Dim vehCnt1 As Double
        Dim vehCnt2 As Double
        Dim res As Double

        vehCnt1 = 0
        vehCnt2 = 0
        If PRI_TRAF_LK = 0 Then vehCnt1 = 0
        If PRI_TRAF_LK = 1 Then vehCnt1 = 1250
        If PRI_TRAF_LK = 2 Then vehCnt1 = 3750
        If PRI_TRAF_LK = 3 Then vehCnt1 = 6000
        If PRI_TRAF_LK = 4 Then vehCnt1 = 8500
        If PRI_TRAF_LK = 5 Then vehCnt1 = 12500
        If PRI_TRAF_LK = 6 Then vehCnt1 = 17500
        If PRI_TRAF_LK = 7 Then vehCnt1 = 22500
        If PRI_TRAF_LK = 8 Then vehCnt1 = 30000
        If PRI_TRAF_LK = 9 Then vehCnt1 = 40000
        If PRI_TRAF_LK = 10 Then vehCnt1 = 50000

        If SEC_TRAF_LK = 0 Then vehCnt2 = 0
        If SEC_TRAF_LK = 1 Then vehCnt2 = 1250
        If SEC_TRAF_LK = 2 Then vehCnt2 = 3750
        If SEC_TRAF_LK = 3 Then vehCnt2 = 6000
        If SEC_TRAF_LK = 4 Then vehCnt2 = 8500
        If SEC_TRAF_LK = 5 Then vehCnt2 = 12500
        If SEC_TRAF_LK = 6 Then vehCnt2 = 17500
        If SEC_TRAF_LK = 7 Then vehCnt2 = 22500
        If SEC_TRAF_LK = 8 Then vehCnt2 = 30000
        If SEC_TRAF_LK = 9 Then vehCnt2 = 40000
        If SEC_TRAF_LK = 10 Then vehCnt2 = 50000

        ' A corner site with no side-street class is treated as having 2000 side vehicles.
        If LOCATION_CORNER = 1 And vehCnt2 = 0 Then vehCnt2 = 2000

        'This calc is new as of  2015 survey (Sapporo's)
        If (vehCnt1 + vehCnt1 > 0) Then
            If Version1 >= 3 Then
                ' Computes 1.6 x (1.6 x primary per thousand x lane factor)^0.7 + (secondary per
                ' thousand x lane factor)^0.7. Example: class 5 (12500) on 2 lanes, at a corner
                ' with 2000 assumed side vehicles and 0 side lanes, gives 1.6 x 18^0.7 (about
                ' 12.10) plus 2^0.7 (about 1.62), roughly 13.73.
                res =
                    1.6 * (1.6 * (vehCnt1 / 1000) * Lanes_Primary_Mult()) ^ 0.7 +
                    (((vehCnt2 / 1000) * Lanes_Secondary_Mult())) ^ 0.7
            Else
                ' Below Version1 3 only the primary term counts, without the inner 1.6 weight.
                res = (1.6 * ((vehCnt1 / 1000) * Lanes_Primary_Mult()) ^ 0.7)
            End If

        Else
            res = 0
        End If

        Return (res)
    End Function
    ''' <summary>
    ''' Scores dedicated parking against the market average: from Version1 7 as (count /
    ''' average)^0.55 x 60, earlier as (count / average)^0.5 x 30 - 5; no spaces gives 0. Example:
    ''' 10 spaces against an average of 5 on Version1 7 give 2^0.55 x 60, about 87.8, before the
    ''' access factor and the cap.
    ''' </summary>
    Private Function Ded_Parking_Pts() As Double

        Dim res As Double

        If DEDICATED_PARKING_CNT > 0 Then

            If Version1 >= 7 Then
                res = ((DEDICATED_PARKING_CNT / MKT_AVG_DEDICATED_PARKING_CNT) ^ 0.55) * 60
            Else
                res = ((DEDICATED_PARKING_CNT / MKT_AVG_DEDICATED_PARKING_CNT) ^ 0.5) * 30 - 5
            End If
        Else
            res = 0
        End If

        Dim mult As Double

        ' Picks the access factor from the front and side access codes. Codes 2 and 2 keep the
        ' full points, 2 and 1 keep 90%, and 1 and 2 keep 70%; every other combination zeroes the
        ' parking score, negative scores included.
        If PARKING_ACCESS_FRONT_CODE = 2 And PARKING_ACCESS_SIDE_CODE = 2 Then
            mult = 1

        ElseIf PARKING_ACCESS_FRONT_CODE = 2 And PARKING_ACCESS_SIDE_CODE = 1 Then
            mult = 0.9

        ElseIf PARKING_ACCESS_FRONT_CODE = 1 And PARKING_ACCESS_SIDE_CODE = 2 Then
            mult = 0.7
        Else
            mult = 0

        End If

        res = res * mult

        ' Caps the score by business type: type 1 at 60 from Version1 7 or 30 before, types 3 and
        ' 10 at 150, and other types above 1 at 50. The 87.8 above becomes 60 for a type-1 outlet.
        ' Types 0 and below have no cap.
        If TYPE_BUSINESS_LK = 1 Then
            If Version1 >= 7 Then
                If res > 60 Then res = 60
            Else
                If res > 30 Then res = 30
            End If
        End If

        If TYPE_BUSINESS_LK > 1 And TYPE_BUSINESS_LK <> 3 And TYPE_BUSINESS_LK <> 10 Then If res > 50 Then res = 50

        If TYPE_BUSINESS_LK = 3 Or TYPE_BUSINESS_LK = 10 Then If res > 150 Then res = 150

        Return (res)


    End Function

    ''' <summary>
    ''' Computes (size / market average) x 19 x 1.25 and caps it at 100. An outlet at the market
    ''' average scores 23.75; one at five times the average would reach 118.75 and is cut to 100. A
    ''' size of 0 or less gives 0.
    ''' </summary>
    Private Function SalesAreaSize_Pts() As Double 'Store_Size
        Dim l_varValue As Double
        If SALES_AREA_SIZE > 0 Then
            l_varValue = (SALES_AREA_SIZE / MKT_AVG_SALES_AREA_SIZE) * 19
        Else
            l_varValue = 0
        End If
        l_varValue *= 1.25
        If l_varValue > 100 Then l_varValue = 100

        Return l_varValue
    End Function
    'Right now this two variables will be identical from mkt to mkt but this could change
    Private Function Egg_Pts() As Double
        Dim res As Double = 0

        Dim tmp As Double
        tmp = PRICE_EGG
        ' Uses the same ratio as Rice_Pts: a price of 0 counts as the market average, and a market
        ' average of 0 or less leaves 0. Example: average 200 and price 180 give 0.1.
        If MKT_AVG_PRICE_EGG > 0 Then
            ' EGG PRICE
            If tmp = 0 Then
                tmp = MKT_AVG_PRICE_EGG
            End If
            res = (MKT_AVG_PRICE_EGG - tmp) / MKT_AVG_PRICE_EGG
        End If
        Return res
    End Function

    Private Function Bread_Pts() As Double

        Dim res As Double = 0

        Dim tmp As Double = PRICE_BREAD

        ' Same ratio for bread; the result is weighted by 19.1 in Price_Pts.
        If MKT_AVG_PRICE_BREAD > 0 Then

            ' BREAD PRICE
            If tmp = 0 Then
                tmp = MKT_AVG_PRICE_BREAD
            End If
            res = (MKT_AVG_PRICE_BREAD - tmp) / MKT_AVG_PRICE_BREAD

        End If

        Return res
    End Function
    Private Function Milk_Pts() As Double
        Dim res As Double = 0

        Dim tmp As Double
        tmp = PRICE_MILK
        ' Same ratio for milk, which has the largest weight in Price_Pts (29.6).
        If MKT_AVG_PRICE_MILK > 0 Then

            ' MILK PRICE
            If tmp = 0 Then
                tmp = MKT_AVG_PRICE_MILK
            End If
            res = (MKT_AVG_PRICE_MILK - tmp) / MKT_AVG_PRICE_MILK

        End If

        Return res
    End Function

    ''' <summary>
    ''' Piecewise hours score. Up to 12 hours earns 3 per hour; 13 to 18 hours earns 36 plus 4.5 per
    ''' hour above 12; more than 18 hours earns 63 plus 10 per hour above 18, so 24 hours gives 123.
    ''' Values between 12 and 13 match no branch and stay 0. CInt rounds halves to even, so 13 hours
    ''' gives 40.5, which becomes 40.
    ''' </summary>
    Private Function MonFri_Pts() As Double '2015 Version
        Dim res As Double
        Dim l_varValue As Integer = 0
        Dim vVal As Double

        vVal = MON_FRI_HOURS

        If vVal > 0 Then
            If vVal <= 12 Then l_varValue = CInt(vVal * 3)
            If vVal >= 13 And vVal <= 18 Then l_varValue = CInt(4.5 * ((vVal - 12)) + 36)
            If vVal > 18 Then l_varValue = CInt(10.0# * ((vVal - 18)) + 63)
        Else
            l_varValue = 0
        End If

        'Adjustment made based on closes during the week
        If DAY_CLOSED_PER_WEEK > 0 And DAY_CLOSED_PER_WEEK <= 5 Then
            l_varValue = CInt(l_varValue * 4 / 5)
        End If
        res = l_varValue
        Return (res)
    End Function
    ''' <summary>
    ''' Uses the same hour scale as MonFri_Pts; a DAY_CLOSED_PER_WEEK value of 6 zeroes Saturday.
    ''' </summary>
    Private Function Sat_Pts() As Double
        Dim res As Double
        Dim l_varValue As Integer = 0

        Dim vVal As Double
        vVal = SAT_HOURS

        If vVal > 0 Then
            If vVal <= 12 Then l_varValue = CInt(vVal * 3)
            If vVal >= 13 And vVal <= 18 Then l_varValue = CInt(4.5 * ((vVal - 12)) + 36)
            If vVal > 18 Then l_varValue = CInt(10.0# * ((vVal - 18)) + 63)
        Else
            l_varValue = 0
        End If

        'Adjustment made based on closes during the week
        If DAY_CLOSED_PER_WEEK = 6 Then l_varValue = 0
        res = l_varValue
        Return (res)
    End Function

    ''' <summary>
    ''' Uses the same hour scale again; a DAY_CLOSED_PER_WEEK value of 7 zeroes Sunday.
    ''' </summary>
    Private Function Sun_Pts() As Double 'new in 2002
        Dim res As Double
        Dim l_varValue As Integer = 0
        Dim vVal As Double
        vVal = SUN_HOURS

        If vVal > 0 Then
            If vVal <= 12 Then l_varValue = CInt(vVal * 3)
            If vVal >= 13 And vVal <= 18 Then l_varValue = CInt(4.5 * ((vVal - 12)) + 36)
            If vVal > 18 Then l_varValue = CInt(10.0# * ((vVal - 18)) + 63)
        Else
            l_varValue = 0
        End If

        'Adjustment made based on closes during the week
        If DAY_CLOSED_PER_WEEK = 7 Then l_varValue = 0
        res = l_varValue
        Return (res)
    End Function
    ''' <summary>
    ''' From Version1 7, curb-parking ratings 0 to 3 score -2, 4, 6 and 8 for any business type.
    ''' Earlier versions score ratings 1 to 3 as 3, 2 and 1 for type 1, and as 8, 6 and 4 for types
    ''' above 1. In that earlier branch, rating 0 and types 0 or below give 0 because of the outer
    ''' &gt; 0 tests.
    ''' </summary>
    Private Function OnStreet_Parking_Pts() As Double 'new in 2002

        Dim l_varValue As Double = 0

        If Version1 >= 7 Then
            If CURB_PARKING_RATE = 0 Then l_varValue = -2
            If CURB_PARKING_RATE = 1 Then l_varValue = 4
            If CURB_PARKING_RATE = 2 Then l_varValue = 6
            If CURB_PARKING_RATE = 3 Then l_varValue = 8
        Else

            '1Conv, 2Conv
            If TYPE_BUSINESS_LK = 1 Then
                If CURB_PARKING_RATE > 0 Then
                    If CURB_PARKING_RATE = 0 Then l_varValue = -2
                    If CURB_PARKING_RATE = 1 Then l_varValue = 3
                    If CURB_PARKING_RATE = 2 Then l_varValue = 2
                    If CURB_PARKING_RATE = 3 Then l_varValue = 1

                End If

            ElseIf TYPE_BUSINESS_LK > 1 Then
                If CURB_PARKING_RATE > 0 Then
                    If CURB_PARKING_RATE = 0 Then l_varValue = -2
                    If CURB_PARKING_RATE = 1 Then l_varValue = 8
                    If CURB_PARKING_RATE = 2 Then l_varValue = 6
                    If CURB_PARKING_RATE = 3 Then l_varValue = 4
                End If
            End If
        End If

        Return l_varValue

    End Function
    ''' <summary>
    ''' Every express-register count scores 0.
    ''' </summary>
    Private Function ExpressReg_Pts() As Double
        Dim l_varValue As Integer = 0
        If EXPRESS_REGISTER_CNT = 0 Then l_varValue = 0
        If EXPRESS_REGISTER_CNT = 1 Then l_varValue = 0
        If EXPRESS_REGISTER_CNT = 2 Then l_varValue = 0

        Return l_varValue
    End Function

    ''' <summary>
    ''' No register gives 0, one gives 1 and two or more give 2. The Object value is converted to
    ''' Integer first, so a fractional count is rounded by that conversion.
    ''' </summary>
    Private Function RegularReg_Pts() As Double
        Dim l_varValue As Integer = 0
        Dim vAns As Integer = 0

        vAns = REGULAR_REGISTER_CNT

        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1
        If vAns >= 2 Then l_varValue = 2

        Return l_varValue
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 give -1, 2 and 4; 0 and other values give 0.
    ''' </summary>
    Private Function Clerk_Service_Pts() As Double

        Dim l_varValue As Integer = 0
        If CLERK_SERVICE_RATE = 1 Then l_varValue = -1
        If CLERK_SERVICE_RATE = 2 Then l_varValue = 2
        If CLERK_SERVICE_RATE = 3 Then l_varValue = 4

        Return l_varValue

    End Function
    ''' <summary>
    ''' Scores -0.5 without a multimedia station and 1.5 with one; other values give 0.
    ''' </summary>
    Private Function Multimedia_Pts() As Double
        Dim l_varValue As Double
        Dim vAns As Double

        l_varValue = 0
        vAns = CDbl(MULTIMEDIA_STATION_OFFR)
        If vAns = 0 Then l_varValue = -0.5
        If vAns = 1 Then l_varValue = 1.5

        Return l_varValue
    End Function
    ''' <summary>
    ''' Scores -0.5 when utility payment is not offered and 3 when it is, so SpecialServices ranges
    ''' from -1.5 to 5.5.
    ''' </summary>
    Private Function UtilityPmt_Pts() As Double
        Dim l_varValue As Double
        Dim vAns As Double

        l_varValue = 0
        vAns = CDbl(UTILITY_PMT_OFFR)
        If vAns = 0 Then l_varValue = -0.5
        If vAns = 1 Then l_varValue = 3

        Return l_varValue
    End Function
    ''' <summary>
    ''' Offering hamburgers gives 11 points, far above the 1 point of each other fast-food item.
    ''' </summary>
    Private Function Hamburger_Pts() As Double
        Dim res As Double
        Dim l_varValue As Double
        Dim vAns As Double

        l_varValue = 0
        vAns = CDbl(FF_HAMBURGER)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 11

        res = l_varValue
        Return (res)
    End Function
    ''' <summary>
    ''' From Version1 5 the offered flag comes from the fresh-meat gondola size, where any size
    ''' above 0 counts as offered; earlier versions use the MEAT_OFFR answer.
    ''' </summary>
    Private Function MeatOff_Pts() As Double

        If Version1 >= 5 Then
            If GONDOLA_SIZE_FRESH_MEAT > 0 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return NZ(MEAT_OFFR, 0)
        End If
    End Function

    ''' <summary>
    ''' Same rule for produce: from Version1 5 a produce gondola size above 0 counts as offered, and
    ''' earlier versions use PRODUCE_OFFR.
    ''' </summary>
    Private Function ProduceOff_Pts() As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_PRODUCE > 0 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return NZ(PRODUCE_OFFR, 0)
        End If
    End Function
    Private Function DeliOff_Pts() As Double
        Return 0
    End Function

    ''' <summary>
    ''' Same rule for dairy, based on GONDOLA_SIZE_DAIRY from Version1 5 and on DAIRY_OFFR before.
    ''' </summary>
    Private Function DairyOff_Pts() As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_DAIRY > 0 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return NZ(DAIRY_OFFR, 0)
        End If
    End Function

    ''' <summary>
    ''' Gives 3.5 when BREAD_OFFR is above 0; from Version1 7 that flag comes from a bread gondola
    ''' size of 2 or more in InitGlobalVarsJP.
    ''' </summary>
    Private Function BreadOff_Pts() As Double
        '2012 change
        Dim l_varValue = BREAD_OFFR
        Dim varS As Object = 0
        If l_varValue > 0 Then
            varS = 3.5
        Else
            varS = 0
        End If
        Return varS
    End Function

    ''' <summary>
    ''' From Version1 9, counts how many of four offerings are answered exactly 1 (fresh bread,
    ''' noodles, brewed coffee, eat-in), giving 0 to 4; earlier versions give 0. HotChef_Pts drops
    ''' its own eat-in and coffee points from the same version.
    ''' </summary>
    Private Function fast_food_Pts() As Double
        Dim varS As Integer = 0
        If Version1 >= 9 Then
            If fresh_baked_bread_OFFR = 1 Then varS = varS + 1
            If FF_NOODLES = 1 Then varS = varS + 1
            If FRESH_BREWED_COFFEE_OFFR = 1 Then varS = varS + 1
            If HOTCHEF_EAT_IN = 1 Then varS = varS + 1
        End If
        Return varS
    End Function

    ''' <summary>
    ''' An answer of 1 gives 0; only answers above 1 give 0.5.
    ''' </summary>
    Private Function FrozenOff_Pts() As Double
        Dim vAns As Double = FROZEN_OFFR
        Dim l_varValue As Double = 0
        If vAns = 1 Then l_varValue = 0
        If vAns > 1 Then l_varValue = 0.5

        Return l_varValue
    End Function
    ''' <summary>
    ''' Gives 0.5 when spices are offered (answer 1).
    ''' </summary>
    Private Function SpicesOff_Pts() As Double
        Dim vAns As Double
        Dim l_varValue As Double = 0
        vAns = CDbl(SPICES_OFFR)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 0.5

        Return l_varValue
    End Function

    ''' <summary>
    ''' Gives 0.5 when seaweed is offered (answer 1).
    ''' </summary>
    Private Function DrySeaOff_Pts() As Double
        Dim vAns As Double
        Dim l_varValue As Double = 0
        vAns = CDbl(SEAWEEDS_OFFR)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 0.5

        Return l_varValue
    End Function

    Private Function SweetsOff_Pts() As Double
        Dim l_varValue As Double
        Dim vAns As Double

        l_varValue = 0
        vAns = CDbl(SWEETS_OFFR)
        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1

        Return l_varValue
    End Function
    ''' <summary>
    ''' Offering beverages jumps from 2 points to 35 at Version1 7; answers other than 1 give 0.
    ''' CInt rounds the answer first, so 1.4 counts as 1.
    ''' </summary>
    Private Function BeverageOff_Pts() As Double
        Dim res As Object
        Dim l_varValue As Integer = 0
        Dim vAns As Integer = 0

        vAns = CInt(BEVERAGES_OFFR)

        If Version1 >= 7 Then
            If vAns = 1 Then l_varValue = 35
        Else
            If vAns = 1 Then l_varValue = 2
        End If

        res = l_varValue
        Return res
    End Function

    ''' <summary>
    ''' Sums the offered-perishable points; fast_food_Pts is included in this group.
    ''' </summary>
    Private Function Perishables_Offered() As Double
        Dim res As Double = MeatOff_Pts() _
                            + ProduceOff_Pts() _
                            + DeliOff_Pts() _
                            + DairyOff_Pts() _
                            + BreadOff_Pts() _
                            + FrozenOff_Pts() + fast_food_Pts()

        Return (res)
    End Function

    Private Function NonPerishables_Offered() As Double
        Dim res As Double = _
            SpicesOff_Pts() _
            + DrySeaOff_Pts()
        Return (res)
    End Function

    Private Function Novelties_Offered() As Double

        Dim res As Double = _
            SweetsOff_Pts() _
            + BeverageOff_Pts()

        Return (res)
    End Function

    Private Function SpecialServices() As Double

        Return Multimedia_Pts() _
               + UtilityPmt_Pts() _
               + ATM_Pts()

    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 give 35, 13 and 2, so rating 1 scores highest; 0 and other values give 0.
    ''' The major-parking, schools and other proximity functions use the same scale.
    ''' </summary>
    Private Function ProxToSub_Pts() As Double
        Dim res As Object
        Dim l_varValue = 0
        If PROX_SUBWAY_RAIL_RATE = 0 Then l_varValue = 0
        If PROX_SUBWAY_RAIL_RATE = 1 Then l_varValue = 35
        If PROX_SUBWAY_RAIL_RATE = 2 Then l_varValue = 13
        If PROX_SUBWAY_RAIL_RATE = 3 Then l_varValue = 2


        res = l_varValue
        Return res
    End Function
    Private Function ProxToMajorPark_Pts() As Double

        Dim l_varValue As Double = 0

        If PROXIMITY_MAJOR_PARKING_RATE = 0 Then l_varValue = 0
        If PROXIMITY_MAJOR_PARKING_RATE = 1 Then l_varValue = 35
        If PROXIMITY_MAJOR_PARKING_RATE = 2 Then l_varValue = 13
        If PROXIMITY_MAJOR_PARKING_RATE = 3 Then l_varValue = 2

        Return l_varValue
    End Function
    Private Function ProxToSchools_Pts() As Double

        Dim l_varValue As Double = 0

        If PROXIMITY_SCHOOLS_RATE = 0 Then l_varValue = 0
        If PROXIMITY_SCHOOLS_RATE = 1 Then l_varValue = 35
        If PROXIMITY_SCHOOLS_RATE = 2 Then l_varValue = 13
        If PROXIMITY_SCHOOLS_RATE = 3 Then l_varValue = 2

        Return l_varValue
    End Function

    Private Function ProxToOther_Pts() As Double

        Dim l_varValue As Double = 0
        If PROXIMITY_OTHER_RATE = 0 Then l_varValue = 0
        If PROXIMITY_OTHER_RATE = 1 Then l_varValue = 35
        If PROXIMITY_OTHER_RATE = 2 Then l_varValue = 13
        If PROXIMITY_OTHER_RATE = 3 Then l_varValue = 2

        Return l_varValue
    End Function
    ''' <summary>
    ''' Weights subway/rail 0.71, major parking 0.1 and other 0.19, which sum to 1, so the result
    ''' lies between 0 and 35. Example: rail rating 1 and other rating 2 give 24.85 + 2.47 = 27.32.
    ''' </summary>
    Private Function Proximity() As Double

        Dim res, varS, varP As Double

        varS = ProxToSub_Pts() * 0.71 + ProxToMajorPark_Pts() * 0.1 + ProxToOther_Pts() * 0.19
        varP = 0

        res = varS
        Return (res)
    End Function
    ''' <summary>
    ''' From Version1 6, pedestrian codes score 15, except 0 (0), 2 (30) and 7 (22). Codes outside
    ''' 0..9, and every earlier version, give 0. TrafficScore weights the result by 5.
    ''' </summary>
    Private Function PedestrianTraffic() As Double
        If Version1 >= 6 Then
            Select Case PEDESTRIAN_TRAFFIC
                Case 0 : Return 0
                Case 1 : Return 15
                Case 2 : Return 30
                Case 3 : Return 15
                Case 4 : Return 15
                Case 5 : Return 15
                Case 6 : Return 15
                Case 7 : Return 22
                Case 8 : Return 15
                Case 9 : Return 15
            End Select
        End If
        Return 0
    End Function
    ''' <summary>
    ''' From Version1 8 a five-level scale (1, 6, 12, 15, 19) applies, earlier a three-level one (1,
    ''' 12, 19), and the points are scaled by 0.25; VIS_RATE 4 on Version1 8 gives 3.75.
    ''' </summary>
    Private Function Vis_Pts() As Double
        Dim l_varValue As Integer = 0
        If Version1 >= 8 Then
            If VIS_RATE > 0 Then
                If VIS_RATE = 1 Then l_varValue = 1
                If VIS_RATE = 2 Then l_varValue = 6
                If VIS_RATE = 3 Then l_varValue = 12
                If VIS_RATE = 4 Then l_varValue = 15
                If VIS_RATE = 5 Then l_varValue = 19
            Else
                l_varValue = 0
            End If
        Else
            If VIS_RATE > 0 Then
                If VIS_RATE = 1 Then l_varValue = 1
                If VIS_RATE = 2 Then l_varValue = 12
                If VIS_RATE = 3 Then l_varValue = 19
            Else
                l_varValue = 0
            End If
        End If

        Return l_varValue * 0.25
    End Function
    ''' <summary>
    ''' Version1 8 and above uses the five-level table -5, 3, 11, 14, 17; Version1 7 uses -5, 11,
    ''' 17; earlier versions use 1, 17, 23. The points are scaled by 0.15, so rating 3 on Version1 8
    ''' gives 1.65.
    ''' </summary>
    Private Function BldgApp_Pts() As Double

        Dim l_varValue As Integer = 0
        If Version1 >= 8 Then
            If BUILDING_APPEARANCE_RATE > 0 Then
                If Version1 >= 7 Then
                    If BUILDING_APPEARANCE_RATE = 1 Then l_varValue = -5
                    If BUILDING_APPEARANCE_RATE = 2 Then l_varValue = 3
                    If BUILDING_APPEARANCE_RATE = 3 Then l_varValue = 11
                    If BUILDING_APPEARANCE_RATE = 4 Then l_varValue = 14
                    If BUILDING_APPEARANCE_RATE = 5 Then l_varValue = 17
                Else
                    If BUILDING_APPEARANCE_RATE = 1 Then l_varValue = 1
                    If BUILDING_APPEARANCE_RATE = 2 Then l_varValue = 9
                    If BUILDING_APPEARANCE_RATE = 3 Then l_varValue = 17
                    If BUILDING_APPEARANCE_RATE = 4 Then l_varValue = 20
                    If BUILDING_APPEARANCE_RATE = 5 Then l_varValue = 23
                End If
            Else
                l_varValue = 0
            End If
        Else
            If BUILDING_APPEARANCE_RATE > 0 Then
                If Version1 >= 7 Then
                    If BUILDING_APPEARANCE_RATE = 1 Then l_varValue = -5
                    If BUILDING_APPEARANCE_RATE = 2 Then l_varValue = 11
                    If BUILDING_APPEARANCE_RATE = 3 Then l_varValue = 17
                Else
                    If BUILDING_APPEARANCE_RATE = 1 Then l_varValue = 1
                    If BUILDING_APPEARANCE_RATE = 2 Then l_varValue = 17
                    If BUILDING_APPEARANCE_RATE = 3 Then l_varValue = 23
                End If
            Else
                l_varValue = 0
            End If
        End If
        Return l_varValue * 0.15
    End Function
    ''' <summary>
    ''' From Version1 7, ratings 1 to 3 give -5, 12 and 18, earlier 1, 18 and 24, all scaled by 0.2,
    ''' so rating 3 gives 3.6 or 4.8.
    ''' </summary>
    Private Function Clean_Pts() As Double

        Dim l_varValue As Integer = 0

        If CLEANNESS_RATE > 0 Then
            If Version1 >= 7 Then
                If CLEANNESS_RATE = 1 Then l_varValue = -5
                If CLEANNESS_RATE = 2 Then l_varValue = 12
                If CLEANNESS_RATE = 3 Then l_varValue = 18
            Else
                If CLEANNESS_RATE = 1 Then l_varValue = 1
                If CLEANNESS_RATE = 2 Then l_varValue = 18
                If CLEANNESS_RATE = 3 Then l_varValue = 24
            End If
        Else
            l_varValue = 0
        End If
        Return l_varValue * 0.2
    End Function


    ''' <summary>
    ''' Gives 1 when fried chicken is offered and 0 otherwise.
    ''' </summary>
    Private Function FriedChicken_Pts() As Double
        Dim res As Object
        Dim l_varValue As Integer = 0
        Dim vAns As Object
        vAns = FF_FRIED_CHICKEN

        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1

        res = l_varValue
        Return res
    End Function

    ''' <summary>
    ''' Gives 1 when noodles are offered and 0 otherwise.
    ''' </summary>
    Private Function Noodles_Pts() As Double
        Dim res As Object
        Dim l_varValue As Integer = 0
        Dim vAns As Object
        vAns = FF_NOODLES

        If vAns = 0 Then l_varValue = 0
        If vAns = 1 Then l_varValue = 1

        res = l_varValue
        Return res
    End Function

    ''' <summary>
    ''' Later tests override earlier ones: a licence gives 1.5, but business type 1 gives 0.75 and
    ''' type 7 gives 0, with or without the licence.
    ''' </summary>
    Private Function RiceSold_Pts() As Double

        Dim l_varValue As Double = 0

        If LICENSE_RICE > 0 Then l_varValue = 1.5
        If TYPE_BUSINESS_LK = 1 Then l_varValue = 0.75
        If TYPE_BUSINESS_LK = 7 Then l_varValue = 0

        Return l_varValue
    End Function

    ''' <summary>
    ''' Produce gondola sizes 2 to 11 rise from 1 to 11. Larger store types multiply the value: by 4
    ''' for types 4 and 10 and by 5 for type 3. Example: size 5 in a type-3 outlet gives 25, which
    ''' ItemRatings scales to 35.
    ''' </summary>
    Private Function ProduceSize_Pts() As Double
        Dim vVal As Double
        vVal = GONDOLA_SIZE_PRODUCE
        Dim l_varValue As Double = 0

        If vVal = 0 Then l_varValue = 0
        If vVal = 1 Then l_varValue = 0
        If vVal = 2 Then l_varValue = 1
        If vVal = 3 Then l_varValue = 2
        If vVal = 4 Then l_varValue = 3.5
        If vVal = 5 Then l_varValue = 5
        If vVal = 6 Then l_varValue = 6.5
        If vVal = 7 Then l_varValue = 8
        If vVal = 8 Then l_varValue = 9
        If vVal = 9 Then l_varValue = 10
        If vVal = 10 Then l_varValue = 10.5
        If vVal = 11 Then l_varValue = 11

        'Mult is "Western" style supermarket
        If TYPE_BUSINESS_LK = 4 Then l_varValue *= 4
        If TYPE_BUSINESS_LK = 3 Then l_varValue *= 5
        If TYPE_BUSINESS_LK = 10 Then l_varValue *= 4

        Return l_varValue
    End Function

#Region " Final Variables P1VS4-Merchandising , P1VS5-Facilities, P1VS6-Price, P1VS7-Traffic"

    ''' <summary>
    ''' Adds 25.5 and floors, so 30.2 facility points give Int(55.7) = 55; negative totals floor
    ''' downward.
    ''' </summary>
    Private Function P1VS4_VAR_SCR_Result() As Integer
        'Facilities
        Return Int(Facility_Pts() + 25.5)
    End Function

    ''' <summary>
    ''' From Version1 7 the merchandising points are scaled by 0.9 and floored, so 100 gives 90.
    ''' Earlier versions add 5.5 and floor, so 100 gives 105.
    ''' </summary>
    Private Function P1VS5_VAR_SCR_Result() As Integer 'MERCHANDISE
        If Version1 >= 7 Then
            Return Int(Merchandising_Pts() * 0.9)
        Else
            Return Int(Merchandising_Pts() + 5.5)
        End If
    End Function
    Private Function P1VS6_VAR_SCR_Result() As Integer
        ' Shifts the weighted price total by 38.97654, scales it by 3.6184 and rounds half up. An
        ' outlet priced exactly at the market averages scores Int(141.03 + 0.5) = 141, and each
        ' 0.1 of Price_Pts moves the score by about 0.36.
        Return Int((Price_Pts() + 38.97654) * 3.6184 + 0.5)
    End Function
    Private Function P1VS7_VAR_SCR_Result() As Integer
        ' Adds 10.5 and floors the traffic points.
        Return Int(TrafficScore() + 10.5)
    End Function

    ''' <summary>
    ''' Writes one CSV line per outlet with its hot-food points, counter-width points and the
    ''' merchandising and facility totals, then opens the file with its associated program. The
    ''' output path depends on the computer name. The file is created before the market table is
    ''' checked, so an empty MKT table still replaces any earlier file with an empty one.
    ''' </summary>
    Public Sub Print_Seico_HotChef()

        Dim csvWriter As System.IO.StreamWriter
        Dim fileStrm As System.IO.FileStream

        ' Two named machines write to a root-level path; every other machine writes under a fixed
        ' market folder, which must already exist or the FileStream constructor throws.
        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then

            fileStrm = New System.IO.FileStream("C:\Sapporo_HotChef_Var.CSV",
                             System.IO.FileMode.Create,
                             System.IO.FileAccess.Write)

        Else
            fileStrm = New System.IO.FileStream("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_HotChef_Var.CSV",
                                         System.IO.FileMode.Create,
                                         System.IO.FileAccess.Write)
        End If

        csvWriter = New System.IO.StreamWriter(fileStrm, System.Text.Encoding.UTF8)
        Dim prName As String = ""

        dtMKT = queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            csvWriter.Close()
            Return
        End If

        Dim w_dt = queryDataTable("Select * from OUTL")
        If w_dt.Rows.Count > 0 Then
            ' Row 0 is loaded first so Version1 is set before the loop's first InitGlobalVarsJP
            ' reads it.
            drVarScr = w_dt.Rows(0)
            Call InitGlobalVarsJP()
            'write header
            csvWriter.WriteLine(
                "ID, Brand, HotChef_Pts, HotChef_Width_Pts, Merchandising_Pts, Facility_Pts")

            For k As Integer = 0 To w_dt.Rows.Count - 1
                drVarScr = w_dt.Rows(k)
                Call InitGlobalVarsJP()
                ' A failing row is reported and skipped, and the remaining rows are still written.
                Try

                    prName =
                        OUTL_ID & "," & P1_BR_NAME & "," & HotChef_Pts() & "," & HotChef_Width_Pts() & "," &
                        Merchandising_Pts() & "," & Facility_Pts()
                    csvWriter.WriteLine(prName)

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                End Try
            Next
        End If

        csvWriter.Close()

        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then
            Process.Start("C:\Sapporo_HotChef_Var.CSV")
        Else
            Process.Start("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_HotChef_Var.CSV")
        End If

    End Sub

    ''' <summary>
    ''' Writes each facility component next to Facility_Pts for every outlet, so the parts can be
    ''' checked against the total. It follows the same path rule, error handling and file opening as
    ''' Print_Seico_HotChef.
    ''' </summary>
    Public Sub Print_Seico_Facilities()

        Dim csvWriter As System.IO.StreamWriter
        Dim fileStrm As System.IO.FileStream

        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then

            fileStrm = New System.IO.FileStream("C:\Sapporo_Fac_Var.CSV",
                             System.IO.FileMode.Create,
                             System.IO.FileAccess.Write)

        Else
            fileStrm = New System.IO.FileStream("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_Fac_Var.CSV",
                                         System.IO.FileMode.Create,
                                         System.IO.FileAccess.Write)
        End If

        csvWriter = New System.IO.StreamWriter(fileStrm, System.Text.Encoding.UTF8)
        Dim prName As String = ""

        dtMKT = queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            csvWriter.Close()
            Return
        End If

        Dim w_dt = queryDataTable("Select * from OUTL")
        If w_dt.Rows.Count > 0 Then
            drVarScr = w_dt.Rows(0)
            Call InitGlobalVarsJP()
            'write header
            csvWriter.WriteLine(
                "ID, Brand, Volume, Lotsize, sales area, SpecialFixture, HotChef_Width_Pts, Ratings, OnStreet_Parking_Pts, Ded_Parking_Pts, PrimaryProductsGondolas,TOTAL")

            For k As Integer = 0 To w_dt.Rows.Count - 1
                drVarScr = w_dt.Rows(k)
                Call InitGlobalVarsJP()
                Try

                    prName =
                        OUTL_ID & "," & P1_BR_NAME & "," & P1_VOL & "," & LotSize() & "," & SalesAreaSize_Pts() & "," &
                        SpecialFixture() & "," & HotChef_Width_Pts() & "," &
                        Ratings() & "," & OnStreet_Parking_Pts() & "," & Ded_Parking_Pts() & "," &
                        PrimaryProductsGondolas() & "," & Facility_Pts()
                    csvWriter.WriteLine(prName)

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                End Try
            Next
        End If

        csvWriter.Close()

        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then
            Process.Start("C:\Sapporo_Fac_Var.CSV")
        Else
            Process.Start("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_Fac_Var.CSV")
        End If

    End Sub

    ''' <summary>
    ''' Direct is the output path without an extension; .CSV is appended both when writing and when
    ''' opening the file.
    ''' </summary>
    Public Sub Print_Seico_Merch(Direct As String)

        Dim csvWriter As System.IO.StreamWriter
        Dim fileStrm As System.IO.FileStream

        fileStrm = New System.IO.FileStream(Direct & ".CSV",
                                     System.IO.FileMode.Create,
                                     System.IO.FileAccess.Write)

        csvWriter = New System.IO.StreamWriter(fileStrm, System.Text.Encoding.UTF8)
        Dim prName As String = ""

        'ensure MKT table has been cached
        dtMKT = queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            csvWriter.Close()
            Return
        End If

        Dim w_dt = queryDataTable("Select * from OUTL ")
        If w_dt.Rows.Count > 0 Then
            drVarScr = w_dt.Rows(0)
            Call InitGlobalVarsJP()
            'write header
            csvWriter.WriteLine(
                "ID, Brand, Volume, Merch_SCR, HoursOpen, Clerk_Service_Pts, REGISTERS, SpecialServices, StoreRatings, FastFoodOffered, ItemRatings, Perishables_Offered,NonPerishables_Offered,Novelties_Offered")

            For k As Integer = 0 To w_dt.Rows.Count - 1
                drVarScr = w_dt.Rows(k)
                Call InitGlobalVarsJP()
                ' only print for convenience stores
                If drVarScr("Type_Business_LK") = 1 Then
                    Try

                        prName =
                            OUTL_ID & "," & P1_BR_NAME & "," & P1_VOL & "," & (Merchandising_Pts() + 5.5) & "," &
                            HoursOpen() & "," &
                            Clerk_Service_Pts() & "," & REGISTERS() & "," & SpecialServices() & "," & StoreRatings() & "," _
                            & FastFoodOffered() & "," & ItemRatings() & "," _
                            & Perishables_Offered() & "," & NonPerishables_Offered() & "," & Novelties_Offered()

                        csvWriter.WriteLine(prName)

                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                End If

            Next
        End If

        csvWriter.Close()
        Process.Start(Direct & ".CSV")

    End Sub

    ''' <summary>
    ''' Writes natural logarithms of survey volume, the stored demand and traffic scores and the
    ''' four freshly computed variable scores for type-1 outlets, for correlation work outside the
    ''' program.
    ''' </summary>
    Public Sub Correlation_Analysis()

        Dim csvWriter As System.IO.StreamWriter
        Dim fileStrm As System.IO.FileStream

        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then

            fileStrm = New System.IO.FileStream("C:\Sapporo_Correl_Var.CSV",
             System.IO.FileMode.Create,
             System.IO.FileAccess.Write)
        Else
            fileStrm = New System.IO.FileStream("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_Correl_Var.CSV",
                             System.IO.FileMode.Create,
                             System.IO.FileAccess.Write)
        End If

        csvWriter = New System.IO.StreamWriter(fileStrm, System.Text.Encoding.UTF8)
        Dim prName As String = ""

        'ensure MKT table has been cached
        dtMKT = queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            csvWriter.Close()
            Return
        End If

        ' The inner join leaves out type-3 outlets and outlets without a VVSR row; the loop then
        ' keeps only type 1.
        Dim w_dt = queryDataTable("Select * from OUTL Inner Join VVSR on OUTL.OUTL_ID=VVSR.OUTL_ID and OUTL.Type_Business_LK<>3;")
        If w_dt.Rows.Count > 0 Then
            drVarScr = w_dt.Rows(0)
            Call InitGlobalVarsJP()
            'write header
            csvWriter.WriteLine("ID, Brand, Volume, Dmd_Scr, Traffic, Facility, Brand, Price, Merch")

            For k As Integer = 0 To w_dt.Rows.Count - 1
                drVarScr = w_dt.Rows(k)
                Call InitGlobalVarsJP()
                ' only print for convenience stores
                If drVarScr("Type_Business_LK") = 1 Then
                    Try

                        ' Math.Log returns negative infinity for 0 and NaN for a negative input,
                        ' so a zero volume or score is written as a non-finite value instead of
                        ' raising an error. Values follow the order volume, demand, stored
                        ' traffic, then P1VS4 (facility), P1VS5 (merchandising), P1VS6 (price) and
                        ' P1VS7 (traffic).
                        prName =
                            OUTL_ID & "," & P1_BR_NAME & "," & Math.Log(P1_VOL) & "," & Math.Log(drVarScr("DMD_SCR")) & "," & Math.Log(drVarScr("Traffic_SCR")) & "," &
                            Math.Log(P1VS4_VAR_SCR_Result) & "," & Math.Log(P1VS5_VAR_SCR_Result) & "," & Math.Log(P1VS6_VAR_SCR_Result) & "," & Math.Log(P1VS7_VAR_SCR_Result)

                        csvWriter.WriteLine(prName)

                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                End If

            Next
        End If

        csvWriter.Close()

        If My.Computer.Name = "WORKSTATION-HP" Or My.Computer.Name = "WORKSTATION-DELL" Then
            Process.Start("C:\Sapporo_Correl_Var.CSV")
        Else
            Process.Start("C:\DORVANEX_AREA\Markets 2015\Seicomart\Sapporo_Correl_Var.CSV")
        End If

    End Sub

#End Region

End Module
