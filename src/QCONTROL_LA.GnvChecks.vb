' Runs consistency checks on the GNV columns of one data row. Each failed rule sets the shared
' Error_Message_Lat text, then passes it to Fill_In_List with the name of the column blamed. Most
' rules run only when P4_VOL is positive and P4_OFFR_ANS equals 1, with a nested block for rows
' that report CNG pumps or nozzles. A final check, skipped for tactics, flags equipment or price
' data that has no volume. The checks are independent, so one row can yield several messages,
' sometimes for the same column.
Imports ZALLALIA.Class1

Partial Module QCONTROL_LA

#Region "GNV Controls"
    ''' <summary>
    ''' IS_THIS_A_TACTIC only decides whether the final no-volume check runs; every other rule reads
    ''' dr_erroecheck alone.
    ''' </summary>
    Public Sub GNV_Product_Error_Checks(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)

        ' A row with tac_type 2 is held to the offered flag even with zero volume. For example,
        ' P4_VOL 0, tac_type 2 and P4_OFFR_ANS 0 produce the warning.
        If (NZ(dr_erroecheck("P4_VOL"), 0) > 0 Or NZ(dr_erroecheck("tac_type"), 0) = 2) And NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 0 Then
            Error_Message_Lat = "Warning: GNV vol>0 but GNV offered flag is not indicated"
            Fill_In_List(Error_Message_Lat, "P4_OFFR_ANS")
        End If

        ' The offered flag must be exactly 1 here, so a row with any other nonzero flag skips
        ' every detailed check below and also escapes the warning above.
        If NZ(dr_erroecheck("P4_VOL"), 0) > 0 And NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 Then
            If NZ(dr_erroecheck("P4_BR_NAME"), "") = "" Then
                Error_Message_Lat = "No Brand name indicated"
                Fill_In_List(Error_Message_Lat, "P4_BR_NAME")
            End If
            If NZ(dr_erroecheck("CNG_PUMPS"), 0) = 0 Then
                Error_Message_Lat = "Outlet Sells GNV but no GNV Pumps indicated"
                Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
            End If
            If NZ(dr_erroecheck("GNV_Accesibilidad"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells GNV but no GNV accessibility  indicated"
                Fill_In_List(Error_Message_Lat, "GNV_Accesibilidad")
            End If
            If NZ(dr_erroecheck("Disposicion_Islas_GNV"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells GNV but no Disposicion_Islas_GNV  indicated"
                Fill_In_List(Error_Message_Lat, "Disposicion_Islas_GNV")
            End If
            If NZ(dr_erroecheck("CNG_NOZ"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells GNV but no nozzles indicated"
                Fill_In_List(Error_Message_Lat, "CNG_NOZ")
            End If
            If NZ(dr_erroecheck("CNG_PRICE"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells GNV but no prices indicated"
                Fill_In_List(Error_Message_Lat, "CNG_PRICE")
            End If

            ' Fires only when both the canopy and no-canopy counts are zero, since either kind of
            ' position is enough.
            If NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) = 0 And NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells GNV but no SFPs indicated"
                Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
            End If
            If NZ(dr_erroecheck("CNG_PRICE"), 0) = 0 Then
                Error_Message_Lat = "Outlet has GNV fueling positions but no prices indicated"
                Fill_In_List(Error_Message_Lat, "CNG_PRICE")
            End If
            ' Canopy 3 plus no-canopy 2 gives 5 positions, and against 4 nozzles that is flagged.
            If NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) > +NZ(dr_erroecheck("CNG_NOZ"), 0) Then
                Error_Message_Lat = "The Sum of all GNV fueling positions is > than the total number of nozzles"
                Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
            End If

            ' Entered when either pumps or nozzles are positive, so the next two checks catch a
            ' row that reports one without the other.
            If NZ(dr_erroecheck("CNG_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("CNG_NOZ"), 0) > 0 Then
                If NZ(dr_erroecheck("CNG_NOZ"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has GNV attendant pumps but no nozzles indicated"
                    Fill_In_List(Error_Message_Lat, "CNG_NOZ")
                End If
                If NZ(dr_erroecheck("CNG_PUMPS"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has GNV nozzles but no pumps indicated"
                    Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                ' One nozzle per pump is the least allowed; 3 pumps with 2 nozzles is flagged.
                If NZ(dr_erroecheck("CNG_PUMPS"), 0) > NZ(dr_erroecheck("CNG_NOZ"), 0) Then
                    Error_Message_Lat = "Outlet has more GNV attendant pumps than nozzles"
                    Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                If NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) = 0 And NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells GNV but no simultaneous fueling positions are indicated"
                    Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
                End If
                If NZ(dr_erroecheck("CNG_PRICE"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells attendant GNV but no prices indicated"
                    Fill_In_List(Error_Message_Lat, "CNG_PRICE")
                End If

                ' Without multi-hose dispensers the limit is 4 nozzles per pump. With 2 pumps, 9
                ' nozzles exceeds 8 and is flagged. With 0 pumps, any nozzle count exceeds the
                ' limit.
                If NZ(dr_erroecheck("CNG_NOZ"), 0) > 4 * NZ(dr_erroecheck("CNG_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                    Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of GNV attendant nozzles is too large"
                    Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                ' Applies the tighter limit of 2 nozzles per pump only when mechanical pumps are
                ' marked 1, electronic pumps 0 and multi-hose 0. With 3 pumps, 7 nozzles exceeds
                ' 6.
                If NZ(dr_erroecheck("CNG_NOZ"), 0) > 2 * NZ(dr_erroecheck("CNG_PUMPS"), 0) And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has mechanical pumps and the number of GNV attendant nozzles is too large"
                    Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                End If
                If NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) > NZ(dr_erroecheck("CNG_NOZ"), 0) Then
                    Error_Message_Lat = "The Sum of attendant GNV fueling positions is > than the number of attendant nozzles"
                    Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
                End If
                ' With 2 pumps, 5 fueling positions exceeds the allowed 4.
                If NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) > 2 * NZ(dr_erroecheck("CNG_PUMPS"), 0) Then
                    Error_Message_Lat = "Outlet has more than two GNV attendant fueling positions per pump"
                    Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
                End If

                ' The price-posted flag must equal exactly 1 to trigger this check.
                If NZ(dr_erroecheck("CNG_PRICE"), 0) = 0 And NZ(dr_erroecheck("CNG_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has GNV attendant Grade 1 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "CNG_PRICE")
                End If

            End If

            ' This complements the block above, which needs pumps or nozzles to run. It flags
            ' positions or a price when pumps and nozzles are both zero.
            If (NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("CNG_PRICE"), 0) > 0) And (NZ(dr_erroecheck("CNG_PUMPS"), 0) = 0 And NZ(dr_erroecheck("CNG_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet is missing GNV attendant pumps and nozzles"
                Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
            End If
        End If

        ' Tactic rows skip the no-volume check entirely.
        If Not (IS_THIS_A_TACTIC) Then
            ' Sits outside the offered-flag block, so any positive equipment count, a price, or a
            ' posted-price flag of 1 with zero P4_VOL is reported whatever P4_OFFR_ANS holds.
            If NZ(dr_erroecheck("P4_VOL"), 0) = 0 And (NZ(dr_erroecheck("CNG_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("CNG_NOZ"), 0) > 0 Or NZ(dr_erroecheck("CNG_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("CNG_NO_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("CNG_PRICE"), 0) > 0 Or NZ(dr_erroecheck("CNG_PRICE_POST"), 0) = 1) Then
                Error_Message_Lat = "One or more GNV items available but no survey volume indicated"
                Fill_In_List(Error_Message_Lat, "P4_VOL")
            End If
        End If

    End Sub
#End Region

End Module
