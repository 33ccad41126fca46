Imports ZALLALIA.Class1
Imports ZALLALIA.Utilities
Imports Syncfusion.XlsIO

Partial Public Module LatinAmerica


#Region "Global Variables"

    ''' <summary>
    ''' Copies one site survey record (drVarScr) and one market record (drMKT) into the shared
    ''' planning variables, so both records must be loaded before this runs. Each field wrapped in
    ''' NZ turns a null into 0, so a blank survey answer reaches the forecast as 0. For example, a
    ''' null ADDRESS1_TRAFFIC becomes 0 traffic, not a missing value.
    ''' </summary>
    Private Function InitGlobalVars()
        ' Version1 has to be set before the version checks on the store items further down,
        ' because they branch on it.
        Utilities.Version1 = drMKT("VERSION")
        ' Country_name comes from the market record without NZ, so a null country reaches
        ' Utilities as it is stored, unlike the survey fields below that default to 0.
        Utilities.Country_name = drMKT("Cntry_name")

        'Variables WSHSELF.frm 

        CST_MERCH_RATE = NZ(drVarScr("CST_MERCH_RATE"), 0)
        CST_PRICE_Rate = NZ(drVarScr("CST_PRICE_RATE"), 0)

        'Variables PAYMENTS.frm + RATE.FRM 

        PMT_EXACT_CHG_AFT_HRS = NZ(drVarScr("PMT_EXACT_CHG_AFT_HRS"), 0)
        PMT_CRED_CARD_ACCEPTOR = NZ(drVarScr("PMT_CRED_CARD_ACCEPTOR"), 0)

        'Variables CNGDIMEN.frm
        FORECOURT_LAYOUT = NZ(drVarScr("FORECOURT_LAYOUT"), 0)

        'Variables GNVDIMEN
        GNV_FORECOURT_LAYOUT = NZ(drVarScr("Disposicion_Islas_GNV"), 0)

        'Grocery Variables

        QSR_CHAIN1 = NZ(drVarScr("QSR_CHAIN1"), 0)
        QSR_BREAKFAST_SERVED = NZ(drVarScr("QSR_BREAKFAST_SERVED"), 0)
        QSR_LUNCH_SERVED = NZ(drVarScr("QSR_LUNCH_SERVED"), 0)
        QSR_DINNER_SERVED = NZ(drVarScr("QSR_DINNER_SERVED"), 0)
        SERV_TRUCK_OIL_CHG = NZ(drVarScr("SERV_TRUCK_OIL_CHG"), 0)
        SERV_LUNCH_BAR = NZ(drVarScr("SERV_LUNCH_BAR"), 0)
        CST_SEATS = NZ(drVarScr("CST_SEATS"), 0)
        SERV_ATM = NZ(drVarScr("SERV_ATM"), 0)
        SERV_CHECK_CASHING = NZ(drVarScr("SERV_CHECK_CASHING"), 0)
        ' OUTL_NAME goes through NZ like the numeric fields, so a blank outlet name becomes the
        ' number 0 rather than empty text.
        OUTL_NAME = NZ(drVarScr("OUTL_NAME"), 0)
        CST_PED_RATE = NZ(drVarScr("CST_PED_RATE"), 0)
        CST_DED_PARK_SPACES = NZ(drVarScr("CST_DED_PARK_SPACES"), 0)
        QSR_INSIDE_SEATS = NZ(drVarScr("QSR_INSIDE_SEATS"), 0)
        DSL_BSNS_CREDIT_PCT = NZ(drVarScr("DSL_BSNS_CREDIT_PCT"), 0)
        DSL_SELF_CANOPY_SFP = NZ(drVarScr("DSL_SELF_CANOPY_SFP"), 0)
        DSL_SELF_GRD1_PRICE = NZ(drVarScr("DSL_SELF_GRD1_PRICE"), 0)
        DSL_SELF_GRD1_PRICE_POST = NZ(drVarScr("DSL_SELF_GRD1_PRICE_POST"), 0)
        NORMAL_OIL_CHANGE_BAYS = NZ(drVarScr("NORMAL_OIL_CHANGE_BAYS"), 0)
        WSH_TRUCKS = NZ(drVarScr("WSH_TRUCKS"), 0)
        NO_OF_REGISTERS = NZ(drVarScr("NO_OF_REGISTERS"), 0)
        DSL_SELF_NO_CANOPY_SFP = NZ(drVarScr("DSL_SELF_NO_CANOPY_SFP"), 0)
        DSL_SELF_NOZ = NZ(drVarScr("DSL_SELF_NOZ"), 0)
        GAS_OCT1_SFP = NZ(drVarScr("GAS_OCT1_SFP"), 0)
        QSR_EMPANADAS = NZ(drVarScr("QSR_EMPANADAS"), 0)
        QSR_SALES = NZ(drVarScr("QSR_SALES"), 0)
        WSH_VOL = NZ(drVarScr("WSH_VOL"), 0)
        OIL_CHANGE_VOL = NZ(drVarScr("OIL_CHANGE_VOL"), 0)
        SERV_RESTAURANT = NZ(drVarScr("SERV_RESTAURANT"), 0)
        SERV_KIOSK = NZ(drVarScr("SERV_KIOSK"), 0)
        SERV_TIRE_REPAIR = NZ(drVarScr("SERV_TIRE_REPAIR"), 0)
        QSR_SANDWICH = NZ(drVarScr("QSR_SANDWICH"), 0)
        CST_COOLER_DOORS = NZ(drVarScr("CST_COOLER_DOORS"), 0)
        ' These CNG street counts are kept apart from the other traffic counts; neither
        ' New_Traffic nor New_Dsl_Traffic reads them.
        CNG_ADDR1_TRAFF = NZ(drVarScr("CNG_ADDR1_TRAFF"), 0)
        CNG_ADDR2_TRAFF = NZ(drVarScr("CNG_ADDR2_TRAFF"), 0)
        DSL_SELF_GRD2_PRICE = NZ(drVarScr("DSL_SELF_GRD2_PRICE"), 0)
        DSL_SELF_GRD2_PRICE_POST = NZ(drVarScr("DSL_SELF_GRD2_PRICE_POST"), 0)
        DSL_ATTD_GRD1_PRICE = NZ(drVarScr("DSL_ATTD_GRD1_PRICE"), 0)
        SERV_TBA = NZ(drVarScr("SERV_TBA"), 0)
        CREDIT_CARD_BANK = NZ(drVarScr("CREDIT_CARD_BANK"), 0)
        GAS_CREDIT_PCT = NZ(drVarScr("GAS_CREDIT_PCT"), 0)
        GAS_CREDIT_DAYS = NZ(drVarScr("GAS_CREDIT_DAYS"), 0)
        PMT_POST_PAY = NZ(drVarScr("PMT_POST_PAY"), 0)
        PMT_PRE_PAY = NZ(drVarScr("PMT_PRE_PAY"), 0)
        ' New_Traffic and New_Dsl_Traffic turn this rating into a multiplier: 0 and 5 give 1.0, 1
        ' gives 1.1, 2 gives 1.2, 3 gives 1.4 and 4 gives 1.7. A blank answer therefore scores as
        ' 0 with factor 1.0, while a value outside 0–5 drops both streets' traffic to 0.
        INTERSTATE_CONVENIENCE_RATING = NZ(drVarScr("INTERSTATE_CONVENIENCE_RATING"), 0)
        GAS_SELF_NOZZLES = NZ(drVarScr("GAS_SELF_NOZZLES"), 0)
        GAS_ATTD_CANOPY_FP = NZ(drVarScr("GAS_ATTD_CANOPY_FP"), 0)
        GAS_ATTD_NO_CANOPY_FP = NZ(drVarScr("GAS_ATTD_NO_CANOPY_FP"), 0)
        ' The MKT_ values come from the market record and the rest come from the site survey. Keep
        ' each one on its own record when adding fields.
        MKT_CNG_HI_PCT = NZ(drMKT("CNG_HI_PCT"), 0)
        MKT_CNG_LO_PCT = NZ(drMKT("CNG_LO_PCT"), 0)
        BYPASS_LANES = NZ(drVarScr("BYPASS_LANES"), 0)
        LOTFRONT = NZ(drVarScr("LOTFRONT"), 0)
        ' Both traffic scores branch on this value. From version 12, location 3 adds the 5-point
        ' corner bonus and location 1 starts the second-street barrier handling. Below version 12,
        ' location 4 starts that handling and the bonus comes from ACCESS_TO_3RD_STREET instead.
        SITE_LOCATION = NZ(drVarScr("SITE_LOCATION"), 0)
        GAS_ATTD_OCT3_POSTED = NZ(drVarScr("GAS_ATTD_OCT3_POSTED"), 0)
        GAS_SELF_OCT1_POST = NZ(drVarScr("GAS_SELF_OCT1_POST"), 0)
        TYPE_LOCATION = NZ(drVarScr("TYPE_LOCATION"), 0)
        ' Gas_PriceScore uses a grade only when its price is above 0, so a blank price read as 0
        ' takes that grade out of both the weights and the score.
        GAS_ATTD_GRD1_PRICE = NZ(drVarScr("GAS_ATTD_GRD1_PRICE"), 0)
        GAS_ATTD_GRD2_PRICE = NZ(drVarScr("GAS_ATTD_GRD2_PRICE"), 0)
        GAS_ATTD_GRD3_PRICE = NZ(drVarScr("GAS_ATTD_GRD3_PRICE"), 0)
        ' Only records below version 12 use this flag, and only the value 1 adds the bonus, so a
        ' blank answer read as 0 gives no bonus.
        ACCESS_TO_3RD_STREET = NZ(drVarScr("ACCESS_TO_3RD_STREET"), 0)
        ' A blank lane count read as 0 passes every lane test in the traffic scores, so it scores
        ' the same as one lane, with factor 1.0.
        ADDRESS1_THRU_LANES = NZ(drVarScr("ADDRESS1_THRU_LANES"), 0)
        ' This diesel grade 1 average goes through NZ and defaults to 0, while the other diesel
        ' averages near the end are kept as stored.
        MKT_DSL_PRICE_ATTD_GRD1_AVG = NZ(drMKT("DSL_PRICE_ATTD_GRD1_AVG"), 0)
        WSH_FAC_TYPE = NZ(drVarScr("WSH_FAC_TYPE"), 0)
        GAS_SELF_OCT3_POST = NZ(drVarScr("GAS_SELF_OCT3_POST"), 0)
        HOURS_OPEN_MON_FRI = NZ(drVarScr("HOURS_OPEN_MON_FRI"), 0)
        HOURS_OPEN_SAT = NZ(drVarScr("HOURS_OPEN_SAT"), 0)
        HOURS_OPEN_SUN = NZ(drVarScr("HOURS_OPEN_SUN"), 0)
        HOURS_CST_NOT_OFRD = NZ(drVarScr("HOURS_CST_NOT_OFRD"), 0)
        ' Only the value 1 has any effect, and only when ADDRESS1_NEAR_TRAFFIC_CONTROL is also 1.
        NEAR_FAR_CORNER = NZ(drVarScr("NEAR_FAR_CORNER"), 0)
        LOTDEPTH = NZ(drVarScr("LOTDEPTH"), 0)
        VISIBILITY_RATING = NZ(drVarScr("VISIBILITY_RATING"), 0)
        GNV_APPEARANCE = NZ(drVarScr("GNV_APPEARANCE"), 0)
        Type_Of_Pump = NZ(drVarScr("Type_Of_Pump"), 0)
        APPEARANCE_RATING = NZ(drVarScr("APPEARANCE_RATING"), 0)
        P1_OFFR_ANS = NZ(drVarScr("P1_OFFR_ANS"), 0)
        WSH_CLOTH = NZ(drVarScr("WSH_CLOTH"), 0)
        ' The traffic scores weight the second street by 0.5 + 0.5 × this value, so 0 gives half
        ' weight and 1 full weight; a value of 2 would give 1.5.
        ACCESS_2_PRIMARY_ST = NZ(drVarScr("ACCESS_2_PRIMARY_ST"), 0)

        ' The CNG and store averages here go through NZ, unlike the gasoline averages read near
        ' the end.
        MKT_CNG_PRICE_AVG = NZ(drMKT("CNG_PRICE_AVG"), 0)
        MKT_CST_PRICE_1_AVG = NZ(drMKT("CST_PRICE_1_AVG"), 0)
        CNG_CANOPY_SFP = NZ(drVarScr("CNG_CANOPY_SFP"), 0)
        CNG_NO_CANOPY_SFP = NZ(drVarScr("CNG_NO_CANOPY_SFP"), 0)
        ' New_Traffic reads these two counts, and from version 5 it divides them by 1000, so they
        ' are entered as raw vehicle counts and 8,000 counts as 8.
        ADDRESS1_TRAFFIC = NZ(drVarScr("ADDRESS1_TRAFFIC"), 0)
        ADDRESS2_TRAFFIC = NZ(drVarScr("ADDRESS2_TRAFFIC"), 0)
        GAS_ATTD_OCT1_POSTED = NZ(drVarScr("GAS_ATTD_OCT1_POSTED"), 0)
        GAS_ATTD_OCT2_POSTED = NZ(drVarScr("GAS_ATTD_OCT2_POSTED"), 0)
        MKT_CST_PRICE_2_AVG = NZ(drMKT("CST_PRICE_2_AVG"), 0)
        MKT_CST_PRICE_3_AVG = NZ(drMKT("CST_PRICE_3_AVG"), 0)
        MKT_CST_SALES_AVG = NZ(drMKT("CST_SALES_AVG"), 0)
        MKT_DSL_ATTD_GRD1_HI_PCT = NZ(drMKT("DSL_ATTD_GRD1_HI_PCT"), 0)
        MKT_DSL_ATTD_GRD1_LO_PCT = NZ(drMKT("DSL_ATTD_GRD1_LO_PCT"), 0)
        MKT_DSL_ATTD_GRD2_HI_PCT = NZ(drMKT("DSL_ATTD_GRD2_HI_PCT"), 0)
        MKT_DSL_ATTD_GRD2_LO_PCT = NZ(drMKT("DSL_ATTD_GRD2_LO_PCT"), 0)
        ' Only 1 counts as a traffic control. It multiplies the first street's factor by 1.2, and
        ' any other code, including a blank 0, leaves the factor at 1.
        ADDRESS1_NEAR_TRAFFIC_CONTROL = NZ(drVarScr("ADDRESS1_NEAR_TRAFFIC_CONTROL"), 0)
        DSL_ATTD_GRD1_PRICE_POST = NZ(drVarScr("DSL_ATTD_GRD1_PRICE_POST"), 0)
        GAS_OCT2_SFP = NZ(drVarScr("GAS_OCT2_SFP"), 0)
        GAS_OCT3_SFP = NZ(drVarScr("GAS_OCT3_SFP"), 0)
        WSH_UNDERBODY = NZ(drVarScr("WSH_UNDERBODY"), 0)
        SERV_AUTO_REPAIR_BAYS = NZ(drVarScr("SERV_AUTO_REPAIR_BAYS"), 0)
        QUICK_OIL_CHANGE_BAYS = NZ(drVarScr("QUICK_OIL_CHANGE_BAYS"), 0)
        WSH_WAX = NZ(drVarScr("WSH_WAX"), 0)
        CST_FF_MODULE = NZ(drVarScr("CST_FF_MODULE"), 0)
        CST_HOT_DRINKS = NZ(drVarScr("CST_HOT_DRINKS"), 0)
        CST_WINE_LIQUOR = NZ(drVarScr("CST_WINE_LIQUOR"), 0)
        ' A record of exactly version 16 reads eight items here and zeroes the nine newer ones.
        ' The If that follows leaves them as set, because its first branch needs 17 or more and
        ' its ElseIf skips 16.
        If Version1 = 16 Then
            CST_HEALTHY_FOODS = NZ(drVarScr("CST_HEALTHY_FOODS"), 0)
            CST_BAKERY = NZ(drVarScr("CST_BAKERY"), 0)
            CST_FRIED_CHICKEN = NZ(drVarScr("CST_FRIED_CHICKEN"), 0)
            CST_LOTO = NZ(drVarScr("CST_LOTO"), 0)
            CST_BEER = NZ(drVarScr("CST_BEER"), 0)
            CST_CIGARRETES = NZ(drVarScr("CST_CIGARRETES"), 0)
            CST_COFFEE = NZ(drVarScr("CST_COFFEE"), 0)
            CST_PROMOTION_RATE = NZ(drVarScr("CST_PROMOTION_RATE"), 0)
            ' These are zeroed even though version 16 reads the other store items, so a value from
            ' a version 17 record loaded earlier does not stay behind.
            CST_SANDWICH = 0
            CST_BURGERS = 0
            CST_PIZZA = 0
            CST_HOT_DOGS = 0
            CST_LOCAL_FOOD = 0
            CST_OTHER = 0
            CST_OTHER_NON_FOOD = 0
            CST_UTILITY_PAYMENT = 0
            CST_FF_PREPARED_ONSITE = 0

        End If
        ' Store items are read only from version 16 on. Records older than version 16 end with
        ' these values at zero, so the forecast sees no such offering.
        If Version1 >= 17 Then
            CST_HEALTHY_FOODS = NZ(drVarScr("CST_HEALTHY_FOODS"), 0)
            CST_BAKERY = NZ(drVarScr("CST_BAKERY"), 0)
            CST_FRIED_CHICKEN = NZ(drVarScr("CST_FRIED_CHICKEN"), 0)
            CST_LOTO = NZ(drVarScr("CST_LOTO"), 0)
            CST_BEER = NZ(drVarScr("CST_BEER"), 0)
            CST_CIGARRETES = NZ(drVarScr("CST_CIGARRETES"), 0)
            CST_COFFEE = NZ(drVarScr("CST_COFFEE"), 0)
            CST_PROMOTION_RATE = NZ(drVarScr("CST_PROMOTION_RATE"), 0)
            CST_SANDWICH = NZ(drVarScr("CST_SANDWICH"), 0)

            ' These items are read only under this branch, so a record must be version 17 or later
            ' for them to count.
            CST_BURGERS = NZ(drVarScr("CST_BURGERS"), 0)
            CST_PIZZA = NZ(drVarScr("CST_PIZZA"), 0)
            CST_HOT_DOGS = NZ(drVarScr("CST_HOT_DOGS"), 0)
            CST_LOCAL_FOOD = NZ(drVarScr("CST_LOCAL_FOOD"), 0)
            CST_OTHER = NZ(drVarScr("CST_OTHER"), 0)
            CST_OTHER_NON_FOOD = NZ(drVarScr("CST_OTHER_NON_FOOD"), 0)
            CST_UTILITY_PAYMENT = NZ(drVarScr("CST_UTILITY_PAYMENT"), 0)
            CST_FF_PREPARED_ONSITE = NZ(drVarScr("CST_FF_PREPARED_ONSITE"), 0)

        ElseIf Version1 <> 16 Then
            ' The variables are shared and outlive one load. Zeroing them here keeps a store item
            ' from a previously loaded newer record from carrying over into an older one.
            CST_HEALTHY_FOODS = 0
            CST_BAKERY = 0
            CST_FRIED_CHICKEN = 0
            CST_LOTO = 0
            CST_BEER = 0
            CST_CIGARRETES = 0
            CST_COFFEE = 0
            CST_PROMOTION_RATE = 0
            CST_SANDWICH = 0
            CST_BURGERS = 0
            CST_PIZZA = 0
            CST_HOT_DOGS = 0
            CST_LOCAL_FOOD = 0
            CST_OTHER = 0
            CST_OTHER_NON_FOOD = 0
            CST_UTILITY_PAYMENT = 0
            CST_FF_PREPARED_ONSITE = 0
        End If
        ' From here on the reads run for every version again.
        CST_INSIDE_APPEARANCE = NZ(drVarScr("CST_INSIDE_APPEARANCE"), 0)
        QSR_Drive_Up = NZ(drVarScr("QSR_Drive_Up"), 0)
        WSH_BAYS = NZ(drVarScr("WSH_BAYS"), 0)
        WSH_BY_HAND = NZ(drVarScr("WSH_BY_HAND"), 0)
        WSH_BRUSH = NZ(drVarScr("WSH_BRUSH"), 0)
        QSR_DONUTS = NZ(drVarScr("QSR_DONUTS"), 0)
        QSR_OTHER = NZ(drVarScr("QSR_OTHER"), 0)
        DSL_ATTD_GRD2_PRICE_POST = NZ(drVarScr("DSL_ATTD_GRD2_PRICE_POST"), 0)
        DSL_ATTD_NO_CANOPY_SFP = NZ(drVarScr("DSL_ATTD_NO_CANOPY_SFP"), 0)
        GAS_SELF_GRD2_PRICE = NZ(drVarScr("GAS_SELF_GRD2_PRICE"), 0)
        GAS_SELF_GRD3_PRICE = NZ(drVarScr("GAS_SELF_GRD3_PRICE"), 0)

        CST_STORE_TYPE = NZ(drVarScr("CST_STORE_TYPE"), 0)
        DSL_ACCESS_RATE = NZ(drVarScr("DSL_ACCESS_RATE"), 0)
        ' This is another column read under a Spanish name that differs from the variable, like
        ' the forecourt layout one above.
        GNV_ACCESS_RATE = NZ(drVarScr("GNV_Accesibilidad"), 0)
        ' New_Dsl_Traffic uses these two counts in place of ADDRESS1_TRAFFIC and ADDRESS2_TRAFFIC,
        ' but it shares the lanes, barriers, controls and site location with the gasoline score.
        DSL_ADR1_AADT_TRAFF = NZ(drVarScr("DSL_ADR1_AADT_TRAFF"), 0)
        DSL_ADR2_AADT_TRAFF = NZ(drVarScr("DSL_ADR2_AADT_TRAFF"), 0)
        CST_GONDOLAS_SIZE = NZ(drVarScr("CST_GONDOLAS_SIZE"), 0)
        CST_GONDOLAS = NZ(drVarScr("CST_GONDOLAS"), 0)

        P2_OFFR_ANS = NZ(drVarScr("P2_OFFR_ANS"), 0)
        P3_OFFR_ANS = NZ(drVarScr("P3_OFFR_ANS"), 0)
        P4_OFFR_ANS = NZ(drVarScr("P4_OFFR_ANS"), 0)
        ' New_Traffic and New_Dsl_Traffic copy both barriers into local variables before re-coding
        ' 0 or 2 to 1, so the values set here stay as read for any later caller.
        ADDRESS1_BARRIER = NZ(drVarScr("ADDRESS1_BARRIER"), 0)
        ADDRESS2_BARRIER = NZ(drVarScr("ADDRESS2_BARRIER"), 0)
        ADDRESS2_THRU_LANES = NZ(drVarScr("ADDRESS2_THRU_LANES"), 0)
        WSH_BRUSHLESS = NZ(drVarScr("WSH_BRUSHLESS"), 0)
        WSH_DRYER = NZ(drVarScr("WSH_DRYER"), 0)
        ACCESSIBILITY_RATING = NZ(drVarScr("ACCESSIBILITY_RATING"), 0)
        CNG_PRICE = NZ(drVarScr("CNG_PRICE"), 0)
        CNG_PRICE_POST = NZ(drVarScr("CNG_PRICE_POST"), 0)
        CNG_NOZ = NZ(drVarScr("CNG_NOZ"), 0)
        CST_PRICE_1 = NZ(drVarScr("CST_PRICE_1"), 0)
        CST_PRICE_2 = NZ(drVarScr("CST_PRICE_2"), 0)
        CST_PRICE_3 = NZ(drVarScr("CST_PRICE_3"), 0)
        DSL_ATTD_CANOPY_SFP = NZ(drVarScr("DSL_ATTD_CANOPY_SFP"), 0)
        GAS_SELF_OCT2_POST = NZ(drVarScr("GAS_SELF_OCT2_POST"), 0)
        GAS_SELF_GRD1_PRICE = NZ(drVarScr("GAS_SELF_GRD1_PRICE"), 0)
        CST_SELLING_AREA = NZ(drVarScr("CST_SELLING_AREA"), 0)
        DSL_ATTD_GRD2_PRICE = NZ(drVarScr("DSL_ATTD_GRD2_PRICE"), 0)
        GAS_SELF_CANOPY_FP = NZ(drVarScr("GAS_SELF_CANOPY_FP"), 0)
        GAS_SELF_NO_CANOPY_FP = NZ(drVarScr("GAS_SELF_NO_CANOPY_FP"), 0)

        QSR_CHICKEN = NZ(drVarScr("QSR_CHICKEN"), 0)
        QSR_CHAIN2 = NZ(drVarScr("QSR_CHAIN2"), 0)
        ' This control raises only the second street's factor by 1.2. It has no near/far corner
        ' reduction, unlike the first street's control.
        ADDRESS2_NEAR_TRAFFIC_CONTROL = NZ(drVarScr("ADDRESS2_NEAR_TRAFFIC_CONTROL"), 0)
        DSL_BSNS_CREDIT_DAYS = NZ(drVarScr("DSL_BSNS_CREDIT_DAYS"), 0)
        HOURS_ATTD_NOT_OFRD = NZ(drVarScr("HOURS_ATTD_NOT_OFRD"), 0)
        QSR_PIZZA = NZ(drVarScr("QSR_PIZZA"), 0)
        QSR_HAMBURGER = NZ(drVarScr("QSR_HAMBURGER"), 0)
        PAYMENT_LOCATION = NZ(drVarScr("PAYMENT_LOCATION"), 0)
        P1_VOL = NZ(drVarScr("P1_VOL"), 0)
        P2_VOL = NZ(drVarScr("P2_VOL"), 0)
        ' Unlike the reads above, these market values are assigned as stored, with no NZ and no
        ' zero default.
        MKT_DSL_PRICE_ATTD_GRD2_AVG = drMKT("DSL_PRICE_ATTD_GRD2_AVG")
        MKT_DSL_PRICE_SELF_GRD1_AVG = drMKT("DSL_PRICE_SELF_GRD1_AVG")
        MKT_DSL_PRICE_SELF_GRD2_AVG = drMKT("DSL_PRICE_SELF_GRD2_AVG")
        MKT_DSL_SELF_GRD1_HI_PCT = drMKT("DSL_SELF_GRD1_HI_PCT")
        MKT_DSL_SELF_GRD1_LO_PCT = drMKT("DSL_SELF_GRD1_LO_PCT")
        MKT_DSL_SELF_GRD2_HI_PCT = drMKT("DSL_SELF_GRD2_HI_PCT")
        MKT_DSL_SELF_GRD2_LO_PCT = drMKT("DSL_SELF_GRD2_LO_PCT")
        ' Gas_PriceScore multiplies each HI_PCT and LO_PCT by the matching average to get its
        ' thresholds. With an average of 3.00 and a HI_PCT of 0.05, r_Hi = 3.00 − 0.15 = 2.85, and
        ' a grade whose t falls below that gets r = 0.
        MKT_GAS_ATTD_GRD1_HI_PCT = drMKT("GAS_ATTD_GRD1_HI_PCT")
        MKT_GAS_ATTD_GRD1_LO_PCT = drMKT("GAS_ATTD_GRD1_LO_PCT")
        MKT_GAS_ATTD_GRD2_HI_PCT = drMKT("GAS_ATTD_GRD2_HI_PCT")
        MKT_GAS_ATTD_GRD2_LO_PCT = drMKT("GAS_ATTD_GRD2_LO_PCT")
        MKT_GAS_ATTD_GRD3_HI_PCT = drMKT("GAS_ATTD_GRD3_HI_PCT")
        MKT_GAS_ATTD_GRD3_LO_PCT = drMKT("GAS_ATTD_GRD3_LO_PCT")
        ' Gas_PriceScore wraps these averages in NZ where it reads them, so a null stored here
        ' becomes 0 there and that grade's scoring block is skipped.
        MKT_GAS_PRICE_ATTD_GRD1_AVG = drMKT("GAS_PRICE_ATTD_GRD1_AVG")
        MKT_GAS_PRICE_ATTD_GRD2_AVG = drMKT("GAS_PRICE_ATTD_GRD2_AVG")
        MKT_GAS_PRICE_ATTD_GRD3_AVG = drMKT("GAS_PRICE_ATTD_GRD3_AVG")
        MKT_GAS_PRICE_SELF_GRD1_AVG = drMKT("GAS_PRICE_SELF_GRD1_AVG")
        MKT_GAS_PRICE_SELF_GRD2_AVG = drMKT("GAS_PRICE_SELF_GRD2_AVG")
        MKT_GAS_PRICE_SELF_GRD3_AVG = drMKT("GAS_PRICE_SELF_GRD3_AVG")
        MKT_GAS_SELF_GRD1_HI_PCT = drMKT("GAS_SELF_GRD1_HI_PCT")
        MKT_GAS_SELF_GRD1_LO_PCT = drMKT("GAS_SELF_GRD1_LO_PCT")
        MKT_GAS_SELF_GRD2_HI_PCT = drMKT("GAS_SELF_GRD2_HI_PCT")
        MKT_GAS_SELF_GRD2_LO_PCT = drMKT("GAS_SELF_GRD2_LO_PCT")
        MKT_GAS_SELF_GRD3_HI_PCT = drMKT("GAS_SELF_GRD3_HI_PCT")
        MKT_GAS_SELF_GRD3_LO_PCT = drMKT("GAS_SELF_GRD3_LO_PCT")
        MKT_OIL_CHANGE_AVG = drMKT("OIL_CHANGE_AVG")
        MKT_PRODUCT_RATIO_CNG = drMKT("PRODUCT_RATIO_CNG")
        MKT_PRODUCT_RATIO_DSL_GRD1 = drMKT("PRODUCT_RATIO_DSL_GRD1")
        MKT_PRODUCT_RATIO_DSL_GRD2 = drMKT("PRODUCT_RATIO_DSL_GRD2")
        ' In Gas_PriceScore each grade's weight is its product ratio times the service ratio. A
        ' grade 1 ratio of 0.6 with an attended ratio of 0.5 gives 0.3 before the common 0.02
        ' factor.
        MKT_PRODUCT_RATIO_GAS_GRD1 = drMKT("PRODUCT_RATIO_GAS_GRD1")
        MKT_PRODUCT_RATIO_GAS_GRD2 = drMKT("PRODUCT_RATIO_GAS_GRD2")
        MKT_PRODUCT_RATIO_GAS_GRD3 = drMKT("PRODUCT_RATIO_GAS_GRD3")
        MKT_QSR_SALES_AVG = drMKT("QSR_SALES_AVG")
        MKT_SERVICE_RATIO_ATTD_DSL = drMKT("SERVICE_RATIO_ATTD_DSL")
        ' If every priced grade ends with a weight of 0 from these ratios, Gas_PriceScore gives
        ' each priced grade a weight of 1 instead.
        MKT_SERVICE_RATIO_ATTD_GAS = drMKT("SERVICE_RATIO_ATTD_GAS")
        MKT_SERVICE_RATIO_CNG = drMKT("SERVICE_RATIO_CNG")
        MKT_SERVICE_RATIO_SELF_DSL = drMKT("SERVICE_RATIO_SELF_DSL")
        MKT_SERVICE_RATIO_SELF_GAS = drMKT("SERVICE_RATIO_SELF_GAS")
        MKT_WASH_PRICE_AVG = drMKT("WASH_PRICE_AVG")
        MKT_WSH_VOL_AVG = drMKT("WSH_VOL_AVG")

        ' This always returns True, so a caller cannot tell from the result whether any field was
        ' blank.
        Return True
    End Function


#End Region


End Module
