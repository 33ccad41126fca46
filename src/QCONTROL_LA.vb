' Checks an outlet record for data-entry errors and collects each failure as a message/field pair
' in a shared module-level list. The list is built in one of two ways. LogicChecks_Lat runs rule
' formulas from errorTable as filters on a DataTable. LogicChecks_LatOld applies fixed rules to a
' single DataRow and then passes open outlets on to the product and traffic checkers. Both
' routines reset the list index before running, so a caller reads Errorlist_Lat rows 0 to
' Error_Index_Lat - 1 after the call. Exceptions are shown in a message box instead of being
' raised to the caller.
Partial Module QCONTROL_LA
    ''' <summary>
    ''' Columns 1 and 2 hold the message and the field name, and column 0 is never written here.
    ''' With bounds 0..40 there is room for 41 entries. A 42nd Fill_In_List call throws
    ''' IndexOutOfRangeException, and the caller's Catch block ends the remaining checks.
    ''' </summary>
    Public Errorlist_Lat(40, 2) As String
    ''' <summary>
    ''' Holds both the number of entries filled and the next free row. Each check routine sets it
    ''' back to 0, but rows from an earlier run are not cleared, so anything at or past this index
    ''' is stale.
    ''' </summary>
    Public Error_Index_Lat As Integer = 0
    ''' <summary>
    ''' Error_Message_Lat keeps the most recently added message, while ListOfErrors_Lat is only
    ''' cleared in this module.
    ''' </summary>
    Public ListOfErrors_Lat, Error_Message_Lat As String

    ''' <summary>
    ''' Appends at the current index and then advances it, with no bounds check and no duplicate
    ''' check. For example, two calls from index 0 fill rows 0 and 1 and leave the index at 2.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)
        Errorlist_Lat(Error_Index_Lat, 1) = Error_Stng
        Errorlist_Lat(Error_Index_Lat, 2) = Variable
        Error_Index_Lat = Error_Index_Lat + 1

    End Sub

    ''' <summary>
    ''' Table-driven check: each errorTable row holds a filter in its "Formula" column. If that
    ''' filter selects any row of dtOUTL, the message in column 7 and the field name in column 8 are
    ''' appended once, no matter how many rows match.
    ''' </summary>
    Public Sub LogicChecks_Lat(ByVal dtOUTL As DataTable)

        Dim OutletNumber As Integer
        Try
            ListOfErrors_Lat = ""
            Error_Message_Lat = ""
            Error_Index_Lat = 0

            ' The outlet number is read only to label the error box. An empty dtOUTL throws here
            ' before any rule runs, and the box then shows 0.
            OutletNumber = dtOUTL.Rows(0).Item("OUTL_ID")
            Dim errorsRead As Integer = 0

            For i As Integer = 0 To errorTable.Rows.Count - 1
                errorsRead += 1
                Dim errFound As Boolean = False

                Dim formulaEval As String = errorTable.Rows(i).Item("Formula").ToString
                ' DataTable.Select expressions quote string literals with single quotes, so stored
                ' double quotes are converted first, e.g. SUBURB = "" becomes SUBURB = ''.
                formulaEval = formulaEval.Replace("""", "'")
                ' A formula Select cannot parse throws here. The Catch then stops all later rules,
                ' and entries already added stay in the list.
                Dim foundRows() As DataRow = dtOUTL.Select(formulaEval)
                ' The loop only sets the flag, so a rule fires when at least one row matched.
                For Each foundDRow As DataRow In foundRows
                    errFound = True
                Next
                If errFound Then
                    Error_Message_Lat = errorTable.Rows(i).Item(7).ToString
                    Dim Field As String = errorTable.Rows(i).Item(8).ToString
                    Fill_In_List(Error_Message_Lat, Field)
                End If

            Next
        Catch ex As Exception
            ' The error is reported with the outlet number and not rethrown, so the caller carries
            ' on with a partial list.
            MsgBox(ex.Message & " - " & OutletNumber)
        End Try
    End Sub

    ''' <summary>
    ''' Applies fixed rules to one row. Each field is read through NZ with a fallback, and the rules
    ''' compare against that fallback. Failing rules are added in the order they are checked here,
    ''' which sets the order of the list. IS_THIS_A_TACTIC only skips the volume-versus-offered
    ''' checks and is passed on to the product checkers.
    ''' </summary>
    Public Sub LogicChecks_LatOld(ByVal dr_erroecheck As DataRow, IS_THIS_A_TACTIC As Boolean)
        Try
            ListOfErrors_Lat = ""
            Error_Message_Lat = ""
            Error_Index_Lat = 0
            If NZ(dr_erroecheck.Item("OUTL_ID"), 0) = 0 Then
                Error_Message_Lat = "Outlet number missing"
                Fill_In_List(Error_Message_Lat, "OUTL_ID")
            End If
            If NZ(dr_erroecheck.Item("ADDRESS_PRIMARY"), "") = "" Then

                Error_Message_Lat = "No Primary street indicated"
                Fill_In_List(Error_Message_Lat, "ADDRESS_PRIMARY")
            End If
            If NZ(dr_erroecheck.Item("SUBURB"), "") = "" Then

                Error_Message_Lat = "No Neighborhood indicated"
                Fill_In_List(Error_Message_Lat, "SUBURB")
            End If

            If NZ(dr_erroecheck.Item("TYPE_LOCATION"), 0) = 0 Then

                Error_Message_Lat = "No type location indicated "
                Fill_In_List(Error_Message_Lat, "TYPE_LOCATION")
            End If

            ' These two rules exclude each other, so at most one HYPERMARKET_TYPE entry comes from
            ' them. Value 5 is the hypermarket location type.
            If NZ(dr_erroecheck.Item("TYPE_LOCATION"), 0) = 5 And NZ(dr_erroecheck.Item("HYPERMARKET_TYPE"), 0) = 0 Then

                Error_Message_Lat = "Outlet is a Hypermarket but no hypermarket type selected"
                Fill_In_List(Error_Message_Lat, "HYPERMARKET_TYPE")
            End If
            If NZ(dr_erroecheck.Item("TYPE_LOCATION"), 0) <> 5 And NZ(dr_erroecheck.Item("HYPERMARKET_TYPE"), 0) > 0 Then

                Error_Message_Lat = "Outlet is not a Hypermarket but hypermarket type selected"
                Fill_In_List(Error_Message_Lat, "HYPERMARKET_TYPE")
            End If
            If NZ(dr_erroecheck.Item("ADDRESS1_THRU_LANES"), 0) = 0 Then

                Error_Message_Lat = "No number of thru lanes indicated for primary street"
                Fill_In_List(Error_Message_Lat, "ADDRESS1_THRU_LANES")
            End If

            If NZ(dr_erroecheck.Item("TYPE_OF_OPERATION"), 0) = 0 Then

                Error_Message_Lat = "No type operation selected"
                Fill_In_List(Error_Message_Lat, "TYPE_OF_OPERATION")
            End If

            ' SITE_LOCATION 2 requires secondary-street data and 1 forbids it, while any other
            ' value skips both blocks. The fallbacks here (0) and below (-1) match neither value,
            ' so a missing site location is not checked.
            If NZ(dr_erroecheck.Item("SITE_LOCATION"), 0) = 2 Then 'secondary street is required
                If NZ(dr_erroecheck.Item("ADDRESS_SECONDARY"), "") = "" Then

                    Error_Message_Lat = "No secondary street indicated and site location requires secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS_SECONDARY")
                End If

                If NZ(dr_erroecheck.Item("ADDRESS2_THRU_LANES"), 0) = 0 Then

                    Error_Message_Lat = "No number of thru lanes indicated for secondary street"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_THRU_LANES")
                End If
                ' A near/far corner is required only when the primary street is near a traffic
                ' control (value 1).
                If NZ(dr_erroecheck.Item("ADDRESS1_NEAR_TRAFFIC_CONTROL"), 0) = 1 And NZ(dr_erroecheck.Item("NEAR_FAR_CORNER"), 0) = 0 Then

                    Error_Message_Lat = "No Near/Far corner indicated on primary street"
                    Fill_In_List(Error_Message_Lat, "NEAR_FAR_CORNER")
                End If
            End If

            If NZ(dr_erroecheck.Item("SITE_LOCATION"), -1) = 1 Then 'secondary street is not required
                If NZ(dr_erroecheck.Item("ADDRESS_SECONDARY"), "") <> "" Then

                    Error_Message_Lat = "Secondary street indicated and site location does not require secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS_SECONDARY")
                End If

                If NZ(dr_erroecheck.Item("ADDRESS2_THRU_LANES"), 0) > 0 Then

                    Error_Message_Lat = "No number of thru lanes required for secondary street"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_THRU_LANES")
                End If
                If NZ(dr_erroecheck.Item("ADDRESS2_NEAR_TRAFFIC_CONTROL"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have a traffic control on secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_NEAR_TRAFFIC_CONTROL")
                End If

                If NZ(dr_erroecheck.Item("NEAR_FAR_CORNER"), 0) > 0 Then

                    Error_Message_Lat = "Inside location does not need Near/Far corner"
                    Fill_In_List(Error_Message_Lat, "NEAR_FAR_CORNER")
                End If

                If NZ(dr_erroecheck.Item("ADDRESS2_BARRIER"), 0) > 0 Then

                    Error_Message_Lat = "Inside location should not have a barrier on secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_BARRIER")
                End If
                If NZ(dr_erroecheck.Item("ACCESS_TO_3RD_STREET"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have access to a third street"
                    Fill_In_List(Error_Message_Lat, "ADR2_ACCESS_THIRD_STREET")
                End If
                If NZ(dr_erroecheck.Item("ACCESS_2_PRIMARY_ST"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have access to two primary streets"
                    Fill_In_List(Error_Message_Lat, "ACCESS_2_PRIMARY_ST")
                End If

            End If

            ' This runs for every outlet. For an open outlet the same condition is checked again
            ' inside the open block, so one record can get two CREDIT_CARD_BANK entries.
            If NZ(dr_erroecheck.Item("PMT_CRED_CARD_ACCEPTOR"), 0) = 1 And NZ(dr_erroecheck.Item("CREDIT_CARD_BANK"), 0) = 0 Then

                Error_Message_Lat = "Pay at the pump location is selected but Credit card option is not"
                Fill_In_List(Error_Message_Lat, "CREDIT_CARD_BANK")
            End If

            ' An operation type of 5 or more (closed or under construction) with any volume above
            ' zero adds a single entry under P1_VOL, whichever volume is set. With the -1
            ' fallback, a missing value skips this block and the open block.
            If NZ(dr_erroecheck.Item("TYPE_OF_OPERATION"), -1) >= 5 Then

                If NZ(dr_erroecheck.Item("P1_VOL"), 0) > 0 Or NZ(dr_erroecheck.Item("P2_VOL"), 0) > 0 Or NZ(dr_erroecheck.Item("P3_VOL"), 0) > 0 Or NZ(dr_erroecheck.Item("QSR_SALES"), 0) > 0 Or NZ(dr_erroecheck.Item("WSH_VOL"), 0) > 0 Or NZ(dr_erroecheck.Item("OIL_CHANGE_VOL"), 0) > 0 Then

                    Error_Message_Lat = "Outlet is closed or under construction but volume(s) indicated"
                    Fill_In_List(Error_Message_Lat, "P1_VOL")
                End If

            End If

            ' Only operation types 1 to 4 count as open. Type 0 was already flagged above and gets
            ' none of the open-outlet checks.
            If NZ(dr_erroecheck.Item("TYPE_OF_OPERATION"), -1) > 0 And NZ(dr_erroecheck.Item("TYPE_OF_OPERATION"), -1) < 5 Then

                If NZ(dr_erroecheck.Item("LOTDEPTH"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no lot size depth indicated"
                    Fill_In_List(Error_Message_Lat, "LOTDEPTH")
                End If

                If NZ(dr_erroecheck.Item("LOTFRONT"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no lot size front indicated"
                    Fill_In_List(Error_Message_Lat, "LOTFRONT")
                End If

                If NZ(dr_erroecheck.Item("VISIBILITY_RATING"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no visibility rating indicated"
                    Fill_In_List(Error_Message_Lat, "VISIBILITY_RATING")
                End If

                If NZ(dr_erroecheck.Item("APPEARANCE_RATING"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no appearance rating indicated"
                    Fill_In_List(Error_Message_Lat, "APPEARANCE_RATING")
                End If


                ' Version1 chooses the pump schema. At 5 or below, a missing pump type means all
                ' three pump-kind columns are 0. Above 5, for example 6, only TYPE_OF_PUMP is
                ' tested.
                If Version1 <= 5 Then
                    If NZ(dr_erroecheck.Item("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck.Item("MECHANICAL_PUMPS"), 0) = 0 And NZ(dr_erroecheck.Item("MULTI_HOSE_MPD"), 0) = 0 Then

                        Error_Message_Lat = "Outlet is open but no type of pumps indicated"
                        Fill_In_List(Error_Message_Lat, "ELECTRONIC_PUMPS")
                    End If
                Else
                    If NZ(dr_erroecheck.Item("TYPE_OF_PUMP"), 0) = 0 Then

                        Error_Message_Lat = "Outlet is open but no type of pumps indicated"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If


                End If


                ' A forecourt layout is required only for a product that has volume: fuel layout
                ' with P1_VOL above 0, GNV layout with P4_VOL above 0.
                If (NZ(dr_erroecheck.Item("P1_VOL"), 0) > 0 And NZ(dr_erroecheck.Item("FORECOURT_LAYOUT"), 0) = 0) Then

                    Error_Message_Lat = "Outlet does not have a FUEL forecourt layout indicated"
                    Fill_In_List(Error_Message_Lat, "FORECOURT_LAYOUT")
                End If

                If (NZ(dr_erroecheck.Item("P4_VOL"), 0) > 0 And NZ(dr_erroecheck.Item("Disposicion_Islas_GNV"), 0) = 0) Then

                    Error_Message_Lat = "Outlet does not have a GNV forecourt layout indicated"
                    Fill_In_List(Error_Message_Lat, "Disposicion_Islas_GNV")
                End If

                If NZ(dr_erroecheck.Item("HOURS_OPEN_MON_FRI"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no Mon-Fri hours indicated"
                    Fill_In_List(Error_Message_Lat, "HOURS_OPEN_MON_FRI")
                End If

                If NZ(dr_erroecheck.Item("PAYMENT_LOCATION"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no payment location indicated"
                    Fill_In_List(Error_Message_Lat, "PAYMENT_LOCATION")
                End If
                If NZ(dr_erroecheck.Item("PMT_CRED_CARD_ACCEPTOR"), 0) = 1 And NZ(dr_erroecheck.Item("CREDIT_CARD_BANK"), 0) = 0 Then

                    Error_Message_Lat = "Outlet has pay at the pump option but no credit cards accepted "
                    Fill_In_List(Error_Message_Lat, "CREDIT_CARD_BANK")
                End If
                ' Layouts 3 and 4 are the starting-gate layouts, so any bypass lane count above 0
                ' with either of them is flagged.
                If NZ(dr_erroecheck.Item("BYPASS_LANES"), 0) > 0 And (NZ(dr_erroecheck.Item("FORECOURT_LAYOUT"), 0) = 3 Or NZ(dr_erroecheck.Item("FORECOURT_LAYOUT"), 0) = 4) Then

                    Error_Message_Lat = "Outlet has a starting gate layout. No bypass lanes are necessary."
                    Fill_In_List(Error_Message_Lat, "BYPASS_LANES")
                End If

                ' For a tactic these four checks are skipped. Otherwise a product marked offered
                ' (OFFR_ANS = 1) must have a volume above 0.
                If IS_THIS_A_TACTIC = False Then
                    If NZ(dr_erroecheck.Item("P1_VOL"), 0) = 0 And NZ(dr_erroecheck.Item("P1_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no Gasoline volume indicated"
                        Fill_In_List(Error_Message_Lat, "P1_VOL")
                    End If
                    If NZ(dr_erroecheck.Item("P2_VOL"), 0) = 0 And NZ(dr_erroecheck.Item("P2_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no DSL volume indicated"
                        Fill_In_List(Error_Message_Lat, "P2_VOL")
                    End If
                    If NZ(dr_erroecheck.Item("P3_VOL"), 0) = 0 And NZ(dr_erroecheck.Item("P3_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no C-STORE volume indicated"
                        Fill_In_List(Error_Message_Lat, "P3_VOL")
                    End If
                    If NZ(dr_erroecheck.Item("P4_VOL"), 0) = 0 And NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no GNV volume indicated"
                        Fill_In_List(Error_Message_Lat, "P4_VOL")
                    End If


                End If

                ' Attendant pump counts are summed, so any single attendant pump triggers the check;
                ' 24 hours of attendant not offered means none at all.
                If (NZ(dr_erroecheck.Item("GAS_ATTD_PUMPS"), 0) + NZ(dr_erroecheck.Item("DSL_ATTD_PUMPS"), 0) > 0) And NZ(dr_erroecheck.Item("HOURS_ATTD_NOT_OFRD"), 0) = 24 Then
                    Error_Message_Lat = "Outlet offers attendant fuel but has no attendant hours open"
                    Fill_In_List(Error_Message_Lat, "HOURS_ATTD_NOT_OFRD")
                End If

                ' The delegated checkers run only for open outlets, after all the core rules.
                ' Gasoline and diesel always run, GNV and C-store only when offered, and the
                ' traffic checker gets no tactic flag.
                Gasoline_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                Diesel_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)

                If NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1 Then GNV_Product_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                If NZ(dr_erroecheck.Item("P3_OFFR_ANS"), 0) = 1 Then CStore_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                Traffic_Error_Checks(dr_erroecheck)

            End If

        Catch ex As Exception
            ' Any exception here, including the list overflow, ends all remaining checks. Entries
            ' added before it stay in the list and are counted by Error_Index_Lat.
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
