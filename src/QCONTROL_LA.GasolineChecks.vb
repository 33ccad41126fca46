' Validates one outlet record's gasoline fields against a fixed set of consistency rules. Each
' broken rule hands a message and the column name to flag to Fill_In_List. Gasoline_Error_Checks
' reads every value from the DataRow through NZ with a fallback of 0 or an empty string, so blank
' fields take part in the comparisons as those fallbacks. Most rules run only when the row is
' marked as offering gasoline; inside that gate come overall totals and cross-checks, then an
' attendant group and a self-serve group, each guarded by its own pumps-or-nozzles test. No check
' stops the others, so one row can yield several messages, some for the same column, and Version1,
' read from outside the module, picks which pump-type columns the nozzle limits consult.
Imports System.Data
Imports Syncfusion.Windows.Forms
Imports ZALLALIA.Class1
Imports ZALLALIA.Functions
Imports ZALLALIA.Auxiliary_Functions
Imports ZALLALIA.ERROR_CHECKING
Imports ZALLALIA.Forms_and_Controls
Imports ZALLALIA.QCONTROL
Imports ZALLALIA.Utilities
Imports GMap.NET

Partial Module QCONTROL_LA


    ''' <summary>
    ''' Checks one row. IS_THIS_A_TACTIC affects only the final no-volume check, while the row's own
    ''' tac_type column separately widens the main gate. VB's And and Or evaluate every operand, so
    ''' each column named in a condition is read even when an earlier operand already decides the
    ''' result, and the row must contain all of them.
    ''' </summary>
    Sub Gasoline_Error_Checks(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)
        ' Reused for every message; it holds only the latest text and is passed straight to
        ' Fill_In_List.
        Dim error_txt As String
        '**************************************1. P1 GASOLINE VOL IF IT IS 0/BLANK
        If NZ(dr_erroecheck("P1_VOL"), 0) > 0 And NZ(dr_erroecheck("P1_OFFR_ANS"), 0) = 0 Then
            ' A volume above 0 with the offered flag at 0 or blank triggers this warning. The
            ' check sits outside the offered gate below, so it still runs when every rule inside
            ' that gate is skipped.
            error_txt = "Warning: Gasoline vol>0 but Gasoline offered flag is not indicated"
            Fill_In_List(error_txt, "P1_OFFR_ANS")
        End If


        '**************************************2. DOES GASOLINE HAVE BRAND NAME IF SELLING GASOLINE?
        If (NZ(dr_erroecheck("P1_VOL"), 0) > 0 Or NZ(dr_erroecheck("tac_type"), 0) = 2) And NZ(dr_erroecheck("P1_OFFR_ANS"), 0) = 1 Then
            ' Everything up to the matching End If runs only when the offered flag is exactly 1
            ' and either P1_VOL is positive or tac_type is 2, so a tac_type 2 row is checked even
            ' with no volume entered. A blank brand name reads as the empty-string fallback and is
            ' reported.
            If NZ(dr_erroecheck("P1_BR_NAME"), "") = "" Then
                error_txt = "No Brand name indicated"
                Fill_In_List(error_txt, "P1_BR_NAME")
            End If
            ' A rating of 0 and a missing rating are treated alike.
            If NZ(dr_erroecheck("ACCESSIBILITY_RATING"), 0) = 0 Then
                error_txt = "Outlet sells gasoline but no accessibility rating indicated"
                Fill_In_List(error_txt, "ACCESSIBILITY_RATING")
            End If
            ' Pumps here, and nozzles in the next rule, only need to be present on one side,
            ' attendant or self; either side alone satisfies both rules, and the side blocks below
            ' then check that side in detail.
            If NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0 Then
                error_txt = "Outlet sells gasoline but no pumps indicated"
                Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
            End If
            If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0 Then
                error_txt = "Outlet sells gasoline but no nozzles indicated"
                Fill_In_List(error_txt, "GAS_ATTD_NOZZLES")
            End If
            ' All six grade prices must be zero for this to fire, so a lone self Grade 3 price of
            ' 2.89 is enough to pass. The message is tagged on the attendant Grade 1 price column
            ' even when only self-serve data is expected.
            If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 _
                    And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 _
                    And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0 Then
                error_txt = "Outlet has gasoline sold but no prices indicated"
                Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
            End If
            ' Same pattern over the four fueling-position counts, attendant and self, with and
            ' without canopy; any one positive count passes.
            If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) = 0 _
                And NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) = 0 Then
                error_txt = "Outlet has no gasoline fueling positions indicated"
                Fill_In_List(error_txt, "GAS_ATTD_CANOPY_FP")
            End If


            ' The per-grade simultaneous fueling positions are checked apart from the canopy-based
            ' counts above; the two sets are reconciled against each other further down.
            If NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) = 0 And NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) = 0 _
                    And NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) = 0 Then
                error_txt = "Outlet has has no per Grade gasoline fueling positions indicated"
                Fill_In_List(error_txt, "GAS_OCT1_SFP")
            End If


            '\\\\\\\\\  new ERROR CHECKS 5/25/2016
            If NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) > 0 And NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) = 0 Then
                ' Credit percentage and credit days must be given together. This rule and the next
                ' each flag the missing half, so a row with neither passes both.
                error_txt = "Outlet has Gasoline credit percentage but no days"
                Fill_In_List(error_txt, "GAS_CREDIT_DAYS")
            End If

            If NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) > 0 And NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) = 0 Then
                error_txt = "Outlet has Gasoline credit days but no percentage"
                Fill_In_List(error_txt, "GAS_CREDIT_PCT")
            End If

            ' For each grade, a price on either side requires that grade's fueling positions.
            ' Example: a Grade 2 self price of 3.05 with GAS_OCT2_SFP blank fires the Grade 2
            ' rule.
            If NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 _
             Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0) Then
                error_txt = "Outlet has Gasoline Grade 1 prices but no fueling positions indicated"
                Fill_In_List(error_txt, "GAS_OCT1_SFP")
            End If
            If NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
             Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0) Then
                error_txt = "Outlet has Gasoline Grade 2 prices but no fueling positions indicated"
                Fill_In_List(error_txt, "GAS_OCT2_SFP")
            End If
            If NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 _
             Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0) Then
                error_txt = "Outlet has Gasoline Grade 3 prices but no fueling positions indicated"
                Fill_In_List(error_txt, "GAS_OCT3_SFP")
            End If

            ' Reverse direction: a grade with positions must have a positive price on at least one
            ' side. With the three rules above, price and positions for a grade must be present or
            ' absent together.
            If NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) > 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 _
               And NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0) Then
                error_txt = "Outlet has Gasoline Grade 1 fueling positions but no prices indicated"
                Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
            End If
            If NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) > 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 _
               And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0) Then
                error_txt = "Outlet has Gasoline Grade 2 fueling positions but no prices indicated"
                Fill_In_List(error_txt, "GAS_ATTD_GRD2_PRICE")
            End If
            If NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 _
               And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0) Then
                error_txt = "Outlet has Gasoline Grade 3 fueling positions but no prices indicated"
                Fill_In_List(error_txt, "GAS_ATTD_GRD3_PRICE")
            End If

            ' Grade positions must fit within the total nozzle count on both sides. With OCT1 to
            ' OCT3 at 3, 2 and 1 and with 2 attendant plus 3 self nozzles, 6 > 5 fires, while a
            ' grade sum equal to the nozzle total passes.
            If NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > _
                NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) + NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) Then
                error_txt = "The Sum of all Gasoline fueling positions by grade is > than the total number of nozzles"
                Fill_In_List(error_txt, "GAS_OCT1_SFP")
            End If

            ' The grade positions may not total less than the four canopy and no-canopy counts.
            ' For example, grades 2 + 2 + 0 = 4 against positions 4 + 2 = 6 fires, and equal
            ' totals pass. This rule and the previous one both tag GAS_OCT1_SFP whichever grade is
            ' off.
            If NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) <
                NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) +
                NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) Then
                error_txt = "The Sum of all Gasoline fueling positions by grade is < than the total number of SFPs. Please correct."
                Fill_In_List(error_txt, "GAS_OCT1_SFP")
            End If
            '''''''''''''9/4/2018 added to check for too many fueling positions
            If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) +
                NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) + NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) Then
                ' Total canopy and no-canopy positions across both sides must not exceed total
                ' nozzles across both sides; the side blocks below repeat this per side.
                error_txt = "The Sum of all Gasoline fueling positions is > than the total number of nozzles"
                Fill_In_List(error_txt, "GAS_ATTD_CANOPY_FP")
            End If
            ' No single grade's positions may exceed the total of all four fueling-position
            ' counts. With 4 positions in total and GAS_OCT1_SFP at 5, the Grade 1 rule fires; the
            ' next two rules differ only in the grade column compared and tagged.
            If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) +
               NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) Then
                error_txt = "Grade 1 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Fill_In_List(error_txt, "GAS_OCT1_SFP")
            End If
            If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) +
               NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) Then
                error_txt = "Grade 2 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Fill_In_List(error_txt, "GAS_OCT2_SFP")
            End If
            If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) +
               NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) Then
                error_txt = "Grade 3 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Fill_In_List(error_txt, "GAS_OCT3_SFP")
            End If


            'end 5/25/2016 additions/update to gasoline errorchecks
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''ATTENDANT SIDE'''''''''''''''''''''''''''''''''''''''''''''''''''''
            If NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 0 Then
                ' Attendant rules apply once either the attendant pump count or the nozzle count
                ' is positive. The rule after this block covers rows that have attendant prices or
                ' positions but neither count.
                If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0 Then
                    error_txt = "Outlet has gasoline attendant pumps but no nozzles indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_NOZZLES")
                End If
                ' Since entering the block needs one positive count, at most one of this rule and
                ' the previous one fires.
                If NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0 Then
                    error_txt = "Outlet has no gasoline attendant pumps indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
                End If
                ' Each pump needs at least one nozzle: 3 pumps with 3 nozzles pass, and 4 pumps
                ' with 3 nozzles fire.
                If NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) Then
                    error_txt = "Outlet has more gasoline attendant pumps than nozzles"
                    Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
                End If

                ' Attendant-only counterpart of the all-prices rule above. It fires when attendant
                ' pumps or nozzles exist but only self-serve prices are filled.
                If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 Then
                    error_txt = "Outlet has attendant gasoline sold but no prices indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
                End If
                '12/21 shut off type of pump error check
                If Version1 <= 5 Then
                    ' With Version1 at 5 or below, the nozzle-per-pump limits read the separate
                    ' MULTI_HOSE_MPD, MECHANICAL_PUMPS and ELECTRONIC_PUMPS flags. Without the
                    ' multi-hose flag a pump may carry at most four nozzles: 2 pumps allow 8, so 9
                    ' nozzles fire. With zero pumps the limit is 0, so any nozzle trips this rule
                    ' alongside the missing-pumps message.
                    If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        error_txt = "Outlet does not have Multi Hose MPD and number of attendant nozzles is too large"
                        Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
                    End If
                    ' The tighter two-nozzle-per-pump limit applies only when the mechanical flag
                    ' is 1 and both the electronic and multi-hose flags are 0. A row with both
                    ' mechanical and electronic flags set skips it, and the message is tagged on
                    ' MECHANICAL_PUMPS rather than on a nozzle column.
                    If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And (NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 _
                        And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0) Then
                        error_txt = "Outlet has mechanical pumps and the number of Gasoline attendant nozzles is too large"
                        Fill_In_List(error_txt, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' Above version 5, the single TYPE_OF_PUMP code replaces the flags. A code of
                    ' 3 lifts the four-nozzle limit and a code of 1 brings in the two-nozzle
                    ' limit, matching the messages of the older branch. A blank code reads as 0,
                    ' so only the four-nozzle limit applies.
                    If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        error_txt = "Outlet does not have Multi Hose MPD and number of attendant nozzles is too large"
                        Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
                    End If
                    If NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        error_txt = "Outlet has mechanical pumps and the number of Gasoline attendant nozzles is too large"
                        Fill_In_List(error_txt, "MECHANICAL_PUMPS")
                    End If
                End If


                ' Attendant canopy plus no-canopy positions are capped at two per attendant pump:
                ' 3 pumps allow 6, so 4 + 3 = 7 fires.
                If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) Then
                    error_txt = "Outlet has more than 2 gasoline attendant fueling positions per pump"
                    Fill_In_List(error_txt, "GAS_ATTD_CANOPY_FP")
                End If

                ' Tagged on the canopy column even when both position columns are blank.
                If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) = 0 Then
                    error_txt = "Outlet has no gasoline attendant fueling positions indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_CANOPY_FP")
                End If

                ' Side-level version of the overall positions-versus-nozzles rule. It can fire on
                ' its own when self-serve nozzles keep the overall totals in balance.
                If NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) Then
                    error_txt = "The Sum of attendant Gasoline fueling positions is > than the attendant number of nozzles"
                    Fill_In_List(error_txt, "GAS_ATTD_CANOPY_FP")
                End If

                ' A posted flag of exactly 1 for a grade requires that grade's attendant price. A
                ' flag of 0 or blank imposes nothing, and a price with no posted flag is not
                ' checked here.
                If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_ATTD_OCT1_POSTED"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Attendant Grade 1 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
                End If
                If NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_ATTD_OCT2_POSTED"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Attendant Grade 2 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_GRD2_PRICE")
                End If
                If NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_ATTD_OCT3_POSTED"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Attendant Grade 3 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_ATTD_GRD3_PRICE")
                End If

                ' Prices must not decrease from Grade 1 to 2 to 3. A pair is compared only when
                ' both prices are positive, so a missing grade is skipped rather than treated as
                ' 0. Equal prices pass, while Grade 1 at 3.10 with Grade 2 at 2.95 fires. Grades 1
                ' and 3 are also compared directly, so the outer grades are still checked when
                ' Grade 2 is blank.
                If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
                    Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 1 price higher than Grade 2"
                        Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
                    End If
                End If

                If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 _
                     Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 1 price higher than Grade 3"
                        Fill_In_List(error_txt, "GAS_ATTD_GRD1_PRICE")
                    End If
                End If
                If NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 _
                     Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 2 price higher than Grade 3"
                        Fill_In_List(error_txt, "GAS_ATTD_GRD2_PRICE")
                    End If
                End If
            End If
            ' Complement of the attendant block gate: any attendant position or price with both
            ' attendant pumps and nozzles at zero yields this single message instead of the
            ' block's detailed ones.
            If (NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 _
               Or NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
               Or NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0) And (NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0 And _
               NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0) Then
                error_txt = "Outlet is missing gasoline attendant pumps and nozzles"
                Fill_In_List(error_txt, "GAS_ATTD_PUMPS")
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''SELF SERVE SIDE''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 0 Then
                ' Self-serve rules mirror the attendant block with their own columns; the posted
                ' flags here are the GAS_SELF_OCTn_POST columns, not _POSTED.
                If NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0 Then
                    error_txt = "Outlet has no gasoline self nozzles indicated"
                    Fill_In_List(error_txt, "GAS_SELF_NOZZLES")
                End If
                If NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0 Then
                    error_txt = "Outlet has no gasoline self pumps indicated"
                    Fill_In_List(error_txt, "GAS_SELF_PUMPS")
                End If
                ' Equal pump and nozzle counts pass, as on the attendant side.
                If NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) Then
                    error_txt = "Outlet has more gasoline self pumps than nozzles"
                    Fill_In_List(error_txt, "GAS_SELF_PUMPS")
                End If

                If NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) = 0 Then
                    error_txt = "Outlet has no gasoline self fueling positions indicated"
                    Fill_In_List(error_txt, "GAS_SELF_CANOPY_FP")
                End If

                ' All three self prices must be zero to fire; any single positive self grade
                ' passes.
                If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0 Then
                    error_txt = "Outlet sells self gasoline but no prices indicated"
                    Fill_In_List(error_txt, "GAS_SELF_GRD1_PRICE")
                End If
                '12/21 shut off Type of pump error checks
                If Version1 <= 5 Then
                    ' Same version split and limits as the attendant side, but here the
                    ' four-nozzle message is tagged on GAS_SELF_NOZZLES where the attendant side
                    ' tags pumps.
                    If NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        error_txt = "Outlet does not have Multi Hose MPD and number of self nozzles is too large"
                        Fill_In_List(error_txt, "GAS_SELF_NOZZLES")
                    End If
                    If NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And (NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 _
                            And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0) Then
                        error_txt = "Outlet has mechanical pumps and the number of Gasoline self nozzles is too large"
                        Fill_In_List(error_txt, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' This branch checks the two-nozzle limit before the four-nozzle one, the
                    ' reverse of the attendant side. A row with code 1 and more than four nozzles
                    ' per pump gets both messages, the mechanical one first.
                    If NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        error_txt = "Outlet has mechanical pumps and the number of Gasoline self nozzles is too large"
                        Fill_In_List(error_txt, "MECHANICAL_PUMPS")
                    End If
                    If NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        error_txt = "Outlet does not have Multi Hose MPD and number of self nozzles is too large"
                        Fill_In_List(error_txt, "GAS_SELF_NOZZLES")
                    End If
                End If

                ' Per-side positions must not exceed per-side nozzles or two per pump. For
                ' example, 2 self pumps with 5 nozzles allow 4 positions, so 3 + 2 = 5 trips the
                ' per-pump rule but not the nozzle rule.
                If NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) Then
                    error_txt = "The Sum of self Gasoline fueling positions is > than the self number of nozzles"
                    Fill_In_List(error_txt, "GAS_SELF_CANOPY_FP")
                End If

                If NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) Then
                    error_txt = "Outlet has more than 2 gasoline self fueling positions per pump"
                    Fill_In_List(error_txt, "GAS_SELF_CANOPY_FP")
                End If
                ' Posted-flag rules for self-serve, with the same exact-1 test as the attendant
                ' side.
                If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 _
                    And NZ(dr_erroecheck("GAS_SELF_OCT1_POST"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Self Grade 1 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_SELF_GRD1_PRICE")
                End If
                If NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_SELF_OCT2_POST"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Self Grade 2 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_SELF_GRD2_PRICE")
                End If
                If NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0 _
                        And NZ(dr_erroecheck("GAS_SELF_OCT3_POST"), 0) = 1 Then
                    error_txt = "Outlet has Gasoline Self Grade 3 price posted but no price indicated"
                    Fill_In_List(error_txt, "GAS_SELF_GRD3_PRICE")
                End If
                ' Same non-decreasing grade order and positive-only comparison as the attendant
                ' prices.
                If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Self Grade 1 price higher than Grade 2"
                        Fill_In_List(error_txt, "GAS_SELF_GRD1_PRICE")
                    End If
                End If

                If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Self Grade 1 price higher than Grade 3"
                        Fill_In_List(error_txt, "GAS_SELF_GRD1_PRICE")
                    End If
                End If

                If NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 _
                    And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 _
                    Then
                    If NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Self Grade 2 price higher than Grade 3"
                        Fill_In_List(error_txt, "GAS_SELF_GRD2_PRICE")
                    End If
                End If
                ' For each grade, the attendant price may not be lower than the self price. Both
                ' prices must be positive to compare, and equal prices pass; attendant 2.99 with
                ' self 3.09 fires. These cross-side rules sit inside the self block, so they run
                ' only when self pumps or nozzles are present, and they tag the self price column.
                If NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 _
                    And NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 1 price lower than Self Grade 1"
                        Fill_In_List(error_txt, "GAS_SELF_GRD1_PRICE")
                    End If
                End If
                If NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 _
                    And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 2 price lower than Self Grade 2"
                        Fill_In_List(error_txt, "GAS_SELF_GRD2_PRICE")
                    End If
                End If
                If NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 _
                    And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) Then
                        error_txt = "Outlet has Gasoline Attendant Grade 3 price lower than Self Grade 3"
                        Fill_In_List(error_txt, "GAS_SELF_GRD3_PRICE")
                    End If
                End If
            End If
            ' Self-serve complement of the block gate, as on the attendant side.
            If (NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 0 _
               Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 _
               Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0) And (NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0 _
               And NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0) Then
                error_txt = "Outlet is missing self gasoline pumps and nozzles"
                Fill_In_List(error_txt, "GAS_SELF_PUMPS")
            End If
        End If

        ' Runs for every row that is not a tactic, whether or not the offered gate above was
        ' entered. A row with gasoline details but P1_VOL and P4_VOL both 0 or blank is therefore
        ' reported here even when the offered flag is unset.
        If Not IS_THIS_A_TACTIC Then
            ' Any one positive count, price, rating, credit value or per-grade position, or any
            ' posted flag equal to 1, counts as gasoline data. A positive P4_VOL alone is enough
            ' to pass, and the message is tagged on P1_VOL.
            If NZ(dr_erroecheck("P1_VOL"), 0) = 0 And NZ(dr_erroecheck("P4_VOL"), 0) = 0 _
          And (NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_ATTD_OCT1_POSTED"), 0) = 1 Or NZ(dr_erroecheck("GAS_ATTD_OCT2_POSTED"), 0) = 1 _
            Or NZ(dr_erroecheck("GAS_ATTD_OCT3_POSTED"), 0) = 1 Or NZ(dr_erroecheck("GAS_SELF_OCT1_POST"), 0) = 1 _
            Or NZ(dr_erroecheck("GAS_SELF_OCT2_POST"), 0) = 1 Or NZ(dr_erroecheck("GAS_SELF_OCT3_POST"), 0) = 1 _
            Or NZ(dr_erroecheck("ACCESSIBILITY_RATING"), 0) > 0 Or NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) > 0 Or NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) > 0 _
            Or NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > 0) Then
                error_txt = "One or more Gasoline items available but no survey volume indicated"
                Fill_In_List(error_txt, "P1_VOL")
            End If
        End If

    End Sub

End Module
