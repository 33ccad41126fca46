Imports MySql.Data.MySqlClient
Imports System.Globalization
Imports ZALLALIA.Utilities
Imports ZALLALIA.Class1
''' <summary>
''' Simulates a store-network tactic against the MySQL model tables and stores predicted volumes per
''' outlet and product in VVSR_TAC. Run_INI_Convenience_ratings checks the tactic ID and then calls
''' Run_Simulation_2012. That flow copies surveyed outlets into VVSR_PROCESSING and applies
''' closures, alterations and new units in an in-memory DataSet. It writes the DataSet back through
''' BatchUpdate_VVSR_PROCESSING before any SQL step reads the table. Run_Simulation1 builds the same
''' working set with SQL statements instead. Both then run each product from CR through To_Table,
''' X_Comp and Logs back into VVSR_PROCESSING, followed by a Cierre routine and the copy into
''' VVSR_TAC.
''' </summary>
Public Module Modelo
    ''' <summary>
    ''' When on, every generated SQL statement and the timings go to the debug output.
    ''' </summary>
    Public Global_Debug As Boolean = True
    ''' <summary>
    ''' This is a shared SQL scratch string. Tenia_Producto overwrites it, so read it only right
    ''' after assigning it.
    ''' </summary>
    Dim Sql_Strg As String
    ''' <summary>
    ''' Holds the current tactic row of the Run_Simulation1 loop.
    ''' </summary>
    Private drOUTL As DataRow
    ''' <summary>
    ''' Returns the running application's assembly version as text, in the four-part form
    ''' major.minor.build.revision that Version.ToString produces.
    ''' </summary>
    Public Function getVersion() As String
        Dim V = My.Application.Info.Version.ToString()
        Return V
    End Function
    ''' <summary>
    ''' Entry point from the form. Language only changes the status text, and any exception clears
    ''' the running flag.
    ''' </summary>
    Public Function Run_INI_Convenience_ratings(ByVal _mainFrm As Form, ByVal _progBar As ToolStripProgressBar, ByVal _stBar As ToolStripStatusLabel, ByVal MY_TACTIC_ID As Integer, ByVal runMany As Boolean, ByVal atcf As Integer, ByVal Language As String) As Boolean
        ' Only exceptions thrown before Run_Simulation_2012 catches them reach this handler,
        ' because that function has its own Try blocks and reports failure by returning False.
        Try
            ' Tactic 0 is rejected because convenience rating rows with TACTIC_ID 0 are read as
            ' base ratings shared by every tactic.
            If MY_TACTIC_ID = 0 Then
                MsgBox("Tactic ID cannot be zero")
                Return False
            End If
            ' The form, progress bar, status label, runMany and Language are passed on unchanged.
            ' The result of the run becomes this function's result, so True means the tactic ran
            ' and TACTIC.RAN was set to 1.
            Return Run_Simulation_2012(_mainFrm, MY_TACTIC_ID, _progBar, _stBar, runMany, Language)
        Catch ex As Exception
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Applies the tactic in memory, writes it to VVSR_PROCESSING, recomputes competition and
    ''' volumes for each touched product, runs the closure impact, and stores the results in
    ''' VVSR_TAC.
    ''' </summary>
    Public Function Run_Simulation_2012(frm As Form, ByVal MY_TACTIC_ID As Integer, ByVal MyProgessBar As ToolStripProgressBar, ByVal mystatusStrip As ToolStripStatusLabel, ByVal runMany As Boolean, Language As String) As Boolean
        ' The outer Try handles failures that happen before the inner Try starts, such as an empty
        ' MKT or an unknown tactic ID. It clears the running flag and shows the exception message.
        ' TACTIC.RAN is not changed on that path.
        Try
            ' ErrorStep records the last stage reached. The inner Catch shows it in a second
            ' message box, so a failure can be traced to a stage such as "Inserted VVSR" or
            ' "Alter: <outlet>".
            Dim ErrorStep As String = "Starting"
            ' Throws if MKT is empty. The outer Catch then clears the running flag.
            Country_name = BD.QueryView("Select CNTRY_NAME From MKT;").Rows(0).Item(0)
            ' An unknown tactic ID returns no row, and Rows(0) then throws, which ends in the
            ' outer Catch. The description is used only for status text and messages.
            Dim NAME_TAC As String = BD.QueryView("select tactic_desc from TACTIC where tactic_id=" & MY_TACTIC_ID).Rows(0).Item(0)
            Dim Sql_Str As String
            ' These arrays hold per-product scale factors and demand constants from RC, indexed by
            ' Ref_Prod 0 to 4. LOC_FL_vol holds b10, Price_Vol b11, Brd_Vol b12, Survey_Vol b13,
            ' Survey_Vol_Prod b14, MY_Poblation b15 and Oper_Vol b16.
            Dim LOC_FL_vol(4) As Double
            Dim Price_Vol(4) As Double
            Dim Oper_Vol(4) As Double
            Dim Brd_Vol(4) As Double
            Dim Survey_Vol(4) As Double
            Dim start As Double
            Dim MY_Poblation(4) As Double
            Dim Survey_Vol_Prod(4) As Double
            ' Column layout follows the LAWeight indexes: 0 = b0 intercept, 1 = b1 demand, 2 = b6
            ' brand, 3 = 0, 4 = b3 facility, 5 = b4 merchandise, 6 = b5 price, 7 = b2 traffic.
            ' Ref_Prod indexes the first dimension, so a product above 4 throws
            ' IndexOutOfRangeException.
            Dim Ajuste_prod(4, 7) As Double
            ' Columns 1 and 2 hold b8 and b9, which weight elog and alog in yhat_b. If a product
            ' has no RC row, all its coefficients stay 0, every exp() term becomes 1, and every
            ' volume scale factor is 0.
            Dim OtherEst(4, 3) As Double
            ' This holds the outlet ID only for the message shown when the BA score lookup of an
            ' altered outlet throws.
            Dim outl_id As Integer
            ' The wait cursor is set back to the default only at the end of a single run (runMany
            ' False). With runMany the caller handles it.
            Cursor.Current = Cursors.WaitCursor
            Try
                ' erroresCount is reset before any step, so a failure left over from an earlier
                ' run does not stop this one at its first check.
                erroresCount = 0
                ' DateAndTime.Timer counts seconds since midnight, so the status texts show
                ' seconds elapsed since this point.
                start = DateAndTime.Timer
                mystatusStrip.Visible = True
                ' This text is replaced by the language-specific status text immediately after,
                ' before the form gets a chance to repaint.
                mystatusStrip.Text = " BEGINNING..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                If Language = "Spanish" Then
                    mystatusStrip.Text = " Ejecutando: " & " / " & NAME_TAC
                Else
                    mystatusStrip.Text = " Executing: " & " / " & NAME_TAC
                End If
                ' DoEvents lets the status strip and progress bar repaint, because the whole run
                ' executes on the calling thread and would otherwise freeze the form until it
                ' ends.
                Application.DoEvents()
                ' The bar is updated only when already on the form's thread. Off that thread the
                ' update is skipped, not marshalled.
                If frm.InvokeRequired Then
                Else
                    MyProgessBar.Visible = True
                    MyProgessBar.Enabled = True
                    MyProgessBar.Value = 0
                End If
                Application.DoEvents()
                If Global_Debug Then Debug.Print(DateAndTime.Timer - start)
                ' These are the decay rates for the competition step. Index 1 is demand, 2 brand,
                ' 4 facility, 5 merchandise, 6 price and 7 traffic. For a model not listed, every
                ' weight stays 0, so e^0 = 1 and competitors count fully whatever their rating.
                Dim LAWeight(7) As Double
                ' HOCST and the fuel models share the same weights. JPCST and CLSUPER use the
                ' steep 2.8 decay, so a competitor's scores shrink much faster with its
                ' convenience rating.
                If Utilities.Model = "HOCST" Then
                    LAWeight = {0, 1, 0.8, 1, 0.8, 0.8, 0.8, 1}
                ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    LAWeight = {0, 1, 0.8, 1, 0.8, 0.8, 0.8, 1}
                ElseIf Utilities.Model = "JPCST" Or Utilities.Model = "CLSUPER" Then
                    LAWeight = {0, 2.8, 2.8, 1, 2.8, 2.8, 2.8, 2.8}
                End If
                ' The clone keeps the model's weights apart from the Mexico override. Each product
                ' of the second loop starts from this copy, so the override for product 3 cannot
                ' leak into products 1, 2 or 4.
                Dim BaseLAWeight() As Double = CType(LAWeight.Clone(), Double())

                ' WeightsModified is the exponent on the outlet's own score and Scalings is the
                ' exponent on the competition sum. For example, FLog = log(fac^1.5 / F_comp^0.5):
                ' with fac 80 and F_comp 100 that is 6.573 − 2.303 ≈ 4.270. Demand and traffic
                ' have scaling 0, so their logs ignore competition.
                Dim WeightsModified() As Double = {0, 1, 1.5, 1, 1.5, 1.5, 1.5, 1}
                Dim Scalings() As Double = {0, 0, 0.5, 1, 0.5, 0.5, 0.5, 0}
                Dim Distancia_Ref() As Double = {0, 1, 1, 0, 1, 1, 2, 1}

                ' VVSR_PROCESSING is one shared working table, so whatever a previous run left in
                ' it is discarded here.
                BD.QueryUpdate("DELETE FROM VVSR_PROCESSING;")

                ' Only active outlets with survey volume enter the working set, with Tac_Type 0
                ' and this tactic's ID. A planned closure or change on an outlet without survey
                ' volume finds no working row and gets the "Not able to close" message.
                Sql_Str = "Insert Into VVSR_PROCESSING ( OUTL_ID, BR_Name, Type_Of_Operation, Ref_Prod, LATY_NUM, LONX_NUM, Tac_Type, OUTL_NAME, DMD_SCR, Area_SCR, BC_SCR, Oper_SCR, BA_SCR, Survey_Vol, TRAFFIC_SCR,Fac_SCR, MERCH_SCR,PRICE_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL, CALC_VOL, TACTIC_ID)  Select OUTL_ID as OUTL_ID, BR_Name, Type_Of_Operation, Ref_Prod, LATY_NUM, LONX_NUM, 0, OUTL_NAME, DMD_SCR, Area_SCR, BC_SCR, Oper_SCR, BA_SCR,  Survey_Vol, TRAFFIC_SCR,Fac_SCR, MERCH_SCR,PRICE_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL, CALC_VOL, " & MY_TACTIC_ID & " AS TACTIC_ID  FROM VVSR  Where Survey_Vol>0 and Active=1;"
                ' The copied rows keep their VVSR volumes. A product that the tactic does not
                ' touch keeps these values all the way into VVSR_TAC.
                BD.QueryInsert(Sql_Str)
                ErrorStep = "Inserted VVSR"
                mystatusStrip.Text = " Convenience Ratings..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                Application.DoEvents()
                ' This runs after the working rows exist and before any competition step. The
                ' To_Table insert later reads CR rows whose TACTIC_ID is 0 or this tactic.
                Funciones_Distancia.Create_CR_withoutProduct(frm, MyProgessBar, mystatusStrip, MY_TACTIC_ID, runMany, Language)
                ErrorStep = "Created CR"

                ' Dmd_Dist_Ref is emptied at the start of every run, so it holds no rows from an
                ' earlier tactic when the demand calculations below run.
                BD.QueryUpdate("DELETE FROM Dmd_Dist_Ref;")
                ' This tactic's previous results are cleared so the final copy into VVSR_TAC does
                ' not duplicate them.
                BD.QueryDelete("Delete from VVSR_TAC WHERE TACTIC_ID=" & MY_TACTIC_ID & ";")

                'Demand for taken stores

                Sql_Strg = "Select *  FROM OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID
                ' This is every tactic row for the tactic, with no product filter. The inner loop
                ' walks it once per modeled product and reads the P{n}_ columns for the current
                ' product.
                Dim OUTL_TAC As DataTable = BD.queryDataTable(Sql_Strg)

                Sql_Strg = "Select * from VVSR_PROCESSING;"
                ' All tactic edits below are made on this in-memory copy. They reach the database
                ' only through BatchUpdate_VVSR_PROCESSING, which must therefore run before any
                ' SQL step reads VVSR_PROCESSING.
                Dim dsVVSR_PROC As DataSet = BD.queryDataSet(Sql_Strg)
                ' This array is reused by every branch for DataTable.Select results. Each branch
                ' edits only the first match, element 0.
                Dim Sel_VVSR_PROC() As DataRow

                Dim t_product As New DataTable
                ' Ref_Prod of each modeled product indexes Ajuste_prod, OtherEst and the other
                ' arrays. A value above 4 throws IndexOutOfRangeException, which the inner Catch
                ' turns into a failed run.
                t_product = BD.queryDataTable("Select Abreviacion, Ref_Prod, PROD_NAME From PRODS Where modeled=1")
                If frm.InvokeRequired Then
                Else
                    MyProgessBar.Value = 5
                End If

                mystatusStrip.Text = " Initializing..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                Application.DoEvents()
                Dim RC_Product As Integer
                ' Only products touched by the tactic are recomputed in the second loop. Any other
                ' product keeps the volumes copied from VVSR.
                Dim IsProd_Modeled(4) As Boolean
                ErrorStep = "Start processing"
                ' With no modeled products both product loops are skipped. The batch write, the
                ' closure impact and the copy into VVSR_TAC still run on the rows copied from
                ' VVSR.
                If t_product.Rows.Count > 0 Then
                    ' The first loop reads each product's RC coefficients and then applies every
                    ' tactic row to that product's working rows in memory.
                    For I_prod = 0 To t_product.Rows.Count - 1
                        RC_Product = t_product.Rows(I_prod)("Ref_Prod")
                        'CST_2014_Guidance_Weights
                        If RC_Product = 3 And Utilities.Country_name.ToUpper = "MEXICO" Then
                            LAWeight = {0, 2.8, 2.8, 1, 2.8, 2.8, 2.8, 2.8}
                        End If
                        Dim T6 As New DataTable
                        T6.Rows.Clear()
                        ' The query returns RC rows for this product, and only the first row is
                        ' read. The arrays stay as they are when RC has no row for the product.
                        T6 = BD.queryDataTable("SELECT * from RC where Ref_Prod=" & RC_Product & ";")
                        Dim r_Prod As DataRow
                        If T6.Rows.Count > 0 Then
                            r_Prod = T6.Rows(0)
                            Ajuste_prod(RC_Product, 0) = r_Prod.Item("b0")
                            Ajuste_prod(RC_Product, 1) = r_Prod.Item("b1")
                            Ajuste_prod(RC_Product, 2) = r_Prod.Item("b6")
                            Ajuste_prod(RC_Product, 3) = 0
                            Ajuste_prod(RC_Product, 4) = r_Prod.Item("b3")
                            Ajuste_prod(RC_Product, 5) = r_Prod.Item("b4")
                            Ajuste_prod(RC_Product, 6) = r_Prod.Item("b5")
                            Ajuste_prod(RC_Product, 7) = r_Prod.Item("b2")
                            OtherEst(RC_Product, 0) = r_Prod.Item("b7")
                            OtherEst(RC_Product, 1) = r_Prod.Item("b8")
                            OtherEst(RC_Product, 2) = r_Prod.Item("b9")
                            LOC_FL_vol(RC_Product) = r_Prod.Item("b10") 'LOCAL
                            Price_Vol(RC_Product) = r_Prod.Item("b11") 'Price
                            Brd_Vol(RC_Product) = r_Prod.Item("b12")
                            ' b13 later scales Oper_vol. b14 and b15 form the ratio that turns a
                            ' raw demand into a demand score.
                            Survey_Vol(RC_Product) = r_Prod.Item("b13")
                            Oper_Vol(RC_Product) = r_Prod.Item("b16")
                            Survey_Vol_Prod(RC_Product) = r_Prod.Item("b14")
                            MY_Poblation(RC_Product) = r_Prod.Item("b15")
                        End If
                        Dim T4 As DataTable
                        ' A tactic row is handled by its TAC_TYPE: 3 closes products, 1 alters,
                        ' closes or adds a product depending on P{n}_OFFR_ANS, and 2 opens a new
                        ' outlet. Any other value is left alone.
                        For j = 0 To OUTL_TAC.Rows.Count - 1
                            ' An outlet is closed only for products that have a positive P{n}_VOL
                            ' in its tactic row. Its other products keep running.
                            If OUTL_TAC.Rows(j)("TAC_TYPE") = 3 And NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_VOL"), 0) > 0 Then
                                ' The closure is checked against the live VVSR table, not the
                                ' working copy. An outlet must be active with this product there
                                ' before it can be closed.
                                T4 = BD.queryDataTable("Select * from VVSR Where OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And ACTIVE=1 And Ref_Prod=" & RC_Product & ";")
                                If T4.Rows.Count = 0 Then
                                    MsgBox("Error: cannot close a Store or Outlet that is not open in the database.  Program is exiting...")
                                    erroresCount = 1
                                    ' GoTo jumps out of both loops and skips the batch write. No
                                    ' in-memory edit reaches VVSR_PROCESSING, and TACTIC.RAN is
                                    ' set to 0.
                                    GoTo ExitProcess
                                End If
                                'remove the product
                                Sel_VVSR_PROC = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And Ref_Prod=" & RC_Product)
                                If Sel_VVSR_PROC.Length > 0 Then
                                    Sel_VVSR_PROC(0)("TAC_TYPE") = 3
                                    Sel_VVSR_PROC(0)("Type_Of_Operation") = 5
                                    Sel_VVSR_PROC(0)("LOC_Vol") = 0
                                    Sel_VVSR_PROC(0)("FL_Vol") = 0
                                    Sel_VVSR_PROC(0)("BRD_Vol") = 0
                                    Sel_VVSR_PROC(0)("Price_Vol") = 0
                                    Sel_VVSR_PROC(0)("OPer_Vol") = 0
                                    ' Diff records the lost volume as a negative number. For
                                    ' example, Calc_Vol 1200 gives Diff −1200 and Calc_Vol 0, and
                                    ' the closure impact and VVSR_TAC receive those values.
                                    Sel_VVSR_PROC(0)("Diff") = -Sel_VVSR_PROC(0)("Calc_Vol")
                                    Sel_VVSR_PROC(0)("Calc_Vol") = 0
                                Else
                                    MsgBox("Not able to close OUTLET " & OUTL_TAC.Rows(j)("OUTL_ID") & " Error")
                                End If
                                ' Marking the product modeled makes the second loop recompute the
                                ' remaining outlets without the closed one, because the
                                ' competition queries skip Tac_Type 3.
                                IsProd_Modeled(RC_Product) = True
                            ElseIf OUTL_TAC.Rows(j)("TAC_TYPE") = 1 Then
                                ' ErrorStep is set before the tactic data of this outlet is read,
                                ' so an exception in this branch names the outlet in the final
                                ' message.
                                ErrorStep = "Alter: " & OUTL_TAC.Rows(j)("OUTL_ID")
                                ' OFFR_ANS 0 (or null, through NZ) on an outlet that OUTL shows
                                ' offering the product means the tactic drops that product.
                                ' Tenia_Producto queries OUTL on each call, so this row can
                                ' trigger up to three lookups while the branches are tested.
                                If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_OFFR_ANS"), 0) = 0 And Tenia_Producto(OUTL_TAC.Rows(j)("OUTL_ID"), RC_Product) Then 'se va a cerrar
                                    'Verify that the outlet is open
                                    T4 = BD.queryDataTable("Select * from VVSR Where OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And ACTIVE=1 And Ref_Prod=" & RC_Product & ";")
                                    If T4.Rows.Count = 0 Then
                                        MsgBox("Error cannot simulate closure of a unit that is not open in the database.  Program is exiting...")
                                        erroresCount = 1
                                        GoTo ExitProcess
                                    Else
                                        ' The flag is set before the working row is looked up, so
                                        ' the product is recomputed even if no working row is
                                        ' found and only the message appears.
                                        IsProd_Modeled(RC_Product) = True
                                        'remove the product
                                        Sel_VVSR_PROC = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And Ref_Prod=" & RC_Product)
                                        If Sel_VVSR_PROC.Length > 0 Then
                                            ' Unlike a TAC_TYPE 3 closure, Type_Of_Operation keeps
                                            ' its current value here. Only Tac_Type 3 excludes the
                                            ' row from the competition queries.
                                            Sel_VVSR_PROC(0)("TAC_TYPE") = 3
                                            Sel_VVSR_PROC(0)("LOC_Vol") = 0
                                            Sel_VVSR_PROC(0)("FL_Vol") = 0
                                            Sel_VVSR_PROC(0)("BRD_Vol") = 0
                                            Sel_VVSR_PROC(0)("Price_Vol") = 0
                                            Sel_VVSR_PROC(0)("OPer_Vol") = 0
                                            Sel_VVSR_PROC(0)("Diff") = -Sel_VVSR_PROC(0)("Calc_Vol")
                                            Sel_VVSR_PROC(0)("Calc_Vol") = 0
                                        Else
                                            MsgBox("Not able to close OUTLET " & OUTL_TAC.Rows(j)("OUTL_ID") & " Error")
                                        End If
                                    End If
                                ElseIf NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_OFFR_ANS"), 0) = 1 And Tenia_Producto(OUTL_TAC.Rows(j)("OUTL_ID"), RC_Product) Then 'Sera alterado
                                    'Verify that the outlet is open
                                    T4 = BD.queryDataTable("Select * from VVSR Where OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And ACTIVE=1 And Ref_Prod=" & RC_Product & ";")
                                    If T4.Rows.Count = 0 Then
                                        MsgBox("Error: cannot simulate changes to a unit that is not open in the database.  Program is exiting...")
                                        erroresCount = 1
                                        GoTo ExitProcess
                                    Else
                                        'improve it if in off record we have an override value for 
                                        'scale the scores if necessary
                                        IsProd_Modeled(RC_Product) = True
                                        ' Rows are products and columns are 1 facility, 2
                                        ' merchandise, 3 price and 4 traffic. For HOCST the array
                                        ' stays all zeros.
                                        Dim drValueScore(4, 4) As Integer
                                        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                                            ' The Latin American routine receives the product,
                                            ' while the Japanese and Chilean routines receive only
                                            ' the tactic row and return scores for all products at
                                            ' once.
                                            drValueScore = LatinAmerica.Calc_LA_Scores_2012(OUTL_TAC.Rows(j), RC_Product)
                                        ElseIf Utilities.Model = "JPCST" Then
                                            drValueScore = Japan.Calc_JP_Scores_2012(OUTL_TAC.Rows(j))
                                        ElseIf Utilities.Model = "HOCST" Then
                                            MsgBox("Not Implemented")
                                        ElseIf Utilities.Model = "CLSUPER" Then
                                            drValueScore = ChileSuper.Calc_SUPERMARKET_Scores_2012(OUTL_TAC.Rows(j))
                                        End If
                                        Sel_VVSR_PROC = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And Ref_Prod=" & RC_Product)
                                        If Sel_VVSR_PROC.Length > 0 Then
                                            ' The scores are read from the row of the current
                                            ' product. For HOCST all four stay 0, and a facility
                                            ' score of 0 later makes FLog the log of zero.
                                            Sel_VVSR_PROC(0)("FAC_SCR") = drValueScore(RC_Product, 1)
                                            Sel_VVSR_PROC(0)("MERCH_SCR") = drValueScore(RC_Product, 2)
                                            Sel_VVSR_PROC(0)("PRICE_SCR") = drValueScore(RC_Product, 3)
                                            Sel_VVSR_PROC(0)("Traffic_SCR") = drValueScore(RC_Product, 4)
                                        End If
                                        ' This block writes the override-driven scores only when
                                        ' the working row exists, so Sel_VVSR_PROC(0) cannot be
                                        ' read on an empty array.
                                        If Sel_VVSR_PROC.Length > 0 Then
                                        ' A positive override wins. Otherwise the score keeps its
                                        ' current value, because the fallback selects the same
                                        ' outlet and product row.
                                        If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD"), 0) > 0 Then
                                            Sel_VVSR_PROC(0)("Oper_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD")
                                        Else
                                            Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " and Ref_Prod =" & RC_Product)
                                            If Sel_VVSR_PROC2.Length > 0 Then Sel_VVSR_PROC(0)("Oper_SCR") = Sel_VVSR_PROC2(0)("Oper_SCR")
                                        End If
                                        If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD"), 0) > 0 Then
                                            Sel_VVSR_PROC(0)("AREA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD")
                                        Else
                                            Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " and Ref_Prod =" & RC_Product)
                                            If Sel_VVSR_PROC2.Length > 0 Then Sel_VVSR_PROC(0)("AREA_SCR") = Sel_VVSR_PROC2(0)("AREA_SCR")
                                        End If
                                        ' The Try is limited to the BA lookup. A failure there
                                        ' shows a message and leaves BA_SCR unchanged, and the
                                        ' outlet is still processed.
                                        Try
                                            If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD"), 0) > 0 Then
                                                Sel_VVSR_PROC(0)("BA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD")
                                            Else
                                                ' Without a positive override, BA takes the score of
                                                ' the first working row carrying the new brand. If
                                                ' no row carries it, the current value stays.
                                                Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                                If Sel_VVSR_PROC2.Length > 0 And Sel_VVSR_PROC.Length > 0 Then
                                                    Sel_VVSR_PROC(0)("BA_SCR") = Sel_VVSR_PROC2(0)("BA_SCR")
                                                End If
                                            End If
                                        Catch ex As Exception
                                            outl_id = OUTL_TAC.Rows(j)("OUTL_ID")
                                            MsgBox(ex.Message + vbCr + " Processing Outlet: " + CStr(outl_id) + " in Sub Model")
                                        End Try
                                        If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD"), 0) > 0 Then
                                            Sel_VVSR_PROC(0)("BC_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD")
                                        Else
                                            ' BC follows the same donor lookup as BA, matched by
                                            ' brand name and product in the working table.
                                            Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                            If Sel_VVSR_PROC2.Length > 0 Then
                                                Sel_VVSR_PROC(0)("BC_SCR") = Sel_VVSR_PROC2(0)("BC_SCR")
                                            Else
                                                ' A brand with no working row for this product gets
                                                ' a brand coefficient of 0.85, the same default used
                                                ' for new units.
                                                Sel_VVSR_PROC(0)("BC_SCR") = 0.85
                                            End If
                                        End If
                                        End If
                                        ' Brand, name and operation type change only after the
                                        ' brand lookups above, so those lookups read rows that
                                        ' already carried the new brand.
                                        If Sel_VVSR_PROC.Length > 0 Then
                                            ' Tac_Type 1 marks the row as altered. It stays in the
                                            ' competition queries, which exclude only Tac_Type 3.
                                            Sel_VVSR_PROC(0)("TAC_TYPE") = 1
                                            Sel_VVSR_PROC(0)("BR_NAME") = OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME")
                                            Sel_VVSR_PROC(0)("OUTL_NAME") = OUTL_TAC.Rows(j)("OUTL_NAME")
                                            Sel_VVSR_PROC(0)("Type_Of_Operation") = OUTL_TAC.Rows(j)("Type_Of_Operation")
                                        End If
                                    End If
                                ElseIf NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_OFFR_ANS"), 0) = 1 And Not Tenia_Producto(OUTL_TAC.Rows(j)("OUTL_ID"), RC_Product) Then
                                    'Open store
                                    'verify that the store is not open
                                    T4 = BD.queryDataTable("Select * from VVSR Where OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And ACTIVE=1 And Ref_Prod=" & RC_Product & ";")
                                    If T4.Rows.Count > 0 Then
                                        MsgBox("Error: cannot simulate a new unit that is already open in the database.  Program is exiting...")
                                        erroresCount = 1
                                        GoTo ExitProcess
                                    Else
                                        Dim drValueScore(4, 4) As Integer
                                        ' Only units whose Type_Of_Operation is below typ_of_op
                                        ' get a row: 5 for most models, 6 for JPCST. For HOCST it
                                        ' stays 0, so no row is added.
                                        Dim typ_of_op As Integer = 0
                                        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                                            drValueScore = LatinAmerica.Calc_LA_Scores_2012(OUTL_TAC.Rows(j), RC_Product)
                                            typ_of_op = 5
                                        ElseIf Utilities.Model = "JPCST" Then
                                            drValueScore = Japan.Calc_JP_Scores_2012(OUTL_TAC.Rows(j))
                                            typ_of_op = 6
                                        ElseIf Utilities.Model = "HOCST" Then
                                            MsgBox("Not Implemented")
                                        ElseIf Utilities.Model = "CLSUPER" Then
                                            drValueScore = ChileSuper.Calc_SUPERMARKET_Scores_2012(OUTL_TAC.Rows(j))
                                            typ_of_op = 5
                                        End If

                                        Dim newrow As DataRow = dsVVSR_PROC.Tables(0).NewRow
                                        ' OFFR_ANS is compared again without NZ. When the
                                        ' operation type is too high, no row is added and this
                                        ' branch does not mark the product as modeled.
                                        If OUTL_TAC.Rows(j)("P" & RC_Product & "_OFFR_ANS") = 1 And OUTL_TAC.Rows(j)("TYPE_of_OPERATION") < typ_of_op Then
                                            newrow("OUTL_ID") = OUTL_TAC.Rows(j)("OUTL_ID")
                                            newrow("BR_Name") = OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_Name")
                                            newrow("Type_Of_Operation") = OUTL_TAC.Rows(j)("Type_Of_Operation")
                                            newrow("Ref_Prod") = RC_Product
                                            newrow("LATY_NUM") = OUTL_TAC.Rows(j)("LATY_NUM")
                                            newrow("LONX_NUM") = OUTL_TAC.Rows(j)("LONX_NUM")
                                            newrow("OUTL_NAME") = OUTL_TAC.Rows(j)("OUTL_NAME")
                                            ' Every volume column is set to 0 because the batch
                                            ' insert sends all of them and the working table
                                            ' declares them NOT NULL.
                                            newrow("TAC_TYPE") = 2
                                            ' OUTL_TAC was filtered on this tactic, so this copies
                                            ' MY_TACTIC_ID. The batch UPDATE and INSERT both use
                                            ' TACTIC_ID as part of the row key.
                                            newrow("TACTIC_ID") = OUTL_TAC.Rows(j)("TACTIC_ID")
                                            ' A survey volume of 0 sends the unit to the log(73)
                                            ' branch and makes its Diff equal to its whole
                                            ' calculated volume.
                                            newrow("Survey_Vol") = 0
                                            newrow("Mass_0") = 0
                                            newrow("LOC_Vol") = 0
                                            newrow("FL_VOL") = 0
                                            newrow("BRD_VOL") = 0
                                            newrow("Price_VOL") = 0
                                            newrow("OPER_VOL") = 0
                                            newrow("Cierre") = 0
                                            newrow("CALC_AFT_CIERRE") = 0
                                            newrow("CALC_VOL") = 0
                                            newrow("DIFF") = 0

                                            ' VERSION is read again for each new product row. CInt
                                            ' throws on a non-numeric value, which the inner Catch
                                            ' reports as a failed run.
                                            Dim v_ver As Integer = CInt(BD.QueryView("Select VERSION From MKT").Rows(0).Item(0))
                                            ' Product 4 in the fuel models gets a fixed demand of
                                            ' 100 unless the MKT version is 2. For LAGAS, product
                                            ' 2 also gets 100 when DmdDsl100 is set.
                                            If (Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS") And RC_Product = 4 And v_ver <> 2 Then
                                                newrow("DMD_SCR") = 100
                                            ElseIf Utilities.Model = "LAGAS" And RC_Product = 2 And Utilities.DmdDsl100 = True Then
                                                newrow("DMD_SCR") = 100
                                            Else
                                                ' The division runs before the population check.
                                                ' With b15 = 0 a Double division gives infinity or
                                                ' NaN instead of throwing, and the check below then
                                                ' aborts the run. Example: a raw demand of 500 with
                                                ' b14 = 2 and b15 = 1000 gives 500 × 2 / 1000 × 100
                                                ' = 100.
                                                Dim DEMANDA As Double = Math.Round(Demand.Calcular_Demand_Tactica(OUTL_TAC.Rows(j).Item("OUTL_ID"), OUTL_TAC.Rows(j).Item("LATY_NUM"), OUTL_TAC.Rows(j).Item("LONX_NUM"), RC_Product) * Survey_Vol_Prod(RC_Product) / MY_Poblation(RC_Product) * 100, 0)
                                                ' The demand score is floored at 10. A raw result of
                                                ' 8 is stored as 10.
                                                If MY_Poblation(RC_Product) > 0 Then
                                                    If v_ver >= 6 Then
                                                        newrow("DMD_SCR") = If(DEMANDA < 10, 10, DEMANDA)
                                                    Else
                                                        newrow("DMD_SCR") = If(DEMANDA < 10, 10, DEMANDA)
                                                    End If
                                                Else
                                                    MsgBox("Error in the demand calculation...")
                                                    erroresCount = 1
                                                    GoTo ExitProcess
                                                End If
                                            End If
                                            ' The scores come from the model routine's row for
                                            ' this product. For HOCST they stay 0 because the
                                            ' array is never filled.
                                            newrow("FAC_SCR") = drValueScore(RC_Product, 1)
                                            newrow("MERCH_SCR") = drValueScore(RC_Product, 2)
                                            newrow("PRICE_SCR") = drValueScore(RC_Product, 3)
                                            newrow("Traffic_SCR") = drValueScore(RC_Product, 4)

                                            If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD"), 0) > 0 Then
                                                newrow("Oper_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD")
                                            Else
                                                ' A new unit defaults to an operation score of 100,
                                                ' which leaves yhat_c equal to yhat_b. Its area
                                                ' defaults to 0, which sends it to Entorno_SCR
                                                ' later.
                                                newrow("Oper_SCR") = 100
                                            End If

                                            If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD"), 0) > 0 Then
                                                newrow("AREA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD")
                                            Else
                                                newrow("AREA_SCR") = 0
                                            End If
                                            If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD"), 0) > 0 Then
                                                newrow("BA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD")
                                            Else
                                                ' The donor is the first working row of the same
                                                ' brand and product, whatever its BA value. This
                                                ' differs from the new-outlet branch below.
                                                Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                                If Sel_VVSR_PROC2.Length > 0 Then
                                                    newrow("BA_SCR") = Sel_VVSR_PROC2(0)("BA_SCR")
                                                Else
                                                    ' Falls back to brand score 25 when no working row
                                                    ' carries the brand. Run_Simulation1 uses the same
                                                    ' constant.
                                                    newrow("BA_SCR") = 25
                                                End If
                                            End If

                                            If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD"), 0) > 0 Then
                                                newrow("BC_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD")
                                            Else
                                                Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                                If Sel_VVSR_PROC2.Length > 0 Then
                                                    newrow("BC_SCR") = Sel_VVSR_PROC2(0)("BC_SCR")
                                                Else
                                                    newrow("BC_SCR") = 0.85
                                                End If
                                            End If

                                            ' The new row has RowState Added, so the adapter sends
                                            ' it through InsertCommand in the batch write.
                                            dsVVSR_PROC.Tables(0).Rows.Add(newrow)
                                            IsProd_Modeled(RC_Product) = True

                                        Else
                                            'How to handle in off but has zero percent offer
                                        End If

                                    End If
                                End If

                            ElseIf OUTL_TAC.Rows(j)("TAC_TYPE") = 2 Then
                                ' A new outlet may not have any active VVSR row, whatever the
                                ' product. This check runs again for each product.
                                T4 = BD.queryDataTable("Select * from VVSR Where OUTL_ID=" & OUTL_TAC.Rows(j)("OUTL_ID") & " And ACTIVE=1;")
                                ' The query has no product filter. Any active VVSR row for this
                                ' outlet, for any product, aborts the whole run.
                                If T4.Rows.Count > 0 Then
                                    MsgBox("Error: cannot simulate a new unit that is open in the database.  Program is exiting...")
                                    erroresCount = 1
                                    GoTo ExitProcess
                                End If
                                ' The operation type limit is 5 for every model in this branch.
                                If OUTL_TAC.Rows(j)("P" & RC_Product & "_OFFR_ANS") = 1 And OUTL_TAC.Rows(j)("TYPE_of_OPERATION") < 5 Then
                                    Dim newrow As DataRow = dsVVSR_PROC.Tables(0).NewRow
                                    ' TAC_TYPE is first copied from the tactic row and then set to
                                    ' 2 further down. Both assignments give 2 because this branch
                                    ' handles only TAC_TYPE 2.
                                    newrow("TAC_TYPE") = OUTL_TAC.Rows(j)("TAC_TYPE")
                                    newrow("OUTL_ID") = OUTL_TAC.Rows(j)("OUTL_ID")
                                    newrow("BR_Name") = OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_Name")
                                    newrow("Type_Of_Operation") = OUTL_TAC.Rows(j)("Type_Of_Operation")
                                    newrow("Ref_Prod") = RC_Product
                                    newrow("LATY_NUM") = OUTL_TAC.Rows(j)("LATY_NUM")
                                    newrow("LONX_NUM") = OUTL_TAC.Rows(j)("LONX_NUM")
                                    newrow("OUTL_NAME") = OUTL_TAC.Rows(j)("OUTL_NAME")
                                    newrow("TAC_TYPE") = 2
                                    newrow("TACTIC_ID") = OUTL_TAC.Rows(j)("TACTIC_ID")
                                    newrow("Survey_Vol") = 0
                                    newrow("Mass_0") = 0
                                    newrow("LOC_Vol") = 0
                                    newrow("FL_VOL") = 0
                                    newrow("BRD_VOL") = 0
                                    newrow("Price_VOL") = 0
                                    newrow("OPER_VOL") = 0
                                    newrow("Cierre") = 0
                                    newrow("CALC_AFT_CIERRE") = 0
                                    newrow("CALC_VOL") = 0
                                    newrow("DIFF") = 0
                                    ' This branch compares Utilities.Version1, while the
                                    ' alteration branch reads VERSION from MKT.
                                    If (Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS") And RC_Product = 4 And Utilities.Version1 <> 2 Then
                                        newrow("DMD_SCR") = 100
                                    ElseIf Utilities.Model = "LAGAS" And RC_Product = 2 And Utilities.DmdDsl100 = True Then
                                        newrow("DMD_SCR") = 100
                                    Else
                                        Dim DEMANDA As Double = Math.Round(Demand.Calcular_Demand_Tactica(OUTL_TAC.Rows(j).Item("OUTL_ID"), OUTL_TAC.Rows(j).Item("LATY_NUM"), OUTL_TAC.Rows(j).Item("LONX_NUM"), RC_Product) * Survey_Vol_Prod(RC_Product) / MY_Poblation(RC_Product) * 100, 0)
                                        If MY_Poblation(RC_Product) > 0 Then
                                            ' MKT VERSION is read only when demand has to be
                                            ' computed. Versions below and from 6 store the same
                                            ' floored value.
                                            Dim v_ver As Integer = CInt(BD.QueryView("Select VERSION From MKT").Rows(0).Item(0))
                                            If v_ver >= 6 Then
                                                newrow("DMD_SCR") = If(DEMANDA < 10, 10, DEMANDA)
                                            Else
                                                newrow("DMD_SCR") = If(DEMANDA < 10, 10, DEMANDA)
                                            End If
                                        Else
                                            MsgBox("Error in the demand calculation...")
                                            erroresCount = 1
                                            GoTo ExitProcess
                                        End If
                                    End If

                                    ' The scores are computed after the demand score. typ_of_op is
                                    ' assigned here, but the row limit above has already been
                                    ' applied with 5.
                                    Dim drValueScore(4, 4) As Integer
                                    Dim typ_of_op As Integer = 0
                                    If Utilities.Model = "LAGAS" Then
                                        drValueScore = LatinAmerica.Calc_LA_Scores_2012(OUTL_TAC.Rows(j), RC_Product)
                                        typ_of_op = 5
                                    ElseIf Utilities.Model = "NAGAS" Then
                                        drValueScore = LatinAmerica.Calc_LA_Scores_2012(OUTL_TAC.Rows(j), RC_Product)
                                        typ_of_op = 5
                                    ElseIf Utilities.Model = "JPCST" Then
                                        drValueScore = Japan.Calc_JP_Scores_2012(OUTL_TAC.Rows(j))
                                        typ_of_op = 6
                                    ElseIf Utilities.Model = "HOCST" Then
                                        ' HOCST shows the message and leaves all four scores at 0
                                        ' in the new row.
                                        MsgBox("Not Implemented")
                                        typ_of_op = 5
                                    ElseIf Utilities.Model = "CLSUPER" Then
                                        drValueScore = ChileSuper.Calc_SUPERMARKET_Scores_2012(OUTL_TAC.Rows(j))
                                        typ_of_op = 5
                                    End If
                                    ' The same product index selects the scores as in the other
                                    ' branches: 1 facility, 2 merchandise, 3 price and 4 traffic.
                                    newrow("FAC_SCR") = drValueScore(RC_Product, 1)
                                    newrow("MERCH_SCR") = drValueScore(RC_Product, 2)
                                    newrow("PRICE_SCR") = drValueScore(RC_Product, 3)
                                    newrow("Traffic_SCR") = drValueScore(RC_Product, 4)

                                    If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD"), 0) > 0 Then
                                        newrow("Oper_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_O_OVRD")
                                    Else
                                        newrow("Oper_SCR") = 100
                                    End If

                                    If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD"), 0) > 0 Then
                                        newrow("AREA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_A_OVRD")
                                    Else
                                        newrow("AREA_SCR") = 0
                                    End If

                                    If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD"), 0) > 0 Then
                                        newrow("BA_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_PM_OVRD")
                                    Else
                                        ' Here the donor row must also have BA_SCR above 0, and
                                        ' for BC below, BC_SCR above 0. The alteration branch does
                                        ' not require this.
                                        Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BA_SCR>0 And BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                        If Sel_VVSR_PROC2.Length > 0 Then
                                            newrow("BA_SCR") = Sel_VVSR_PROC2(0)("BA_SCR")
                                        Else
                                            newrow("BA_SCR") = 25
                                        End If
                                    End If

                                    If NZ(OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD"), 0) > 0 Then
                                        newrow("BC_SCR") = OUTL_TAC.Rows(j)("P" & RC_Product & "_GM_OVRD")
                                    Else
                                        Dim Sel_VVSR_PROC2() As DataRow = dsVVSR_PROC.Tables(0).Select("BC_SCR>0 And BR_NAME =" & "'" & OUTL_TAC.Rows(j)("P" & RC_Product & "_BR_NAME").ToString().Replace("'", "''") & "'" & " and Ref_Prod =" & RC_Product)
                                        If Sel_VVSR_PROC2.Length > 0 Then
                                            newrow("BC_SCR") = Sel_VVSR_PROC2(0)("BC_SCR")
                                        Else
                                            newrow("BC_SCR") = 0.85
                                        End If
                                    End If

                                    ' The row is added only when the offer and operation-type test
                                    ' passes. The product is marked modeled below in either case.
                                    dsVVSR_PROC.Tables(0).Rows.Add(newrow)
                                End If
                                ' Outside the test above, so a TAC_TYPE 2 row always forces this
                                ' product to be recomputed, even when no new row was added.
                                IsProd_Modeled(RC_Product) = True
                            Else  '[type_of_operation=99]
                                'not going to simulate. the store still exists
                            End If

                        Next

                    Next 'next product
                End If 'There are modeled products

                'LAGAS
                If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    ' For the fuel models, demand points in table D add to the product 1 demand
                    ' score of every listed outlet within distance 10. Each point adds GAS_DEMAND
                    ' / e^dist × b14 / b15 × 100. For example, 1000 at distance 1 with b14 = 2 and
                    ' b15 = 1000 adds about 73.6, and at distance 5 it adds about 1.35.
                    If NZ(BD.QueryView("Select SUM(GAS_DEMAND) From D Where TACTIC_ID=" & MY_TACTIC_ID & ";").Rows(0).Item(0), 0) > 0 Then
                        ' Each row of D is a demand point with coordinates and a GAS_DEMAND amount
                        ' for this tactic.
                        Dim TCR As DataTable = BD.queryDataTable("Select * From D Where TACTIC_ID=" & MY_TACTIC_ID)
                        ' This is read from the database before the batch write, so it holds only
                        ' the rows copied at the start, all with Tac_Type 0. Outlets opened or
                        ' closed in memory above are not reflected in this list.
                        Dim tbl_VVSR_PROC As DataTable = BD.queryDataTable("Select * From VVSR_PROCESSING Where REF_PROD=1 and TAC_TYPE <>3;")
                        ' Single precision is enough here because the value is only compared with
                        ' 10 and used as the exponent of the decay.
                        Dim dist As Single
                        For k = 0 To TCR.Rows.Count - 1
                            For Each OUTLET As DataRow In tbl_VVSR_PROC.Rows
                                ' The 10 cut-off and the e^dist decay both use the units that
                                ' Ole_Operations.Distance returns.
                                dist = Ole_Operations.Distance(TCR.Rows(k)("LATY_NUM"), TCR.Rows(k)("LONX_NUM"), OUTLET.Item("LATY_NUM"), OUTLET.Item("LONX_NUM"))
                                ' Each outlet and its distance are printed for every demand point,
                                ' whatever Global_Debug is set to.
                                Debug.Print(OUTLET.Item("OUTL_ID") & "/" & dist)
                                If dist <= 10 Then
                                    ' The match is made in the in-memory table, so the added
                                    ' demand is part of the pending changes sent by the batch
                                    ' write.
                                    Sel_VVSR_PROC = dsVVSR_PROC.Tables(0).Select("OUTL_ID=" & OUTLET.Item("OUTL_ID") & " And Ref_Prod=1")
                                    If Sel_VVSR_PROC.Length > 0 Then
                                        Sel_VVSR_PROC(0)("DMD_SCR") += (TCR.Rows(k)("GAS_DEMAND") / Math.Exp(dist) * Survey_Vol_Prod(1) / MY_Poblation(1)) * 100
                                        ' Product 1 is forced into the recomputation as soon as
                                        ' any outlet within range gains demand.
                                        IsProd_Modeled(1) = True
                                    End If
                                End If
                            Next
                        Next
                    End If
                End If
                ' POST DEMAND Processing

                If BatchUpdate_VVSR_PROCESSING(dsVVSR_PROC.Tables(0), 1) = False Then
                    erroresCount = 1
                    GoTo ExitProcess
                End If

                If frm.InvokeRequired Then
                Else
                    MyProgessBar.Value = 5
                End If
                mystatusStrip.Text = " Tactic file processed..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                Application.DoEvents()
                ' The second loop recomputes only products marked in IsProd_Modeled. Each one goes
                ' through To_Table, X_Comp and Logs, and the results are written back into
                ' VVSR_PROCESSING.
                If t_product.Rows.Count > 0 Then
                    For I_prod = 0 To t_product.Rows.Count - 1
                        RC_Product = t_product.Rows(I_prod)("Ref_Prod")
                        If IsProd_Modeled(RC_Product) Then
                            ' LAWeight is restored from the model defaults for each product, so
                            ' the Mexico override set for product 3 does not carry over to the
                            ' next product.
                            LAWeight = CType(BaseLAWeight.Clone(), Double())
                            If RC_Product = 3 And Utilities.Country_name.ToUpper = "MEXICO" Then
                                LAWeight = {0, 2.8, 2.8, 1, 2.8, 2.8, 2.8, 2.8}
                            End If
                            mystatusStrip.Text = " Executing: -- " & t_product.Rows(I_prod)("PROD_NAME") & " / " & NAME_TAC
                            Application.DoEvents()
                            If Global_Debug Then Debug.Print(" Ejecutando: " & t_product.Rows(I_prod)("PROD_NAME") & " / " & NAME_TAC)

                            ' start is reset per product, so the times shown from here on are for
                            ' the current product only.
                            start = DORVANEXRound(DateAndTime.Timer, 2)
                            If Global_Debug Then Debug.Print(DORVANEXRound(DateAndTime.Timer - start, 2))
                            If frm.InvokeRequired Then
                            Else
                                MyProgessBar.Maximum = 100
                                MyProgessBar.Value = 10
                                MyProgessBar.Visible = True
                            End If
                            mystatusStrip.Text = " Tactic Starts..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()
                            ' erroresCount is module-level state that was reset at the start of
                            ' this run. It is checked so that an earlier failure stops the run
                            ' before this product's queries.
                            If erroresCount > 0 Then
                                GoTo ExitProcess
                            End If

                            'Parallel Process position COMPARED TO OTHER STORES***
                            If Global_Debug Then Debug.Print("Calculating Convenience Ratings...: " & DateAndTime.Timer - start)
                            If Not frm.InvokeRequired Then MyProgessBar.Value = 30
                            If Global_Debug Then Debug.Print("Competitive Interaction Starts...: " & DateAndTime.Timer - start)
                            If Not frm.InvokeRequired Then MyProgessBar.Value = 60
                            mystatusStrip.Text = " Competitive Interaction Starts..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()
                            'Crear tabla
                            Sql_Str = "CREATE TABLE IF NOT EXISTS To_Table (fr_outl_id INT NOT NULL , to_outl_id INT NOT NULL , CONV_RATE Double NOT NULL, Survey_Vol DOUBLE, d_to DOUBLE, " _
                                            & " T_to DOUBLE NOT NULL, B_to Double NOT NULL, F_to Double NOT NULL, M_to Double NOT NULL, P_to Double NOT NULL, " _
                                            & " f_comp DOUBLE NOT NULL, f_comp2 DOUBLE NOT NULL, m_comp DOUBLE NOT NULL, d_comp DOUBLE NOT NULL, b_comp DOUBLE NOT NULL, p_comp DOUBLE NOT NULL, T_comp  DOUBLE NOT NULL, P_WT DOUBLE NOT NULL, " _
                                            & "	PRIMARY KEY (`fr_outl_id`, `to_outl_id`) ) COLLATE='utf8_general_ci'"
                            BD.QueryUpdate(Sql_Str)

                            ' To_Table is emptied for each product, so pairs from the previous
                            ' product cannot add into this product's sums.
                            BD.QueryUpdate("DELETE FROM To_Table;")
                            mystatusStrip.Text = " Competitive Interaction ToTable..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()

                            ' Pairs with a rating above this cap are ignored. JPCST from version 8
                            ' uses 5, every other model uses 10.
                            Dim MaxCRvalue_Y As Integer = 0
                            If Utilities.Model = "JPCST" And Utilities.Version1 >= 8 Then
                                MaxCRvalue_Y = 5
                            Else
                                MaxCRvalue_Y = 10
                            End If

                            ' Builds one To_Table row per (from, to) outlet pair for this product.
                            ' Each attribute score of the destination outlet is divided by e
                            ' raised to its LAWeight times the convenience rating, and OVR_CR
                            ' replaces CONV_RATE when it is set. For example, a facility score of
                            ' 80 at rating 2 with weight 0.8 contributes 80 × e^-1.6 ≈ 16.2, but
                            ' with weight 2.8 it contributes only about 0.30. Closed outlets
                            ' (Tac_Type 3) are never destinations.
                            Sql_Str = " Insert into To_Table (FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, Survey_Vol, f_comp, f_comp2, m_comp, b_comp, d_comp, p_comp, t_comp, P_WT)" &
                            "SELECT CR.fr_outl_id, CR.to_outl_id,if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) as CONV_RATE , VVSR_PROCESSING.Survey_Vol,  " &
                              " (VVSR_PROCESSING.fac_scr/exp(" & SqlNum(LAWeight(4)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS f_comp, " &
                              " (100/exp(" & SqlNum(LAWeight(4)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS f_comp2, " &
                              " (VVSR_PROCESSING.Merch_scr/exp(" & SqlNum(LAWeight(5)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS m_comp, " &
                              " (VVSR_PROCESSING.BA_scr/exp(" & SqlNum(LAWeight(2)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS b_comp, " &
                              " (VVSR_PROCESSING.dmd_scr/exp(" & SqlNum(LAWeight(1)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS d_comp, " &
                              " (VVSR_PROCESSING.PRICE_scr/exp(" & SqlNum(LAWeight(6)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS p_comp, " &
                              " (VVSR_PROCESSING.Traffic_scr/exp(" & SqlNum(LAWeight(7)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS t_comp, " &
                              " 1/exp(" & SqlNum(LAWeight(6)) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))AS P_WT " &
                              " FROM CR" &
                              " INNER JOIN VVSR_PROCESSING ON VVSR_PROCESSING.OUTL_ID = CR.to_outl_id" &
                              " WHERE ((if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<=" & MaxCRvalue_Y & ") and (if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)>=0) And (Tac_Type<>3)" &
                              " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID=" & MY_TACTIC_ID & ") AND " &
                              " (Ref_Prod=" & RC_Product & "));"
                            If Global_Debug Then Debug.Print(Sql_Str)

                            ' When the weighted competition sums are missing for an origin outlet,
                            ' that outlet gets no X_Comp row and no Logs row below.
                            BD.QueryUpdate(Sql_Str)

                            mystatusStrip.Text = " Competitive Interaction ToTable Ends..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()
                            If Global_Debug Then Debug.Print("How Quick to_table" & DORVANEXRound(DateAndTime.Timer - start, 2))
                            ' X_Comp is emptied for each product, so the Logs join sees only this
                            ' product's competition sums.
                            BD.QueryDelete("Delete from X_Comp;")
                            ' Aggregates the competition per origin outlet. Every attribute is a
                            ' plain sum, except p_comp, which is a weighted average of competitor
                            ' price scores using P_WT as the weight. For example, prices 80 at
                            ' rating 0 and 60 at rating 1 with weight 0.8 give (80 + 60 × 0.449) /
                            ' (1 + 0.449) ≈ 73.8. X_Comp is only emptied here, so the table must
                            ' already exist.
                            Sql_Str = "Insert INTO X_Comp  " &
                                    "(OUTL_ID,  f_comp, f_comp2, m_comp, b_comp, d_comp, p_comp, t_comp, P_WT)  " &
                                    " SELECT To_Table.FR_outl_id AS OUTL_ID,  " &
                                    "Round(Sum(To_Table.f_comp),3) AS f_comp, " &
                                    "Sum(To_Table.f_comp2) AS f_comp2, " &
                                    " Round(Sum(To_Table.m_comp),3) AS m_comp,  " &
                                    " Round(Sum(To_Table.b_comp),3) AS b_comp, " &
                                    "Round(Sum(To_Table.d_comp),3) AS d_comp, " &
                                    "Round(Sum(To_Table.p_comp)/Sum(To_Table.P_WT),3) AS P_Comp, " &
                                    " Round(Sum(To_Table.t_comp),3) AS t_comp, " &
                                    " Sum(To_Table.P_WT) AS P_WT " &
                                    " FROM To_Table " &
                                    " WHERE " &
                                    " (Select P_WT)>0 " &
                                    " GROUP BY To_Table.Fr_outl_id"
                            ' X_Comp now holds one row per origin outlet that has at least one
                            ' rated destination.
                            BD.QueryUpdate(Sql_Str)

                            If erroresCount > 0 Then
                                GoTo ExitProcess
                            End If

                            If Global_Debug Then Debug.Print("Interacción competitiva Termina...: " & DORVANEXRound(DateAndTime.Timer - start, 2))
                            If Not frm.InvokeRequired Then MyProgessBar.Value = 70
                            mystatusStrip.Text = " Competitive Interaction ends ..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()

                            ' Logs is emptied for each product. Every step from here to the
                            ' write-back reads only this product's rows.
                            BD.QueryUpdate("Delete from Logs")

                            ' The inner join with X_Comp leaves out outlets with no rated pair in
                            ' To_Table. Those outlets get no Logs row, so the write-back below
                            ' leaves their previous volumes in place. Rows with Survey_Vol 0, such
                            ' as new units, take the fixed log(73) branch.
                            Sql_Str = "INSERT INTO Logs ( Tac_Type, Site_ID, br_name, Survey_Vol, VLog, DLog, TLog, FLog, MLog, PLog, BLog, " &
                " dmd_scr, Traffic_scr, BA_scr, Fac_scr, Merch_scr, PRICE_scr, Oper_scr, Area_SCR, BC_SCR, DLogA, TLogA, f_comp2, LATY_NUM, LONX_NUM ) SELECT VVSR_PROCESSING.Tac_Type, VVSR_PROCESSING.OUTL_ID, br_name, VVSR_PROCESSING.Survey_Vol, " &
                " if(VVSR_PROCESSING.Survey_Vol=0,Log(73),Log(VVSR_PROCESSING.Survey_Vol)) AS VLog, " &
                " Log(POW(DMD_SCR," & WeightsModified(1) & ")/POW(D_Comp," & Scalings(1) & ")) AS DLog," &
                " Log(POW(Traffic_scr," & WeightsModified(7) & ")/POW(T_Comp," & Scalings(7) & ")) AS TLog, " &
                " Log(POW(fac_scr," & SqlNum(WeightsModified(4)) & ")/POW(F_Comp," & SqlNum(Scalings(4)) & ")) AS FLog, " &
                " Log(POW(Merch_scr," & SqlNum(WeightsModified(5)) & ")/POW((M_Comp)," & SqlNum(Scalings(5)) & ")) AS MLog, " &
                " Log(POW(PRICE_scr," & SqlNum(WeightsModified(6)) & ")/POW((p_Comp)," & SqlNum(Scalings(6)) & ")) AS PLog, " &
                " Log(POW(BA_scr," & SqlNum(WeightsModified(2)) & ")/POW((B_Comp)," & SqlNum(Scalings(2)) & ")) AS BLog, Dmd_scr, Traffic_scr,BA_scr,fac_scr,Merch_scr,PRICE_scr, Oper_scr, Area_SCR, BC_SCR, " &
                " Log(POW(dmd_scr,2)/POW(D_Comp,1)) AS DLogA, Log(POW(Traffic_scr,2)/POW(t_Comp,1)) AS TLogA, f_comp2, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM FROM VVSR_PROCESSING INNER JOIN X_Comp ON VVSR_PROCESSING.OUTL_ID = X_Comp.OUTL_ID " _
                & " Where  (VVSR_PROCESSING.Ref_Prod=" & RC_Product & ") and (Tac_Type<>3)  AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");"
                            If Global_Debug Then Debug.Print(Sql_Str)
                            ' Every log term in Logs now depends on the outlet's own scores and on
                            ' its X_Comp sums. The later yhat and volume updates read only Logs.
                            BD.QueryUpdate(Sql_Str)

                            '******* Modify Them f_comp2, m_comp, b_comp using 100 f_comp_2 values ******* NOVEMBER 2010
                            BD.QueryUpdate("Update Logs set" &
                            " Tmp_FLog = log(POW(100," & SqlNum(WeightsModified(4)) & ")/POW(F_comp2," & SqlNum(Scalings(4)) & ")), " &
                            " Tmp_MLog = log(POW(100," & SqlNum(WeightsModified(5)) & ")/POW(100," & SqlNum(Scalings(5)) & ")), " &
                            " Tmp_PLog = log(POW(100," & SqlNum(WeightsModified(6)) & ")/POW(100," & SqlNum(Scalings(6)) & ")), " &
                            " Tmp_BLog = log(POW(100," & SqlNum(WeightsModified(2)) & ")/POW(100," & SqlNum(Scalings(2)) & "));")

                            If Global_Debug Then Debug.Print("Competitive Interaction Ends...: " & DateAndTime.Timer - start)
                            If Not frm.InvokeRequired Then MyProgessBar.Value = 70
                            mystatusStrip.Text = " Competitive Interaction Ends..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()

                            ' yhat_a = exp(b0 + b1·dlog + b2·tlog + b3·flog + b4·mlog + b5·plog +
                            ' b6·blog), using the column layout of Ajuste_prod.
                            BD.QueryUpdate("update Logs set yhat_a = Exp(" & SqlNum(Ajuste_prod(RC_Product, 0)) & " + (" & SqlNum(Ajuste_prod(RC_Product, 1)) & "* dlog) + (" & SqlNum(Ajuste_prod(RC_Product, 7)) & "* tlog) + (" & SqlNum(Ajuste_prod(RC_Product, 4)) & "* flog) + (" & SqlNum(Ajuste_prod(RC_Product, 5)) & " * mlog) + (" & SqlNum(Ajuste_prod(RC_Product, 6)) & "* plog) + (" & SqlNum(Ajuste_prod(RC_Product, 2)) & " * blog)) where Tac_Type<>3;")
                            Dim DataTable_VVSR_PROC_Aread As New DataTable
                            ' The query selects only new units (Tac_Type 2) of this product and
                            ' tactic, because existing outlets keep the area score copied into
                            ' Logs from their working row.
                            Sql_Str = "Select * from VVSR_PROCESSING Where (Tac_Type=2) and (Ref_Prod=" & RC_Product & ") AND (TACTIC_ID=" & MY_TACTIC_ID & ");"
                            DataTable_VVSR_PROC_Aread = BD.queryDataTable(Sql_Str)
                            ' New units without an area override were given AREA_SCR 0 in the
                            ' tactic step, so they always go through Entorno_SCR here. A positive
                            ' override is copied into Logs instead.
                            If DataTable_VVSR_PROC_Aread.Rows.Count > 0 Then
                                Dim DataTable_VVSR_PROC_Area As DataRow
                                For z = 0 To DataTable_VVSR_PROC_Aread.Rows.Count - 1
                                    DataTable_VVSR_PROC_Area = DataTable_VVSR_PROC_Aread.Rows(z)
                                    ' AREA_SCR is converted to Double before the NZ check, so the
                                    ' override value is written into Logs without quotes.
                                    Dim Area_Sc As Double = DataTable_VVSR_PROC_Area("AREA_SCR")
                                    If NZ(DataTable_VVSR_PROC_Area("AREA_SCR"), 0) > 0 Then
                                        ' The update matches Logs by Site_id alone, which is
                                        ' enough because Logs holds only the current product at
                                        ' this point.
                                        BD.QueryUpdate("UPDATE Logs SET area_scr = " & SqlNum(Area_Sc) & " where Logs.Site_id=" & DataTable_VVSR_PROC_Area("OUTL_ID") & ";")
                                    Else
                                        ' Entorno.Entorno_SCR receives the outlet, product and
                                        ' coordinates. The alog step that follows reads whatever
                                        ' area_scr Logs holds after this call.
                                        Entorno.Entorno_SCR(DataTable_VVSR_PROC_Area("OUTL_ID"), RC_Product, DataTable_VVSR_PROC_Area("LATY_NUM"), DataTable_VVSR_PROC_Area("LONX_NUM"))
                                    End If
                                Next
                            End If
                            ' The table of new units is only needed for the area step and is
                            ' released here.
                            DataTable_VVSR_PROC_Aread.Dispose()

                            ' An area score of 100 gives alog 0, so that outlet's area adds no
                            ' effect to yhat_b.
                            BD.QueryUpdate("update Logs set elog = Log(yhat_a*BC_SCR), alog = Log(area_scr/100)  where yhat_a>0;")
                            If Global_Debug Then Debug.Print("Past Area Score")

                            ' yhat_b = (yhat_a × BC)^b8 × (area / 100)^b9. For example, with
                            ' yhat_a 2000, BC 0.85, b8 1, area 81 and b9 0.5: 1700 × 0.9 = 1530.
                            BD.QueryUpdate("update Logs set yhat_b = Exp((" & SqlNum(OtherEst(RC_Product, 1)) & "* elog) + (" & SqlNum(OtherEst(RC_Product, 2)) & " * alog)) where yhat_a>0")
                            ' Operation scales the result linearly. With 1530 and an operation
                            ' score of 90 this gives 1377, and an operation score of 100 leaves it
                            ' unchanged.
                            BD.QueryUpdate("update Logs set yhat_c = round(yhat_b * (oper_scr / 100),5) where yhat_b>0")
                            If Global_Debug Then Debug.Print("Calculando indices de desempeño...: " & DateAndTime.Timer - start)
                            If Not frm.InvokeRequired Then MyProgessBar.Value = 90
                            mystatusStrip.Text = " Calculando indices de desempeño..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                            Application.DoEvents()
                            ' Splits the prediction into cumulative components. Loc_vol uses
                            ' reference values (Tmp_ logs) for facility, merchandise, price and
                            ' brand. FL_vol swaps in the actual facility term, Brd_vol also swaps
                            ' in the actual brand term and multiplies by BC_SCR, and Price_vol
                            ' also swaps in the actual price term. Each step therefore adds one
                            ' attribute's effect. Merchandise stays at its reference value in all
                            ' four.
                            BD.QueryUpdate("update Logs set Loc_vol = Exp(" & SqlNum(Ajuste_prod(RC_Product, 0)) & " + (" & SqlNum(Ajuste_prod(RC_Product, 1)) & "* dlog) + (" & SqlNum(Ajuste_prod(RC_Product, 7)) & "* tlog) + (" & SqlNum(Ajuste_prod(RC_Product, 4)) & "* Tmp_FLog) + (" & SqlNum(Ajuste_prod(RC_Product, 5)) & " * Tmp_MLog) + (" & SqlNum(Ajuste_prod(RC_Product, 6)) & "* Tmp_PLog) + (" & SqlNum(Ajuste_prod(RC_Product, 2)) & " * Tmp_BLog)), " &
                                " FL_vol = Exp(" & SqlNum(Ajuste_prod(RC_Product, 0)) & " + (" & SqlNum(Ajuste_prod(RC_Product, 1)) & "* dlog) + (" & SqlNum(Ajuste_prod(RC_Product, 7)) & "* tlog) + (" & SqlNum(Ajuste_prod(RC_Product, 4)) & "* FLog) + (" & SqlNum(Ajuste_prod(RC_Product, 5)) & " * Tmp_MLog) + (" & SqlNum(Ajuste_prod(RC_Product, 6)) & "* Tmp_PLog) + (" & SqlNum(Ajuste_prod(RC_Product, 2)) & " * Tmp_BLog)), " &
                                " Brd_vol = Exp(" & SqlNum(Ajuste_prod(RC_Product, 0)) & " + (" & SqlNum(Ajuste_prod(RC_Product, 1)) & "* dlog) + (" & SqlNum(Ajuste_prod(RC_Product, 7)) & "* tlog) + (" & SqlNum(Ajuste_prod(RC_Product, 4)) & "* FLog) + (" & SqlNum(Ajuste_prod(RC_Product, 5)) & " * Tmp_MLog) + (" & SqlNum(Ajuste_prod(RC_Product, 6)) & "* Tmp_PLog) + (" & SqlNum(Ajuste_prod(RC_Product, 2)) & " * BLog))*BC_SCR, " &
                                " Price_vol = Exp(" & SqlNum(Ajuste_prod(RC_Product, 0)) & " + (" & SqlNum(Ajuste_prod(RC_Product, 1)) & "* dlog) + (" & SqlNum(Ajuste_prod(RC_Product, 7)) & "* tlog) + (" & SqlNum(Ajuste_prod(RC_Product, 4)) & "* FLog) + (" & SqlNum(Ajuste_prod(RC_Product, 5)) & " * Tmp_MLog) + (" & SqlNum(Ajuste_prod(RC_Product, 6)) & "* PLog) + (" & SqlNum(Ajuste_prod(RC_Product, 2)) & " * BLog))*BC_SCR, " &
                                " Oper_vol =yhat_b")
                            ' The erroresCount check stops the run before scaling and write-back
                            ' if anything has set it since the last check.
                            If erroresCount > 0 Then
                                GoTo ExitProcess
                            End If
                            ' The scale factors cross the names. FL_vol is scaled by b11, Brd_vol
                            ' by b12, Price_vol by b16 and Oper_vol by b13, and Calc_vol is the
                            ' rounded yhat_c. Rounding to whole numbers matches the integer volume
                            ' columns.
                            BD.QueryUpdate("update Logs set Loc_vol = Round(Loc_vol*" & SqlNum(LOC_FL_vol(RC_Product)) & "), FL_vol = Round(FL_vol*" & SqlNum(Price_Vol(RC_Product)) & "), Brd_vol = Round(Brd_vol*" & SqlNum(Brd_Vol(RC_Product)) & "), Price_vol =Round(Price_Vol*" & SqlNum(Oper_Vol(RC_Product)) & "), Oper_vol =Round(yhat_b*" & SqlNum(Survey_Vol(RC_Product)) & "), Calc_vol =Round(yhat_c )")

                            'Update the Logs

                            BD.QueryUpdate("UPDATE Logs INNER JOIN VVSR_PROCESSING ON (Logs.BR_NAME = VVSR_PROCESSING.Br_Name) " &
                                   " AND (VVSR_PROCESSING.OUTL_ID = Logs.Site_Id) " &
                                   " SET VVSR_PROCESSING.BA_SCR = Logs.BA_SCR, " &
                                   " VVSR_PROCESSING.Oper_SCR = Logs.OPer_SCR, " &
                                   " VVSR_PROCESSING.BC_SCR = Logs.BC_SCR, " &
                                   " VVSR_PROCESSING.Area_SCR = Logs.Area_SCR, " &
                                   " VVSR_PROCESSING.Loc_Vol=Logs.Loc_Vol, " &
                                   " VVSR_PROCESSING.FL_Vol=Logs.FL_Vol, " &
                                   " VVSR_PROCESSING.BRD_Vol=Logs.BRD_Vol, " &
                                   " VVSR_PROCESSING.Price_Vol=Logs.Price_Vol, " &
                                   " VVSR_PROCESSING.OPER_Vol=Logs.Oper_Vol, " &
                                   " VVSR_PROCESSING.Calc_Vol=Logs.Calc_Vol, " &
                                   " VVSR_PROCESSING.Diff=Logs.Calc_Vol-Logs.Survey_Vol  " &
                                   " where VVSR_PROCESSING.Ref_Prod=" & RC_Product & " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")
                            ' This is the last erroresCount check for the product, before the loop
                            ' moves on to the next product.
                            If erroresCount > 0 Then
                                GoTo ExitProcess
                            End If
                        End If
                    Next

                End If

                ' The bar jumps to 100 and back to 0 before the closure impact, so that step
                ' starts with an empty bar.
                If Not frm.InvokeRequired Then MyProgessBar.Value = 100
                mystatusStrip.Text = " Cierre..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                If Global_Debug Then Debug.Print(" Cierre..." & DORVANEXRound(DateAndTime.Timer - start, 2))
                If Not frm.InvokeRequired Then MyProgessBar.Value = 0
                Application.DoEvents()

                'Closed Store Score
                If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    ' The closure impact runs once, after all products are done, with one routine
                    ' per model.
                    Cierre.Competitive_Impact_V5_Fuels(MY_TACTIC_ID, MyProgessBar, mystatusStrip)
                ElseIf Utilities.Model = "JPCST" Then
                    ' JPCST uses its own closure routine in this flow. Every model other than the
                    ' fuel models and JPCST uses the CST routine.
                    Cierre.CI_V6_CST_8_2012(MY_TACTIC_ID)
                Else
                    Cierre.Competitive_Impact_V5_CST(MY_TACTIC_ID)
                End If

                If Not frm.InvokeRequired Then MyProgessBar.Maximum = 100
                If Not frm.InvokeRequired Then MyProgessBar.Value = 0
                Application.DoEvents()

                ' Copies all products of this run into VVSR_TAC, including outlets the tactic did
                ' not touch.
                BD.QueryUpdate("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID,	BR_Name, OUTL_NAME,	Type_Of_Operation, Ref_Prod,LATY_NUM , LONX_NUM ,	Tac_Type ,	Survey_Vol ,	Mass_0 ,	DMD_SCR ,TRAFFIC_SCR ,	Fac_SCR ,	MERCH_SCR ,	PRICE_SCR ,	AREA_SCR ,	Oper_SCR ,BA_SCR, BC_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL,	CALC_VOL , Diff, Cierre, CALC_AFT_CIERRE) " &
    " SELECT OUTL_ID, TACTIC_ID,	BR_Name, OUTL_NAME,	Type_Of_Operation, Ref_Prod,LATY_NUM , LONX_NUM ,	Tac_Type ,	Survey_Vol ,	Mass_0 ,	DMD_SCR ,TRAFFIC_SCR ,	Fac_SCR ,	MERCH_SCR ,	PRICE_SCR ,	AREA_SCR ,	Oper_SCR ,BA_SCR,	BC_SCR,	LOC_Vol,	FL_VOL,	BRD_VOL, Price_VOL, OPER_VOL,	CALC_VOL , Diff, Cierre, CALC_AFT_CIERRE FROM VVSR_PROCESSING Where Ref_Prod>0;")

' Every abort jumps here and bypasses the closure impact and the copy into VVSR_TAC. The earlier
' delete has already cleared this tactic's VVSR_TAC rows, so a failed run leaves none.
ExitProcess:
                ' The progress bar is set here without the thread check used elsewhere in this
                ' function.
                MyProgessBar.Value = 0
                ' The outcome depends only on erroresCount. Exceptions never reach this point,
                ' because they go to the Catch blocks.
                If erroresCount = 0 Then
                    If Global_Debug Then Debug.Print("Táctic ran successfully...: " & DORVANEXRound(DateAndTime.Timer - start, 2))
                    Application.DoEvents()
                    mystatusStrip.Text = " Tactic ran successfully..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                    MyProgessBar.Visible = False
                    Dim TAC_NAME = "(" & NAME_TAC & ")"
                    mystatusStrip.Text = TAC_NAME
                    ' RAN = 1 marks the tactic as run with results in VVSR_TAC. It is set in both
                    ' single and runMany mode.
                    BD.QueryUpdate("Update TACTIC set RAN=1 where Tactic_ID=" & MY_TACTIC_ID)
                    ' With runMany, the running flag and the cursor are left as they are and no
                    ' message appears.
                    If runMany = True Then
                    Else
                        Cursor.Current = Cursors.Default
                        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                        MsgBox("Tactic ran successfully.")
                    End If
                    ' The value is assigned to the function name and returned by the Exit Function
                    ' that follows.
                    Run_Simulation_2012 = True
                Else
                    ' RAN = 0 marks the tactic as not run. Together with the earlier delete, it
                    ' leaves no results for this tactic.
                    BD.QueryUpdate("update TACTIC set RAN=0 where tactic_id=" & MY_TACTIC_ID)
                    MyProgessBar.Value = 0
                    Application.DoEvents()
                    If runMany = True Then
                    Else
                        Cursor.Current = Cursors.Default
                        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                        MyProgessBar.Visible = True
                        MyProgessBar.Enabled = True
                        MyProgessBar.Value = 0
                        Application.DoEvents()
                        MsgBox("Tactic " & NAME_TAC & " did not run successfully.")
                    End If
                    Run_Simulation_2012 = False
                End If
                Exit Function
            Catch ex As Exception
                MsgBox(ex.Message)
                'UPDATE SETTINGS TO SHOW THAT NO PROCESS IS RUNNING
                BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                MyProgessBar.Visible = True
                MyProgessBar.Enabled = True
                MyProgessBar.Value = 0
                Application.DoEvents()
                MsgBox("Tactic " & NAME_TAC & "did not run successfully.")
                MsgBox(ErrorStep)
                Run_Simulation_2012 = False
                Exit Function
            End Try
        Catch ex As Exception
            'UPDATE SETTINGS TO SHOW THAT NO PROCESS IS RUNNING
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Application.DoEvents()
            MsgBox("Tactic did not run successfully." & vbCrLf & ex.Message)
            Run_Simulation_2012 = False
        End Try
    End Function

    ''' <summary>
    ''' Writes a DataTable back to VVSR_PROCESSING. Added rows use InsertCommand and modified rows
    ''' use UpdateCommand, keyed on OUTL_ID, Ref_Prod and TACTIC_ID. Any exception is swallowed and
    ''' reported only as False.
    ''' </summary>
    Function BatchUpdate_VVSR_PROCESSING(ByVal dataTable As DataTable, ByVal batchSize As Integer) As Boolean
        ' Any failure while opening the connection, building commands or sending rows is turned
        ' into a False result.
        Try
            ' The adapter uses its own connection built from the BD connection string, apart from
            ' the helper calls used elsewhere.
            Dim connectionString As String = BD.getConnecionString()
            Using connection As New MySqlConnection(connectionString)
                ' Only UpdateCommand and InsertCommand are defined. A row in the Deleted state
                ' would make Update throw, which this function reports as False.
                Dim dataAdapter As New MySqlDataAdapter
                connection.Open()
                'Handle update
                dataAdapter.UpdateCommand = New MySqlCommand("UPDATE VVSR_PROCESSING SET BR_NAME=@BR_NAME,Type_Of_Operation=@Type_Of_Operation,OUTL_NAME=@OUTL_NAME,LATY_NUM=@LATY_NUM,LONX_NUM=@LONX_NUM, Tac_Type=@Tac_Type,Survey_Vol=@Survey_Vol,Mass_0=@Mass_0,DMD_SCR=@DMD_SCR,TRAFFIC_SCR=@TRAFFIC_SCR,FAC_SCR=@FAC_SCR, MERCH_SCR=@MERCH_SCR, PRICE_SCR=@PRICE_SCR, AREA_SCR=@AREA_SCR,OPER_SCR=@OPER_SCR, BA_SCR=@BA_SCR, BC_SCR=@BC_SCR, LOC_Vol=@LOC_Vol, FL_VOL=@FL_VOL, BRD_VOL=@BRD_VOL, Price_VOL=@Price_VOL, OPER_VOL=@OPER_VOL, CALC_VOL=@CALC_VOL, DIFF=@DIFF,Cierre=@Cierre, CALC_AFT_CIERRE=@CALC_AFT_CIERRE WHERE OUTL_ID=@OUTL_ID and ref_prod=@ref_prod and TACTIC_ID=@TACTIC_ID;", connection)
                dataAdapter.UpdateCommand.Parameters.Add("@OUTL_ID", MySqlDbType.Int32, 11, "OUTL_ID")
                dataAdapter.UpdateCommand.Parameters.Add("@TACTIC_ID", MySqlDbType.Int32, 11, "TACTIC_ID")
                dataAdapter.UpdateCommand.Parameters.Add("@Ref_Prod", MySqlDbType.Int32, 4, "Ref_Prod")
                dataAdapter.UpdateCommand.Parameters.Add("@BR_Name", MySqlDbType.VarString, 150, "BR_Name")
                dataAdapter.UpdateCommand.Parameters.Add("@Type_Of_Operation", MySqlDbType.Int32, 4, "Type_Of_Operation")
                dataAdapter.UpdateCommand.Parameters.Add("@OUTL_NAME", MySqlDbType.VarString, 150, "OUTL_NAME")
                dataAdapter.UpdateCommand.Parameters.Add("@LATY_NUM", MySqlDbType.Double, 15, "LATY_NUM")
                dataAdapter.UpdateCommand.Parameters.Add("@LONX_NUM", MySqlDbType.Double, 15, "LONX_NUM")
                dataAdapter.UpdateCommand.Parameters.Add("@Tac_Type", MySqlDbType.Int32, 4, "Tac_Type")
                ' Survey_Vol, the volume columns and the integer scores are sent as Int32, while
                ' Diff, Cierre, CALC_AFT_CIERRE and CALC_VOL are sent as Double.
                dataAdapter.UpdateCommand.Parameters.Add("@Survey_Vol", MySqlDbType.Int32, 11, "Survey_Vol")
                dataAdapter.UpdateCommand.Parameters.Add("@Mass_0", MySqlDbType.Double, 15, "Mass_0")
                dataAdapter.UpdateCommand.Parameters.Add("@DMD_SCR", MySqlDbType.Double, 15, "DMD_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@TRAFFIC_SCR", MySqlDbType.Int32, 4, "TRAFFIC_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@Fac_SCR", MySqlDbType.Int32, 4, "Fac_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@MERCH_SCR", MySqlDbType.Int32, 4, "MERCH_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@PRICE_SCR", MySqlDbType.Int32, 4, "PRICE_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@AREA_SCR", MySqlDbType.Double, 15, "AREA_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@Oper_SCR", MySqlDbType.Double, 15, "Oper_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@BA_SCR", MySqlDbType.Int32, 4, "BA_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@BC_SCR", MySqlDbType.Double, 15, "BC_SCR")
                dataAdapter.UpdateCommand.Parameters.Add("@LOC_Vol", MySqlDbType.Int32, 11, "LOC_Vol")
                dataAdapter.UpdateCommand.Parameters.Add("@FL_VOL", MySqlDbType.Int32, 11, "FL_VOL")
                dataAdapter.UpdateCommand.Parameters.Add("@BRD_VOL", MySqlDbType.Int32, 11, "BRD_VOL")
                dataAdapter.UpdateCommand.Parameters.Add("@Price_VOL", MySqlDbType.Int32, 11, "Price_VOL")
                dataAdapter.UpdateCommand.Parameters.Add("@OPER_VOL", MySqlDbType.Int32, 11, "OPER_VOL")
                dataAdapter.UpdateCommand.Parameters.Add("@CALC_VOL", MySqlDbType.Double, 15, "CALC_VOL")
                dataAdapter.UpdateCommand.Parameters.Add("@Diff", MySqlDbType.Double, 11, "Diff")
                dataAdapter.UpdateCommand.Parameters.Add("@Cierre", MySqlDbType.Double, 11, "Cierre")
                dataAdapter.UpdateCommand.Parameters.Add("@CALC_AFT_CIERRE", MySqlDbType.Double, 11, "CALC_AFT_CIERRE")
                ' Nothing is read back from the server into the DataRows.
                dataAdapter.UpdateCommand.UpdatedRowSource = UpdateRowSource.None

                ' The INSERT sends every column for new rows, which is why the tactic step fills
                ' each volume and closure column with 0.
                dataAdapter.InsertCommand = New MySqlCommand("INSERT INTO VVSR_PROCESSING (OUTL_ID, TACTIC_ID, ref_prod,BR_NAME, Type_Of_Operation,OUTL_NAME,LATY_NUM,LONX_NUM,Tac_Type,Survey_Vol,Mass_0,DMD_SCR,TRAFFIC_SCR,FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR,OPER_SCR, BA_SCR, BC_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL, CALC_VOL, DIFF, Cierre, CALC_AFT_CIERRE) VALUES (@OUTL_ID,@TACTIC_ID,@ref_prod,@BR_NAME,@Type_Of_Operation,@OUTL_NAME,@LATY_NUM,@LONX_NUM,@Tac_Type,@Survey_Vol,@Mass_0,@DMD_SCR,@TRAFFIC_SCR,@FAC_SCR,@MERCH_SCR,@PRICE_SCR,@AREA_SCR,@OPER_SCR,@BA_SCR,@BC_SCR,@LOC_Vol,@FL_VOL,@BRD_VOL,@Price_VOL,@OPER_VOL,@CALC_VOL,@DIFF,@Cierre,@CALC_AFT_CIERRE);", connection)
                dataAdapter.InsertCommand.Parameters.Add("@OUTL_ID", MySqlDbType.Int32, 11, "OUTL_ID")
                dataAdapter.InsertCommand.Parameters.Add("@TACTIC_ID", MySqlDbType.Int32, 11, "TACTIC_ID")
                dataAdapter.InsertCommand.Parameters.Add("@Ref_Prod", MySqlDbType.Int32, 4, "Ref_Prod")
                dataAdapter.InsertCommand.Parameters.Add("@BR_Name", MySqlDbType.VarString, 150, "BR_Name")
                dataAdapter.InsertCommand.Parameters.Add("@Type_Of_Operation", MySqlDbType.Int32, 4, "Type_Of_Operation")
                dataAdapter.InsertCommand.Parameters.Add("@OUTL_NAME", MySqlDbType.VarString, 150, "OUTL_NAME")
                dataAdapter.InsertCommand.Parameters.Add("@LATY_NUM", MySqlDbType.Double, 15, "LATY_NUM")
                dataAdapter.InsertCommand.Parameters.Add("@LONX_NUM", MySqlDbType.Double, 15, "LONX_NUM")
                dataAdapter.InsertCommand.Parameters.Add("@Tac_Type", MySqlDbType.Int32, 4, "Tac_Type")
                dataAdapter.InsertCommand.Parameters.Add("@Survey_Vol", MySqlDbType.Int32, 11, "Survey_Vol")
                dataAdapter.InsertCommand.Parameters.Add("@Mass_0", MySqlDbType.Double, 15, "Mass_0")
                dataAdapter.InsertCommand.Parameters.Add("@DMD_SCR", MySqlDbType.Double, 15, "DMD_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@TRAFFIC_SCR", MySqlDbType.Int32, 4, "TRAFFIC_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@Fac_SCR", MySqlDbType.Int32, 4, "Fac_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@MERCH_SCR", MySqlDbType.Int32, 4, "MERCH_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@PRICE_SCR", MySqlDbType.Int32, 4, "PRICE_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@AREA_SCR", MySqlDbType.Double, 15, "AREA_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@Oper_SCR", MySqlDbType.Double, 15, "Oper_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@BA_SCR", MySqlDbType.Int32, 4, "BA_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@BC_SCR", MySqlDbType.Double, 15, "BC_SCR")
                dataAdapter.InsertCommand.Parameters.Add("@LOC_Vol", MySqlDbType.Int32, 11, "LOC_Vol")
                dataAdapter.InsertCommand.Parameters.Add("@FL_VOL", MySqlDbType.Int32, 11, "FL_VOL")
                dataAdapter.InsertCommand.Parameters.Add("@BRD_VOL", MySqlDbType.Int32, 11, "BRD_VOL")
                dataAdapter.InsertCommand.Parameters.Add("@Price_VOL", MySqlDbType.Int32, 11, "Price_VOL")
                dataAdapter.InsertCommand.Parameters.Add("@OPER_VOL", MySqlDbType.Int32, 11, "OPER_VOL")
                dataAdapter.InsertCommand.Parameters.Add("@CALC_VOL", MySqlDbType.Double, 15, "CALC_VOL")
                dataAdapter.InsertCommand.Parameters.Add("@Diff", MySqlDbType.Double, 11, "Diff")
                dataAdapter.InsertCommand.Parameters.Add("@Cierre", MySqlDbType.Double, 11, "Cierre")
                dataAdapter.InsertCommand.Parameters.Add("@CALC_AFT_CIERRE", MySqlDbType.Double, 11, "CALC_AFT_CIERRE")
                dataAdapter.InsertCommand.UpdatedRowSource = UpdateRowSource.None

                ' In ADO.NET a batch size of 0 means the largest batch the server can handle.
                dataAdapter.UpdateBatchSize = 0
                ' If an UPDATE affects no row, DataAdapter.Update throws DBConcurrencyException.
                ' Every modified row must therefore still exist in the table with the same key.
                dataAdapter.Update(dataTable)
                ' The explicit Close and Dispose run before Using disposes the connection again at
                ' its end.
                connection.Close()
                connection.Dispose()
            End Using
            ' True means DataAdapter.Update finished for every Added and Modified row.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' This flow builds the working set with SQL instead of in memory. It drops and recreates
    ''' VVSR_PROCESSING, snapshots VVSR, and then processes each product: tactic rows, model scores,
    ''' unchanged outlets, closures, competition and volumes.
    ''' </summary>
    Public Function Run_Simulation1(ByVal MY_TACTIC_ID As Integer, ByVal MyProgessBar As ToolStripProgressBar, ByVal mystatusStrip As ToolStripLabel, ByVal runMany As Boolean, Language As String) As Boolean
        ' These scalars are declared outside the product loop. If RC has no row for a product,
        ' they keep the values of the previous product.
        Dim LOC_FL_vol As Double
        Dim Price_Vol As Double
        Dim Brd_Vol As Double
        Dim Survey_Vol As Double
        Dim MY_Poblation As Double
        Dim Survey_Vol_Prod As Double

        Try
            ' An unknown tactic ID has no row here, and Rows(0) throws into the outer Catch.
            Dim NAME_TAC As String = BD.QueryView("select tactic_desc from TACTIC where tactic_id=" & MY_TACTIC_ID).Rows(0).Item(0)
            Dim score As String
            Dim Sql_Str As String
            Dim Oper_Vol As Double
            Dim start As Double

            Cursor.Current = Cursors.WaitCursor
            Try
                ' erroresCount is reset before any step, so that only failures from this run stop
                ' it.
                erroresCount = 0
                start = DateAndTime.Timer
                mystatusStrip.Visible = True
                mystatusStrip.Text = " BEGINNING..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                Application.DoEvents()

                If Language = "Spanish" Then
                    mystatusStrip.Text = " Ejecutando: " & " / " & NAME_TAC
                Else
                    mystatusStrip.Text = " Executing: " & " / " & NAME_TAC
                End If

                ' This flow sets the progress bar directly, without the thread checks of the 2012
                ' flow.
                MyProgessBar.Visible = True
                MyProgessBar.Enabled = True
                MyProgessBar.Value = 0
                Application.DoEvents()

                If Global_Debug Then Debug.Print(DateAndTime.Timer - start)

                ' The decay weights match the 2012 flow, but this flow applies no Mexico override
                ' to product 3.
                Dim LAWeight(7) As Double
                If Utilities.Model = "HOCST" Then
                    LAWeight = {0, 1, 0.8, 1, 0.8, 0.8, 0.8, 1}
                ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    LAWeight = {0, 1, 0.8, 1, 0.8, 0.8, 0.8, 1}
                ElseIf Utilities.Model = "JPCST" Or Utilities.Model = "CLSUPER" Then
                    LAWeight = {0, 2.8, 2.8, 1, 2.8, 2.8, 2.8, 2.8}
                End If
                Dim WeightsModified() As Double = {0, 1, 1.5, 1, 1.5, 1.5, 1.5, 1}
                Dim Scalings() As Double = {0, 0, 0.5, 1, 0.5, 0.5, 0.5, 0}
                Dim Distancia_Ref() As Double = {0, 1, 1, 0, 1, 1, 2, 1}

                ' The table is rebuilt with the key (OUTL_ID, TACTIC_ID, Ref_Prod).
                ' Run_Simulation_2012 only deletes its rows, so it relies on the table already
                ' existing.
                BD.QueryDelete("Drop Table IF EXISTS VVSR_PROCESSING")

                ' Scores and volumes are declared NOT NULL and many are unsigned. The key allows
                ' one row per outlet, tactic and product.
                Dim VVSR_PROCESSING_tab As String = "CREATE TABLE If NOT Exists `VVSR_PROCESSING` (`OUTL_ID` INT(11) UNSIGNED NOT NULL, `TACTIC_ID` SMALLINT(11) UNSIGNED NOT NULL, `BR_Name` VARCHAR(50) NOT NULL, `Type_Of_Operation` SMALLINT(11) UNSIGNED NOT NULL, `OUTL_NAME` VARCHAR(150) NOT NULL, `Ref_Prod` TINYINT(4) UNSIGNED NOT NULL, `LATY_NUM` DOUBLE NOT NULL, `LONX_NUM` DOUBLE NOT NULL, `Tac_Type` SMALLINT(11) UNSIGNED NOT NULL, `Survey_Vol` INT(11)  NOT NULL, `Mass_0` DOUBLE NOT NULL, `DMD_SCR` DOUBLE NOT NULL, `TRAFFIC_SCR` SMALLINT UNSIGNED NOT NULL, `Fac_SCR` SMALLINT UNSIGNED NOT NULL, `MERCH_SCR` SMALLINT UNSIGNED NOT NULL, `PRICE_SCR` SMALLINT UNSIGNED NOT NULL, `AREA_SCR` DOUBLE UNSIGNED NOT NULL, `Oper_SCR` DOUBLE UNSIGNED  NOT NULL, `BA_SCR` SMALLINT UNSIGNED  NOT NULL, `BC_SCR` Double NOT NULL, `LOC_Vol`  INT(10)   NOT NULL, `FL_VOL`  INT(10)   NOT NULL, `BRD_VOL`  INT(10)   NOT NULL, `Price_VOL`  INT(10)  NOT NULL, `OPER_VOL`  INT(10)  NOT NULL, `CALC_VOL`  INT(10)   NOT NULL, `P1_A_OVRD`  INT(10) UNSIGNED  NOT NULL, `Diff` DOUBLE NOT NULL, `Cierre` DOUBLE NOT NULL, `CALC_AFT_CIERRE` DOUBLE NOT NULL, PRIMARY KEY (`OUTL_ID`, `TACTIC_ID`,`Ref_Prod`)) COLLATE='utf8_general_ci'"
                BD.QueryUpdate(VVSR_PROCESSING_tab)
                BD.QueryUpdate("Drop Table If EXISTS VVSR_DB;")
                ' VVSR_DB is a working copy that rows are deleted from during the run. VVSR itself
                ' is not changed.
                BD.QueryUpdate("CREATE TABLE IF NOT EXISTS VVSR_DB SELECT * From VVSR;")
                ' The key allows one row per outlet and product. The join below matches on OUTL_ID
                ' and filters Ref_Prod.
                BD.QueryUpdate("ALTER TABLE `VVSR_DB`	ADD PRIMARY KEY (`OUTL_ID`, `Ref_Prod`);") 'Later on this need to be only outl_id.

                'create VVSR_BaseCase for the base case calculation
                BD.QueryUpdate("Drop Table If EXISTS VVSR_BaseCase;")
                ' VVSR_BaseCase is a second VVSR snapshot, rebuilt for every run with the same key
                ' as VVSR_DB.
                BD.QueryUpdate("CREATE TABLE IF NOT EXISTS VVSR_BaseCase SELECT * From VVSR;")
                BD.QueryUpdate("ALTER TABLE `VVSR_BaseCase`	ADD PRIMARY KEY (`OUTL_ID`, `Ref_Prod`);") 'Later on this need to be only outl_id.


                BD.QueryDelete("DROP TABLE IF EXISTS Dmd_Dist_Ref")
                ' Dmd_Dist_Ref is recreated empty for every run, keyed by DMD_ID and TACTIC_ID.
                BD.QueryUpdate("CREATE TABLE IF NOT EXISTS`Dmd_Dist_Ref` (" &
                                          "  `AUTO_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `DMD_ID` VARCHAR(100) NOT NULL," &
                                          "  `DSL_AUTO_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `EMP_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `FEM_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `HSEHLD_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `LATY_NUM` DOUBLE NULL DEFAULT NULL," &
                                          "  `LONX_NUM` DOUBLE NULL DEFAULT NULL," &
                                          "  `MALE_CNT` DOUBLE NULL DEFAULT NULL," &
                                          "  `MED_HH_INC_AMT` INT(11) NULL DEFAULT NULL," &
                                          "  `TACTIC_ID` INT(11) NOT NULL," &
                                          "  `TAXI_CNT` DOUBLE NOT NULL," &
                                          "  `CST_Demand` DOUBLE NULL DEFAULT NULL," &
                                          "  `cosD` DOUBLE NOT NULL," &
                                          "  `Distance` DOUBLE NULL DEFAULT NULL," &
                                          "  PRIMARY KEY (`DMD_ID`, `TACTIC_ID`)," &
                                          "  INDEX `LATY_NUM` (`LATY_NUM`)," &
                                          "  INDEX `LONX_NUM` (`LONX_NUM`)) " &
                                          " COLLATE='utf8_general_ci' " &
                                          " ENGINE = InnoDB " &
                                          " ROW_FORMAT=DEFAULT")
                ' This tactic's previous results are removed first, so the final copy into
                ' VVSR_TAC does not duplicate them.
                BD.QueryDelete("Delete from VVSR_TAC WHERE TACTIC_ID=" & MY_TACTIC_ID & ";")

                Dim t_product As New DataTable
                ' Each modeled product is processed in full, one after the other: tactic rows,
                ' scores, unchanged outlets, closures, competition and volumes.
                t_product = BD.queryDataTable("Select Abreviacion, Ref_Prod, PROD_NAME From PRODS Where modeled=1")
                ' With no modeled products, the run goes straight to the closure impact and the
                ' copy into VVSR_TAC.
                If t_product.Rows.Count = 0 Then
                Else
                    Dim I_prod As Integer
                    Dim RC_Product As Integer

                    For I_prod = 0 To t_product.Rows.Count - 1

                        RC_Product = t_product.Rows(I_prod)("Ref_Prod")
                        mystatusStrip.Text = " Executing: -- " & t_product.Rows(I_prod)("PROD_NAME") & " / " & NAME_TAC
                        Application.DoEvents()
                        If Global_Debug Then Debug.Print(" Ejecutando: " & t_product.Rows(I_prod)("PROD_NAME") & " / " & NAME_TAC)

                        ' Ajuste and Weights are new for each product and use the same column
                        ' layout as Ajuste_prod and OtherEst. If RC has no row, Ajuste stays
                        ' empty, and the first read of Ajuste(0) throws into the inner Catch.
                        Dim Ajuste As New List(Of Double)
                        Dim Weights As New List(Of Double)
                        Dim dtProd As New DataTable
                        Sql_Strg = "SELECT * from RC where Ref_Prod=" & RC_Product & ";"
                        dtProd = BD.queryDataTable(Sql_Strg)
                        Dim dr_Prod As DataRow
                        If dtProd.Rows.Count > 0 Then
                            dr_Prod = dtProd.Rows(0)
                            Ajuste.Add(dr_Prod.Item("b0"))
                            Ajuste.Add(dr_Prod.Item("b1"))
                            Ajuste.Add(dr_Prod.Item("b6"))
                            Ajuste.Add(0)
                            Ajuste.Add(dr_Prod.Item("b3"))
                            Ajuste.Add(dr_Prod.Item("b4"))
                            Ajuste.Add(dr_Prod.Item("b5"))
                            Ajuste.Add(dr_Prod.Item("b2"))
                            Weights.Add(dr_Prod.Item("b7"))
                            Weights.Add(dr_Prod.Item("b8"))
                            Weights.Add(dr_Prod.Item("b9"))
                            LOC_FL_vol = dr_Prod.Item("b10")
                            Price_Vol = dr_Prod.Item("b11")
                            Brd_Vol = dr_Prod.Item("b12")  'Average Brand Penetration
                            Survey_Vol = dr_Prod.Item("b13")
                            Oper_Vol = dr_Prod.Item("b16")
                            Survey_Vol_Prod = dr_Prod.Item("b14")
                            MY_Poblation = dr_Prod.Item("b15")
                        End If
                        dtProd.Dispose()

                        ' start is reset for each product, so the elapsed time in the status text
                        ' covers only the current product.
                        start = DORVANEXRound(DateAndTime.Timer, 2)
                        If Global_Debug Then Debug.Print(DORVANEXRound(DateAndTime.Timer - start, 2))
                        MyProgessBar.Maximum = 100
                        MyProgessBar.Value = 10
                        MyProgessBar.AutoSize = True
                        MyProgessBar.Visible = True
                        mystatusStrip.Text = " Tactic Starts..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()
                        ' A failure reported by an earlier product stops the run here, before this
                        ' product's tables are touched.
                        If erroresCount > 0 Then GoTo ExitProcess


                        Dim OUTLET As New DataTable
                        ' Only outlets offering this product in the tactic are loaded. If there
                        ' are none, the jump to EndProcess skips the whole product, including the
                        ' copy of unchanged outlets, so the product gets no working rows and
                        ' nothing reaches VVSR_TAC.
                        Sql_Strg = "Select *  " &
                " FROM OUTL_TAC" &
                " Where TACTIC_ID=" & MY_TACTIC_ID & " AND P" & RC_Product & "_OFFR_ANS=1" &
                " order by OUTL_ID;"

                        OUTLET = BD.queryDataTable(Sql_Strg)

                        If OUTLET.Rows.Count > 0 Then
                            ' drOUTL is the module-level field, and it holds the current tactic
                            ' row while the inserts and updates for it are built.
                            For OUTLET_COUNT = 0 To OUTLET.Rows.Count - 1
                                drOUTL = OUTLET.Rows(OUTLET_COUNT)
                                ' For an altered outlet, demand, BA and Mass_0 come from the
                                ' snapshot. Area, BC and operation take the tactic's override when
                                ' it is positive.
                                If drOUTL("Tac_Type") = 1 And drOUTL("P" & RC_Product & "_OFFR_ANS") = 1 And Tenia_Producto(drOUTL("OUTL_ID"), RC_Product) Then
                                    'this store will be altered
                                    Sql_Str = "Insert Into VVSR_PROCESSING ( OUTL_ID, BR_Name, Type_Of_Operation, Ref_Prod, LATY_NUM, LONX_NUM, Tac_Type, OUTL_NAME, DMD_SCR, Area_SCR, BC_SCR, Oper_SCR, BA_SCR, Mass_0, Survey_Vol, TACTIC_ID" &
                        ")  Select OUTL_TAC.OUTL_ID as OUTL_ID, P" & RC_Product & "_BR_Name As BR_Name, OUTL_TAC.Type_Of_Operation, " & RC_Product & " as Ref_Prod, OUTL_TAC.LATY_NUM as LATY_NUM, OUTL_TAC.LONX_NUM as LONX_NUM, 1 as Tac_Type, OUTL_TAC.OUTL_NAME as OUTL_NAME, VVSR_DB.DMD_SCR AS DMD_SCR, " &
                        " if(OUTL_TAC.P" & RC_Product & "_A_OVRD>0,OUTL_TAC.P" & RC_Product & "_A_OVRD, VVSR_DB.Area_SCR) As Area_SCR, " &
                        " if(OUTL_TAC.P" & RC_Product & "_GM_OVRD>0,OUTL_TAC.P" & RC_Product & "_GM_OVRD, VVSR_DB.BC_SCR) As BC_SCR, " &
                        " if(OUTL_TAC.P" & RC_Product & "_O_OVRD>0,P" & RC_Product & "_O_OVRD, VVSR_DB.Oper_SCR) As Oper_SCR, VVSR_DB.BA_SCR As BA_SCR, VVSR_DB.MASS_0 as Mass_0, VVSR_DB.Survey_Vol as Survey_Vol, " &
                        MY_TACTIC_ID & " AS TACTIC_ID " &
                        " FROM OUTL_TAC inner join VVSR_DB ON OUTL_TAC.OUTL_ID= VVSR_DB.OUTL_ID " &
                        "  where ((OUTL_TAC.OUTL_ID=" & drOUTL("OUTL_ID") & ") And (Ref_Prod=" & RC_Product & ")" &
                        " And (OUTL_TAC.TACTIC_ID=" & MY_TACTIC_ID & "))"

                                    If Global_Debug Then Debug.Print(Sql_Str)
                                    ' After this insert the altered outlet carries the tactic's
                                    ' brand, name, position and operation type, with the demand,
                                    ' BA, Mass_0 and survey volume from the snapshot.
                                    BD.QueryUpdate(Sql_Str)

                                    ' This row was just inserted into VVSR_PROCESSING for this
                                    ' tactic. It is removed from the VVSR_DB snapshot so the bulk
                                    ' copy of unchanged outlets further down does not insert the
                                    ' same (OUTL_ID, TACTIC_ID, Ref_Prod) again and collide with
                                    ' the primary key.
                                    BD.QueryUpdate("Delete from VVSR_DB where OUTL_ID=" & drOUTL("OUTL_ID") & " and Ref_Prod=" & RC_Product & ";")

                                    Dim tbl_Tmp As New DataTable
                                    ' Double quotes act as string delimiters here, which holds for
                                    ' MySQL only when ANSI_QUOTES is off.
                                    Sql_Strg = "Select BA_SCR, BC_SCR from Brand Where BR_Name=" & """" & MySqlHelper.EscapeString(drOUTL("P" & RC_Product & "_BR_NAME").ToString()) & """" & " and Ref_Prod=" & RC_Product & ";"
                                    tbl_Tmp = BD.queryDataTable(Sql_Strg)
                                    ' Each Brand row overwrites BA and BC in turn, so the last row
                                    ' returned wins. The 25 / 0.85 defaults apply only to rows
                                    ' with Tac_Type 1.
                                    If tbl_Tmp.Rows.Count > 0 Then
                                        Dim RW_BA_BC As DataRow
                                        For x As Integer = 0 To tbl_Tmp.Rows.Count - 1
                                            RW_BA_BC = tbl_Tmp.Rows(x)
                                            ' The brand scores apply to any non-closed row of this
                                            ' outlet and product. The fallback below applies only
                                            ' to Tac_Type 1.
                                            BD.QueryUpdate("Update VVSR_PROCESSING  " &
                                                     "Set BA_SCR=" & RW_BA_BC("BA_SCR") &
                                                     ", BC_SCR=" & RW_BA_BC("BC_SCR") &
                                                     " Where VVSR_PROCESSING.OUTL_ID=" & drOUTL("OUTL_ID") & " and Ref_Prod=" & RC_Product & " and (Tac_Type<>3)" &
                                                     " AND TACTIC_ID=" & MY_TACTIC_ID & ";")
                                        Next
                                    Else
                                        BD.QueryUpdate("Update VVSR_PROCESSING " &
                                                "Set BA_SCR=25, BC_SCR=0.85" &
                                                " Where VVSR_PROCESSING.OUTL_ID=" & drOUTL("OUTL_ID") & " and Ref_Prod=" & RC_Product & " and (Tac_Type=1)" &
                                                " AND (TACTIC_ID=" & MY_TACTIC_ID & ");")
                                    End If
                                ElseIf drOUTL("Tac_Type") <> 3 And drOUTL("P" & RC_Product & "_OFFR_ANS") = 1 And Not Tenia_Producto(drOUTL("OUTL_ID"), RC_Product) Then
                                    ' Only identifying columns and a survey volume of 0 are
                                    ' written. The operation, area, demand and brand scores are
                                    ' set by the updates that follow.
                                    Sql_Str = "Insert into VVSR_PROCESSING (OUTL_ID, BR_Name, " &
                                            " OUTL_NAME, " &
                                            " Type_Of_Operation, " &
                                            " Ref_Prod, LATY_NUM, LONX_NUM, Tac_Type, TACTIC_ID, Survey_Vol) " &
                                            " Values(" &
                                            drOUTL("OUTL_ID") & ", """ &
                                            MySqlHelper.EscapeString(drOUTL("P" & RC_Product & "_BR_NAME").ToString()) & """,""" &
                                            MySqlHelper.EscapeString(drOUTL("OUTL_NAME").ToString()) & """," &
                                            drOUTL("Type_Of_Operation") & ", " &
                                            RC_Product & "," & drOUTL("LATY_NUM") & ", " & drOUTL("LONX_NUM") & ", 2," & MY_TACTIC_ID & ", 0);"
                                    If Global_Debug Then Debug.Print("NOVEMBER 30 " & Sql_Str)
                                    If Global_Debug Then Debug.Print("Procesando New Build")
                                    BD.QueryUpdate(Sql_Str)

                                    ' A new unit gets operation score 100 unless the tactic gives
                                    ' a positive override, so yhat_c starts equal to yhat_b.
                                    Dim Operation_Score As Double
                                    score = "P" & RC_Product & "_O_OVRD"
                                    If NZ(drOUTL(score), 0) > 0 Then
                                        Operation_Score = drOUTL(score)
                                    Else
                                        Operation_Score = 100
                                    End If

                                    Sql_Str = "Update VVSR_PROCESSING set " &
                                        "oper_scr =" & Operation_Score &
                                        " where ((OUTL_ID=" & drOUTL("OUTL_ID") & ") And (Ref_Prod=" & RC_Product & ") And (Tac_Type=2))" &
                                        " AND (TACTIC_ID=" & MY_TACTIC_ID & ");"
                                    BD.QueryUpdate(Sql_Str)

                                    score = "P" & RC_Product & "_A_OVRD"
                                    If NZ(drOUTL(score), 0) > 0 Then
                                        ' Without a positive area override Sql_Str still holds the
                                        ' operation update, so the QueryUpdate below runs that
                                        ' same update again with the same result.
                                        Sql_Str = "Update VVSR_PROCESSING set Area_SCR =" & drOUTL(score) &
                                       " where ((OUTL_ID=" & drOUTL("OUTL_ID") & ") And (Ref_Prod=" & RC_Product & ") And (Tac_Type=2))" &
                                       " AND (TACTIC_ID=" & MY_TACTIC_ID & ");"

                                    Else

                                    End If
                                    BD.QueryUpdate(Sql_Str)

                                    If Global_Debug Then Debug.Print("Demand")
                                    Dim DEMANDA As Double
                                    ' The fixed demand of 100 here depends only on
                                    ' Utilities.Version1. The DmdDsl100 setting is not checked in
                                    ' this flow.
                                    If (Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS") And RC_Product = 4 And Utilities.Version1 <> 2 Then
                                        DEMANDA = 100
                                    Else
                                        ' Survey_Vol_Prod and MY_Poblation are this product's b14
                                        ' and b15. A raw demand of 37 with b14 = 3 and b15 = 2000
                                        ' gives 37 × 3 / 2000 × 100 = 5.55, rounded to 6 and then
                                        ' raised to 10 by the floor below.
                                        DEMANDA = Math.Round(Demand.Calcular_Demand_Tactica(drOUTL("OUTL_ID"), drOUTL("LATY_NUM"), drOUTL("LONX_NUM"), RC_Product) * Survey_Vol_Prod / MY_Poblation * 100, 0)
                                    End If

                                    ' The demand score is written only to this outlet's Tac_Type 2
                                    ' row of the product.
                                    BD.QueryUpdate("Update VVSR_PROCESSING " &
                                               "Set DMD_Scr = " & DEMANDA &
                                               " Where (VVSR_PROCESSING.OUTL_ID=" & drOUTL("OUTL_ID") & ") and (Ref_Prod=" & RC_Product & ") and (Tac_Type=2)" &
                                               " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")
                                    ' The floor of 10 applies to every row of this product in the
                                    ' tactic, not only to the new unit.
                                    BD.QueryUpdate("Update VVSR_PROCESSING Set DMD_Scr=10 where VVSR_PROCESSING.DMD_SCR<10 and Ref_Prod=" & RC_Product &
                                                    " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")

                                    Dim tbl_Tmp As New DataTable
                                    ' The brand's BA and BC come from the Brand table, not from
                                    ' other outlets, unlike the 2012 flow.
                                    Sql_Str = "Select BA_SCR, BC_SCR from Brand Where BR_Name=" & """" & MySqlHelper.EscapeString(drOUTL("P" & RC_Product & "_BR_NAME").ToString()) & """" & " and Ref_Prod=" & RC_Product & ";"
                                    tbl_Tmp = BD.queryDataTable(Sql_Str)

                                    If tbl_Tmp.Rows.Count > 0 Then
                                        Dim RW_BA_BC As DataRow
                                        For x As Integer = 0 To tbl_Tmp.Rows.Count - 1
                                            RW_BA_BC = tbl_Tmp.Rows(x)
                                            BD.QueryUpdate("Update VVSR_PROCESSING " &
                                                     "Set BA_SCR=" & RW_BA_BC("BA_SCR") &
                                                     ", BC_SCR=" & RW_BA_BC("BC_SCR") &
                                                     " Where VVSR_PROCESSING.OUTL_ID=" & drOUTL("OUTL_ID") & " and Ref_Prod=" & RC_Product & " and (Tac_Type<>3)" &
                                                     " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")
                                        Next
                                    Else
                                        ' In this branch the 25 / 0.85 fallback applies to any
                                        ' non-closed row of the outlet and product, not only to
                                        ' Tac_Type 1.
                                        BD.QueryUpdate("Update VVSR_PROCESSING " &
                                                "Set BA_SCR=25, BC_SCR=0.85" &
                                                " Where VVSR_PROCESSING.OUTL_ID=" & drOUTL("OUTL_ID") & " and Ref_Prod=" & RC_Product & " and (Tac_Type<>3)" &
                                                " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")
                                    End If

                                End If
                                ' These overrides run after the brand defaults, so they win.
                                ' VVSR_PROCESSING was recreated for this run, so it only holds
                                ' this tactic and no TACTIC_ID condition is needed.
                                score = "P" & RC_Product & "_GM_OVRD"
                                If NZ(drOUTL(score), 0) > 0 Then
                                    Dim Dorvanex_override As Double = drOUTL(score)
                                    Sql_Str = "Update VVSR_PROCESSING set " &
                                    "BC_scr =" & Dorvanex_override &
                                    " where ((OUTL_ID=" & drOUTL("OUTL_ID") & ") And (Ref_Prod=" & RC_Product & ") And (Tac_Type<>3 ));"
                                    BD.QueryUpdate(Sql_Str)
                                End If
                                score = "P" & RC_Product & "_PM_OVRD"
                                If NZ(drOUTL(score), 0) > 0 Then
                                    ' The override is converted to Integer, which rounds to even
                                    ' at .5, so 42.5 becomes 42 and 43.5 becomes 44.
                                    Dim BA_override As Integer = drOUTL(score)
                                    Sql_Str = "Update VVSR_PROCESSING set " &
                                    "BA_scr =" & BA_override &
                                    " where ((OUTL_ID=" & drOUTL("OUTL_ID") & ") And (Ref_Prod=" & RC_Product & ") And (Tac_Type<>3 ));"
                                    BD.QueryUpdate(Sql_Str)
                                End If
                                ' A failure set by the outlet updates stops the run after the
                                ' current tactic row.
                                If erroresCount > 0 Then GoTo ExitProcess
                            Next

                        Else
                            ' With no outlet offering the product, the jump skips every remaining
                            ' step for it.
                            GoTo EndProcess
                        End If

                        If Global_Debug Then Debug.Print(" Calculating Variable Scores..." & DORVANEXRound(DateAndTime.Timer - start, 2))
                        MyProgessBar.Value = 20
                        mystatusStrip.Text = " Calculating Variable Scores..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()

                        ' Scores Process
                        If Utilities.Model = "JPCST" Then
                            Japan.CalcHokkaidoScores(MY_TACTIC_ID)
                        ElseIf Utilities.Model = "HOCST" Then
                            Honduras_Var.Honduras_VAR_Scores(MY_TACTIC_ID)
                        ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                            LatinAmerica.Calc_LA_Scores(MY_TACTIC_ID)
                        End If

                        ' A failure reported by the score routine stops the run before unchanged
                        ' outlets are copied.
                        If erroresCount > 0 Then GoTo ExitProcess

                        ' Copies the unchanged surveyed outlets after the tactic rows. Altered
                        ' outlets were removed from VVSR_DB above, so they are not copied again.
                        Sql_Str = "Insert Into VVSR_PROCESSING (OUTL_ID, BR_Name, OUTL_NAME, Type_Of_Operation, Ref_Prod," &
                            "	LATY_NUM ," &
                            "	LONX_NUM," &
                            "	Tac_Type, Survey_Vol, Mass_0, DMD_SCR, TRAFFIC_SCR, Fac_SCR,MERCH_SCR,PRICE_SCR, AREA_SCR, Oper_SCR, BA_SCR, BC_SCR," &
                            "	LOC_Vol, FL_VOL, BRD_VOL, OPER_VOL," &
                            "	CALC_VOL, TACTIC_ID)  " &
                            "Select OUTL_ID, BR_Name, OUTL_NAME, type_Of_Operation, Ref_Prod," &
                            "	LATY_NUM ," &
                            "	LONX_NUM," &
                            "	Tac_Type, Survey_Vol, Mass_0, DMD_SCR, TRAFFIC_SCR, Fac_SCR,MERCH_SCR,PRICE_SCR, AREA_SCR, Oper_SCR, BA_SCR, BC_SCR," &
                            "	LOC_Vol, FL_VOL, BRD_VOL, OPER_VOL," &
                            "	CALC_VOL,  " & MY_TACTIC_ID & " From VVSR_DB where Ref_Prod=" & RC_Product & " And Survey_Vol>0;"
                        ' Only surveyed outlets of this product are copied. Outlets altered above
                        ' were deleted from VVSR_DB, which keeps the primary key free of
                        ' duplicates.
                        BD.QueryUpdate(Sql_Str)

                        If erroresCount > 0 Then GoTo ExitProcess

                        'closed Stores
                        Dim dt26 As New DataTable
                        ' For a closure, the outlet only has to exist in OUTL. Rows with Calc_Vol
                        ' of 0 are left untouched.
                        dt26 = BD.queryDataTable("Select * FROM OUTL_TAC where (TACTIC_ID=" & MY_TACTIC_ID & ") And (Tac_type = 3);")
                        If dt26.Rows.Count > 0 Then
                            Dim dr26 As DataRow
                            For i = 0 To dt26.Rows.Count - 1
                                dr26 = dt26.Rows(i)
                                'Verify that the outlet is open
                                Dim T4 = BD.QueryView("Select * From OUTL Where OUTL_ID=" & dr26("OUTL_ID"))
                                If T4.Rows.Count > 0 Then
                                    'If there is any item that was not modeled then update its calculated value to 0
                                    BD.QueryUpdate("Update VVSR_PROCESSING Set Diff=-(Calc_Vol), Tac_Type =3, Type_Of_Operation=5, " &
                                         " LOC_Vol=0, FL_Vol=0,BRD_Vol=0, Price_Vol=0, OPer_Vol=0,Calc_Vol=0 " &
                                         " Where VVSR_PROCESSING.OUTL_ID=" & dr26("OUTL_ID") & " and Ref_Prod=" & RC_Product & " And Calc_Vol>0;")
                                Else
                                    ' This ends the run through ExitProcess, which updates TACTIC.RAN
                                    ' and SETTINGS.RUNNNG_TACTIC as for any other error.
                                    Run_Simulation1 = False
                                    erroresCount = 1
                                    GoTo ExitProcess
                                End If

                            Next
                        End If
                        ' The closure rows are no longer needed once the working table has been
                        ' updated.
                        dt26.Dispose()

                        'Parallel Process position COMPARED TO OTHER STORES***
                        If Global_Debug Then Debug.Print("Calculating Convenience Ratings...: " & DateAndTime.Timer - start)
                        MyProgessBar.Value = 30
                        mystatusStrip.Text = " Convenience Ratings..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()
                        If Global_Debug Then Debug.Print("Competitive Interaction Starts...: " & DateAndTime.Timer - start)
                        MyProgessBar.Value = 60
                        mystatusStrip.Text = " Competitive Interaction Starts..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()

                        'Crear tabla
                        Sql_Str = "CREATE TABLE IF NOT EXISTS To_Table (fr_outl_id INT NOT NULL , to_outl_id INT NOT NULL , CONV_RATE Double NOT NULL, Survey_Vol DOUBLE, d_to DOUBLE, " _
                                        & " T_to DOUBLE NOT NULL, B_to Double NOT NULL, F_to Double NOT NULL, M_to Double NOT NULL, P_to Double NOT NULL, " _
                                        & " f_comp DOUBLE NOT NULL, f_comp2 DOUBLE NOT NULL, m_comp DOUBLE NOT NULL, d_comp DOUBLE NOT NULL, b_comp DOUBLE NOT NULL, p_comp DOUBLE NOT NULL, T_comp  DOUBLE NOT NULL, P_WT DOUBLE NOT NULL, " _
                                        & "	PRIMARY KEY (`fr_outl_id`, `to_outl_id`) ) COLLATE='utf8_general_ci'"
                        ' The table is created only when missing, and it is emptied below so each
                        ' product starts with no pairs.
                        BD.QueryUpdate(Sql_Str)
                        BD.QueryUpdate("DELETE FROM To_Table;")

                        ' The cap is the same as in the 2012 flow: 5 for JPCST from version 8, 10
                        ' otherwise.
                        Dim MaxCRvalue_Y As Single = 0
                        If Utilities.Model = "JPCST" And Utilities.Version1 >= 8 Then
                            MaxCRvalue_Y = 5
                        Else
                            MaxCRvalue_Y = 10
                        End If


                        ' Same pair rows as the 2012 flow, except that the weights are
                        ' concatenated directly, without SqlNum.
                        Sql_Str = " Insert into To_Table (FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, Survey_Vol, f_comp, f_comp2, m_comp, b_comp, d_comp, p_comp, t_comp, P_WT)" &
                        "SELECT CR.fr_outl_id, CR.to_outl_id, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR), VVSR_PROCESSING.Survey_Vol,  " &
                          " (VVSR_PROCESSING.fac_scr/exp(" & LAWeight(4) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS f_comp, " &
                          " (100/exp(" & LAWeight(4) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS f_comp2, " &
                          " (VVSR_PROCESSING.Merch_scr/exp(" & LAWeight(5) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS m_comp, " &
                          " (VVSR_PROCESSING.BA_scr/exp(" & LAWeight(2) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS b_comp, " &
                          " (VVSR_PROCESSING.dmd_scr/exp(" & LAWeight(1) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS d_comp, " &
                          " (VVSR_PROCESSING.PRICE_scr/exp(" & LAWeight(6) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS p_comp, " &
                          " (VVSR_PROCESSING.Traffic_scr/exp(" & LAWeight(7) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))) AS t_comp, " &
                          " 1/exp(" & LAWeight(6) & "*if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR))AS P_WT " &
                          " FROM CR" &
                          " INNER JOIN VVSR_PROCESSING ON VVSR_PROCESSING.OUTL_ID = CR.to_outl_id" &
                          " WHERE ((if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<=" & MaxCRvalue_Y & ") and (if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)>=0) And (Tac_Type<>3)" &
                          " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID=" & MY_TACTIC_ID & ") AND " &
                          " (Ref_Prod=" & RC_Product & "));"
                        If Global_Debug Then Debug.Print(Sql_Str)
                        BD.QueryUpdate(Sql_Str)
                        If Global_Debug Then Debug.Print("How Quick to_table" & DORVANEXRound(DateAndTime.Timer - start, 2))

                        ' X_Comp is dropped and recreated for each product.
                        BD.QueryDelete("DROP TABLE IF EXISTS X_Comp")
                        ' X_Comp is rebuilt with OUTL_ID as the key, so the grouping below must
                        ' give one row per origin outlet.
                        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS `X_Comp` ( `OUTL_ID` INT NOT NULL , " &
                         " `P_to` Double NOT NULL , " &
                         " `f_comp` Double NOT NULL , " &
                         " `f_comp2` Double NOT NULL , " &
                         " `m_comp` Double NOT NULL , " &
                         " `b_comp` Double NOT NULL , " &
                         " `d_comp` Double NOT NULL , " &
                         " `p_comp` Double NOT NULL , " &
                         " `t_comp` Double NOT NULL , " &
                         " `P_WT` Double NOT NULL," &
                         " PRIMARY KEY (`OUTL_ID`) ) COLLATE='utf8_general_ci'")

                        ' Rounding happens in the next update instead of inside the sums. f_comp2
                        ' is not rounded.
                        Sql_Str = "Insert INTO X_Comp  " &
                            "(OUTL_ID,  f_comp, f_comp2, m_comp, b_comp, d_comp, p_comp, t_comp, P_WT)  " &
                            " SELECT To_Table.FR_outl_id AS OUTL_ID,  " &
                            "Sum(To_Table.f_comp) AS f_comp, " &
                            "Sum(To_Table.f_comp2) AS f_comp2, " &
                            " Sum(To_Table.m_comp) AS m_comp,  " &
                            " Sum(To_Table.b_comp) AS b_comp, " &
                            "Sum(To_Table.d_comp) AS d_comp, " &
                            "Sum(To_Table.p_comp)/Sum(To_Table.P_WT) AS P_Comp, " &
                            " Sum(To_Table.t_comp) AS t_comp, " &
                            " Sum(To_Table.P_WT) AS P_WT " &
                            " FROM To_Table " &
                            " GROUP BY To_Table.Fr_outl_id"
                        ' Unlike the 2012 flow, this aggregation has no P_WT filter and no
                        ' rounding inside the sums.
                        BD.QueryUpdate(Sql_Str)

                        If erroresCount > 0 Then GoTo ExitProcess

                        ' Values are rounded to three decimals after aggregation, for example
                        ' 16.1516 becomes 16.152.
                        BD.QueryUpdate("Update X_Comp Set d_comp=Round(d_comp,3), " &
                            " f_comp=Round(f_comp,3), " &
                            " m_comp=Round(m_comp,3), " &
                            " t_comp=Round(t_comp,3), " &
                            " p_comp=Round(p_comp,3), " &
                            " b_comp=Round(b_comp,3); ")

                        If Global_Debug Then Debug.Print("Interacción competitiva Termina...: " & DORVANEXRound(DateAndTime.Timer - start, 2))
                        MyProgessBar.Value = 70
                        mystatusStrip.Text = " Competitive Interaction ends ..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()

                        ' Logs is emptied for each product, so every Logs update reads only the
                        ' current product's rows.
                        BD.QueryUpdate("Delete from Logs")

                        Sql_Str = "INSERT INTO Logs ( Tac_Type, Site_ID, br_name, Survey_Vol, VLog, DLog, TLog, FLog, MLog, PLog, BLog, " &
            " dmd_scr, Traffic_scr, BA_scr, Fac_scr, Merch_scr, PRICE_scr, Oper_scr, Area_SCR, BC_SCR, DLogA, TLogA, f_comp2, LATY_NUM, LONX_NUM ) SELECT VVSR_PROCESSING.Tac_Type, VVSR_PROCESSING.OUTL_ID, br_name, VVSR_PROCESSING.Survey_Vol, " &
            " if(VVSR_PROCESSING.Survey_Vol=0,Log(73),Log(VVSR_PROCESSING.Survey_Vol)) AS VLog, " &
            " Log(POW(DMD_SCR," & WeightsModified(1) & ")/POW(D_Comp," & Scalings(1) & ")) AS DLog," &
            " Log(POW(Traffic_scr," & WeightsModified(7) & ")/POW(T_Comp," & Scalings(7) & ")) AS TLog, " &
            " Log(POW(fac_scr," & WeightsModified(4) & ")/POW(F_Comp," & Scalings(4) & ")) AS FLog, " &
            " Log(POW(Merch_scr," & WeightsModified(5) & ")/POW((M_Comp)," & Scalings(5) & ")) AS MLog, " &
            " Log(POW(PRICE_scr," & WeightsModified(6) & ")/POW((p_Comp)," & Scalings(6) & ")) AS PLog, " &
            " Log(POW(BA_scr," & WeightsModified(2) & ")/POW((B_Comp)," & Scalings(2) & ")) AS BLog, Dmd_scr, Traffic_scr,BA_scr,fac_scr,Merch_scr,PRICE_scr, Oper_scr, Area_SCR, BC_SCR, " &
            " Log(POW(dmd_scr,2)/POW(D_Comp,1)) AS DLogA, Log(POW(Traffic_scr,2)/POW(t_Comp,1)) AS TLogA, f_comp2, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM FROM VVSR_PROCESSING INNER JOIN X_Comp ON VVSR_PROCESSING.OUTL_ID = X_Comp.OUTL_ID " _
            & " Where  (VVSR_PROCESSING.Ref_Prod=" & RC_Product & ") and (Tac_Type<>3)  AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");"
                        If Global_Debug Then Debug.Print(Sql_Str)
                        ' As in the 2012 flow, the inner join with X_Comp leaves out outlets that
                        ' have no rated pair, and those outlets keep their copied volumes.
                        BD.QueryUpdate(Sql_Str)

                        '******* Modify Them f_comp2, m_comp, b_comp using 100 f_comp_2 values ******* NOVEMBER 2010
                        BD.QueryUpdate("Update Logs set" &
            " Tmp_FLog = log(POW(100," & WeightsModified(4) & ")/POW(F_comp2," & Scalings(4) & ")), " &
            " Tmp_MLog = log(POW(100," & WeightsModified(5) & ")/POW(100," & Scalings(5) & ")), " &
            " Tmp_PLog = log(POW(100," & WeightsModified(6) & ")/POW(100," & Scalings(6) & ")), " &
            " Tmp_BLog = log(POW(100," & WeightsModified(2) & ")/POW(100," & Scalings(2) & "));")

                        If Global_Debug Then Debug.Print("Competitive Interaction Ends...: " & DateAndTime.Timer - start)
                        MyProgessBar.Value = 70
                        mystatusStrip.Text = " Competitive Interaction Ends..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        'Brands------

                        BD.QueryUpdate("update Logs set yhat_a = Exp(" & Ajuste(0) & " + (" & Ajuste(1) & "* dlog) + (" & Ajuste(7) & "* tlog) + (" & Ajuste(4) & "* flog) + (" & Ajuste(5) & " * mlog) + (" & Ajuste(6) & "* plog) + (" & Ajuste(2) & " * blog)) where Tac_Type<>3;")

                        Dim DataTable_VVSR_PROC_Area As New DataTable
                        Sql_Str = "Select * from VVSR_PROCESSING Where (Tac_Type=2) and (Ref_Prod=" & RC_Product & ") AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");"
                        DataTable_VVSR_PROC_Area = BD.queryDataTable(Sql_Str)
                        If DataTable_VVSR_PROC_Area.Rows.Count > 0 Then
                            For z = 0 To DataTable_VVSR_PROC_Area.Rows.Count - 1
                                Dim DataTable_VVSR_PROC_Area_Row As DataRow = DataTable_VVSR_PROC_Area.Rows(z)
                                ' Converts AREA_SCR before the NZ check below.
                                Dim Area_Sc As Double = DataTable_VVSR_PROC_Area_Row("AREA_SCR")
                                If NZ(DataTable_VVSR_PROC_Area_Row("AREA_SCR"), 0) > 0 Then
                                    ' A positive area override is written both to the working
                                    ' table and to Logs, so the write-back and the alog step
                                    ' agree.
                                    BD.QueryUpdate("UPDATE VVSR_PROCESSING SET area_scr = " & Area_Sc & " where VVSR_PROCESSING.OUTL_ID=" & DataTable_VVSR_PROC_Area_Row("OUTL_ID") & " And (Ref_Prod=" & RC_Product & ");")
                                    BD.QueryUpdate("UPDATE Logs SET area_scr = " & Area_Sc & " where Logs.Site_id=" & DataTable_VVSR_PROC_Area_Row("OUTL_ID") & ";")
                                Else
                                    Entorno.Entorno_SCR(DataTable_VVSR_PROC_Area_Row("OUTL_ID"), RC_Product, DataTable_VVSR_PROC_Area_Row("LATY_NUM"), DataTable_VVSR_PROC_Area_Row("LONX_NUM"))
                                End If
                            Next
                        End If
                        DataTable_VVSR_PROC_Area.Dispose()

                        ' The log of yhat_a times BC feeds yhat_b. An area score of 100 gives alog
                        ' 0.
                        BD.QueryUpdate("update Logs set elog = Log(yhat_a*BC_SCR), alog = Log(area_scr/100)  where yhat_a>0;")
                        If Global_Debug Then Debug.Print("Past Area Score")

                        ' Weights(1) and Weights(2) hold b8 and b9, the same roles as OtherEst
                        ' columns 1 and 2 in the 2012 flow.
                        BD.QueryUpdate("update Logs set yhat_b = Exp((" & Weights(1) & "* elog) + (" & Weights(2) & " * alog)) where yhat_a>0")
                        ' yhat_c is not rounded here, unlike the five-decimal rounding in the 2012
                        ' flow. Calc_vol is rounded later.
                        BD.QueryUpdate("update Logs set yhat_c = yhat_b * (oper_scr / 100) where yhat_b>0")

                        If Global_Debug Then Debug.Print("Calculando indices de desempeño...: " & DateAndTime.Timer - start)
                        MyProgessBar.Value = 90
                        mystatusStrip.Text = " Calculando indices de desempeño..." & DORVANEXRound(DateAndTime.Timer - start, 2) & t_product.Rows(I_prod)("PROD_NAME")
                        Application.DoEvents()

                        ' Each volume component is computed in a separate update with the same
                        ' formulas as the single update of the 2012 flow.
                        BD.QueryUpdate("update Logs set Loc_vol = Exp(" & Ajuste(0) & " + (" & Ajuste(1) & "* dlog) + (" & Ajuste(7) & "* tlog) + (" & Ajuste(4) & "* Tmp_FLog) + (" & Ajuste(5) & " * Tmp_MLog) + (" & Ajuste(6) & "* Tmp_PLog) + (" & Ajuste(2) & " * Tmp_BLog))")
                        BD.QueryUpdate("update Logs set FL_vol = Exp(" & Ajuste(0) & " + (" & Ajuste(1) & "* dlog) + (" & Ajuste(7) & "* tlog) + (" & Ajuste(4) & "* FLog) + (" & Ajuste(5) & " * Tmp_MLog) + (" & Ajuste(6) & "* Tmp_PLog) + (" & Ajuste(2) & " * Tmp_BLog))")
                        BD.QueryUpdate("update Logs set Brd_vol = Exp(" & Ajuste(0) & " + (" & Ajuste(1) & "* dlog) + (" & Ajuste(7) & "* tlog) + (" & Ajuste(4) & "* FLog) + (" & Ajuste(5) & " * Tmp_MLog) + (" & Ajuste(6) & "* Tmp_PLog) + (" & Ajuste(2) & " * BLog))*BC_SCR")
                        BD.QueryUpdate("update Logs set Price_vol = Exp(" & Ajuste(0) & " + (" & Ajuste(1) & "* dlog) + (" & Ajuste(7) & "* tlog) + (" & Ajuste(4) & "* FLog) + (" & Ajuste(5) & " * Tmp_MLog) + (" & Ajuste(6) & "* PLog) + (" & Ajuste(2) & " * BLog))*BC_SCR")
                        BD.QueryUpdate("update Logs set Oper_vol =yhat_b")
                        If erroresCount > 0 Then GoTo ExitProcess
                        'completar con la tabla de passthro por product
                        Dim PSSRT_mnth1 As Double = 0
                        ' Price_vol is scaled so that its mean equals the mean survey volume in
                        ' Logs. For example, an average survey volume of 3000 and an average
                        ' Price_Vol of 1500 give a factor of 2. An empty or zero average sets the
                        ' factor to 0, which zeroes every Price_vol.
                        Dim ds2 As DataSet = BD.queryDataSet("Select Survey_Vol, Price_Vol From Logs;")
                        ' Compute returns DBNull when Logs is empty, and NZ treats that as 0, so
                        ' the factor stays 0.
                        If NZ(ds2.Tables(0).Compute("Avg(Price_Vol)", ""), 0) = 0 Then
                            PSSRT_mnth1 = 0
                        Else
                            ' The factor is the mean survey volume over the mean unscaled
                            ' Price_vol, taken over all Logs rows of this product.
                            PSSRT_mnth1 = ds2.Tables(0).Compute("Avg(Survey_Vol)", "") / ds2.Tables(0).Compute("Avg(Price_Vol)", "")
                        End If
                        ' Here FL_vol is scaled by b11, Brd_vol by b12, Price_vol by the ratio
                        ' computed above and Oper_vol by b13.
                        BD.QueryUpdate("update Logs set Loc_vol = Round(Loc_vol*" & LOC_FL_vol & "), FL_vol = Round(FL_vol*" & Price_Vol & "), Brd_vol = Round(Brd_vol*" & Brd_Vol & "), Price_vol =Round(Price_Vol*" & PSSRT_mnth1 & "), Oper_vol =Round(yhat_b*" & Survey_Vol & "), Calc_vol =Round(yhat_c )")

                        'Update the Logs
                        BD.QueryUpdate("UPDATE Logs INNER JOIN VVSR_PROCESSING ON (Logs.BR_NAME = VVSR_PROCESSING.Br_Name) " &
                               " AND (VVSR_PROCESSING.OUTL_ID = Logs.Site_Id) " &
                               " SET VVSR_PROCESSING.BA_SCR = Logs.BA_SCR, " &
                               " VVSR_PROCESSING.Oper_SCR = Logs.OPer_SCR, " &
                               " VVSR_PROCESSING.BC_SCR = Logs.BC_SCR, " &
                               " VVSR_PROCESSING.Area_SCR = Logs.Area_SCR, " &
                               " VVSR_PROCESSING.Loc_Vol=Logs.Loc_Vol, " &
                               " VVSR_PROCESSING.FL_Vol=Logs.FL_Vol, " &
                               " VVSR_PROCESSING.BRD_Vol=Logs.BRD_Vol, " &
                               " VVSR_PROCESSING.Price_Vol=Logs.Price_Vol, " &
                               " VVSR_PROCESSING.OPER_Vol=Logs.Oper_Vol, " &
                               " VVSR_PROCESSING.Calc_Vol=Logs.Calc_Vol, " &
                               " VVSR_PROCESSING.Diff=Logs.Calc_Vol-Logs.Survey_Vol  " &
                               " where VVSR_PROCESSING.Ref_Prod=" & RC_Product & " AND (VVSR_PROCESSING.TACTIC_ID=" & MY_TACTIC_ID & ");")

' This is reached directly when no outlet offers the product.
EndProcess:
                        ' The outlet table of the current product is released on both paths, after
                        ' a full pass and after the jump for an empty product.
                        OUTLET.Dispose()
                        If erroresCount > 0 Then GoTo ExitProcess
                    Next
                End If

                MyProgessBar.Value = 100
                mystatusStrip.Text = " Cierre..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                If Global_Debug Then Debug.Print(" Cierre..." & DORVANEXRound(DateAndTime.Timer - start, 2))
                MyProgessBar.Value = 0
                Application.DoEvents()
                ' JPCST uses the CST closure routine in this flow, unlike the 2012 flow, which
                ' calls a separate JPCST routine.
                If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    Cierre.Competitive_Impact_V5_Fuels(MY_TACTIC_ID, MyProgessBar, mystatusStrip)
                Else
                    Cierre.Competitive_Impact_V5_CST(MY_TACTIC_ID)
                End If

                MyProgessBar.Maximum = 100
                MyProgessBar.Value = 0
                Application.DoEvents()

                ' Unlike the 2012 flow, every row is copied without a Ref_Prod filter.
                BD.QueryUpdate("INSERT INTO VVSR_TAC (OUTL_ID, TACTIC_ID,	BR_Name, OUTL_NAME,	Type_Of_Operation, Ref_Prod,LATY_NUM , LONX_NUM ,	Tac_Type ,	Survey_Vol ,	Mass_0 ,	DMD_SCR ,TRAFFIC_SCR ,	Fac_SCR ,	MERCH_SCR ,	PRICE_SCR ,	AREA_SCR ,	Oper_SCR ,BA_SCR, BC_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL,	CALC_VOL , Diff, Cierre, CALC_AFT_CIERRE) " &
        " SELECT OUTL_ID, TACTIC_ID,	BR_Name, OUTL_NAME,	Type_Of_Operation, Ref_Prod,LATY_NUM , LONX_NUM ,	Tac_Type ,	Survey_Vol ,	Mass_0 ,	DMD_SCR ,TRAFFIC_SCR ,	Fac_SCR ,	MERCH_SCR ,	PRICE_SCR ,	AREA_SCR ,	Oper_SCR ,BA_SCR,	BC_SCR,	LOC_Vol,	FL_VOL,	BRD_VOL, Price_VOL, OPER_VOL,	CALC_VOL , Diff, Cierre, CALC_AFT_CIERRE FROM VVSR_PROCESSING;")

' Every abort jumps here, skipping the closure impact and the VVSR_TAC copy. This tactic's
' VVSR_TAC rows were deleted earlier, so a failed run leaves none.
ExitProcess:
                MyProgessBar.Value = 0
                Application.DoEvents()
                ' Only erroresCount decides the outcome here, because exceptions go straight to
                ' the Catch blocks below.
                If erroresCount = 0 Then
                    If Global_Debug Then Debug.Print("Táctic ran successfully...: " & DORVANEXRound(DateAndTime.Timer - start, 2))
                    Application.DoEvents()
                    mystatusStrip.Text = " Tactic ran successfully..." & DORVANEXRound(DateAndTime.Timer - start, 2)
                    MyProgessBar.Visible = False
                    Dim TAC_NAME = "(" & NAME_TAC & ")"
                    mystatusStrip.Text = TAC_NAME
                    ' RAN = 1 is set in both single and runMany mode, and the cursor and running
                    ' flag are reset only in single mode.
                    BD.QueryUpdate("update TACTIC set RAN=1 where tactic_id=" & MY_TACTIC_ID)
                    If runMany = True Then
                    Else
                        Cursor.Current = Cursors.Default
                        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                        MsgBox("Tactic ran successfully.")
                    End If

                    Run_Simulation1 = True
                Else
                    ' A failed run sets RAN to 0. In runMany mode the running flag, cursor and
                    ' messages are left to the caller.
                    BD.QueryUpdate("update TACTIC set RAN=0 where tactic_id=" & MY_TACTIC_ID)
                    MyProgessBar.Value = 0
                    If runMany = True Then
                    Else
                        Cursor.Current = Cursors.Default
                        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                        MyProgessBar.Visible = True
                        MyProgessBar.Enabled = True
                        MyProgessBar.Value = 0
                        Application.DoEvents()
                        MsgBox("Tactic " & NAME_TAC & " did not run successfully.")
                    End If
                    Run_Simulation1 = False
                End If
                Exit Function
            Catch ex As Exception
                'UPDATE SETTINGS TO SHOW THAT NO PROCESS IS RUNNING
                BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
                MyProgessBar.Visible = True
                MyProgessBar.Enabled = True
                MyProgessBar.Value = 0
                Application.DoEvents()
                MsgBox("Tactic " & NAME_TAC & "did not run successfully.")
                Run_Simulation1 = False
                Exit Function
            End Try

        Catch ex As Exception
            'UPDATE SETTINGS TO SHOW THAT NO PROCESS IS RUNNING
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            MyProgessBar.Visible = True
            MyProgessBar.Enabled = True
            MyProgessBar.Value = 0
            Application.DoEvents()
            MsgBox("Tactic did not run successfully.")
            Run_Simulation1 = False
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the OUTL row for the outlet has P{n}_OFFR_ANS = 1. For JPCST, product 1 is
    ''' excluded when TYPE_BUSINESS_LK is 3, and product 2 counts only when it is 3. The declared
    ''' return type is Object.
    ''' </summary>
    Private Function Tenia_Producto(OUTL_num As Double, Iprod As Integer)
        ' The table starts empty and is replaced by the query result below.
        Dim dt25 As New DataTable
        ' JPCST also reads TYPE_BUSINESS_LK, because product 1 and product 2 depend on it.
        If Utilities.Model = "JPCST" Then
            Sql_Strg = "SELECT OUTL.OUTL_ID, OUTL.P" & Iprod & "_OFFR_ANS, OUTL.P" & Iprod & "_VOL, TYPE_BUSINESS_LK " &
            " FROM(OUTL) " &
            " WHERE (OUTL.OUTL_ID=" & OUTL_num & ") And (OUTL.P" & Iprod & "_OFFR_ANS=1);"
        Else
            Sql_Strg = "SELECT OUTL.OUTL_ID, OUTL.P" & Iprod & "_OFFR_ANS, OUTL.P" & Iprod & "_VOL " &
            " FROM(OUTL) " &
            " WHERE (OUTL.OUTL_ID=" & OUTL_num & ") And (OUTL.P" & Iprod & "_OFFR_ANS=1);"
        End If
        Dim Offer_Prod As Boolean

        ' The query is built in Sql_Strg, overwriting the module scratch string that the calling
        ' flows also use.
        dt25 = BD.queryDataTable(Sql_Strg)
        ' Any returned row already has P{n}_OFFR_ANS = 1, and only the first row is examined.
        If dt25.Rows.Count > 0 Then
            If Utilities.Model = "JPCST" Then
                Offer_Prod = True
                ' The jump to Bye skips the Dispose call below.
                If Iprod = 1 And dt25.Rows(0)("TYPE_BUSINESS_LK") = 3 Then Offer_Prod = False : GoTo Bye
                If Iprod = 2 And dt25.Rows(0)("TYPE_BUSINESS_LK") <> 3 Then Offer_Prod = False : GoTo Bye
            Else
                Offer_Prod = True
            End If
        Else
            ' With no OUTL row offering the product, the outlet is treated as not having it, which
            ' sends the tactic flows to their new-unit branches.
            Offer_Prod = False
        End If
        dt25.Dispose()
Bye:
        ' The Boolean is returned through the declared Object type, so callers use it in And and
        ' Not expressions through late binding.
        Return Offer_Prod
    End Function
    ''' <summary>
    ''' Formats numbers with the invariant culture, so the decimal separator is always a point. A
    ''' weight of 0.8 stays "0.8" even where the current culture writes "0,8", which keeps the
    ''' numbers in the generated SQL valid.
    ''' </summary>
    Private Function SqlNum(ByVal value As Double) As String
        Return value.ToString(CultureInfo.InvariantCulture)
    End Function
End Module
