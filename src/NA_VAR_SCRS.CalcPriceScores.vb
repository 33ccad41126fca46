' Computes per-outlet variable scores and price scores. Calc_NA_Scores walks every OUTL row and,
' for each of products 1 and 2 that PRODS marks as modeled, writes Fac_Scr, Merch_SCR, Price_SCR
' and Traffic_SCR into an in-memory copy of VVSR, which is saved in one batch after the loop. The
' price functions turn a weighted price difference into a score on a continuous piecewise-linear
' curve that passes through 150 at a difference of zero. They pick the slope by which band the
' difference falls in, add a credit-card adjustment and clamp the result to 10..999.
' Price_Scr_CommonPriceScr chooses the attended, self-serve, blended or auto-only score by which
' services are offered, while the Cst_Fac functions map store ratings and counts to fixed points.
' All of them read module-level fields, so their results depend on whatever those fields hold when
' they are called.
Partial Public Module NA_VAR_SCRS
    Public Sub Calc_NA_Scores()
        Dim auWtPctDiff, atWtPctDiff, sfWtPctDiff As Double
        Dim fac_scr, merch_scr, price_scr, traf_scr As Double

        Dim updDs As New DataSet
        ' The whole VVSR table is loaded once; every score below is written into this DataSet, and
        ' nothing reaches the database until BatchUpdate_VVSR runs after the loop.
        updDs = BD.queryDataSet("Select * From VVSR;")


        ' drMKT holds the first market row in module-level state; an empty MKT table stops the run
        ' before any outlet is scored or anything is saved.
        dtMKT = BD.queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Exit Sub
        End If



        dt = BD.queryDataTable("Select * from OUTL;")
        If dt.Rows.Count > 0 Then

            ' Row 0 is set up here and then set up again as the first pass of the loop, so it is
            ' scored once like every other row.
            drVarScr = dt.Rows(0) ' 1st row
            InitGlobalVars()

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1

                    drVarScr = dt.Rows(i)
                    ' drVarScr is set before InitGlobalVars on every pass, so anything
                    ' InitGlobalVars reads from drVarScr comes from the current outlet.
                    InitGlobalVars()


                    ' The Try is per outlet: one failing outlet shows a message and the loop moves
                    ' on. Scores already written for that outlet before the failure stay in updDs.
                    Try

                        Dim dr() As DataRow

                        ' The modeled flag is queried again for every outlet. If PRODS has no
                        ' Ref_Prod=1 row, Rows(0) throws and the Catch reports it for this outlet.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=1;").Rows(0)(0) = 1 Then


                            ' When product 1 is offered, the four results pass through
                            ' limit_Var_Range and are then floored at 10. When it is not offered,
                            ' all four columns become 0.
                            If P1_OFFR_ANS = 1 Then

                                atWtPctDiff = Utilities.limit_Var_Range((P1VS4_VAR_SCR_Result))
                                sfWtPctDiff = Utilities.limit_Var_Range((P1VS5_VAR_SCR_Result))
                                auWtPctDiff = Utilities.limit_Var_Range((P1VS6_VAR_SCR_Result))
                                traf_scr = Utilities.limit_Var_Range((P1VS7_VAR_SCR_Result))

                                ' The filter finds the in-memory VVSR row for this outlet and
                                ' product. If none matches, dr(0) throws and the Catch handles it,
                                ' so the outlet gets no product-1 scores.
                                dr = updDs.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")

                                ' Each score has a floor of 10 and no ceiling here: for example
                                ' 7.5 is stored as 10 and 42 stays 42.
                                dr(0)("Fac_Scr") = If(atWtPctDiff > 10, atWtPctDiff, 10)
                                dr(0)("Merch_SCR") = If(sfWtPctDiff > 10, sfWtPctDiff, 10)
                                dr(0)("Price_SCR") = If(auWtPctDiff > 10, auWtPctDiff, 10)
                                dr(0)("Traffic_SCR") = If(traf_scr > 10, traf_scr, 10)

                            Else

                                dr = updDs.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                dr(0)("Merch_SCR") = 0
                                dr(0)("Price_SCR") = 0

                                dr(0)("Fac_Scr") = 0
                                dr(0)("Traffic_SCR") = 0

                            End If
                        End If


                        ' Product 2 repeats the product-1 steps with the P2 results and the
                        ' Ref_Prod=2 row. It runs even when product 1 is not modeled.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=2;").Rows(0)(0) = 1 Then
                            If P2_OFFR_ANS = 1 Then

                                atWtPctDiff = Utilities.limit_Var_Range((P2VS4_VAR_SCR_Result))
                                sfWtPctDiff = Utilities.limit_Var_Range((P2VS5_VAR_SCR_Result))
                                auWtPctDiff = Utilities.limit_Var_Range((P2VS6_VAR_SCR_Result))
                                traf_scr = Utilities.limit_Var_Range((P2VS7_VAR_SCR_Result))
                                dr = updDs.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                dr(0)("Fac_Scr") = If(atWtPctDiff > 10, atWtPctDiff, 10)
                                dr(0)("Merch_SCR") = If(sfWtPctDiff > 10, sfWtPctDiff, 10)
                                dr(0)("Price_SCR") = If(auWtPctDiff > 10, auWtPctDiff, 10)
                                dr(0)("Traffic_SCR") = If(traf_scr > 10, traf_scr, 10)

                            Else
                                dr = updDs.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                dr(0)("Merch_SCR") = 0
                                dr(0)("Price_SCR") = 0

                                dr(0)("Fac_Scr") = 0
                                dr(0)("Traffic_SCR") = 0
                            End If

                        End If
                    Catch ex As Exception
                        ' The full exception text is shown, and the loop continues with the next
                        ' outlet.
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try

                Next

            End If
        End If

        Try
            ' All changes in the VVSR table are saved in one call. A False result shows a message
            ' and leaves the sub before the tables are disposed.
            If BD.BatchUpdate_VVSR(updDs.Tables(0)) = False Then
                MsgBox("error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            ' An exception from the save only shows its message, and execution falls through to
            ' the Dispose calls.
            MsgBox(ex.Message)
        End Try

        dt.Dispose()
        dtMKT.Dispose()
    End Sub
    Public Function Automlt3_AUOct3PrcDiffWtOct3Ratio() As Double
        ' Defaults to 0, so an offered product with no positive own price contributes nothing.
        ' When P1_OFFR_ANS is 0, the market base price itself is returned, not a difference.
        Automlt3_AUOct3PrcDiffWtOct3Ratio = 0
        If P1_OFFR_ANS = 0 Then
            Automlt3_AUOct3PrcDiffWtOct3Ratio = MKT_Gas_Base_AM_Oct3_Prc_AMT
        Else
            If GAS_AM_OCT3_PRC_AMT > 0 Then
                ' Example: market 3.10, own 3.00 and a ratio of 0.2 give (3.10 - 3.00) * 0.2 =
                ' 0.02.
                Automlt3_AUOct3PrcDiffWtOct3Ratio = (MKT_Gas_Base_AM_Oct3_Prc_AMT - GAS_AM_OCT3_PRC_AMT) * Ropaut3_AUOct3Ratio()
            End If
        End If
    End Function
    Public Function Attdmlt_AtWtDiff() As Double
        ' The attended weighted difference is the sum of the three octane components. The score
        ' and slope functions below compare this sum against their band limits.
        Return Attdmlt1_AtOct1PrcDiffWtOct1Ratio() + Attdmlt2_AtOct2PrcDiffWtOct2Ratio() + Attdmlt3_AtOct3PrcDiffWtOct3Ratio()
    End Function
    Public Function Selfmlt_SfWtDiff() As Double
        Return Selfmlt1_SfOct1PrcDiffWtOct1Ratio() + Selfmlt2_SFOct2PrcDiffWtOct2Ratio() + Selfmlt3_SfOct3PrcDiffWtOct3Ratio()
    End Function
    Public Function Automlt_AuWtDiff() As Double
        Return Automlt1_AUOct1PrcDiffWtOct1Ratio() + Automlt2_AUOct2PrcDiffWtOct2Ratio() + Automlt3_AUOct3PrcDiffWtOct3Ratio()
    End Function
    Public Function IntSlp1() As Double
        ' A market slope of 0 is treated as not set and replaced by 6. The other slope helpers
        ' follow the same pattern.
        If MKT_Gas_Base_Prc_Slope_AT_Mid_Num <> 0 Then
            IntSlp1 = MKT_Gas_Base_Prc_Slope_AT_Mid_Num
        Else
            IntSlp1 = 6
        End If
    End Function
    Public Function AHighSlp() As Double
        If MKT_Gas_Base_Prc_Slope_AT_Hi_Num <> 0 Then
            AHighSlp = MKT_Gas_Base_Prc_Slope_AT_Hi_Num
        Else
            AHighSlp = 6
        End If
    End Function
    Public Function Result_28() As Double
        ' The high attended slope and the aggregate price slope are added together; AHighSl2 uses
        ' this sum as the slope above BaseDiff.
        Return MKT_Gas_Base_Prc_Slope_AT_Hi_Num + MKT_P1_Aggr_Prc_Slope_Num
    End Function
    Public Function AHighSl2() As Double
        If Result_28() <> 0 Then
            AHighSl2 = Result_28()
        Else
            AHighSl2 = 6
        End If
    End Function
    Public Function IntSlp2() As Double
        If MKT_Gas_Base_Prc_Slope_SF_Mid_Num <> 0 Then
            IntSlp2 = MKT_Gas_Base_Prc_Slope_SF_Mid_Num
        Else
            ' The self-serve slopes fall back to 9 instead of 6. The auto-only score also uses
            ' these self-serve slopes.
            IntSlp2 = 9
        End If
    End Function
    Public Function SHighSlp() As Double
        If MKT_Gas_Base_Prc_Slope_SF_Hi_Num <> 0 Then
            SHighSlp = MKT_Gas_Base_Prc_Slope_SF_Hi_Num
        Else
            SHighSlp = 9
        End If
    End Function
    Public Function Result_32() As Double
        Return MKT_Gas_Base_Prc_Slope_SF_Hi_Num + MKT_P1_Aggr_Prc_Slope_Num
    End Function
    Public Function SHighSl2() As Double
        If Result_32() <> 0 Then
            SHighSl2 = Result_32()
        Else
            SHighSl2 = 9
        End If
    End Function
    Public Function BaseDiff() As Double
        ' BaseDiff is the upper limit of the middle band, defaulting to 2. If it is 2 or less, the
        ' middle band is empty and any difference above BaseDiff goes straight to the high branch.
        If MKT_P1_Aggr_Prc_Diff_Num = 0 Then
            BaseDiff = 2
        Else
            BaseDiff = MKT_P1_Aggr_Prc_Diff_Num
        End If
    End Function
    Public Function Attd_Score_InitAtPrc() As Double
        ' The branches form one continuous line: the constant terms make each band meet its
        ' neighbour at -2, 2 and BaseDiff. Example with IntSlp1 = AHighSlp = AHighSl2 = 6 and
        ' BaseDiff = 2: a difference of 1 gives 1*6 + 150 = 156, and a difference of 3 gives 6*3 +
        ' 12 - 12 + 12 - 12 + 150 = 168.
        If Attd_Offered() = 1 Then
            If Attdmlt_AtWtDiff() > BaseDiff() Then
                Attd_Score_InitAtPrc = (AHighSl2() * Attdmlt_AtWtDiff()) + (AHighSlp() * BaseDiff()) - (AHighSl2() * BaseDiff()) + (2 * IntSlp1()) - (2 * AHighSlp()) + 150
            ElseIf Attdmlt_AtWtDiff() > 2 And Attdmlt_AtWtDiff() <= BaseDiff() Then
                Attd_Score_InitAtPrc = (AHighSlp() * Attdmlt_AtWtDiff()) + (2 * IntSlp1()) - (2 * AHighSlp()) + 150
            ElseIf Attdmlt_AtWtDiff() >= -2 And Attdmlt_AtWtDiff() <= 2 Then
                Attd_Score_InitAtPrc = (Attdmlt_AtWtDiff() * IntSlp1()) + 150
            ElseIf Attdmlt_AtWtDiff() < -2 Then
                Attd_Score_InitAtPrc = (MKT_Gas_Base_Prc_Slope_AT_Low_Num * Attdmlt_AtWtDiff()) - (2 * IntSlp1()) + (2 * MKT_Gas_Base_Prc_Slope_AT_Low_Num) + 150
            End If
        End If
        ' When attended service is not offered, no branch assigns a value, so the 0 default is
        ' raised to 10 here.
        If Attd_Score_InitAtPrc < 10 Then Attd_Score_InitAtPrc = 10
        If Attd_Score_InitAtPrc > 999 Then Attd_Score_InitAtPrc = 999
    End Function
    Public Function A_Slope() As Double
        ''extra code added 12/07/2022 for slope rule
        If Attd_Offered() = 1 Then
            ' Uses the same band tests in the same order as Attd_Score_InitAtPrc, so the slope
            ' returned is the one that produced the initial score. It returns 0 when attended
            ' service is not offered.
            If Attdmlt_AtWtDiff() > BaseDiff() Then
                A_Slope = AHighSl2()
            ElseIf Attdmlt_AtWtDiff() > 2 And Attdmlt_AtWtDiff() <= BaseDiff() Then
                A_Slope = AHighSlp()
            ElseIf Attdmlt_AtWtDiff() >= -2 And Attdmlt_AtWtDiff() <= 2 Then
                A_Slope = IntSlp1()
            ElseIf Attdmlt_AtWtDiff() < -2 Then
                A_Slope = MKT_Gas_Base_Prc_Slope_AT_Low_Num
            End If
        End If
    End Function
    Public Function Attd_Scr() As Double
        ''extra code added 12/07/2022 for slope rule
        If Attd_Offered() = 1 Then
            ' The credit adjustment is the average credit difference times the band slope times
            ' CREDIT_CARD_PCT as a fraction. Example: 3 * 6 * 40 * 0.01 = 7.2, so 156 becomes
            ' 163.2.
            Attd_Scr = Attd_Score_InitAtPrc() + (AVG_DFC_CREDIT_DIFF_NUM * A_Slope() * CREDIT_CARD_PCT * 0.01)
        End If
        If Attd_Scr < 10 Then Attd_Scr = 10
        If Attd_Scr > 999 Then Attd_Scr = 999
    End Function
    Public Function Self_Score_InitSfPrc() As Double
        If Self_Offered() = 1 Then
            If Selfmlt_SfWtDiff() > BaseDiff() Then
                Self_Score_InitSfPrc = (SHighSl2() * Selfmlt_SfWtDiff()) + (SHighSlp() * BaseDiff()) - (SHighSl2() * BaseDiff()) + (2 * IntSlp2()) - (2 * SHighSlp()) + 150
            ElseIf Selfmlt_SfWtDiff() > 2 And Selfmlt_SfWtDiff() <= BaseDiff() Then
                Self_Score_InitSfPrc = (SHighSlp() * Selfmlt_SfWtDiff()) + (2 * IntSlp2()) - (2 * SHighSlp()) + 150
            ElseIf Selfmlt_SfWtDiff() >= -2 And Selfmlt_SfWtDiff() <= 2 Then
                Self_Score_InitSfPrc = (Selfmlt_SfWtDiff() * IntSlp2()) + 150
            ElseIf Selfmlt_SfWtDiff() < -2 Then
                Self_Score_InitSfPrc = (MKT_Gas_Base_Prc_Slope_SF_Low_Num * Selfmlt_SfWtDiff()) - (2 * IntSlp2()) + (2 * MKT_Gas_Base_Prc_Slope_SF_Low_Num) + 150
            End If
        End If
        If Self_Score_InitSfPrc < 10 Then Self_Score_InitSfPrc = 10
        If Self_Score_InitSfPrc > 999 Then Self_Score_InitSfPrc = 999
    End Function
    ''extra code added 12/07/2022 for slope rule
    Public Function S_Slope() As Double
        If Self_Offered() = 1 Then
            If Selfmlt_SfWtDiff() > BaseDiff() Then
                S_Slope = SHighSl2()
            ElseIf Selfmlt_SfWtDiff() > 2 And Selfmlt_SfWtDiff() <= BaseDiff() Then
                S_Slope = SHighSlp()
            ElseIf Selfmlt_SfWtDiff() >= -2 And Selfmlt_SfWtDiff() <= 2 Then
                S_Slope = IntSlp2()
            ElseIf Selfmlt_SfWtDiff() < -2 Then
                S_Slope = MKT_Gas_Base_Prc_Slope_SF_Low_Num
            End If
        End If
    End Function

    Public Function Self_Scr() As Double
        If Self_Offered() = 1 Then
            ' Self-serve follows the same curve as attended, but with the IntSlp2, SHighSlp,
            ' SHighSl2 and self-serve low slopes.
            Self_Scr = Self_Score_InitSfPrc() + (AVG_DFC_CREDIT_DIFF_NUM * S_Slope() * CREDIT_CARD_PCT * 0.01)
        End If
        ''''extra code added 12/07/2022 for slope rule
        If Auto_Only() = 1 Then
            ' The auto-only check runs after the self-serve branch and overrides it, so the auto
            ' score wins when both apply.
            Self_Scr = Auto_Score_AUPrcScr()
        End If
        If Self_Scr < 10 Then Self_Scr = 10
        If Self_Scr > 999 Then Self_Scr = 999
    End Function
    Public Function Auto_Score_AUPrcScr() As Double
        Dim auPrcScr As Double
        If Auto_Only() = 1 Then
            If Automlt_AuWtDiff() > BaseDiff() Then
                ' The auto-only curve reuses the self-serve slopes and BaseDiff, with the auto
                ' weighted difference as input.
                auPrcScr = (SHighSl2() * Automlt_AuWtDiff()) + (SHighSlp() * BaseDiff()) - (SHighSl2() * BaseDiff()) + (2 * IntSlp2()) - (2 * SHighSlp()) + 150
            ElseIf Automlt_AuWtDiff() > 2 And Automlt_AuWtDiff() <= BaseDiff() Then
                auPrcScr = (SHighSlp() * Automlt_AuWtDiff()) + (2 * IntSlp2()) - (2 * SHighSlp()) + 150
            ElseIf Automlt_AuWtDiff() >= -2 And Automlt_AuWtDiff() <= 2 Then
                auPrcScr = (Automlt_AuWtDiff() * IntSlp2()) + 150
            ElseIf Automlt_AuWtDiff() < -2 Then
                auPrcScr = (MKT_Gas_Base_Prc_Slope_SF_Low_Num * Automlt_AuWtDiff()) - (2 * IntSlp2()) + (2 * MKT_Gas_Base_Prc_Slope_SF_Low_Num) + 150
            End If
            ''extra code added 12/07/2022 for slope rule
            auPrcScr = auPrcScr + (AVG_DFC_CREDIT_DIFF_NUM * AU_Slope() * CREDIT_CARD_PCT * 0.01)
        End If
        Auto_Score_AUPrcScr = auPrcScr
        If Auto_Score_AUPrcScr < 10 Then Auto_Score_AUPrcScr = 10
        If Auto_Score_AUPrcScr > 999 Then Auto_Score_AUPrcScr = 999
    End Function
    ''extra code added 12/07/2022 for slope rule
    Public Function AU_Slope() As Double
        If Auto_Only() = 1 Then
            If Automlt_AuWtDiff() > BaseDiff() Then
                AU_Slope = SHighSl2()
            ElseIf Automlt_AuWtDiff() > 2 And Automlt_AuWtDiff() <= BaseDiff() Then
                AU_Slope = SHighSlp()
            ElseIf Automlt_AuWtDiff() >= -2 And Automlt_AuWtDiff() <= 2 Then
                AU_Slope = IntSlp2()
            ElseIf Automlt_AuWtDiff() < -2 Then
                AU_Slope = MKT_Gas_Base_Prc_Slope_SF_Low_Num
            End If
        End If
    End Function

    Public Function Tot_Fuel_TotFpos() As Double
        ' The total counts the fueling positions, covered and not covered, across all three
        ' service types. It is the denominator for both shares below.
        Return GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
    End Function
    Public Function At_Fpos_Pct() As Double
        If Tot_Fuel_TotFpos() > 0 Then
            At_Fpos_Pct = (GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT) / Tot_Fuel_TotFpos()
        Else
            At_Fpos_Pct = 0
        End If
    End Function
    Public Function Sf_Fpos_Pct() As Double
        If Tot_Fuel_TotFpos() > 0 Then
            ' The self-serve share also counts the AM positions, so the two shares add up to 1
            ' whenever the total is positive. Both shares are 0 when there are no positions.
            Sf_Fpos_Pct = (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT) / Tot_Fuel_TotFpos()
        Else
            Sf_Fpos_Pct = 0
        End If
    End Function
    Public Function Price_Scr_CommonPriceScr() As Double
        ' The conditions are tested in order, and a case that matches none of them returns 0 with
        ' no clamp.
        If Attd_Offered() = 1 And Self_Offered() <> 1 Then
            Price_Scr_CommonPriceScr = Attd_Scr()
        ElseIf Attd_Offered() <> 1 And Self_Offered() = 1 Then
            Price_Scr_CommonPriceScr = Self_Scr()
        ElseIf Attd_Offered() = 1 And Self_Offered() = 1 Then
            ' Example: 4 attended positions and 6 + 2 self-serve/AM positions give shares of 1/3
            ' and 2/3, so scores of 150 and 180 blend to 50 + 120 = 170. With zero positions this
            ' blend is 0.
            Price_Scr_CommonPriceScr = (At_Fpos_Pct() * Attd_Scr()) + (Sf_Fpos_Pct() * Self_Scr())
        ElseIf Auto_Only() = 1 Then
            Price_Scr_CommonPriceScr = Auto_Score_AUPrcScr()
        End If
    End Function
    Public Function Ropslf3_SFOct3Ratio() As Double
        If Ropslf_SFGradesOffr() > 0 Then
            ' Divides the market octane-3 percentage by the number of self-serve grades offered,
            ' e.g. 30 / 3 = 10. With no grades offered it returns 0 instead of dividing.
            Ropslf3_SFOct3Ratio = MKT_Gas_OCT3_Pct / Ropslf_SFGradesOffr()
        Else
            Ropslf3_SFOct3Ratio = 0
        End If
    End Function
    Public Function Cst_Fac_01_Access() As Double
        ' Ratings 1 to 5 map to fixed points, and any other value, including 0, scores 0. The
        ' other rating functions follow the same pattern with their own tables.
        Cst_Fac_01_Access = If(ACC_RATE = 1, -31, If(ACC_RATE = 2, -4, If(ACC_RATE = 3, 16, If(ACC_RATE = 4, 24, If(ACC_RATE = 5, 30, 0)))))
    End Function

    Public Function Cst_Fac_03_Appear() As Double
        Cst_Fac_03_Appear = If(APP_RATE = 1, -5, If(APP_RATE = 2, 2, If(APP_RATE = 3, 9, If(APP_RATE = 4, 15, If(APP_RATE = 5, 20, 0)))))
    End Function
    Public Function Cst_Fac_02_Vis() As Double
        Cst_Fac_02_Vis = If(VIS_RATE = 1, -5, If(VIS_RATE = 2, 0, If(VIS_RATE = 3, 4, If(VIS_RATE = 4, 7, If(VIS_RATE = 5, 9, 0)))))
    End Function
    Public Function Cst_Fac_04_Fueling() As Double
        Cst_Fac_04_Fueling = fac_03_fueling()
    End Function
    Public Function Cst_Fac_05_Registers() As Double
        ' Each register is worth 2 points, capped at 6, so 4 registers give 8, which is reduced to
        ' 6.
        Cst_Fac_05_Registers = 2 * REGISTER_CNT
        If Cst_Fac_05_Registers > 6 Then Cst_Fac_05_Registers = 6
    End Function
    Public Function Cst_Fac_06_SellSpace() As Double
        ' This lookup accepts codes 1 to 7; unmatched codes score 0.
        Cst_Fac_06_SellSpace = If(CST_SELL_AREA_LK = 1, -5, If(CST_SELL_AREA_LK = 2, 3, If(CST_SELL_AREA_LK = 3, 12, If(CST_SELL_AREA_LK = 4, 18, If(CST_SELL_AREA_LK = 5, 24, If(CST_SELL_AREA_LK = 6, 30, If(CST_SELL_AREA_LK = 7, 35, 0))))))) ''CST_SELL_AREA_LK CST_FAC_06_SELLSPACE
    End Function
    Public Function Cst_Fac_07_Spigots() As Double
        ' The spigot count is used as points, capped at 20.
        Cst_Fac_07_Spigots = If(CST_FOUNTAIN_DRINK_SPG_CNT > 20, 20, CST_FOUNTAIN_DRINK_SPG_CNT) ''CST_FOUNTAIN_DRINK_SPG_CNT CST_FAC_07_SPIGOT
    End Function
    Public Function Cst_Fac_08_InsideApp() As Double
        Cst_Fac_08_InsideApp = If(CST_INSIDE_APP_RATE = 1, -5, If(CST_INSIDE_APP_RATE = 2, 0, If(CST_INSIDE_APP_RATE = 3, 5, If(CST_INSIDE_APP_RATE = 4, 10, If(CST_INSIDE_APP_RATE = 5, 14, 0)))))
    End Function
    Public Function Cst_Fac_09_CoolerDoors() As Double
        ' Doors score 2.5 each up to 12, which gives 30, and 1 each after that; the cap of 43 is
        ' reached at 25 doors. Example: 20 doors give 30 + 8 = 38.
        Cst_Fac_09_CoolerDoors = If(CST_COOL_DOOR_CNT <= 12, 2.5 * CST_COOL_DOOR_CNT, 30 + (CST_COOL_DOOR_CNT - 12) * 1.0) ''CST_COOL_DOOR_CNT CST_FAC_09_COOLERDOOR
        If Cst_Fac_09_CoolerDoors > 43 Then Cst_Fac_09_CoolerDoors = 43
    End Function
    Public Function Cst_Fac_10_Deli() As Double
        ' Only an answer of exactly 1 earns the 10 points; any other value scores 0.
        Cst_Fac_10_Deli = If(CST_DELI_ANS = 1, 10, 0)
    End Function
    Public Function Cst_Fac_11_Bakery() As Double
        Cst_Fac_11_Bakery = If(CST_BAKERY_ANS = 1, 10, 0) ''CST_BAKERY_ANS
    End Function
End Module
