''' <summary>
''' Checks one surveyed outlet's data against quality rules and collects each failed rule as a
''' message and a field name in the shared Errorlist_JP array. The two LogicChecks_Japan overloads
''' run rule formulas held as data: each formula is applied as a DataTable.Select filter over outlet
''' rows, and any match records that rule. LogicChecks_JapanOld instead copies one DataRow into the
''' private fields through InitGlobalVars and then calls the fixed rule functions. Those functions
''' read the fields through NVL, so null, empty and zero values all compare as 0. Every pass resets
''' Error_Index_JP and appends through Fill_In_List, so the module-level state supports one pass at
''' a time, and callers read the results after the pass ends.
''' </summary>
Module QCONTROL_JP

    Public ListOfErrors_JP As String
    ''' <summary>
    ''' Rows 0 to 50 each hold one finding: column 1 holds the message and column 2 the field name,
    ''' while column 0 is not written here. Cells are not cleared between passes, so only rows below
    ''' Error_Index_JP belong to the latest pass.
    ''' </summary>
    Public Errorlist_JP(50, 2) As String
    ''' <summary>
    ''' Holds the message of the latest finding only; each entry point clears it first.
    ''' </summary>
    Public Error_Message_JP As String
    ''' <summary>
    ''' Counts the findings of the current pass and names the next free row of Errorlist_JP; each
    ''' entry point sets it back to 0 before checking.
    ''' </summary>
    Public Error_Index_JP As Integer = 0
    ''' <summary>
    ''' These untyped fields are Object values copied from one outlet row by InitGlobalVars and read
    ''' by the rule functions below. A field that InitGlobalVars does not assign keeps its initial
    ''' Nothing, which NVL treats like an empty value.
    ''' </summary>
    Private P2_OFFR_ANS
    Private LOT_FRONT_RANGE_LK
    Private LOT_DEPTH_RANGE_LK
    Private STREET_TYPE_LK
    Private EX_TYPE_BUSINESS_ABBR_TEXT
    Private ACC_RATE
    Private VIS_RATE
    Private BUILDING_APPEARANCE_RATE
    Private CLNT_OUTL_ID
    Private LICENSE_RICE
    Private FF_FRIED_CHICKEN
    Private FF_NOODLES
    Private FF_OTHER
    Private FF_HOTCHEF
    Private LUXURY_GOODS_OFFR
    Private MISC_GOODS_OFFR
    Private EX_COMPANY_OUTLET
    Private ADDRESS
    Private P1_VOL
    Private P2_VOL
    Private P1_OFFR_ANS
    Private P3_VOL
    Private OPERATION_TYPE
    Private TAC_TYPE
    Private STRAT_LK
    Private CLEANNESS_RATE
    Private CLNT_OUTL_ANS
    Private P4_VOL
    Private P5_VOL
    Private TYPE_BUSINESS_LK
    Private CLERK_SERVICE_RATE
    Private SEAWEEDS_OFFR
    Private BREAD_OFFR

    Private BREAD_PRODUCTS_RATE
    Private GONDOLA_SIZE_BREAD


    Private MEAT_OFFR
    Private FROZEN_OFFR
    Private PRODUCE_OFFR
    Private DELI_OFFR
    Private P3_OFFR_ANS
    Private P4_OFFR_ANS
    Private P5_OFFR_ANS
    Private PRICE_CARD_DISPLAY_RATE
    Private APPARATUS_UTENSIL_RATE
    Private P1_BR_NAME
    Private P2_BR_NAME
    Private P3_BR_NAME
    Private P4_BR_NAME
    Private P5_BR_NAME
    Private MON_FRI_HOURS
    Private SRVY_DATE
    Private SAT_HOURS
    Private P1_O_OVRD
    Private LATY_NUM
    Private LONX_NUM
    Private NEW_ALTER_CLOSE_LK
    Private OUTL_ID
    Private SUBURB
    Private OUTL_NAME
    Private P1_A_OVRD
    Private P2_OVRD_A_SCR
    Private SHUKEI_CODE
    Private P5_OVRD_A_SCR
    Private P1_OVRD_B_SCR_B1_NUM
    Private P2_OVRD_B_SCR_B1_NUM
    Private NEATNESS_OF_ITEM_DISPLAY_RATE
    Private REGION_CODE

    Private EX_BRAND_CODE
    Private SEC_TRAF_LK
    Private LOCATION_CORNER
    Private LICENSE_TOBACCO
    Private LICENSE_LIQUOR
    Private GONDOLA_SIZE_BENTO
    Private GONDOLA_SIZE_FRESH_MEAT
    Private GONDOLA_SIZE_ROOM_TEMP_LIQUORS
    Private MULTIMEDIA_STATION_OFFR
    Private UTILITY_PMT_OFFR
    Private ATM_OFFR

    Private FF_ODEN
    Private FF_HAMBURGER
    Private PRICE_HAPPO_SHU
    Private PRICE_RICE
    Private PRICE_EGG
    Private PRICE_MILK
    Private PRICE_BREAD
    Private OUT_OF_STOCK_RATING
    Private INSIDE_PROMO_MERCH_RATE
    Private GONDOLA_SIZE_PRODUCE
    Private GONDOLA_SIZE_FRESH_FISH
    Private GONDOLA_SIZE_DAIRY
    Private LOCATION_T_INT
    Private LOCATION_INSIDE_OTHER
    Private LOCATION_SHOPPING
    Private LOCATION_RESIDENTIAL
    Private PRI_TRAF_LK
    Private SUN_HOURS
    Private DAY_CLOSED_PER_WEEK
    Private SALES_AREA_SIZE
    Private REGULAR_REGISTER_CNT
    Private EXPRESS_REGISTER_CNT
    Private FREEZER_DOOR_CNT
    Private REFRIGERATOR_DOOR_CNT
    Private OPEN_CASE_WIDTH
    Private GONDOLA_SIZE_DELI
    Private GONDOLA_SIZE_COOKED_NOODLES
    Private PROX_SUBWAY_RAIL_RATE
    Private PROXIMITY_SCHOOLS_RATE
    Private PROXIMITY_MAJOR_PARKING_RATE
    Private PROXIMITY_OTHER_RATE
    Private DEDICATED_PARKING_CNT
    Private CURB_PARKING_RATE
    Private PARKING_ACCESS_FRONT_CODE
    Private PARKING_ACCESS_SIDE_CODE
    Private DATE_OPENED
    Private DATE_REHAB
    Private DATE_CLOSED
    Private SALES_LAST_YEAR
    Private SALES_TWO_YEARS_AGO
    Private COMMENT_TXT
    Private SWEETS_OFFR
    Private BEVERAGES_OFFR
    Private SPICES_OFFR
    Private DAIRY_OFFR
    Private EX_TERRITORY
    Private EX_CARDTYPE
    Private EX_SUBURB_CODE
    Private EX_TYPE_BUSINESS_NAME_TEXT
    Private EX_OLD_CHAINCODE
    Private EX_ORIG_OUTLET
    Private EX_SHUKEI_NAME_TXT
    Private EX_REGION_NAME_TXT
    Private EX_KANJI_BRAND
    Private FRONT_STREET_LANE_CNT
    Private SIDE_STREET_LANE_CNT
    Private PARKING_ENTRANCES_CNT
    Private PARKING_CONVENIENCE_RATE
    Private MAILBOX_OFFR
    Private FF_MUSHI_MANJU
    Private T_MPSI_DIV
    Private SHIOBOSHI_OFFR
    Private BENTO_OFFR
    Private RAW_NOODLES_OFFR
    Private ICECREAM_OFFR
    Private LIQUOR_OFFR
    Private ISL_GRP_NUM

    ''' <summary>
    ''' Returns Def when S equals Nothing under late binding, which also holds for an empty string
    ''' or a numeric 0, e.g. Isnothing(0, 5) gives 5; any other S is returned unchanged.
    ''' </summary>
    Function Isnothing(S, Def)

        If S = Nothing Then
            Isnothing = Def
        Else
            Isnothing = S
        End If

    End Function

    ''' <summary>
    ''' Copies each named column of one outlet row into the matching private field and keeps DBNull
    ''' as it is; the rule functions wrap each read in NVL, which turns DBNull into Nothing.
    ''' DataRow.Item throws ArgumentException when the row's table lacks one of these column names,
    ''' so the source row must carry all of them.
    ''' </summary>
    Public Sub InitGlobalVars(ByVal rsO As DataRow)

        LOT_FRONT_RANGE_LK = rsO.Item("LOT_FRONT_RANGE_LK")
        LOT_DEPTH_RANGE_LK = rsO.Item("LOT_DEPTH_RANGE_LK")
        STREET_TYPE_LK = rsO.Item("STREET_TYPE_LK")
        EX_TYPE_BUSINESS_ABBR_TEXT = rsO.Item("EX_TYPE_BUSINESS_ABBR_TEXT")
        ACC_RATE = rsO.Item("ACC_RATE")
        VIS_RATE = rsO.Item("VIS_RATE")
        BUILDING_APPEARANCE_RATE = rsO.Item("BUILDING_APPEARANCE_RATE")
        LICENSE_RICE = rsO.Item("LICENSE_RICE")
        FF_FRIED_CHICKEN = rsO.Item("FF_FRIED_CHICKEN")
        FF_NOODLES = rsO.Item("FF_NOODLES")
        FF_OTHER = rsO.Item("FF_OTHER")
        FF_HOTCHEF = rsO.Item("FF_HOTCHEF")
        LUXURY_GOODS_OFFR = rsO.Item("LUXURY_GOODS_OFFR")
        MISC_GOODS_OFFR = rsO.Item("MISC_GOODS_OFFR")
        ADDRESS = rsO.Item("ADDRESS")
        P1_VOL = rsO.Item("P1_VOL")
        P1_OFFR_ANS = rsO.Item("P1_OFFR_ANS")
        ' The field name differs from its column, TYPE_OF_OPERATION, which is the name the rule
        ' messages and focus fields use.
        OPERATION_TYPE = rsO.Item("TYPE_OF_OPERATION")
        TAC_TYPE = rsO.Item("TAC_TYPE")
        CLEANNESS_RATE = rsO.Item("CLEANNESS_RATE")
        TYPE_BUSINESS_LK = rsO.Item("TYPE_BUSINESS_LK")
        CLERK_SERVICE_RATE = rsO.Item("CLERK_SERVICE_RATE")
        SEAWEEDS_OFFR = rsO.Item("SEAWEEDS_OFFR")
        BREAD_OFFR = rsO.Item("BREAD_OFFR")
        BREAD_PRODUCTS_RATE = rsO.Item("BREAD_PRODUCTS_RATE")
        GONDOLA_SIZE_BREAD = rsO.Item("GONDOLA_SIZE_BREAD")
        MEAT_OFFR = rsO.Item("MEAT_OFFR")
        FROZEN_OFFR = rsO.Item("FROZEN_OFFR")
        PRODUCE_OFFR = rsO.Item("PRODUCE_OFFR")
        DELI_OFFR = rsO.Item("DELI_OFFR")
        PRICE_CARD_DISPLAY_RATE = rsO.Item("PRICE_CARD_DISPLAY_RATE")
        APPARATUS_UTENSIL_RATE = rsO.Item("APPARATUS_UTENSIL_RATE")
        P1_BR_NAME = rsO.Item("P1_BR_NAME")
        MON_FRI_HOURS = rsO.Item("MON_FRI_HOURS")
        SRVY_DATE = rsO.Item("SRVY_DATE")
        SAT_HOURS = rsO.Item("SAT_HOURS")
        LATY_NUM = rsO.Item("LATY_NUM")
        LONX_NUM = rsO.Item("LONX_NUM")
        OUTL_ID = rsO.Item("OUTL_ID")
        SUBURB = rsO.Item("SUBURB")
        OUTL_NAME = rsO.Item("OUTL_NAME")
        P1_A_OVRD = rsO.Item("P1_A_OVRD")
        P1_O_OVRD = rsO.Item("P1_O_OVRD")

        SHUKEI_CODE = rsO.Item("SHUKEI_CODE")
        NEATNESS_OF_ITEM_DISPLAY_RATE = rsO.Item("NEATNESS_OF_ITEM_DISPLAY_RATE")
        REGION_CODE = rsO.Item("REGION_CODE")

        EX_BRAND_CODE = rsO.Item("EX_BRAND_CODE")
        SEC_TRAF_LK = rsO.Item("SEC_TRAF_LK")
        LOCATION_CORNER = rsO.Item("LOCATION_CORNER")
        LICENSE_TOBACCO = rsO.Item("LICENSE_TOBACCO")
        LICENSE_LIQUOR = rsO.Item("LICENSE_LIQUOR")
        GONDOLA_SIZE_BENTO = rsO.Item("GONDOLA_SIZE_BENTO")
        GONDOLA_SIZE_FRESH_MEAT = rsO.Item("GONDOLA_SIZE_FRESH_MEAT")
        GONDOLA_SIZE_ROOM_TEMP_LIQUORS = rsO.Item("GONDOLA_SIZE_ROOM_TEMP_LIQUORS")
        MULTIMEDIA_STATION_OFFR = rsO.Item("MULTIMEDIA_STATION_OFFR")
        UTILITY_PMT_OFFR = rsO.Item("UTILITY_PMT_OFFR")
        ATM_OFFR = rsO.Item("ATM_OFFR")

        FF_ODEN = rsO.Item("FF_ODEN")
        FF_HAMBURGER = rsO.Item("FF_HAMBURGER")
        PRICE_HAPPO_SHU = rsO.Item("PRICE_HAPPO_SHU")
        PRICE_RICE = rsO.Item("PRICE_RICE")
        PRICE_EGG = rsO.Item("PRICE_EGG")
        PRICE_MILK = rsO.Item("PRICE_MILK")
        PRICE_BREAD = rsO.Item("PRICE_BREAD")
        OUT_OF_STOCK_RATING = rsO.Item("OUT_OF_STOCK_RATING")
        INSIDE_PROMO_MERCH_RATE = rsO.Item("INSIDE_PROMO_MERCH_RATE")
        GONDOLA_SIZE_PRODUCE = rsO.Item("GONDOLA_SIZE_PRODUCE")
        GONDOLA_SIZE_FRESH_FISH = rsO.Item("GONDOLA_SIZE_FRESH_FISH")
        GONDOLA_SIZE_DAIRY = rsO.Item("GONDOLA_SIZE_DAIRY")
        LOCATION_T_INT = rsO.Item("LOCATION_T_INT")
        LOCATION_INSIDE_OTHER = rsO.Item("LOCATION_INSIDE_OTHER")
        LOCATION_SHOPPING = rsO.Item("LOCATION_SHOPPING")
        LOCATION_RESIDENTIAL = rsO.Item("LOCATION_RESIDENTIAL")
        PRI_TRAF_LK = rsO.Item("PRI_TRAF_LK")
        SUN_HOURS = rsO.Item("SUN_HOURS")
        DAY_CLOSED_PER_WEEK = rsO.Item("DAY_CLOSED_PER_WEEK")
        SALES_AREA_SIZE = rsO.Item("SALES_AREA_SIZE")
        REGULAR_REGISTER_CNT = rsO.Item("REGULAR_REGISTER_CNT")
        EXPRESS_REGISTER_CNT = rsO.Item("EXPRESS_REGISTER_CNT")
        FREEZER_DOOR_CNT = rsO.Item("FREEZER_DOOR_CNT")
        REFRIGERATOR_DOOR_CNT = rsO.Item("REFRIGERATOR_DOOR_CNT")
        OPEN_CASE_WIDTH = rsO.Item("OPEN_CASE_WIDTH")
        GONDOLA_SIZE_DELI = rsO.Item("GONDOLA_SIZE_DELI")
        GONDOLA_SIZE_COOKED_NOODLES = rsO.Item("GONDOLA_SIZE_COOKED_NOODLES")
        PROX_SUBWAY_RAIL_RATE = rsO.Item("PROX_SUBWAY_RAIL_RATE")
        PROXIMITY_SCHOOLS_RATE = rsO.Item("PROXIMITY_SCHOOLS_RATE")
        PROXIMITY_MAJOR_PARKING_RATE = rsO.Item("PROXIMITY_MAJOR_PARKING_RATE")
        PROXIMITY_OTHER_RATE = rsO.Item("PROXIMITY_OTHER_RATE")
        DEDICATED_PARKING_CNT = rsO.Item("DEDICATED_PARKING_CNT")
        CURB_PARKING_RATE = rsO.Item("CURB_PARKING_RATE")
        PARKING_ACCESS_FRONT_CODE = rsO.Item("PARKING_ACCESS_FRONT_CODE")
        PARKING_ACCESS_SIDE_CODE = rsO.Item("PARKING_ACCESS_SIDE_CODE")
        DATE_OPENED = rsO.Item("DATE_OPENED")
        DATE_REHAB = rsO.Item("DATE_REHAB")
        DATE_CLOSED = rsO.Item("DATE_CLOSED")
        SALES_LAST_YEAR = rsO.Item("SALES_LAST_YEAR")
        SALES_TWO_YEARS_AGO = rsO.Item("SALES_TWO_YEARS_AGO")
        COMMENT_TXT = rsO.Item("COMMENT_TXT")
        SWEETS_OFFR = rsO.Item("SWEETS_OFFR")
        BEVERAGES_OFFR = rsO.Item("BEVERAGES_OFFR")
        SPICES_OFFR = rsO.Item("SPICES_OFFR")
        DAIRY_OFFR = rsO.Item("DAIRY_OFFR")

        EX_KANJI_BRAND = rsO.Item("EX_KANJI_BRAND")

        FRONT_STREET_LANE_CNT = rsO.Item("FRONT_STREET_LANE_CNT")
        SIDE_STREET_LANE_CNT = rsO.Item("SIDE_STREET_LANE_CNT")
        PARKING_ENTRANCES_CNT = rsO.Item("PARKING_ENTRANCES_CNT")
        PARKING_CONVENIENCE_RATE = rsO.Item("PARKING_CONVENIENCE_RATE")
        MAILBOX_OFFR = rsO.Item("MAILBOX_OFFR")

        FF_MUSHI_MANJU = rsO.Item("FF_MUSHI_MANJU")


        BENTO_OFFR = rsO.Item("BENTO_OFFR")
        RAW_NOODLES_OFFR = rsO.Item("RAW_NOODLES_OFFR")
        ICECREAM_OFFR = rsO.Item("ICECREAM_OFFR")
        LIQUOR_OFFR = rsO.Item("LIQUOR_OFFR")
    End Sub
    ''' <summary>
    ''' Applies each rule row of errorTable to the outlet whose outl_id equals id. The rule's
    ''' Formula text is joined to an outl_id filter and run through dtOUTL.Select, and a non-empty
    ''' result records the rule's ErrorMessage and focusField. Findings appear in the rule table's
    ''' row order.
    ''' </summary>
    Public Sub LogicChecks_Japan(id As Integer, ByVal errorTable As DataTable, dtOUTL As DataTable)
        Try

            ListOfErrors_JP = ""
            Error_Message_JP = ""
            Error_Index_JP = 0


            ' With no rule table the pass ends here with the count already reset to 0, so the
            ' caller sees no findings.
            If errorTable Is Nothing Then Exit Sub
            Dim index As Integer = 0
            For iRow As Integer = 0 To errorTable.Rows.Count - 1

                index = index + 1
                Dim EncontreError As Boolean = False
                ' Select expressions write text literals in single quotes, so every double quote
                ' in the stored formula becomes a single quote, e.g. NAME = "X" becomes NAME =
                ' 'X'. The formula is appended after And with no extra parentheses, and And binds
                ' tighter than Or, so a formula whose top level uses Or must bring its own
                ' parentheses to stay limited to this outlet.
                Dim Expression As String = errorTable.Rows(iRow)("Formula").ToString().Replace("""", "'")
                Expression = Expression

                ' Select raises an exception on a formula it cannot parse or evaluate. The Catch
                ' then ends the whole pass at that rule and shows the message with the outlet id;
                ' entries already added stay listed.
                For Each dN As DataRow In dtOUTL.Select("(outl_id=" & id & ") " & " and " & Expression)
                    ' Only whether any row matched matters; several matching rows still yield one
                    ' finding for the rule.
                    EncontreError = True
                Next

                If EncontreError Then
                    '   Registro in Errores
                    Error_Message_JP = errorTable.Rows(iRow)("ErrorMessage").ToString()
                    Dim Variable As String = errorTable.Rows(iRow)("focusField").ToString()
                    Fill_In_List(Error_Message_JP, Variable)

                End If

            Next

        Catch ex As Exception
            ' Besides Select failures, the out-of-range write that Fill_In_List makes on a 52nd
            ' finding also lands here.
            MsgBox(ex.Message & " - " & id)
        End Try

    End Sub


    ''' <summary>
    ''' Writes the pair into the row that Error_Index_JP points at and then advances it, so findings
    ''' keep the order of the calls. Rows run from 0 to 50; a 52nd call in one pass writes past the
    ''' array and throws IndexOutOfRangeException, leaving the 51 stored findings in place.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)

        Errorlist_JP(Error_Index_JP, 1) = Error_Stng
        Errorlist_JP(Error_Index_JP, 2) = Variable
        Error_Index_JP = Error_Index_JP + 1

    End Sub

    ''' <summary>
    ''' Under late binding, S = Nothing is also true for an empty string or a numeric 0, so those
    ''' give "" rather than Def, while DBNull gives Def; e.g. NZ1(0, 9) is "" and NZ1(DBNull.Value,
    ''' 9) is 9. Anything else comes back as its ToString text.
    ''' </summary>
    Function NZ1(ByVal S, ByVal Def)
        ' This function converts a variant (0 or ‘’) to zero or ‘’

        If IsDBNull(S) Then
            NZ1 = Def
        ElseIf S = Nothing Then
            NZ1 = ""
        Else
            NZ1 = S.ToString()
        End If

    End Function
    ''' <summary>
    ''' Collapses DBNull, Nothing, an empty string and a numeric 0 into Nothing, and returns any
    ''' other value as text, e.g. NVL(25) is "25" and NVL(0) is Nothing. Callers compare the result
    ''' with numbers, where Nothing counts as 0 and the text is read as a number, or with "", which
    ''' Nothing equals. Text that is not numeric makes a numeric comparison throw
    ''' InvalidCastException.
    ''' </summary>
    Function NVL(ByVal vVal)
        NVL = NZ1(vVal, "")
        If NVL = "" Then
            NVL = Nothing
        Else
            NVL = vVal.ToString()
        End If
    End Function

    ''' <summary>
    ''' Runs the same kind of formula rules, but loads them itself and applies each Formula to the
    ''' whole of dtOUTL with no outlet filter, so a match in any row records the rule. The message
    ''' and the focus field are read by column position rather than by name.
    ''' </summary>
    Public Sub LogicChecks_Japan(ByVal dtOUTL As DataTable)
        Try

            ListOfErrors_JP = ""
            Error_Message_JP = ""
            Error_Index_JP = 0


            ' Selects the rules whose producto is 0, together with those whose Producto appears as
            ' a REF_PROD in PRODS with Modeled = 1.
            Dim errorTable = BD.queryDataTable("select * from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            Dim index As Integer = 0
            For iRow As Integer = 0 To errorTable.Rows.Count - 1

                index = index + 1
                Dim EncontreError As Boolean = False
                Dim Expression As String = errorTable.Rows(iRow)("Formula").ToString().Replace("""", "'")
                Expression = Expression

                For Each dN As DataRow In dtOUTL.Select(Expression)
                    EncontreError = True
                Next

                If EncontreError Then
                    '   Registro in Errores
                    Error_Message_JP = errorTable.Rows(iRow)(7).ToString()
                    Dim Variable As String = errorTable.Rows(iRow)(8).ToString()
                    Fill_In_List(Error_Message_JP, Variable)

                End If

            Next

        Catch ex As Exception
            ' Unlike the other overload, this message carries no outlet id.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the fixed rule set on one outlet row. It resets the pass, copies the row into the
    ''' private fields, then evaluates each check in turn and appends a finding for every check that
    ''' holds. Each rule function returns a Boolean, and the &lt;&gt; 0 tests read True as -1 and
    ''' False as 0. With no Try here, an exception, such as non-numeric text in a compared field,
    ''' stops the pass and reaches the caller with the findings added so far.
    ''' </summary>
    Public Sub LogicChecks_JapanOld(ByVal dr_erroecheck As DataRow)

        ListOfErrors_JP = ""
        Error_Message_JP = ""
        Error_Index_JP = 0

        ' Must run before the rule functions below, which read only the fields it fills; without
        ' it they would see the previous outlet's values.
        InitGlobalVars(dr_erroecheck)


        ' NVL yields Nothing for a null, empty or zero id, and Nothing equals "" here, so all
        ' three cases are reported.
        If NVL(dr_erroecheck.Item("OUTL_ID")) = "" Then
            Error_Message_JP = "Outlet number missing"
            Fill_In_List(Error_Message_JP, "EDS_ID")
        End If

        If NVL(dr_erroecheck("LOT_FRONT_RANGE_LK")) = "" Then
            Error_Message_JP = " Outlet does not have Lot Size - Front"
            Fill_In_List(Error_Message_JP, "LOT_FRONT_RANGE_LK")


        End If

        ' The value 1 in LOCATION_INSIDE_OTHER together with any positive SEC_TRAF_LK is reported,
        ' e.g. 1 and 3; a null traffic value becomes Nothing, which compares as 0 and passes.
        If ((NVL(dr_erroecheck("LOCATION_INSIDE_OTHER")) = 1) And (NVL(dr_erroecheck("SEC_TRAF_LK")) > 0)) Then
            Error_Message_JP = " Outlet has 1 Directional Location with Secondary Traffic count (LOCATION_INSIDE_OTHER,SEC_TRAF_LK)"
            Fill_In_List(Error_Message_JP, "SEC_TRAF_LK")
        End If
        If NZ(dr_erroecheck("TYPE_OF_OPERATION"), 0) = 0 Then
            Error_Message_JP = "Outlet has no Type Operation"
            Fill_In_List(Error_Message_JP, "TYPE_OF_OPERATION")
        End If

        ' Nothing compares equal to 0, so a null, empty or zero depth is reported alike.
        If (NVL(dr_erroecheck("LOT_DEPTH_RANGE_LK")) = 0) Then
            Error_Message_JP = "Outlet does not have Lot Size - Depth"
            Fill_In_List(Error_Message_JP, "LOT_DEPTH_RANGE_LK")

        End If

        ' Either coordinate being null, empty or exactly 0 is enough, and the finding points at
        ' LATY_NUM in both cases.
        If (NVL(LONX_NUM) = 0) Or (NVL(LATY_NUM) = 0) Then
            Error_Message_JP = "Outlet has no Latitude or Longitude"
            Fill_In_List(Error_Message_JP, "LATY_NUM")

        End If

        ' NVL returns text, so + here joins the values as strings instead of adding them, and the
        ' joined text is then read as a number for the < 1 test. For example, "1" with four
        ' empties gives "1" and passes, while five empties compare as 0 and are reported. The sums
        ' in wD_R12, wD_R8 and wD_R21 rely on the same behaviour.
        If (NVL(LOCATION_CORNER) + NVL(LOCATION_INSIDE_OTHER) + NVL(LOCATION_RESIDENTIAL) + NVL(LOCATION_SHOPPING) + NVL(LOCATION_T_INT)) < 1 Then
            Error_Message_JP = "Outlet has no Location identified (LOCATION_CORNER,LOCATION_INSIDE_OTHER,LOCATION_RESIDENTIAL,LOCATION_SHOPPING,LOCATION_T_INT)"
            Fill_In_List(Error_Message_JP, "LOCATION_INSIDE_OTHER")
        End If
        ' A row with TYPE_OF_OPERATION 6 is always reported by this check; eD_R89 and eD_R67 apply
        ' only to other types.
        If wD_R61_MAND() <> 0 Then
            Error_Message_JP = "Outlet is Closed or Under Construction"
            Fill_In_List(Error_Message_JP, "TYPE_OF_OPERATION")
        End If
        If eD_R89_MAND() <> 0 Then
            Error_Message_JP = "Outlet has zero CVS Volume, but Type Operation does not indicate Closed or Under Construction"
            Fill_In_List(Error_Message_JP, "P1_VOL")
        End If

        'wD_OS_R1_MAND_SIGO_WD 
        If eG_R1_MAND() <> 0 Then
            Error_Message_JP = "Outlet has no Outlet ID"
            Fill_In_List(Error_Message_JP, "OUTL_ID")
        End If
        'wD_OS_R4_MAND_SIGO_WD 
        If wG_R4_MAND() <> 0 Then
            Error_Message_JP = "Outlet has no Address"
            Fill_In_List(Error_Message_JP, "ADDRESS")
        End If


        'wD_OS_R80_SIGO_WD 
        If wD_R79() <> 0 Then
            Error_Message_JP = "Outlet has Area Score Override greater than 200"
            Fill_In_List(Error_Message_JP, "P1_A_OVRD")
        End If

        'wD_OS_R81_SIGO_WD 
        If wD_R80() <> 0 Then
            Error_Message_JP = "Outlet has Brand Concept Override less than .7 or greater than 2.0"
            Fill_In_List(Error_Message_JP, "P1_OVRD_B_SCR_B1_NUM")
        End If

        'wD_OS_R83_SIGO_WD 
        If wD_R82() <> 0 Then
            Error_Message_JP = "Outlet has Operations Score Override greater than 200"
            Fill_In_List(Error_Message_JP, "P1_O_OVRD")
        End If
        'wD_OS_R88
        If eD_R40() <> 0 Then
            Error_Message_JP = "Outlet has Monday - Friday Hours Open out of range (Valid range is 1 - 24)"
            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If
        'wD_OS_R89
        If eD_R41() <> 0 Then
            Error_Message_JP = "Outlet has Saturday Hours Open out of range (Valid range is 0 - 24)"
            Fill_In_List(Error_Message_JP, "SAT_HOURS")
        End If
        'wD_OS_R90
        If eD_R42() <> 0 Then
            Error_Message_JP = "Outlet has Sunday Hours Open out of range (Valid range is 0 - 24)"
            Fill_In_List(Error_Message_JP, "SUN_HOURS")
        End If
        'wD_OS_R93
        If eD_R44() <> 0 Then
            Error_Message_JP = "Outlet has Number of Regular Registers out of range (Valid range is 0-99)"
            Fill_In_List(Error_Message_JP, "REGULAR_REGISTER_CNT")
        End If


        'wD_OS_R94
        If eD_R45() <> 0 Then
            Error_Message_JP = "Outlet has Sales Area out of range (Valid range is 0 - 99999)"
            Fill_In_List(Error_Message_JP, "SALES_AREA_SIZE")
        End If

        'wD_OS_R95
        If eD_R46() <> 0 Then
            Error_Message_JP = "Outlet has Number of Cooler Doors out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "REFRIGERATOR_DOOR_CNT")
        End If
        'wD_OS_R96

        If eD_R47() <> 0 Then
            Error_Message_JP = "Outlet has Number of Express Registers out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "EXPRESS_REGISTER_CNT")
        End If

        'wD_OS_R97

        If eD_R48() <> 0 Then
            Error_Message_JP = "Outlet has Number of Dedicated Parking Spaces out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "DEDICATED_PARKING_CNT")
        End If

        ' wD_OS_R98

        If eD_R49() <> 0 Then
            Error_Message_JP = "Outlet has Open Case Width out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "OPEN_CASE_WIDTH")
        End If

        ' wD_OS_R99
        If eD_R50() <> 0 Then
            Error_Message_JP = "Outlet has Number of Freezer Doors out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "FREEZER_DOOR_CNT")
        End If

        'wD_OS_R100

        If eD_R51() <> 0 Then
            Error_Message_JP = "Outlet has Egg Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_EGG")
        End If




        'wD_OS_R102
        If eD_R52() <> 0 Then
            Error_Message_JP = "Outlet has Milk Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_MILK")
        End If
        'wD_OS_R103

        If eD_R53() <> 0 Then
            Error_Message_JP = "Outlet has Bread Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_BREAD")
        End If

        If eD_R67() <> 0 Then
            Error_Message_JP = "Outlet is not Closed or Under Construction, but Manned Hours are zero (0)"
            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If

        'wD_OS_R124_SIGO_WD 
        If eD_R72() <> 0 Then
            Error_Message_JP = "Outlet has CVS Volume with no Type Business"
            Fill_In_List(Error_Message_JP, "TYPE_BUSINESS_LK")
        End If

        'wD_OS_R128_SIGO_WD 
        If wD_R12() <> 0 Then
            Error_Message_JP = "Outlet has one but not both of the following:  Frozen Food Product Offered, Freezer Doors"
            Fill_In_List(Error_Message_JP, "FROZEN_OFFR")
        End If


        'wD_OS_R132_SIGO_WD 
        If wD_R16() <> 0 Then
            Error_Message_JP = "Outlet has no Registers"
            Fill_In_List(Error_Message_JP, "REGULAR_REGISTER_CNT")
        End If
        '
        'wD_OS_R134_SIGO_WD 
        If wD_R18() <> 0 Then
            Error_Message_JP = "Outlet has no Egg Price"
            Fill_In_List(Error_Message_JP, "PRICE_EGG")
        End If

        'wD_OS_R138_SIGO_WD 
        If wD_R21() <> 0 Then
            Error_Message_JP = "Outlet has no Products Offered (SWEETS_OFFR,BEVERAGES_OFFR,SPICES_OFFR,DAIRY_OFFR,SEAWEEDS_OFFR,BREAD_OFFR,MEAT_OFFR,FROZEN_OFFR,PRODUCE_OFFR,SHIOBOSHI_OFFR,DELI_OFFR)"
            Fill_In_List(Error_Message_JP, "SWEETS_OFFR")
        End If


        'wD_OS_R141_SIGO_WD 
        If wD_R23() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Accessibility"
            Fill_In_List(Error_Message_JP, "ACC_RATE")
        End If
        'wD_OS_R142_SIGO_WD 
        If wD_R24() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Building Appearance"
            Fill_In_List(Error_Message_JP, "BUILDING_APPEARANCE_RATE")
        End If
        'wD_OS_R143_SIGO_WD 
        If wD_R25() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Visibility"
            Fill_In_List(Error_Message_JP, "VIS_RATE")
        End If

        'wD_OS_R144_SIGO_WD 
        If wD_R26() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Cleanness"
            Fill_In_List(Error_Message_JP, "CLEANNESS_RATE")
        End If

        'wD_OS_R145_SIGO_WD 
        If wD_R27() <> 0 Then
            Error_Message_JP = "Outlet has no Selling Space"
            Fill_In_List(Error_Message_JP, "SALES_AREA_SIZE")
        End If

        'wD_OS_R147

        If wD_R29() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Apparatus / Utensils"
            Fill_In_List(Error_Message_JP, "APPARATUS_UTENSIL_RATE")
        End If


        'wD_OS_R148

        If wD_R30() <> 0 Then
            Error_Message_JP = "Outlet has no Dedicated Parking Spaces"
            Fill_In_List(Error_Message_JP, "DEDICATED_PARKING_CNT")
        End If

        'wD_OS_R149

        If wD_R31() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Neatness of Item Display"
            Fill_In_List(Error_Message_JP, "NEATNESS_OF_ITEM_DISPLAY_RATE")
        End If

        'wD_OS_R150

        If wD_R32() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Out of Stock"
            Fill_In_List(Error_Message_JP, "OUT_OF_STOCK_RATING")
        End If


        'wD_OS_R151

        If wD_R33() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Inside Promotion / Merchandising"
            Fill_In_List(Error_Message_JP, "INSIDE_PROMO_MERCH_RATE")
        End If

        'wD_OS_R152

        If wD_R34() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Price Card Display"
            Fill_In_List(Error_Message_JP, "PRICE_CARD_DISPLAY_RATE")
        End If
        'wD_OS_R5_SIGO_WD 

        If wD_R8() <> 0 Then
            Error_Message_JP = "Outlet has one but not both of the following:  Bread Product Offered, Bread Price"
            Fill_In_List(Error_Message_JP, "BREAD_PRODUCTS_RATE")
        End If

        ' A value above 24 in MON_FRI_HOURS, SAT_HOURS or SUN_HOURS is also caught by eD_R40,
        ' eD_R41 or eD_R42, so for example 25 Saturday hours yields two findings.
        If wD_R81() <> 0 Then
            Error_Message_JP = "Outlet has Hours Open greater than 24"
            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If

    End Sub
    ''' <summary>
    ''' True when the Monday to Friday hours are above 24 or below 1; an empty value counts as 0 and
    ''' is reported, e.g. empty or 25 fails while 12 passes.
    ''' </summary>
    Function eD_R40() '(MON_FRI_HOURS > 24)Or([MON_FRI_HOURS] < 1))

        eD_R40 = ((NVL(MON_FRI_HOURS) > 24) Or (NVL(MON_FRI_HOURS) < 1))


    End Function


    ''' <summary>
    ''' Unlike eD_R40, the lower bound here is 0, so an empty or zero Saturday passes; only values
    ''' above 24 or below 0 fail.
    ''' </summary>
    Function eD_R41()

        eD_R41 = ((NVL(SAT_HOURS) > 24) Or (NVL(SAT_HOURS) < 0))

    End Function


    Function eD_R42()


        eD_R42 = ((NVL(SUN_HOURS) > 24) Or (NVL(SUN_HOURS) < 0))

    End Function


    ''' <summary>
    ''' As in the other range checks up to eD_R53, an empty value counts as 0 and falls inside the
    ''' range, so only present values outside 0 to 99 are reported, e.g. 120 or -1.
    ''' </summary>
    Function eD_R44()
        eD_R44 = ((NVL(REGULAR_REGISTER_CNT) > 99) Or (NVL(REGULAR_REGISTER_CNT) < 0))

    End Function


    Function eD_R45()
        eD_R45 = ((NVL(SALES_AREA_SIZE) > 99999) Or (NVL(SALES_AREA_SIZE) < 0))

    End Function


    Function eD_R46()

        eD_R46 = ((NVL(REFRIGERATOR_DOOR_CNT) > 99) Or (NVL(REFRIGERATOR_DOOR_CNT) < 0))

    End Function


    Function eD_R47()

        eD_R47 = ((NVL(EXPRESS_REGISTER_CNT) > 99) Or (NVL(EXPRESS_REGISTER_CNT) < 0))


    End Function


    Function eD_R48()
        'wD_OS_R97


        eD_R48 = ((NVL(DEDICATED_PARKING_CNT) > 999) Or (NVL(DEDICATED_PARKING_CNT) < 0))
    End Function

    Function eD_R49()

        eD_R49 = ((NVL(OPEN_CASE_WIDTH) > 99) Or (NVL(OPEN_CASE_WIDTH) < 0))

    End Function


    Function eD_R50()

        eD_R50 = ((NVL(FREEZER_DOOR_CNT) > 99) Or (NVL(FREEZER_DOOR_CNT) < 0))

    End Function


    Function eD_R51()

        eD_R51 = ((NVL(PRICE_EGG) > 999) Or (NVL(PRICE_EGG) < 0))


    End Function


    Function eD_R52()

        eD_R52 = ((NVL(PRICE_MILK) > 999) Or (NVL(PRICE_MILK) < 0))

    End Function


    Function eD_R53()

        eD_R53 = ((NVL(PRICE_BREAD) > 999) Or (NVL(PRICE_BREAD) < 0))

    End Function

    ''' <summary>
    ''' True when the first brand name is missing or only spaces; Trim turns Nothing into an empty
    ''' string.
    ''' </summary>
    Function eD_R64()
        eD_R64 = (Trim(NVL(P1_BR_NAME)) = "")

    End Function


    ''' <summary>
    ''' True for operation type 6 together with a STRAT_LK other than 3; an empty STRAT_LK counts as
    ''' 0 and so differs from 3.
    ''' </summary>
    Function eD_R65_MAND() '(([TYPE_OF_OPERATION]=6) And [STRAT_LK]<>3) 
        eD_R65_MAND = ((NVL(OPERATION_TYPE) = 6) And (NVL(STRAT_LK) <> 3))
    End Function
    ''' <summary>
    ''' True when the operation type is below 6, with empty counting as 0, and the primary traffic
    ''' is empty, zero or negative.
    ''' </summary>
    Function eD_R66()
        eD_R66 = ((NVL(OPERATION_TYPE) < 6) And (NVL(PRI_TRAF_LK) < 1))

    End Function

    ''' <summary>
    ''' Val reads each text as a number, so + here adds rather than joining strings, and the = 0
    ''' test binds before And. For example, 10, 8 and an empty Sunday give 18 and pass, while three
    ''' empties give 0 and are reported when the type is below 6, an empty type counting as 0.
    ''' </summary>
    Function eD_R67()
        eD_R67 = ((NVL(OPERATION_TYPE) < 6) And (Val(NVL(MON_FRI_HOURS)) + Val(NVL(SAT_HOURS)) + Val(NVL(SUN_HOURS))) = 0)
    End Function

    ''' <summary>
    ''' True when the secondary traffic is positive but the primary traffic is empty or zero.
    ''' </summary>
    Function eD_R69()
        eD_R69 = ((NVL(SEC_TRAF_LK) > 0) And (NVL(PRI_TRAF_LK) = 0))

    End Function


    ''' <summary>
    ''' True when operation type 6 comes with a positive P1_VOL.
    ''' </summary>
    Function eD_R71()
        eD_R71 = ((NVL(OPERATION_TYPE) = 6) And ((NVL(P1_VOL) > 0)))

    End Function

    ''' <summary>
    ''' True when P1_VOL is positive but TYPE_BUSINESS_LK is empty, zero or negative.
    ''' </summary>
    Function eD_R72()
        eD_R72 = ((NVL(TYPE_BUSINESS_LK) < 1) And ((NVL(P1_VOL) > 0)))
    End Function
    'eD_R89
    Function eD_R89_MAND() ' (([TYPE_OF_OPERATION] <> 6) AND (P1_VOL < 1)) AND P1_OFFR_ANS> 0
        ' For example, type 2 with an empty P1_VOL (read as 0, below 1) and P1_OFFR_ANS 1 is
        ' reported; type 6, or an empty P1_OFFR_ANS, passes.
        eD_R89_MAND = ((NVL(OPERATION_TYPE) <> 6) And (NVL(P1_VOL) < 1)) And ((NVL(P1_OFFR_ANS)) > 0)
    End Function
    ''' <summary>
    ''' True for a positive P1_VOL when P1_OFFR_ANS is anything other than 1, empty included.
    ''' </summary>
    Function eD_R90_MAND() 'P1_OFFR_ANS <> 1 AND P1_VOL > 0
        eD_R90_MAND = (NVL(P1_OFFR_ANS) <> 1) And ((NVL(P1_VOL)) > 0)
    End Function


    ''' <summary>
    ''' Nothing equals 0, so a null, empty or zero id all give True.
    ''' </summary>
    Function eG_R1_MAND() 'outl_id=0
        eG_R1_MAND = (NVL(OUTL_ID) = 0)
    End Function

    ''' <summary>
    ''' True when exactly one of the frozen offer and the freezer doors is positive: the first part
    ''' needs at least one non-empty value, and the Not part rules out both being positive. For
    ''' example, offer 1 with empty doors is reported, while both positive or both empty pass.
    ''' </summary>
    Function wD_R12()
        wD_R12 = (((NVL(FROZEN_OFFR) + NVL(FREEZER_DOOR_CNT)) > 0) And Not ((NVL(FROZEN_OFFR) > 0) And (NVL(FREEZER_DOOR_CNT) > 0)))
    End Function


    ''' <summary>
    ''' True only when both register counts are empty or zero; either one being present passes.
    ''' </summary>
    Function wD_R16()

        wD_R16 = ((NVL(REGULAR_REGISTER_CNT) = 0) And (NVL(EXPRESS_REGISTER_CNT) = 0))

    End Function

    Function wD_R18()

        wD_R18 = (NVL(PRICE_EGG) = 0)

    End Function
    ''' <summary>
    ''' Joins all eleven offer values; with non-negative values the result counts as 0 only when
    ''' every one is empty or zero, so one offered category is enough to pass.
    ''' </summary>
    Function wD_R21()

        wD_R21 = ((NVL(SWEETS_OFFR) + NVL(BEVERAGES_OFFR) + NVL(SPICES_OFFR) + NVL(DAIRY_OFFR) + NVL(SEAWEEDS_OFFR) + NVL(BREAD_OFFR) + NVL(MEAT_OFFR) + NVL(FROZEN_OFFR) + NVL(PRODUCE_OFFR) + NVL(SHIOBOSHI_OFFR) + NVL(DELI_OFFR)) = 0)

    End Function

    ''' <summary>
    ''' Like the other presence checks through wD_R34, this treats null, empty and zero alike as
    ''' missing.
    ''' </summary>
    Function wD_R23()

        wD_R23 = (NVL(ACC_RATE) = 0)

    End Function

    Function wD_R24()

        wD_R24 = (NVL(BUILDING_APPEARANCE_RATE) = 0)

    End Function


    Function wD_R25()

        wD_R25 = (NVL(VIS_RATE) = 0)

    End Function


    Function wD_R26()

        wD_R26 = (NVL(CLEANNESS_RATE) = 0)

    End Function


    Function wD_R27()

        wD_R27 = (NVL(SALES_AREA_SIZE) = 0)

    End Function


    Function wD_R29()

        wD_R29 = (NVL(APPARATUS_UTENSIL_RATE) = 0)

    End Function



    Function wD_R30()

        wD_R30 = (NVL(DEDICATED_PARKING_CNT) = 0)

    End Function


    Function wD_R31()

        wD_R31 = (NVL(NEATNESS_OF_ITEM_DISPLAY_RATE) = 0)

    End Function


    Function wD_R32()

        wD_R32 = (NVL(OUT_OF_STOCK_RATING) = 0)

    End Function


    Function wD_R33()

        wD_R33 = (NVL(INSIDE_PROMO_MERCH_RATE) = 0)

    End Function


    Function wD_R34()

        wD_R34 = (NVL(PRICE_CARD_DISPLAY_RATE) = 0)

    End Function

    Function wD_R61_MAND() 'TYPE_OF_OPERATION=6

        wD_R61_MAND = (NVL(OPERATION_TYPE) = 6)

    End Function
    Function wD_R68_MAND()
        'Page_2    
        wD_R68_MAND = (NVL(LOCATION_CORNER = 1) And (NVL(SEC_TRAF_LK) = 0))

    End Function


    ''' <summary>
    ''' True only above 200, so exactly 200 and an empty override both pass; wD_R82 applies the same
    ''' bound.
    ''' </summary>
    Function wD_R79()
        wD_R79 = (NVL(P1_A_OVRD) > 200)
    End Function

    ''' <summary>
    ''' Applies the same exactly-one-of-two test as wD_R12. It pairs the bread price with the bread
    ''' gondola size when Utilities.Version1 is 5 or more, and with the bread offer flag otherwise;
    ''' e.g. gondola 3 with an empty price is reported in the first branch.
    ''' </summary>
    Function wD_R8()
        'Page_2 
        If Utilities.Version1 >= 5 Then
            wD_R8 = (((NVL(GONDOLA_SIZE_BREAD) + NVL(PRICE_BREAD)) > 0) And Not ((NVL(GONDOLA_SIZE_BREAD) > 0) And (NVL(PRICE_BREAD) > 0)))
        Else
            wD_R8 = (((NVL(BREAD_OFFR) + NVL(PRICE_BREAD)) > 0) And Not ((NVL(BREAD_OFFR) > 0) And (NVL(PRICE_BREAD) > 0)))

        End If

    End Function


    ''' <summary>
    ''' True only for a present override outside 0.7 to 2, e.g. 0.5 or 2.5; an empty or zero value
    ''' fails the first test and so passes, and 0.7 and 2 themselves also pass.
    ''' </summary>
    Function wD_R80()

        wD_R80 = (NVL(P1_OVRD_B_SCR_B1_NUM) > 0) And ((NVL(P1_OVRD_B_SCR_B1_NUM) < 0.7) Or (NVL(P1_OVRD_B_SCR_B1_NUM) > 2))

    End Function


    Function wD_R81()

        wD_R81 = (NVL(MON_FRI_HOURS) > 24) Or (NVL(SAT_HOURS) > 24) Or (NVL(SUN_HOURS) > 24)

    End Function


    Function wD_R82()

        wD_R82 = (NVL(P1_O_OVRD) > 200)

    End Function


    ''' <summary>
    ''' True when the address is missing, empty or only spaces; NVL's Nothing goes through Trim as
    ''' an empty string.
    ''' </summary>
    Function wG_R4_MAND()
        'wG_OS_R4_MAND_SIGO_WD 
        wG_R4_MAND = (Trim(NVL(ADDRESS)) = "")

    End Function

End Module
