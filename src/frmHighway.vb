''' <summary>
''' Shows a chosen set of outlets in route order, with one grid listing each outlet and a second
''' summarising brands. ini_ stores the outlet ids and the starting outlet, and must run before a
''' product is picked. Each product change calls LOAD_GRID, which orders the outlets by repeatedly
''' taking the nearest remaining one to the last outlet placed. It then queries both grids and
''' appends total rows. It also formats the columns. The grid's Select checkbox column acts as a
''' single choice, tracked in lastchecked.
''' </summary>
Public Class frmHighway

    ''' <summary>
    ''' Outlet ids shown by the form. LOAD_GRID reads its Length and puts every element into an SQL
    ''' IN list.
    ''' </summary>
    Dim MyHiwayEDS() As Integer
    ''' <summary>
    ''' Starting outlet id. Its coordinates seed the nearest-neighbour ordering. It is left out of
    ''' the candidate list, so FIELD gives it 0 and it sorts ahead of the listed ids.
    ''' </summary>
    Dim firsOutl As Integer
    ''' <summary>
    ''' Assigning an array in VB copies the reference, so later changes to the caller's array are
    ''' seen by LOAD_GRID.
    ''' </summary>
    Sub ini_(ByVal MyHiwayEDS1() As Integer, ByVal firsOutl1 As Integer)
        MyHiwayEDS = MyHiwayEDS1
        firsOutl = firsOutl1

    End Sub

    ''' <summary>
    ''' The product list holds the modeled products plus a synthetic value 5 that LOAD_GRID treats
    ''' as gas and diesel combined. The title suffix names the highway, or reads All Market when
    ''' ghighwayId is 0.
    ''' </summary>
    Private Sub frmHighway_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        FillComboBox(Producto, queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1 UNION select 5, 'Gas & DSL'"), False, "")
        If ghighwayId = 0 Then
            Me.Text = Me.Text + " - All Market"
        Else
            Me.Text = Me.Text & " - " & queryDataTable("Select NAME from HIGHWAY where HIGHWAY_ID=" & ghighwayId).Rows(0)(0)
        End If
    End Sub
    ''' <summary>
    ''' Row index of the Select cell that is currently checked, or -1 when none is. LOAD_GRID resets
    ''' it whenever it rebuilds the columns.
    ''' </summary>
    Dim lastchecked As Integer = -1


    ''' <summary>
    ''' Makes the Select column behave like a radio button: checking a row clears the row checked
    ''' before it.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged

        Try
            Dim Ch As DataGridViewCheckBoxCell

            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Select" Then
                Ch = DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X)

                If DataGridView1.IsCurrentCellDirty = True Then
                    ' Committing here makes Ch.Value show the click at once, rather than only
                    ' after the cell loses focus.
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If Ch.Value Then
                        If lastchecked <> -1 Then

                            ' Example: row 2 is checked and the user checks row 5. Row 2 is
                            ' cleared and lastchecked becomes 5.
                            DataGridView1.Rows(lastchecked).Cells("Select").Value = False
                        End If
                        lastchecked = DataGridView1.CurrentCellAddress.Y
                    Else
                        ' Unchecking the tracked row leaves nothing selected, so the next check
                        ' has no row to clear.
                        If lastchecked = DataGridView1.CurrentCellAddress.Y Then lastchecked = -1


                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub LOAD_GRID()
        Try

            ' For ids {3, 7, 9} the loop builds " OUTL.OUTL_ID In (3, 7, 9)". The comma is skipped
            ' after the last element.
            Dim outl_ids As String = " OUTL.OUTL_ID In ("
            Dim cont As Integer = 0
            cont = MyHiwayEDS.Length
            For i = 0 To cont - 1
                If i <> cont - 1 Then outl_ids = outl_ids & MyHiwayEDS(i) & ", " Else outl_ids = outl_ids & MyHiwayEDS(i)
            Next
            outl_ids = outl_ids & ")"
            Me.DataGridView1.Columns.Clear()
            lastchecked = -1
            Me.DataGridView2.Columns.Clear()
            ' The ids are appended later, each with a leading comma, so the text becomes a MySQL
            ' FIELD ordering list.
            Dim order As String = "order by FIELD(OUTL.OUTL_ID "
            Dim Minim As Single = 0
            Dim Meneroutl As Integer = firsOutl
            Dim x2, y2 As Single
            Dim Tabq As DataTable
            ' The start outlet's latitude and longitude become the current point (y2, x2).
            Tabq = QueryView("select laty_num, lonx_num from OUTL where outl_id=" & Meneroutl)
            y2 = Tabq.Rows(0).Item("Laty_num")
            x2 = Tabq.Rows(0).Item("lonx_num")

            Meneroutl = firsOutl
            Dim Tab As DataTable

            ' Candidates are every listed outlet except the start.
            Tab = QueryView("select OUTL.OUTL_ID , OUTL.LATY_NUM, OUTL.LONX_NUM  from OUTL where OUTL_ID<>" & firsOutl & " and " & outl_ids)
            Dim MeneroutlP As Integer = 0
            ' Greedy chain: each pass finds the remaining row nearest the current point and
            ' appends its id to the order. That outlet then becomes the current point and its row
            ' is removed. With n candidates there are n passes, and Tab is empty at the end.
            For i = 0 To Tab.Rows.Count - 1
                Minim = 0
                For ii = 0 To Tab.Rows.Count - 1
                    Dim Delta As Single = Distance(x2, y2, Tab.Rows(ii).Item("lonx_num"), Tab.Rows(ii).Item("laty_num"))
                    Dim outlx As Integer = Tab.Rows(ii).Item("outl_id")
                    ' The first candidate seeds Minim. Because the test below uses <=, the last of
                    ' several equally distant rows wins.
                    If ii = 0 Then
                        Minim = Delta
                    End If

                    If Delta <= Minim Then
                        Minim = Delta
                        MeneroutlP = ii
                    End If
                Next

                Meneroutl = Tab.Rows(MeneroutlP).Item("outl_id")
                y2 = Tab.Rows(MeneroutlP).Item("Laty_num")
                x2 = Tab.Rows(MeneroutlP).Item("lonx_num")
                order = order & "," & Tab.Rows(MeneroutlP).Item("outl_id")
                ' Removing the row shrinks Tab.Rows.Count, so the next inner loop only scans
                ' outlets not yet placed.
                Tab.Rows.RemoveAt(MeneroutlP)
                Tab.AcceptChanges()

            Next
            ' Example: start 10, with 7 nearer to it than 3, gives "order by FIELD(OUTL.OUTL_ID
            ' ,7,3)".
            order = order & ")"
            Dim dt As DataTable
            ' Combined product: the UNION yields one gas row (Ref_Prod 1) and one diesel row
            ' (Ref_Prod 2) per outlet, and the group sums their CALC_VOL. The outer query only
            ' sees the alias ID, so the order text is rewritten to use it.
            If Me.Producto.SelectedValue = 5 Then
                dt = QueryView("select ID, Nombre, Marca,Municipio, Departamento, Regional, " & _
                             "if(LADO=1,'Left', if(LADO=2,'Right','')) as Lado, lat,lon,sum(CALC_VOL) as 'Gas & DSL VOL' from " & _
                            "(select OUTL.OUTL_ID as ID,OUTL.LADO,'GAS' as 'Producto',OUTL.laty_num As LAT, OUTL.lonx_num as LON, OUTL.OUTL_NAME as Nombre, OUTL.P1_br_name as 'Marca',Municipio," & _
                            " Departamento, Regional,CALC_VOL, DMD_SCR,Fac_SCR ,MERCH_SCR,PRICE_SCR from OUTL left join VVSR on OUTL.OUTL_ID=VVSR.outl_id and VVSR.Ref_Prod=1 where   " & outl_ids & " UNION " & _
                            "select OUTL.OUTL_ID as ID,OUTL.LADO,'DSL',OUTL.laty_num  As LAT, OUTL.lonx_num  as LON, OUTL.OUTL_NAME as Nombre, OUTL.P2_br_name as 'Marca',Municipio," & _
                            " Departamento, Regional, CALC_VOL, DMD_SCR,Fac_SCR ,MERCH_SCR,PRICE_SCR  from OUTL left join VVSR on OUTL.OUTL_ID=VVSR.outl_id and VVSR.Ref_Prod=2 where   " & outl_ids & ") as tab1 " & _
                   "group by ID, Nombre, Marca, lat,lon,Municipio, Departamento, Regional, LADO " & order.Replace("OUTL.OUTL_ID", "ID"))

            Else
                Dim Tabq2 As DataTable
                Tabq2 = QueryView("select laty_num, lonx_num from OUTL where outl_id=" & firsOutl)

                ' Single product: the column names are built from the product number, for example
                ' P1_Vol for product 1. Distancia here is measured from the start outlet, and
                ' later rows are overwritten below.
                dt = QueryView("select OUTL.OUTL_ID as 'DORVANEX ID', OUTL.OUTL_NAME as Nombre, " & _
                            " OUTL.P" & Producto.SelectedValue & "_br_name as 'Marca', LK." & Language & " as 'Tipo Operación',if(OUTL.LADO=1,'Left', if(OUTL.LADO=2,'Right','')) as Lado," & _
                            " Municipio, Departamento,Address, Address_Primary, Address_Secondary, Regional, SUBURB as Ciudad, " & _
                            "OUTL.P" & Producto.SelectedValue & "_Vol As Vol, OUTL.P" & Producto.SelectedValue & "_VOL_MC as 'Vol MC', getDistance(" & Tabq2.Rows(0)(0) & "," & Tabq2.Rows(0)(1) & ",OUTL.laty_num, OUTL.lonx_num) as Distancia, " & _
                            "Fac_SCR  as 'Var Inversión',MERCH_SCR  as 'Var P. Comerciales',PRICE_SCR   as 'Var Precio', " & _
                            "OUTL.LATY_NUM as LAT, OUTL.LONX_NUM as LON  from OUTL left join VVSR on OUTL.OUTL_ID=VVSR.outl_id and VVSR.Ref_Prod=" & Producto.SelectedValue & " left join LK on (LK.LK_GRP_NAME ='TYPE_OF_OPERATION1' and LK.BASE_CODE=OUTL.TYPE_OF_OPERATION) where " & outl_ids & order)
            End If
            Dim Row As DataRow
            ' A total row is appended only when data exists. COUNT runs before the add, so the
            ' total row does not count itself.
            If dt.Rows.Count > 0 Then
                Row = dt.NewRow()
                Row("Nombre") = " TOTAL " & Math.Round(dt.Compute("COUNT([Nombre])", "0=0"), 0).ToString()
                dt.Rows.Add(Row)
            End If


            Me.DataGridView1.DataSource = dt
            Me.DataGridView1.AutoGenerateColumns = True
            Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            Me.DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            Me.DataGridView1.Columns("LAT").Visible = False ' Mono matches column names with case
            Me.DataGridView1.Columns("LON").Visible = False
            ' The checkbox column is added after binding and stores 1 or 0. DisplayIndex 0 moves
            ' it to the front, even though it is appended last.
            Dim OptCol As New DataGridViewCheckBoxColumn()
            OptCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            OptCol.ThreeState = False
            OptCol.TrueValue = 1
            OptCol.FalseValue = 0
            OptCol.DataPropertyName = "Visible"
            OptCol.HeaderText = "     "
            OptCol.Name = "Select"
            OptCol.ReadOnly = False

            DataGridView1.Columns.Add(OptCol)
            DataGridView1.Columns("Select").DisplayIndex = 0
            DataGridView1.Columns("Select").Width = 20

            DataGridView1.ReadOnly = False

            Dim dt2 As DataTable
            If Me.Producto.SelectedValue = 5 Then
                ' Brand share for gas and diesel together. Example: 4 outlets of a brand out of
                ' 200 in the market-wide subquery gives PART_EDS = 2.00. PART_MERCADO does the
                ' same with the volume sums.
                dt2 = QueryView("select P1_BR_NAME As Marca, Count(*) As N_EDS, sum(P1_Vol+P2_Vol) As Vol_Marca, " & _
                 " Round(Count(*)/(Select Count(*) from OUTL Where (P1_OFFR_ANS=1 or P1_OFFR_ANS=2) And Type_of_operation<5 And (P1_Vol>0 or P2_Vol>0))*100,2) As PART_EDS, " & _
                " Round(sum(p1_vol+p2_vol)/(Select sum(P1_Vol+P2_Vol) from OUTL Where (P1_OFFR_ANS=1 or P1_OFFR_ANS=2) And Type_of_operation<5 And (P1_Vol>0 or P2_Vol>0))*100,2) As PART_MERCADO " & _
                " from OUTL  where  " & outl_ids & " group by P1_BR_NAME order by P1_OFFR_ANS ")

            Else
                dt2 = QueryView("select P" & Producto.SelectedValue & "_BR_NAME As Marca, Count(*) As N_EDS, sum(p" & Producto.SelectedValue & "_vol) As Vol_Marca, " & _
                "Round(Count(*)/(Select Count(*) from OUTL Where P" & Producto.SelectedValue & "_OFFR_ANS=1 And Type_of_operation<5 And P" & Producto.SelectedValue & "_Vol>0)*100,2) As PART_EDS, " & _
                "Round(sum(p" & Producto.SelectedValue & "_vol)/(Select sum(P" & Producto.SelectedValue & "_Vol) from OUTL Where P" & Producto.SelectedValue & "_OFFR_ANS=1 And Type_of_operation<5 And P" & Producto.SelectedValue & "_Vol>0)*100,2) As PART_MERCADO " & _
                "from OUTL where " & outl_ids & " group by P" & Producto.SelectedValue & "_BR_NAME order by P" & Producto.SelectedValue & "_OFFR_ANS")

            End If
            Dim Row2 As DataRow
            ' The brand total row sums N_EDS and Vol_Marca, with NZ guarding the volume sum. The
            ' share columns stay empty.
            If dt2.Rows.Count > 0 Then
                Row2 = dt2.NewRow()
                Row2("Marca") = "Total"
                Row2("N_EDS") = Math.Round(dt2.Compute("SUM([N_EDS])", "0=0"), 0)
                Row2("Vol_Marca") = Math.Round(NZ(dt2.Compute("SUM([Vol_Marca])", "0=0"), 0), 0)
                dt2.Rows.Add(Row2)
            End If
            Me.DataGridView2.DataSource = dt2
            Me.DataGridView2.ReadOnly = False
            Me.DataGridView2.AutoGenerateColumns = True
            Me.DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            Me.DataGridView2.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

            ' For single products, each row from index 1 has its Distancia replaced by the leg
            ' from the previous row, scaled by 1.609344, the kilometres-per-mile factor. Row 0
            ' keeps the SQL distance from the start. The loop stops at RowCount - 2, leaving the
            ' final row untouched.
            If Me.Producto.SelectedValue <> 5 Then
                With Me.DataGridView1
                    For i = 1 To .RowCount - 2
                        .Item("Distancia", i).Value = 1.609344 * Distance(.Item("LON", i - 1).Value, .Item("LAT", i - 1).Value, .Item("LON", i).Value, .Item("LAT", i).Value)
                    Next
                End With
            End If

            With Me.DataGridView1
                ' Integer columns get thousands separators, and Distancia gets two fixed decimals.
                ' The listed score columns show whole numbers, while other Double or Decimal
                ' columns show up to two decimals. Columns with no ValueType are skipped.
                For i = 0 To .ColumnCount - 1

                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then

                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(i).Name = "Distancia" Then

                            .Columns(i).DefaultCellStyle.Format = "00.00"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                        ElseIf (.Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal") Then
                            If Me.DataGridView1.Columns(i).Name = "Dmd SCR" Or Me.DataGridView1.Columns(i).Name = "Oper SCR" Or Me.DataGridView1.Columns(i).Name = "Area SCR" Or Me.DataGridView1.Columns(i).Name = "BC Scr" Then

                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            End If
                        End If
                    End If

                Next
            End With

            ' The same integer and decimal formatting is applied to the brand summary grid.
            With Me.DataGridView2
                For i = 0 To .ColumnCount - 1

                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then

                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                        ElseIf (.Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal") Then
                            If Me.DataGridView1.Columns(i).Name = "Dmd SCR" Or Me.DataGridView1.Columns(i).Name = "Oper SCR" Or Me.DataGridView1.Columns(i).Name = "Area SCR" Or Me.DataGridView1.Columns(i).Name = "BC Scr" Then

                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            End If
                        End If
                    End If

                Next
            End With

        Catch ex As Exception
            ' Any failure while building the grids is reported in a message box, and the grids
            ' stay as far as they got.
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub Producto_SelectedValueChanged(sender As Object, e As EventArgs) Handles Producto.SelectedValueChanged
        ' While the combo is being bound, SelectedValue can be a DataRowView instead of a product
        ' number, so reloading waits until a real value arrives.
        If TypeOf Producto.SelectedValue Is DataRowView Then Exit Sub
        If Producto.SelectedValue > 0 Then LOAD_GRID()
    End Sub

End Class
