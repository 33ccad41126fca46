' Validates one survey row's convenience-store and traffic answers and reports each inconsistency
' through Fill_In_List, passing a message and the column it concerns. Each rule writes its text
' into the shared Error_Message_Lat field just before the call, so that field holds the latest
' message. CStore_Error_Checks runs one group of checks when the store was surveyed or the row is
' tac_type 2, and another when P3_VOL is zero. Traffic_Error_Checks always requires primary
' gasoline and diesel traffic, and requires or forbids secondary traffic according to
' SITE_LOCATION.
Partial Module QCONTROL_LA

    ''' <summary>
    ''' IS_THIS_A_TACTIC only controls whether the missing-volume finding on P3_VOL is reported;
    ''' every other rule reports the same way for both kinds of row.
    ''' </summary>
    Sub CStore_Error_Checks(dr_erroecheck As DataRow, IS_THIS_A_TACTIC As Boolean)
        ' Detail checks run only when the store is marked offered (P3_OFFR_ANS = 1) and either has
        ' a positive P3_VOL or is a tac_type 2 row. For example, P3_VOL 0, tac_type 2 and
        ' P3_OFFR_ANS 1 passes, so such a row is checked here and also by the zero-volume group
        ' below.
        If ((NZ(dr_erroecheck("P3_VOL"), 0) > 0 Or NZ(dr_erroecheck("tac_type"), 0) = 2) And NZ(dr_erroecheck("P3_OFFR_ANS"), 0) = 1) Then
            If NZ(dr_erroecheck("P3_BR_NAME"), "") = "" Then
                Error_Message_Lat = "C-Store volume surveyed but no brand name indicated"
                Call Fill_In_List(Error_Message_Lat, "P3_BR_NAME")
            End If
            If NZ(dr_erroecheck("CST_STORE_TYPE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no store type indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_STORE_TYPE")
            End If
            If NZ(dr_erroecheck("CST_SELLING_AREA"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no selling space indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_SELLING_AREA")
            End If
            If NZ(dr_erroecheck("CST_INSIDE_APPEARANCE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no inside appearance rating indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_INSIDE_APPEARANCE")
            End If
            If NZ(dr_erroecheck("CST_PED_RATE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no pedestrian rating indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_PED_RATE")
            End If
            ' This check and the next mirror each other: gondola count and gondola size must both
            ' be zero or both be positive, and the message names whichever one is missing.
            If NZ(dr_erroecheck("CST_GONDOLAS"), 0) > 0 And NZ(dr_erroecheck("CST_GONDOLAS_SIZE"), 0) = 0 Then
                Error_Message_Lat = "C-Store has gondolas but no gondolas size indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_GONDOLAS_SIZE")
            End If
            If NZ(dr_erroecheck("CST_GONDOLAS"), 0) = 0 And NZ(dr_erroecheck("CST_GONDOLAS_SIZE"), 0) > 0 Then
                Error_Message_Lat = "C-Store has gondolas size but no gondolas indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_GONDOLAS")
            End If
            ' Store type 3 is reported as a standalone store, so any positive pump, nozzle, price,
            ' rating or credit value, or any octane-posted flag equal to 1, gives a single finding
            ' against CST_STORE_TYPE.
            If (NZ(dr_erroecheck("CST_STORE_TYPE"), 0) = 3 And
                (NZ(dr_erroecheck("P1_VOL"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_ATTD_OCT1_POSTED"), 0) = 1 Or
                NZ(dr_erroecheck("GAS_ATTD_OCT2_POSTED"), 0) = 1 Or
                NZ(dr_erroecheck("GAS_ATTD_OCT3_POSTED"), 0) = 1 Or
                NZ(dr_erroecheck("GAS_SELF_OCT1_POST"), 0) = 1 Or
                NZ(dr_erroecheck("GAS_SELF_OCT2_POST"), 0) = 1 Or
                NZ(dr_erroecheck("GAS_SELF_OCT3_POST"), 0) = 1 Or
                NZ(dr_erroecheck("ACCESSIBILITY_RATING"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) > 0 Or
                NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > 0)) Then
                Error_Message_Lat = "C-Store is a Standalone but certain gasoline items are indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_STORE_TYPE")
            End If
        End If
        ' This group runs whenever P3_VOL is zero, whatever P3_OFFR_ANS holds.
        If NZ(dr_erroecheck("P3_VOL"), 0) = 0 Then
            ' Closed hours are reported only when brand name and store type are both empty,
            ' meaning no store was described at all.
            If NZ(dr_erroecheck("P3_BR_NAME"), "") = "" And
                NZ(dr_erroecheck("CST_STORE_TYPE"), 0) = 0 And
                NZ(dr_erroecheck("HOURS_CST_NOT_OFRD"), 0) > 0 Then
                Error_Message_Lat = "Hours C-store closed should be 0 since no C-store offered"
                Call Fill_In_List(Error_Message_Lat, "HOURS_CST_NOT_OFRD")
            End If
            ' Here the brand name is trimmed first, so a name made only of spaces counts as empty,
            ' unlike the brand checks above.
            If (NZ(dr_erroecheck("P3_BR_NAME").ToString.Trim, "") <> "" Or
                NZ(dr_erroecheck("CST_STORE_TYPE"), 0) > 0 Or
                NZ(dr_erroecheck("CST_SELLING_AREA"), 0) > 0 Or
                NZ(dr_erroecheck("CST_GONDOLAS_SIZE"), 0) > 0 Or
                NZ(dr_erroecheck("CST_GONDOLAS"), 0) > 0 Or
                NZ(dr_erroecheck("CST_COOLER_DOORS"), 0) > 0 Or
                NZ(dr_erroecheck("CST_HOT_DRINKS"), 0) = 1 Or
                NZ(dr_erroecheck("CST_WINE_LIQUOR"), 0) = 1 Or
                NZ(dr_erroecheck("CST_FF_MODULE"), 0) = 1 Or
                NZ(dr_erroecheck("CST_INSIDE_APPEARANCE"), 0) > 0 Or
                NZ(dr_erroecheck("CST_PRICE_2"), 0) > 0 Or
                NZ(dr_erroecheck("CST_SEATS"), 0) > 0 Or
                NZ(dr_erroecheck("CST_PED_RATE"), 0) > 0 Or
                NZ(dr_erroecheck("CST_PRICE_1"), 0) > 0 Or
                NZ(dr_erroecheck("CST_PRICE_3"), 0) > 0) Then
                Error_Message_Lat = "One or more C-Store items available but no survey volume indicated"
                ' For tactic rows the message text is still written to Error_Message_Lat but is
                ' not added to the list.
                If IS_THIS_A_TACTIC = False Then
                    Call Fill_In_List(Error_Message_Lat, "P3_VOL")
                End If
            End If
            ' The first three conditions must all hold, meaning no store type, QSR chain or QSR
            ' sales. Then either registers or parking spaces are enough, and the finding is always
            ' filed under CST_DED_PARK_SPACES, even when only registers set it off.
            If (NZ(dr_erroecheck("CST_STORE_TYPE"), 0) = 0 And
                NZ(dr_erroecheck("QSR_CHAIN1"), "") = "" And
                NZ(dr_erroecheck("QSR_SALES"), 0) = 0) And
                (NZ(dr_erroecheck("NO_OF_REGISTERS"), 0) > 0 Or
                NZ(dr_erroecheck("CST_DED_PARK_SPACES"), 0) > 0) Then
                Error_Message_Lat = "Outlet does not have a C-Store or QSR surveyed but there are parking spaces/registers indicated. Please check."
                Call Fill_In_List(Error_Message_Lat, "CST_DED_PARK_SPACES")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gasoline and diesel primary traffic are required on every row. GNV primary traffic is
    ''' required only when P4_OFFR_ANS is 1. The secondary-traffic rules depend on SITE_LOCATION,
    ''' and a value other than 1 or 2 skips them entirely.
    ''' </summary>
    Sub Traffic_Error_Checks(dr_erroecheck As DataRow)
        If NZ(dr_erroecheck("ADDRESS1_TRAFFIC"), 0) = 0 Then
            Error_Message_Lat = "No primary gasoline Traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "ADDRESS1_TRAFFIC")
        End If
        If NZ(dr_erroecheck("DSL_ADR1_AADT_TRAFF"), 0) = 0 Then
            Error_Message_Lat = "No primary diesel traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "DSL_ADR1_AADT_TRAFF")
        End If
        If NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 And NZ(dr_erroecheck("CNG_ADDR1_TRAFF"), 0) = 0 Then
            Error_Message_Lat = "No primary GNV traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "CNG_ADDR1_TRAFF")
        End If
        ' SITE_LOCATION 2 needs secondary traffic for gasoline and diesel, and for GNV only when
        ' it is offered.
        If NZ(dr_erroecheck("SITE_LOCATION"), 0) = 2 Then
            If NZ(dr_erroecheck("ADDRESS2_TRAFFIC"), 0) = 0 Then
                Error_Message_Lat = "Site Location requires secondary gasoline Traffic "
                Call Fill_In_List(Error_Message_Lat, "ADDRESS2_TRAFFIC")
            End If
            If NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 And NZ(dr_erroecheck("CNG_ADDR2_TRAFF"), 0) = 0 Then
                Error_Message_Lat = "Site Location requires secondary GNV Traffic (Warning for T-Int)"
                Call Fill_In_List(Error_Message_Lat, "CNG_ADDR2_TRAFF")
            End If
            If NZ(dr_erroecheck("DSL_ADR2_AADT_TRAFF"), 0) = 0 Then
                Error_Message_Lat = "Site Location requires secondary diesel Traffic (Warning for T-Int)"
                Call Fill_In_List(Error_Message_Lat, "DSL_ADR2_AADT_TRAFF")
            End If
        End If
        ' SITE_LOCATION 1 forbids secondary traffic, so any positive secondary value is reported.
        If NZ(dr_erroecheck("SITE_LOCATION"), 0) = 1 Then
            If NZ(dr_erroecheck("ADDRESS2_TRAFFIC"), 0) > 0 Then
                Error_Message_Lat = "Site Location does not require secondary gasoline Traffic"
                Call Fill_In_List(Error_Message_Lat, "ADDRESS2_TRAFFIC")
            End If
            If NZ(dr_erroecheck("DSL_ADR2_AADT_TRAFF"), 0) > 0 Then
                Error_Message_Lat = "Site Location does not require secondary diesel Traffic"
                Call Fill_In_List(Error_Message_Lat, "DSL_ADR2_AADT_TRAFF")
            End If
            ' Unlike the location-2 rule, secondary GNV traffic is reported here only when P4 is
            ' offered and has a positive P4_VOL or the row is tac_type 2. For example, offered
            ' with P4_VOL 0 and tac_type 1 leaves CNG_ADDR2_TRAFF unchecked.
            If (NZ(dr_erroecheck("P4_VOL"), 0) > 0 Or NZ(dr_erroecheck("tac_type"), 0) = 2) And NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 Then
                If NZ(dr_erroecheck("CNG_ADDR2_TRAFF"), 0) > 0 Then
                    Error_Message_Lat = "Site Location does not require secondary GNV Traffic"
                    Call Fill_In_List(Error_Message_Lat, "CNG_ADDR2_TRAFF")
                End If
            End If
        End If
    End Sub
End Module
