' Builds the outlet comparison view: for the outlet picked in Cbo_OUTL_ID it queries, per product,
' the outlet's own volume and score figures and the average of the same figures over its
' neighbouring outlets. It binds that to DataGridView1, colours each own-row cell against the
' average row beneath it, and styles and sizes the grid. Neighbours are chosen either by a
' distance limit on a column of CR or by the area polygon stored for the outlet in AREAS. It then
' sets the form title and shows the outlet photo if one is found under Photos_Dir. The form field
' myOutlID is set here and is shared by the query and the photo lookup.
Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Does nothing while the form's loading flag is set. Any exception is shown in a message box,
    ''' and the cursor is reset to the default whether or not the work ran or failed.
    ''' </summary>
    Private Sub Load_Comparison()
        Try
            If Not loading Then
                CreatePerformanceGraph(zg1)
                myOutlID = Cbo_OUTL_ID.SelectedValue

                Dim Concurr As String = ""
                ' TA_Source picks the CR column that limits neighbours by distance: 0 gives ATCF
                ' and 1 gives CONV_RATE. Value 2 only sets a title label, because the source 2
                ' query uses the area polygon instead of a CR column.
                If My.Settings.TA_Source = 0 Then
                    Concurr = "ATCF"
                ElseIf My.Settings.TA_Source = 1 Then
                    Concurr = "CONV_RATE"
                ElseIf My.Settings.TA_Source = 2 Then
                    Concurr = "Defined TA"
                End If

                ' This is a local copy, so the fallback below changes only this run and not the
                ' saved setting.
                Dim mySource = My.Settings.TA_Source
                Dim AreaId As Single = 0
                ' Only areas with non-null bounds count, and the first row's area_id is used.
                Dim mytable = BD.queryDataTable("Select area_id from AREAS where  bounds is not null and outl_id=" & myOutlID)
                ' With no bounded area the method falls back to source 1 (CONV_RATE distance),
                ' even if the setting was 0 or 2.
                If mytable.Rows.Count = 0 Then
                    mySource = 1
                    Concurr = "CONV_RATE"
                Else
                    AreaId = mytable.Rows(0).Item(0)
                End If

                Dim Query As String = ""

                ' The inner UNION returns two rows per product: an aggregate over neighbours with
                ' Rank ref_prod*10+1, and the outlet's own row with Rank ref_prod*10. For ref_prod
                ' 3 these are 31 and 30, so ordering by Rank puts each own row directly above its
                ' average row. Column names come from the first SELECT.
                If mySource <= 1 Then
                    ' A KM distance is divided by 1.609344, so the CR column is compared in miles:
                    ' 5 km becomes about 3.107. The invariant culture keeps the decimal point a
                    ' dot in the SQL. Neighbour rows are limited to products the outlet itself has
                    ' with Calc_Vol > 0.
                    Query = "select PRODS.Abreviacion as Prod ,tab1.* from " &
                        " ( " &
                        " SELECT  cast(concat('Area I -', Count(VVSR_TAC.Calc_Vol), ' EDS') as char) As ID, " &
                        " Round(Avg(VVSR_TAC.LOC_VOL),0) AS `Vol Ubic`,  " &
                        " Round(Avg(VVSR_TAC.FL_Vol),0) AS `Vol Inver`, " &
                        " Round(Avg(VVSR_TAC.BRD_Vol),0) AS `Vol Marca`," &
                        " Round(Avg(VVSR_TAC.PRICE_Vol),0) AS `Vol Precio`,  " &
                        " Round(Avg(VVSR_TAC.OPer_Vol),0) AS `Vol OPer`,  " &
                        " Round(Avg(VVSR_TAC.CALC_AFT_CIERRE),0) AS `Vol Real`,  " &
                        " Round(Avg(VVSR_TAC.DMD_SCR),0) AS `Var Dem`,   " &
                        " Round(Avg(VVSR_TAC.Traffic_SCR),0) AS `Var Flujo`, " &
                        " Round(Avg(VVSR_TAC.Fac_SCR),0) AS `Var Inver`," &
                        " Round(Avg(VVSR_TAC.BA_SCR),0) AS `Var PM`," &
                        " Round(Avg(VVSR_TAC.BC_SCR),2) AS `Var GM`,  " &
                        " Round(Avg(VVSR_TAC.Price_SCR),0) AS `VAR Precio`,   " &
                        " Round(Avg(VVSR_TAC.Merch_SCR),0) AS `Var Merc`,  " &
                        " Round(Avg(VVSR_TAC.AREA_SCR),0) AS `Var Entor`,  " &
                        " Round(Avg(VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.Oper_vol),2) AS `Oper Efft` , " &
                        " ref_prod*10+1 as Rank , ref_prod " &
                        " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID  " &
                        " WHERE(VVSR_TAC.Calc_Vol > 0)  " &
                        " AND CR.TACTIC_ID=" & Active_TACTIC_ID &
                        "  And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID &
                        "  AND CR." & Concurr & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) &
                        "   And CR.FR_OUTL_ID=" & myOutlID &
                        "      And REF_PROD In ( Select ref_prod from VVSR_TAC where OUTL_ID = " & myOutlID & " And  Calc_Vol>0 )  " &
                        " Group by REF_PROD " &
                        " UNION " &
                        " Select (VVSR_TAC.OUTL_ID) As ID, " &
                        " Round((VVSR_TAC.LOC_VOL),0) As `Vol Ubic`,  " &
                        " Round((VVSR_TAC.FL_Vol),0) As `Vol Inver`," &
                        " Round((VVSR_TAC.BRD_Vol),0) As `Vol Marca`," &
                        " Round((VVSR_TAC.PRICE_Vol),0) As Vol_Precio,  " &
                        " Round((VVSR_TAC.OPer_Vol),0) As Vol_Oper,  " &
                        " Round((VVSR_TAC.CALC_AFT_CIERRE),0) As Vol_Real,  " &
                        " Round((VVSR_TAC.DMD_SCR),0) As VAR_Demanda,   " &
                        " Round((VVSR_TAC.Traffic_SCR),0) As Var_Flujo," &
                        " Round((VVSR_TAC.Fac_SCR),0) As Var_Inversion," &
                        " Round((VVSR_TAC.BA_SCR),0) As VAR_Marca_Pres," &
                        " Round((VVSR_TAC.BC_SCR),2) As VAR_Marca_Oper,  " &
                        " Round((VVSR_TAC.Price_SCR),0) As VAR_Precio,   " &
                        " Round((VVSR_TAC.Merch_SCR),0) As Var_Mercadeo,  " &
                        " Round((VVSR_TAC.AREA_SCR),0) As Var_Entorno,  " &
                        " Round((VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.Oper_vol),2) As `Oper Efft` , " &
                        " ( ref_prod*10) As Rank, ref_prod " &
                        " FROM VVSR_TAC " &
                        " WHERE(OUTL_ID = " & myOutlID & ") And (VVSR_TAC.Calc_Vol > 0) " &
                        " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID &
                        " ) As tab1 " &
                        " inner join  PRODS On PRODS.ref_prod=tab1.ref_prod " &
                        " order by tab1.Rank "
                ElseIf mySource = 2 Then
                    ' Same shape as the distance query, but neighbours must lie inside the AREAS
                    ' bounds of AreaId. Each neighbour's point is built as (LATY_NUM, LONX_NUM),
                    ' and it must still be joined to CR from this outlet for the active tactic.
                    Query = "select PRODS.Abreviacion as Prod ,tab1.* from " &
                        " ( " &
                        " SELECT  cast(concat('Area I -', Count(VVSR_TAC.Calc_Vol), ' EDS') as char) As ID, " &
                        " Round(Avg(VVSR_TAC.LOC_VOL),0) AS `Vol Ubic`,  " &
                        " Round(Avg(VVSR_TAC.FL_Vol),0) AS `Vol Inver`, " &
                        " Round(Avg(VVSR_TAC.BRD_Vol),0) AS `Vol Marca`," &
                        " Round(Avg(VVSR_TAC.PRICE_Vol),0) AS `Vol Precio`,  " &
                        " Round(Avg(VVSR_TAC.OPer_Vol),0) AS `Vol OPer`,  " &
                        " Round(Avg(VVSR_TAC.CALC_AFT_CIERRE),0) AS `Vol Real`,  " &
                        " Round(Avg(VVSR_TAC.DMD_SCR),0) AS `Var Dem`,   " &
                        " Round(Avg(VVSR_TAC.Traffic_SCR),0) AS `Var Flujo`, " &
                        " Round(Avg(VVSR_TAC.Fac_SCR),0) AS `Var Inver`," &
                        " Round(Avg(VVSR_TAC.BA_SCR),0) AS `Var PM`," &
                        " Round(Avg(VVSR_TAC.BC_SCR),2) AS `Var GM`,  " &
                        " Round(Avg(VVSR_TAC.Price_SCR),0) AS `VAR Precio`,   " &
                        " Round(Avg(VVSR_TAC.Merch_SCR),0) AS `Var Merc`,  " &
                        " Round(Avg(VVSR_TAC.AREA_SCR),0) AS `Var Entor`,  " &
                        " Round(Avg(VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.Oper_vol),2) AS `Oper Efft` , " &
                        " ref_prod*10+1 as Rank , ref_prod " &
                        " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID  " &
                        " WHERE(VVSR_TAC.Calc_Vol > 0)  " &
                        " AND CR.TACTIC_ID=" & Active_TACTIC_ID.ToString &
                        "  And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString &
                        "  AND  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & AreaId.ToString & "), point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM))  " &
                        "  And CR.FR_OUTL_ID=" & myOutlID.ToString &
                        "      And REF_PROD In ( Select ref_prod from VVSR_TAC where OUTL_ID = " & myOutlID.ToString & " And  Calc_Vol>0 )  " &
                        " Group by REF_PROD " &
                        " UNION " &
                        " Select (VVSR_TAC.OUTL_ID) As ID, " &
                        " Round((VVSR_TAC.LOC_VOL),0) As `Vol Ubic`,  " &
                        " Round((VVSR_TAC.FL_Vol),0) As `Vol Inver`," &
                        " Round((VVSR_TAC.BRD_Vol),0) As `Vol Marca`," &
                        " Round((VVSR_TAC.PRICE_Vol),0) As Vol_Precio,  " &
                        " Round((VVSR_TAC.OPer_Vol),0) As Vol_Oper,  " &
                        " Round((VVSR_TAC.CALC_AFT_CIERRE),0) As Vol_Real,  " &
                        " Round((VVSR_TAC.DMD_SCR),0) As VAR_Demanda,   " &
                        " Round((VVSR_TAC.Traffic_SCR),0) As Var_Flujo," &
                        " Round((VVSR_TAC.Fac_SCR),0) As Var_Inversion," &
                        " Round((VVSR_TAC.BA_SCR),0) As VAR_Marca_Pres," &
                        " Round((VVSR_TAC.BC_SCR),2) As VAR_Marca_Oper,  " &
                        " Round((VVSR_TAC.Price_SCR),0) As VAR_Precio,   " &
                        " Round((VVSR_TAC.Merch_SCR),0) As Var_Mercadeo,  " &
                        " Round((VVSR_TAC.AREA_SCR),0) As Var_Entorno,  " &
                        " Round((VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.Oper_vol),2) As `Oper Efft` , " &
                        " ( ref_prod*10) As Rank, ref_prod " &
                        " FROM VVSR_TAC  WHERE(OUTL_ID = " & myOutlID.ToString & ") And (VVSR_TAC.Calc_Vol > 0) " &
                        " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString &
                        " ) As tab1 " &
                        " inner join  PRODS On PRODS.ref_prod=tab1.ref_prod " &
                        " order by tab1.Rank "
                End If


                ' The empty DataSet is replaced by the query result, and only its first table is
                ' bound.
                Dim ds As DataSet = New DataSet
                ds = BD.queryDataSet(Query)
                With Me.DataGridView1
                    ' Clearing removes the previous run's columns so that binding regenerates them
                    ' from the new table.
                    .Columns.Clear()
                    Dim sizeMode = .AutoSizeColumnsMode ' Mono's DataGridView fails sizing cells while it binds
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                    .DataSource = ds.Tables(0)
                    .AutoSizeColumnsMode = sizeMode
                End With

                ' Header captions come from translating each column name.
                For I = 0 To DataGridView1.ColumnCount - 1
                    DataGridView1.Columns(I).HeaderText = Translated_Str(DataGridView1.Columns(I).Name)
                Next


                With Me.DataGridView1
                    ' Columns 0 and 1 are Prod and ID. Columns 2 to 16 are the measures, and 17
                    ' (Rank) and 18 (ref_prod) are hidden.
                    .Columns(0).Width = 50
                    .Columns(1).Width = 70
                    .Columns("ref_prod").Visible = False ' the name as the query gives it (Mono matches column names with case)
                    .Columns("Rank").Visible = False

                    ' Only columns 6 to 16 are coloured. The volume columns 2 to 5 keep the
                    ' default colour.
                    For J = 2 To 16
                        If J < 2 Or J > 5 Then
                            If J <> 16 Then
                                For I = 0 To DataGridView1.Rows.Count - 2 Step 2 ' each row with the one below it (the new-entry row has none)
                                    If NZ(.Item(J, I).Value, 0) < NZ(.Item(J, I + 1).Value, 0) Then
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Red
                                    ElseIf NZ(.Item(J, I).Value, 0) > NZ(.Item(J, I + 1).Value, 0) Then
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Blue
                                    Else
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Black
                                    End If
                                Next
                            Else
                                ' Column 16 is the ratio of CALC_AFT_CIERRE to Oper_vol and is
                                ' judged against a fixed 1 rather than the average row: 0.85 turns
                                ' red and 1.10 turns blue.
                                For I = 0 To DataGridView1.Rows.Count - 1 Step 2
                                    If NZ(.Item(J, I).Value, 0) < 1 Then
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Red
                                    ElseIf NZ(.Item(J, I).Value, 0) >= 1 Then
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Blue
                                    Else
                                        .Item(J, I).Style.ForeColor = System.Drawing.Color.Black
                                    End If
                                Next

                            End If
                        End If

                        ' Gives two-decimal, centred display to columns named "Efect Oper" or "Var
                        ' GM". Var GM is the only score column the query rounds to two places.
                        If .Columns(J).Name = "Efect Oper" Or .Columns(J).Name = "Var GM" Then
                            .Columns(J).DefaultCellStyle.Format = "f2"
                            .Columns(J).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                        .Columns(J).Width = 45
                        ' Columns 2 to 7 (the volumes) get a thousands separator and no decimals.
                        ' With "#,###" a zero value displays as an empty cell.
                        If J > 1 And J < 8 Then .Columns(J).DefaultCellStyle.Format = "#,###"
                    Next
                    .Columns(17).Width = 45

                    ' Header back colours only show when visual styles are off. Otherwise the
                    ' theme draws the headers.
                    .EnableHeadersVisualStyles = False
                    .Columns(0).HeaderCell.Style.BackColor = Color.LightGray
                    .Columns(1).HeaderCell.Style.BackColor = Color.LightGray
                    ' Colours pair each volume column with its score columns: green 2 with 8 and
                    ' 9, yellow 3 with 10, salmon 4 with 11 and 12, orange 5 with 13, light blue 6
                    ' with 14 and 15, and black 7 with 16.
                    .Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(3).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(4).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(5).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(6).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(7).HeaderCell.Style.BackColor = Color.Black
                    .Columns(7).HeaderCell.Style.ForeColor = Color.White
                    .Columns(8).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(8).ToolTipText = "Demanda o Suporte Residencial"
                    .Columns(9).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(10).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(11).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(11).ToolTipText = "Presencia de Marca"
                    .Columns(12).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(12).ToolTipText = "Gestión de Marca"
                    .Columns(13).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(13).ToolTipText = "Precio"
                    .Columns(14).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(15).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(16).HeaderCell.Style.BackColor = Color.Black
                    .Columns(16).HeaderCell.Style.ForeColor = Color.White
                    .Columns(16).ToolTipText = "Operación"

                    ' The grid is sized to the total height of all rows plus the header, and to
                    ' the total column width, so the whole table shows without scrolling. The
                    ' extra 2 allows for the border.
                    .Height = DataGridView1.Rows.GetRowsHeight(DataGridViewElementStates.None) +
                          .ColumnHeadersHeight + 2
                    .Width = DataGridView1.Columns.GetColumnsWidth(DataGridViewElementStates.None)

                End With

                ' The title shows the combo text and the neighbour label, which reads CONV_RATE
                ' after the fallback above.
                Me.Text = "DORVANEX ID: " & Cbo_OUTL_ID.Text & " " & Concurr
                ' The photo name is the outlet ID plus "A.JPG", tried with an upper-case extension
                ' and then a lower-case one. Only the upper-case match also loads PictureBox1, and
                ' if neither exists the photo is cleared.
                If Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
                    WebBrowser1.Url = New Uri(Photos_Dir & myOutlID & "A.JPG")
                    LoadWebImageToPictureBox(PictureBox1, Photos_Dir & myOutlID & "A.JPG", "")
                ElseIf Web_Exist(Photos_Dir & myOutlID & "A.jpg") Then
                    WebBrowser1.Url = New Uri(Photos_Dir & myOutlID & "A.jpg")
                Else
                    Clear_Photo()
                End If

                Me.DataGridView1.BorderStyle = BorderStyle.Fixed3D
                ' Clears the selection that binding leaves on the first cell, so no cell shows as
                ' selected.
                Me.DataGridView1.ClearSelection()

                ' Header captions are translated again from the column names, the same way as
                ' right after binding.
                For I = 0 To DataGridView1.ColumnCount - 1
                    DataGridView1.Columns(I).HeaderText = Translated_Str(DataGridView1.Columns(I).Name)
                Next
            End If

        Catch ex As Exception
            ' Errors from the query, the binding or the fixed column indexes (for example a table
            ' with fewer than 18 columns) end up here, leaving the grid partly styled.
            MsgBox(ex.Message)
        End Try
        ' Runs after both the skipped and the failed paths.
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
