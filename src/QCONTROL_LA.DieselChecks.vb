' Runs consistency checks on the diesel fields of one DataRow and reports each failed check by
' assigning a message to Error_Message_Lat and passing it, with the column name the message
' concerns, to Fill_In_List. The first block runs only for rows that pass the
' volume/tac_type/P2_OFFR_ANS gate. Inside it, general diesel checks come first, then attendant
' checks gated on attendant pumps or nozzles, then self-service checks gated on self pumps or
' nozzles. A final check, skipped when the row is flagged as a tactic, looks for diesel data
' reported without a survey volume. No check stops the others, so one row can yield many messages
' and can name the same column more than once.
Imports ZALLALIA.Utilities
Imports System.Data.OleDb
Imports ZALLALIA.RPT_SQLS
Imports ZALLALIA.Class1.DATA_CODE

Partial Module QCONTROL_LA

    ''' <summary>
    ''' Checks one row. IS_THIS_A_TACTIC only decides whether the final volume check runs. VB's And
    ''' and Or evaluate both operands, so every column named anywhere in a condition is read
    ''' whenever that condition is tested. The row's table must hold all of these columns, or the
    ''' DataRow indexer throws.
    ''' </summary>
    Public Sub Diesel_Error_Checks(dr_erroecheck As DataRow, IS_THIS_A_TACTIC As Boolean)
        ' The parentheses make the Or bind before the And, so P2_OFFR_ANS must be 1 in either
        ' case. Example: P2_VOL = 0, tac_type = 2, P2_OFFR_ANS = 1 enters the block. P2_VOL = 500
        ' with P2_OFFR_ANS = 0 skips it and goes straight to the tactic test below.
        If (Class1.NZ(dr_erroecheck("P2_VOL"), 0) > 0 Or Class1.NZ(dr_erroecheck("tac_type"), 0) = 2) And Class1.NZ(dr_erroecheck("P2_OFFR_ANS"), 0) = 1 Then
            'Check for diesel accessibility rating
            If Class1.NZ(dr_erroecheck("DSL_Access_Rate"), 0) = 0 Then
                ' Every failed check follows the same two steps: set Error_Message_Lat, then hand
                ' it to Fill_In_List with one column name.
                Error_Message_Lat = "Outlet sells diesel but no accessibility rating indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ACCESS_RATE")
            End If
            'Check for diesel Pumps
            If Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0 Then
                ' Fires only when attendant and self pump counts are both zero; one side alone is
                ' enough to pass here.
                Error_Message_Lat = "Outlet sells diesel but no pumps indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
            End If
            'Check for diesel nozzles
            If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0 Then
                ' Same either-side rule for nozzles. The per-side blocks further down test each
                ' side on its own.
                Error_Message_Lat = "Outlet sells diesel but no nozzles indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_NOZ")
            End If
            'Check for diesel prices
            If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 And
                Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 Then
                ' All four diesel prices, attendant and self for both grades, must be zero for
                ' this to fire. The message is always reported against the attendant grade 1 price
                ' column.
                Error_Message_Lat = "Outlet sells diesel but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
            End If
            'Check for diesel sfp
            If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) = 0 And
                Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) = 0 Then
                ' Covers the four SFP columns: attendant and self, each under canopy and without
                ' canopy.
                Error_Message_Lat = "Outlet sells diesel but no SFP indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
            End If
            'Check for diesel grade SFP
            If Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) = 0 Then
                ' Checks the by-grade SFP columns, which are separate from the by-service SFP
                ' columns in the previous check.
                Error_Message_Lat = "Outlet has diesel but no SFP by Grade indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If
            If Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) = 0 And (Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0) Then
                ' A grade 1 price on either service side needs a nonzero grade 1 SFP. Example:
                ' DSL_SELF_GRD1_PRICE = 3.2 with DSL_GRD1_SFP = 0 is flagged here.
                Error_Message_Lat = "Outlet has Diesel Grade 1 prices but no fueling positions indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If
            If Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) = 0 And (Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0) Then
                ' Grade 2 version of the price-without-positions check.
                Error_Message_Lat = "Outlet has Diesel Grade 2 prices but no fueling positions indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD2_SFP")
            End If
            If Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) > 0 And (Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0) Then
                ' The reverse of the grade 1 check: positions reported, but both grade 1 prices
                ' are zero. Between the two, grade 1 SFP and grade 1 price must be zero together
                ' or nonzero together.
                Error_Message_Lat = "Outlet has Diesel Grade 1 fueling positions but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
            End If
            If Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) > 0 And (Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0) Then
                ' Grade 2 version of the positions-without-prices check.
                Error_Message_Lat = "Outlet has Diesel Grade 2 fueling positions but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD2_PRICE")
            End If


            ' Compares by-grade positions with nozzles summed across both service types. Example:
            ' GRD1_SFP 3 + GRD2_SFP 2 = 5, against ATTD_NOZ 2 + SELF_NOZ 2 = 4, so 5 > 4 is
            ' flagged.
            If Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) > Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                Error_Message_Lat = "The Sum of all Diesel fueling positions by grade is > than the total number of nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If

            ' The by-grade total must be at least the by-service SFP total. Example: grades 2 + 1
            ' = 3 against canopy/no-canopy SFPs 2 + 0 + 2 + 0 = 4 is flagged.
            If Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) < Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) Then
                Error_Message_Lat = "The Sum of all Diesel fueling positions by grade is < than the total number of SFPs. Please correct."
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If

            ' The by-service SFP total must not exceed the total nozzles. A row can fail this and
            ' the by-grade nozzle check above at the same time.
            If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                Error_Message_Lat = "The Sum of all Diesel fueling positions is > than the total number of nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
            End If

            If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) < Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) Then
                ' The condition puts the total on the left, but it tests what the message says:
                ' grade 1 SFP alone larger than the four by-service SFPs summed. Example: total 4,
                ' GRD1_SFP 5 is flagged.
                Error_Message_Lat = "Grade 1 Simultaneous fueling positions is > than all Diesel fueling positions"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If

            If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) < Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) Then
                ' Grade 2 version of the single-grade-against-total check.
                Error_Message_Lat = "Grade 2 Simultaneous fueling positions is > than all Diesel fueling positions"
                Fill_In_List(Error_Message_Lat, "DSL_GRD2_SFP")
            End If

            If Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) = 0 Then
                ' Credit percentage and credit days must be both zero or both nonzero. This check
                ' and the next cover the two mismatched cases.
                Error_Message_Lat = "Outlet has diesel credit percentage but no days"
                Fill_In_List(Error_Message_Lat, "DSL_BSNS_CREDIT_DAYS")
            End If
            If Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) = 0 Then
                ' The other mismatched case: credit days without a credit percentage.
                Error_Message_Lat = "Outlet has diesel credit days but no percentage"
                Fill_In_List(Error_Message_Lat, "DSL_BSNS_CREDIT_PCT")
            End If
            ' Attendant checks run only when attendant pumps or nozzles are nonzero. Because of
            ' this gate, the two zero checks that follow can never both fire.
            If Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 0 Then
                ' With nozzles zero, pumps must be positive to get here, so the
                ' pumps-greater-than-nozzles check below fires as well.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel nozzles indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_NOZ")
                End If
                ' The pumps-zero case: nozzles are positive here, so the
                ' pumps-greater-than-nozzles check below cannot fire.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel pumps indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                End If
                ' Example: 3 attendant pumps and 2 attendant nozzles is flagged.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) Then
                    Error_Message_Lat = "Outlet has more diesel attendant pumps than nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                End If
                ' Only attendant prices count here. Self prices do not satisfy this check.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells attendant diesel but no prices indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                End If
                ' Only the attendant SFP columns count here.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells attendant diesel but no simultaneous fueling positions are indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
                End If
                ' The branch is chosen by Utilities.Version1. Up to 5 the pump-type limits read
                ' MULTI_HOSE_MPD, MECHANICAL_PUMPS and ELECTRONIC_PUMPS; above 5 they read
                ' TYPE_OF_PUMP. The messages are the same in both branches.
                If Utilities.Version1 <= 5 Then
                    ' Allows up to 4 nozzles per pump unless MULTI_HOSE_MPD is nonzero. Example: 3
                    ' pumps, 13 nozzles gives 13 > 12, flagged when MULTI_HOSE_MPD is 0.
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 4 * Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) _
                       And Class1.NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of Diesel nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                    End If

                    ' The tighter 2-per-pump limit applies only when MECHANICAL_PUMPS = 1,
                    ' ELECTRONIC_PUMPS = 0 and MULTI_HOSE_MPD = 0. Example: 3 pumps, 7 nozzles
                    ' gives 7 > 6, flagged.
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And Class1.NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 _
                    And Class1.NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel attendant nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' Here the 4-per-pump limit is waived only when TYPE_OF_PUMP is 3.
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 4 * Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of Diesel nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                    End If

                    ' TYPE_OF_PUMP = 1 also passes the "<> 3" test above. Example: 2 pumps, 9
                    ' nozzles, type 1 fails both (9 > 8 and 9 > 4), so two messages are reported.
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel attendant nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If
                End If
                ' Attendant SFPs, canopy plus no canopy, must not exceed the attendant nozzles.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) Then
                    Error_Message_Lat = "The Sum of attendant Diesel fueling positions is > than the attendant number of nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
                End If
                ' Allows at most 2 attendant positions per attendant pump. Example: 3 pumps allow
                ' 6 positions, so 7 is flagged.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) Then
                    Error_Message_Lat = "Outlet has more than 2 diesel attendant fueling positions per pump"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
                End If


                ' A posted flag of exactly 1 needs a nonzero price. Other flag values are not
                ' checked.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel attendant Grade 1 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                End If
                ' Grade 2 version of the posted-price check.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel attendant Grade 2 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD2_PRICE")
                End If
                ' The grades are compared only when both prices are positive, so a missing price
                ' never triggers the ordering message. Grade 1 must not exceed grade 2, and equal
                ' prices pass.
                If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Then
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 1 price higher than Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                    End If
                End If
            End If
            ' This sits outside the attendant block and catches its exact complement: attendant
            ' SFPs or prices reported while both attendant pumps and nozzles are zero. This check
            ' and the attendant block never both run for the same row.
            If (Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 0 Or
                Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0) And
                (Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet is missing Diesel attendant pumps and nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
            End If
            ' Self-service checks mirror the attendant block above, using the DSL_SELF columns.
            ' They run only when self pumps or nozzles are nonzero.
            If Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 0 Then
                ' As on the attendant side, only one of the two zero checks can fire. With nozzles
                ' zero, the pumps-greater-than-nozzles check also fires.
                If Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel self nozzles indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_NOZ")
                End If
                If Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel self pumps indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                End If
                ' Example: 4 self pumps and 3 self nozzles is flagged.
                If Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                    Error_Message_Lat = "Outlet has more diesel self pumps than nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                End If
                ' Only self prices count here.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells self diesel but no prices indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                End If
                ' Only the self SFP columns count here.
                If Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has self diesel but no simultaneous fueling positions indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP")
                End If
                ' Same Version1 split as the attendant side, applied to the self pump and nozzle
                ' counts.
                If Utilities.Version1 <= 5 Then
                    ' Example: 2 self pumps, 9 self nozzles gives 9 > 8, flagged unless
                    ' MULTI_HOSE_MPD is nonzero.
                    If Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 4 * Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) _
                   And Class1.NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                    End If

                    ' The 2-per-pump limit needs the same three flag values as on the attendant
                    ' side.
                    If Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And Class1.NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 _
                    And Class1.NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel self nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' This message names TYPE_OF_PUMP, while the matching attendant check names
                    ' DSL_ATTD_PUMPS.
                    If Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 4 * Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If

                    ' As on the attendant side, TYPE_OF_PUMP = 1 can trigger this message and the
                    ' one above for the same row.
                    If Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) _
                    And Class1.NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel self nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If
                End If

                ' Self SFPs, canopy plus no canopy, must not exceed the self nozzles.
                If Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                    Error_Message_Lat = "The Sum of self Diesel fueling positions is > than the self number of nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP")
                End If

                ' Allows at most 2 self positions per self pump. Example: 2 pumps allow 4
                ' positions, so 5 is flagged.
                If Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 2 * Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) Then
                    Error_Message_Lat = "Outlet has more than 2 diesel self fueling positions per pump"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP")
                End If

                ' Posted flag of exactly 1 with a zero self grade 1 price.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel Self Grade 1 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                End If
                ' Grade 2 version of the self posted-price check.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel Self Grade 2 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD2_PRICE")
                End If
                ' Same rule as the attendant side: compared only when both are positive, and equal
                ' prices pass.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 Then
                    If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Self Grade 1 price higher than Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                    End If
                End If
                ' This cross-service price check sits inside the self block, so it runs only when
                ' self pumps or nozzles are nonzero. Example: attendant 3.10 against self 3.20 is
                ' flagged; equal prices pass.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Then
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) < Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 1 price lower than Self Grade 1"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                    End If
                End If
                ' Grade 2 version of the attendant-below-self check. The message is reported
                ' against the self grade 2 price column.
                If Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 And Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Then
                    If Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) < Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 2 price lower than Self Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD2_PRICE")
                    End If
                End If

            End If

            ' Complement of the self block gate: self SFPs or prices reported while both self
            ' pumps and nozzles are zero.
            If (Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 0 Or
                Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0) And
                (Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0 And Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet is missing Diesel self pumps and nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
            End If


        End If

        ' This check does not depend on the first gate. A row that skipped every check above can
        ' still be flagged here, but only when it is not a tactic.
        If IS_THIS_A_TACTIC = False Then

            ' Flags a zero P2_VOL when any diesel field holds data. The counts, prices, access
            ' rating, credit values and grade SFPs count when positive. The four posted flags
            ' count only when exactly 1.
            If Class1.NZ(dr_erroecheck("P2_VOL"), 0) = 0 And (Class1.NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE_POST"), 0) = 1 Or Class1.NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE_POST"), 0) = 1 Or
                                    Class1.NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE_POST"), 0) = 1 Or Class1.NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE_POST"), 0) = 1 Or
                                    Class1.NZ(dr_erroecheck("DSL_Access_Rate"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) > 0 Or
                                    Class1.NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) > 0 Or Class1.NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) > 0) Then
                ' One message is reported however many diesel fields are set, and it is reported
                ' against P2_VOL.
                Error_Message_Lat = "One or more Diesel items available but no survey volume indicated"
                Fill_In_List(Error_Message_Lat, "P2_VOL")
            End If

        End If


    End Sub
End Module
