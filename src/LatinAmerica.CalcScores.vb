' Computes four scores per product for each OUTL row and writes them into in-memory DataSet rows,
' then saves all changed rows in one batch call. Both routines share module-level state: dtMKT and
' drMKT hold the first MKT row, dt holds the rows being scored, and drVarScr points at the current
' row before InitGlobalVars runs and the P1 to P4 result values are read. Calc_LA_Scores_Updates
' works on VVSR, checks PRODS.modeled and the Pn_OFFR_ANS flags for each of the four Ref_Prod
' values, and either floors the scores at 10 or zeroes them. Calc_LA_Scores works on the
' VVSR_PROCESSING rows of one tactic and stores the limited values directly, along with volume and
' name columns.
Partial Public Module LatinAmerica

    ''' <summary>
    ''' Updates Fac_Scr, Merch_SCR, Price_SCR and Traffic_SCR for Ref_Prod 1 through 4 of every OUTL
    ''' row. Nothing reaches the database until BatchUpdate_VVSR runs after the loop, so an error on
    ''' one row does not stop the others from being saved.
    ''' </summary>
    Public Sub Calc_LA_Scores_Updates()
        Dim P1_Score As Double, Val_scr As Double, Oth_Scr As Double, Tr_Scr As Double
        Dim DS_VVSR_P1 As New DataSet, aOrdrs() As DataRow
        ' The whole VVSR table is loaded once and searched in memory with DataTable.Select for
        ' each OUTL row and product, instead of being queried row by row.
        DS_VVSR_P1 = queryDataSet("Select * From VVSR;")
        dtMKT = BD.queryDataTable("Select * From MKT;")
        ' Only the first MKT row is used; with no rows the routine stops before any score is
        ' touched or saved.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Exit Sub
        End If
        dt = queryDataTable("Select * from OUTL;")
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                ' drVarScr must be set before InitGlobalVars is called, because the
                ' Pn_VAR_SCR_Result values read below are taken after that call for the current
                ' row.
                InitGlobalVars()
                Try
                    ' PRODS is queried again for each OUTL row and each of the four products. If
                    ' PRODS has no row for this Ref_Prod, Rows(0) throws, and the Catch reports it
                    ' and skips the remaining products for this OUTL row. Any value other than 1
                    ' leaves the VVSR row unchanged.
                    If BD.QueryView("Select modeled from PRODS Where Ref_Prod=1;").Rows(0).Item(0) = 1 Then
                        If P1_OFFR_ANS = 1 Then
                            P1_Score = limit_Var_Range(P1VS4_VAR_SCR_Result) 'Facing
                            Val_scr = limit_Var_Range(P1VS5_VAR_SCR_Result) 'Store SOV
                            Oth_Scr = limit_Var_Range(P1VS6_VAR_SCR_Result) 'All Other
                            Tr_Scr = limit_Var_Range(P1VS7_VAR_SCR_Result) 'Traffic
                            ' There is no length check here. If VVSR has no row for this OUTL_ID
                            ' and Ref_Prod, aOrdrs(0) throws and the Catch takes over, and changes
                            ' already made for earlier products of the row stay in the DataSet.
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 1")
                            ' Each score is floored at 10: a limited value of 7.5 is stored as 10,
                            ' 10 stays 10, and 12.3 stays 12.3.
                            aOrdrs(0).Item("Fac_Scr") = If(P1_Score > 10, P1_Score, 10)
                            aOrdrs(0).Item("Merch_SCR") = If(Val_scr > 10, Val_scr, 10)
                            aOrdrs(0).Item("Price_SCR") = If(Oth_Scr > 10, Oth_Scr, 10)
                            aOrdrs(0).Item("Traffic_SCR") = If(Tr_Scr > 10, Tr_Scr, 10)
                        Else
                            ' When the product is modeled but the offer flag is not 1, all four
                            ' scores are set to 0 instead of being floored.
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 1")
                            aOrdrs(0).Item("Merch_SCR") = 0
                            aOrdrs(0).Item("Price_SCR") = 0
                            aOrdrs(0).Item("Fac_Scr") = 0
                            aOrdrs(0).Item("Traffic_SCR") = 0
                        End If
                    End If

                    ' Same steps as Ref_Prod 1, reading the P2 offer flag and P2 result values;
                    ' P1_Score is reused to hold the facing value.
                    If BD.QueryView("Select modeled from PRODS Where Ref_Prod=2;").Rows(0).Item(0) = 1 Then
                        If P2_OFFR_ANS = 1 Then
                            P1_Score = limit_Var_Range(P2VS4_VAR_SCR_Result) 'Facing
                            Val_scr = limit_Var_Range(P2VS5_VAR_SCR_Result) 'Store SOV
                            Oth_Scr = limit_Var_Range(P2VS6_VAR_SCR_Result) 'All Other
                            Tr_Scr = limit_Var_Range(P2VS7_VAR_SCR_Result) 'Traffic
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 2")
                            aOrdrs(0).Item("Fac_Scr") = If(P1_Score > 10, P1_Score, 10)
                            aOrdrs(0).Item("Merch_SCR") = If(Val_scr > 10, Val_scr, 10)
                            aOrdrs(0).Item("Price_SCR") = If(Oth_Scr > 10, Oth_Scr, 10)
                            aOrdrs(0).Item("Traffic_SCR") = If(Tr_Scr > 10, Tr_Scr, 10)
                        Else
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 2")
                            aOrdrs(0).Item("Merch_SCR") = 0
                            aOrdrs(0).Item("Price_SCR") = 0
                            aOrdrs(0).Item("Fac_Scr") = 0
                            aOrdrs(0).Item("Traffic_SCR") = 0
                        End If
                    End If
                    ' Same pattern for Ref_Prod 3, using the P3 flag and results.
                    If BD.QueryView("Select modeled from PRODS Where Ref_Prod=3;").Rows(0).Item(0) = 1 Then
                        If P3_OFFR_ANS = 1 Then
                            P1_Score = limit_Var_Range(P3VS4_VAR_SCR_Result) 'Facing
                            Val_scr = limit_Var_Range(P3VS5_VAR_SCR_Result) 'Store SOV
                            Oth_Scr = limit_Var_Range(P3VS6_VAR_SCR_Result) 'All Other
                            Tr_Scr = limit_Var_Range(P3VS7_VAR_SCR_Result) 'Traffic
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " AND Ref_Prod= 3")
                            aOrdrs(0).Item("Fac_Scr") = If(P1_Score > 10, P1_Score, 10)
                            aOrdrs(0).Item("Merch_SCR") = If(Val_scr > 10, Val_scr, 10)
                            aOrdrs(0).Item("Price_SCR") = If(Oth_Scr > 10, Oth_Scr, 10)
                            aOrdrs(0).Item("Traffic_SCR") = If(Tr_Scr > 10, Tr_Scr, 10)
                        Else
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 3")
                            aOrdrs(0).Item("Merch_SCR") = 0
                            aOrdrs(0).Item("Price_SCR") = 0
                            aOrdrs(0).Item("Fac_Scr") = 0
                            aOrdrs(0).Item("Traffic_SCR") = 0
                        End If
                    End If

                    ' Same pattern for Ref_Prod 4, using the P4 flag and results.
                    If BD.QueryView("Select modeled from PRODS Where Ref_Prod=4;").Rows(0).Item(0) = 1 Then
                        If P4_OFFR_ANS = 1 Then
                            P1_Score = limit_Var_Range(P4VS4_VAR_SCR_Result) 'Facing
                            Val_scr = limit_Var_Range(P4VS5_VAR_SCR_Result) 'Store SOV
                            Oth_Scr = limit_Var_Range(P4VS6_VAR_SCR_Result) 'All Other
                            Tr_Scr = limit_Var_Range(P4VS7_VAR_SCR_Result) 'Traffic
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 4")
                            aOrdrs(0).Item("Fac_Scr") = If(P1_Score > 10, P1_Score, 10)
                            aOrdrs(0).Item("Merch_SCR") = If(Val_scr > 10, Val_scr, 10)
                            aOrdrs(0).Item("Price_SCR") = If(Oth_Scr > 10, Oth_Scr, 10)
                            aOrdrs(0).Item("Traffic_SCR") = If(Tr_Scr > 10, Tr_Scr, 10)
                        Else
                            aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 4")
                            aOrdrs(0).Item("Merch_SCR") = 0
                            aOrdrs(0).Item("Price_SCR") = 0
                            aOrdrs(0).Item("Fac_Scr") = 0
                            aOrdrs(0).Item("Traffic_SCR") = 0
                        End If
                    End If
                Catch ex As Exception
                    ' The message shows the OUTL_ID of the row that failed, and the loop continues
                    ' with the next row.
                    MessageBox.Show(drVarScr.Item("OUTL_ID") & "     " & ex.ToString, "Error in variable calculation.  Please check your data...")
                End Try
            Next
        End If
        Try
            ' All modified DataRows are written in one call. A False result shows a message and
            ' exits before dt and dtMKT are disposed.
            If Not BatchUpdate_VVSR(DS_VVSR_P1.Tables(0)) Then
                MsgBox("Error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            ' drVarScr still points at the last row the loop visited, so the OUTL_ID shown is that
            ' row's.
            MsgBox(ex.Message & " Outlet: " & drVarScr.Item("OUTL_ID"))
        End Try
        dt.Dispose()
        dtMKT.Dispose()
    End Sub
    ''' <summary>
    ''' Stores limited scores for the VVSR_PROCESSING rows of one tactic. Unlike
    ''' Calc_LA_Scores_Updates, it checks neither PRODS.modeled nor the offer flags, applies no
    ''' floor of 10, and also copies volume and name columns.
    ''' </summary>
    Public Sub Calc_LA_Scores(MyTacticID As Integer)
        Dim cmdSQL As String
        Dim DS_VVSR_P1 As New DataSet
        Dim aOrdrs() As DataRow
        ' The inner join restricts the loaded rows to OUTL_IDs linked to MyTacticID, so the Select
        ' calls below only find rows for that tactic.
        DS_VVSR_P1 = queryDataSet("Select VVSR_PROCESSING.* From VVSR_PROCESSING inner join OUTL_TAC on (VVSR_PROCESSING.OUTL_ID=OUTL_TAC.OUTL_ID and OUTL_TAC.TACTIC_ID=" & MyTacticID & ") ;")
        Debug.Print("starting score calculation:  " & Now.ToString)
        cmdSQL = "Select * From MKT;"
        dtMKT = BD.queryDataTable(cmdSQL)
        ' An empty MKT table does not stop this routine; drMKT then keeps whatever value it held
        ' before.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        'Screen scores at initialization
        dt = BD.queryDataTable("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";")
        ' Rows with Tac_Type of 0 or below, or equal to 3, are not scored, so their
        ' VVSR_PROCESSING rows keep their stored values.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                InitGlobalVars()

                Try
                    aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod=1")
                    ' A missing row for this product is skipped without error, so a tactic may
                    ' hold fewer than four product rows per OUTL_ID.
                    If aOrdrs.Length > 0 Then ' update Dataset, faster than querying/updateing record by/on record.
                        aOrdrs(0).Item("Fac_Scr") = limit_Var_Range(P1VS4_VAR_SCR_Result) 'Facing
                        aOrdrs(0).Item("Merch_SCR") = limit_Var_Range(P1VS5_VAR_SCR_Result) 'Store SOV
                        aOrdrs(0).Item("Price_SCR") = limit_Var_Range(P1VS6_VAR_SCR_Result) 'All Other
                        aOrdrs(0).Item("Traffic_SCR") = limit_Var_Range(P1VS7_VAR_SCR_Result) 'Traffic
                        ' Survey_Vol and Br_Name are copied from the P1_VOL and P1_BR_NAME columns
                        ' of the OUTL_TAC row.
                        aOrdrs(0).Item("Survey_Vol") = drVarScr.Item("P1_VOL")
                        aOrdrs(0).Item("Br_Name") = drVarScr.Item("P1_BR_NAME")
                    End If


                    aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 2")
                    If aOrdrs.Length > 0 Then
                        aOrdrs(0).Item("Fac_Scr") = limit_Var_Range(P2VS4_VAR_SCR_Result)  'Facing
                        aOrdrs(0).Item("Merch_SCR") = limit_Var_Range(P2VS5_VAR_SCR_Result) 'Store SOV
                        aOrdrs(0).Item("Price_SCR") = limit_Var_Range(P2VS6_VAR_SCR_Result) 'All Other
                        aOrdrs(0).Item("Traffic_SCR") = limit_Var_Range(P2VS7_VAR_SCR_Result) 'Traffic
                        aOrdrs(0).Item("Survey_Vol") = drVarScr.Item("P1_VOL")
                        aOrdrs(0).Item("Br_Name") = drVarScr.Item("P1_BR_NAME")
                    End If

                    aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 3")
                    If aOrdrs.Length > 0 Then
                        aOrdrs(0).Item("Fac_Scr") = limit_Var_Range(P3VS4_VAR_SCR_Result)  'Facing
                        aOrdrs(0).Item("Merch_SCR") = limit_Var_Range(P3VS5_VAR_SCR_Result) 'Store SOV
                        aOrdrs(0).Item("Price_SCR") = limit_Var_Range(P3VS6_VAR_SCR_Result) 'All Other
                        aOrdrs(0).Item("Traffic_SCR") = limit_Var_Range(P3VS7_VAR_SCR_Result) 'Traffic
                        aOrdrs(0).Item("Survey_Vol") = drVarScr.Item("P1_VOL")
                        aOrdrs(0).Item("Br_Name") = drVarScr.Item("P1_BR_NAME")
                    End If

                    aOrdrs = DS_VVSR_P1.Tables(0).Select("OUTL_ID=" & drVarScr.Item("OUTL_ID") & " And Ref_Prod= 4")
                    If aOrdrs.Length > 0 Then
                        aOrdrs(0).Item("Fac_Scr") = limit_Var_Range(P4VS4_VAR_SCR_Result) 'Facing
                        aOrdrs(0).Item("Merch_SCR") = limit_Var_Range(P4VS5_VAR_SCR_Result) 'Store SOV
                        aOrdrs(0).Item("Price_SCR") = limit_Var_Range(P4VS6_VAR_SCR_Result) 'All Other
                        aOrdrs(0).Item("Traffic_SCR") = limit_Var_Range(P4VS7_VAR_SCR_Result) 'Traffic
                        aOrdrs(0).Item("Survey_Vol") = drVarScr.Item("P1_VOL")
                        aOrdrs(0).Item("Br_Name") = drVarScr.Item("P1_BR_NAME")
                    End If
                Catch ex As Exception
                    ' One exception skips the remaining products for this OUTL_TAC row but not the
                    ' loop, and rows already changed are still saved below.
                    MessageBox.Show(ex.ToString, "Calculating Variable Scores :-(...")
                End Try
            Next
        End If
        Try
            ' All changes for the tactic are saved in one batch. On a False result erroresCount is
            ' set to 1, and unlike the other routine, execution continues to the Dispose calls.
            If Not BatchUpdate_VVSR_PROCESSING(DS_VVSR_P1.Tables(0), 1) Then
                erroresCount = 1
                MsgBox("ERROR: calculating variables")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' dt and dtMKT are shared module-level variables, disposed only after both the loop and
        ' the save have finished with them.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub
End Module
