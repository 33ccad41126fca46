''' <summary>
''' Turns demand points in table D into per-outlet demand scores in VVSR. Calculate_Demand_Scores
''' first runs a demand routine chosen by the global Model. It then rescales D's demand columns so
''' their totals match surveyed outlet volumes in OUTL. For each VVSR row it sums nearby demand,
''' each point divided by an exponential of its distance, and writes the table back through
''' BatchUpdate_VVSR. Calcular_Demand_Tactica applies the same distance-decayed sum to one location
''' and one product and returns it without writing.
''' </summary>
Public Module Demand

    ''' <summary>
    ''' calculate demand scores
    ''' </summary>
    Public Sub Calculate_Demand_Scores(ByVal toolStrip As System.Windows.Forms.ToolStripProgressBar, ToolStripLabel1 As System.Windows.Forms.ToolStripLabel)
        ' The wait cursor stays until the last line of the routine resets it to the default.
        Cursor.Current = Cursors.WaitCursor

        Dim vistax = 1
        Dim VesPs As Integer
        Dim i As Integer
        Dim dbSucces As Boolean = False

        ' Model picks which demand routine refills D before scaling; other models, such as
        ' CLSUPER, go straight to scaling with D as it stands.
        If Model = "JPCST" Then
            CalcHokkaidoDemand()
        ElseIf Model = "HOCST" Or Model = "LAGAS" Then
            Calc_LA_DMD(toolStrip)
        ElseIf Model = "NAGAS" Then
            Calc_NA_DMD()
        End If

        Dim MyData As DataTable = New DataTable()
        Dim dsDMD_TAC1, dsO As New DataSet
        Dim dsV As DataSet

        'Adjust Demand to Survey Vol
        dsO = queryDataSet("Select * From OUTL;")

        dsDMD_TAC1 = queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM from D;")
        ' ProdName maps a Ref_Prod value (1 to 4) to the D column holding that product's demand;
        ' index 0 is unused, and an empty entry means the model has no column for that product.
        Dim ProdName() As String = {"", "", "", "", ""}
        If Model = "JPCST" OrElse Model = "HOCST" Then
            ProdName = {"", "CST_DEMAND", "CST_DEMAND", "", ""}
        ElseIf Model = "NAGAS" Then
            ProdName = {"", "GAS_DEMAND", "CST_DEMAND"}
        ElseIf Model = "CLSUPER" Then
            ProdName = {"", "SUPER_DEMAND", "", "", ""}
        Else
            ProdName = {"", "GAS_DEMAND", "DSL_DEMAND", "CST_DEMAND", "GNC_DEMAND"}
        End If
        Try
            If Model = "JPCST" OrElse Model = "HOCST" Then
                Dim VOLSUM, DMDSUM As Double
                ' The scale factor is total positive P1_VOL over total CST_DEMAND, so outlet
                ' volume 5000 against demand 2000 multiplies every CST_DEMAND by 2.5.
                ' InvariantCulture keeps a period as the decimal separator, so the SQL literal
                ' parses under any regional setting.
                VOLSUM = dsO.Tables(0).Compute("Sum(P1_VOL)", "P1_VOL>0")
                DMDSUM = dsDMD_TAC1.Tables(0).Compute("Sum(CST_DEMAND)", "")
                Dim Update = "Update D Set CST_DEMAND=CST_DEMAND*" & (VOLSUM / DMDSUM).ToString(System.Globalization.CultureInfo.InvariantCulture) & ";"
                queryUpdate(Update)
            ElseIf Model = "LAGAS" Then
                ' For LAGAS only products 1 and 2 are rescaled, and each only when PRODS marks it
                ' as Modeled = 1. P1_VOL is matched against GAS_DEMAND and P2_VOL against
                ' DSL_DEMAND.
                For prodnum As Integer = 1 To 2
                    If prodnum = 4 Then Continue For

                    Dim ProdID = queryView("Select Modeled from PRODS Where Ref_Prod=" & prodnum & ";").Rows(0).Item(0)

                    If ProdID = 1 Then
                        Dim VOLSUM, DMDSUM As Double

                        VOLSUM = dsO.Tables(0).Compute("Sum(P" & prodnum & "_VOL)", "P" & prodnum & "_VOL>0")
                        Dim Sum = "Sum(" & ProdName(prodnum) & ")"
                        DMDSUM = queryView("Select Sum(" & ProdName(prodnum) & ") From D;").Rows(0).Item(0)

                        Dim Update2 = "Update D Set " & ProdName(prodnum) & "=" & ProdName(prodnum) & "*" & (VOLSUM / DMDSUM).ToString(System.Globalization.CultureInfo.InvariantCulture) & ";"
                        queryUpdate(Update2)
                    End If
                Next
            End If
        Catch ex As Exception
            ' A failed rescale is reported but scoring still continues, using D as it stands.
            MsgBox("error" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        dsDMD_TAC1.Dispose()
        With toolStrip
            .Visible = True
            .Enabled = True
        End With

        dsV = New DataSet
        Dim att As Double

        ' att is the distance decay rate: a demand point at distance d counts as demand /
        ' e^(d*att). With att 2.8, a point at distance 1 contributes demand/16.4; with LAGAS's att
        ' of 1, it contributes demand/2.7.
        If Model = "LAGAS" Then
            att = 1
        Else
            att = 2.8
        End If

        If Model = "JPCST" OrElse Model = "HOCST" Then
            ' D is re-read after the UPDATE so the loop below uses the rescaled demand; LAGAS and
            ' NAGAS also need GAS_Demand and DSL_Demand.
            dsDMD_TAC1 = queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM from D;")
        ElseIf Model = "LAGAS" OrElse Model = "NAGAS" Then
            dsDMD_TAC1 = queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM,GAS_Demand,DSL_Demand from D;")
        End If

        dsV = queryDataSet("Select * from VVSR;")
        Dim VECount = dsV.Tables(0).Rows.Count
        toolStrip.Maximum = VECount
        ' track(n) holds PRODS.Modeled for Ref_Prod n, sized so Ref_Prod can index it directly,
        ' with one query per product rather than one per VVSR row.
        Dim track(4) As Integer
        For a As Integer = 1 To 4
            track(a) = queryView("Select Modeled from PRODS Where Ref_Prod=" & a & ";").Rows(0).Item(0)
        Next
        For VesPs = 0 To VECount - 1
            toolStrip.Value = VesPs

            ToolStripLabel1.Text = ProdName(dsV.Tables(0).Rows(VesPs)("Ref_Prod")) & "/" & VesPs
            ' Rows of products that are not modeled keep their existing DMD_SCR and are still
            ' written back below.
            If track(dsV.Tables(0).Rows(VesPs)("Ref_Prod")) = 0 Then 'Skip calculation of non modeled products
                Continue For
            End If


            ' Ref_Prod 4 gets a fixed score of 100 instead of a distance sum, and so does Ref_Prod
            ' 2 when DmdDsl100 is set.
            If dsV.Tables(0).Rows(VesPs)("Ref_Prod") = 4 Then
                dsV.Tables(0).Rows(VesPs)("DMD_SCR") = 100
            ElseIf dsV.Tables(0).Rows(VesPs)("Ref_Prod") = 2 And DmdDsl100 Then
                dsV.Tables(0).Rows(VesPs)("DMD_SCR") = 100
            Else
                Dim SumDmd As Double = 0
                Dim Dmd As Double
                Dim Distance As Double = 0
                ' Every D row is tested against this outlet, so cost grows with outlets times
                ' demand points. Only points within distance 10 contribute, and a null demand
                ' counts as 0 through NZ.
                For i = 0 To dsDMD_TAC1.Tables(0).Rows.Count - 1

                    Dmd = 0
                    Distance = Ole_Operations.Distance(dsDMD_TAC1.Tables(0).Rows(i)("LONX_NUM"), dsDMD_TAC1.Tables(0).Rows(i)("LATY_NUM"), dsV.Tables(0).Rows(VesPs)("LONX_NUM"), dsV.Tables(0).Rows(VesPs)("LATY_NUM"))
                    If Distance <= 10 Then
                        Dim SvyVol = Math.Exp(Distance * att)
                        Dmd = NZ(dsDMD_TAC1.Tables(0).Rows(i)(ProdName(dsV.Tables(0).Rows(VesPs)("Ref_Prod"))), 0) / SvyVol
                        SumDmd = SumDmd + Dmd
                    End If
                    Distance = 0
                Next
                ' This writes into the in-memory table only; nothing reaches the database until
                ' BatchUpdate_VVSR.
                dsV.Tables(0).Rows(VesPs)("DMD_SCR") = SumDmd
            End If

        Next

        Try
            ' On a false return the routine exits here, before the clean-up and cursor reset
            ' below.
            If Not (BatchUpdate_VVSR(dsV.Tables(0))) Then
                MsgBox("Error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
        ' Rows are cleared only after the batch write, since that write reads them.
        dsV.Tables(0).Rows.Clear()
        dsDMD_TAC1.Dispose()
        MyData.Dispose()
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Calculates demand for new PDS and updates VVSR Table in DB
    ''' </summary>
    ''' <param name="OutletNum"></param>
    ''' <param name="Latitud"></param>
    ''' <param name="Longitud"></param>
    ''' <returns></returns>
    Public Function Calcular_Demand_Tactica(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal dmdProd As Integer) As Double

        Dim PcPt As Double
        Dim Dmd As Double
        Dim Distance As Double
        Dim Demand12M As Double = 0
        Dim att As Double

        ' Unlike Calculate_Demand_Scores, NAGAS uses att 1 here, and ProdName follows Ref_Prod
        ' with GNV_Demand at index 4.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            att = 1
        Else
            att = 2.8
        End If
        Dim ProdName() As String
        If Model = "LAGAS" Or Model = "NAGAS" Then
            ProdName = {"", "GAS_Demand", "DSL_Demand", "CST_Demand", "GNV_Demand"}
        ElseIf Model = "CLSUPER" Then
            ProdName = {"", "SUPER_Demand"}
        Else
            ProdName = {"", "CST_Demand", "CST_Demand", "CST_Demand", "GNV_Demand"}
        End If

        ' The SQL getDistance filter limits the fetched rows to points within 10 of the location.
        ' Distance1 below recomputes each distance for the decay, taking longitude before
        ' latitude.
        Dim dsDmd As DataSet = queryDataSet("Select DMD_ID," & ProdName(dmdProd) & ",LATY_NUM,LONX_NUM From D where getDistance(LATY_NUM,LONX_NUM," & Latitud & "," & Longitud & ") <= 10;")

        Demand12M = 0
        For i = 0 To dsDmd.Tables(0).Rows.Count - 1
            Dmd = 0
            Distance = Distance1(dsDmd.Tables(0).Rows(i)("LONX_NUM"), dsDmd.Tables(0).Rows(i)("LATY_NUM"), Longitud, Latitud)
            If Distance <= 10 Then
                Dim SvyVol = Math.Exp(Distance * att)
                Dmd = NZ(dsDmd.Tables(0).Rows(i)(ProdName(dmdProd)), 0) / SvyVol
                Demand12M = Demand12M + Dmd
            End If
        Next
        ' Returns 0 when no demand point lies within range.
        Calcular_Demand_Tactica = Demand12M

    End Function
End Module
