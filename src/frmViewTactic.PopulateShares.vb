' Builds a brand comparison grid for one tactic. It aggregates per-brand volume, outlet counts and
' shares into a scratch table for that tactic, compares each brand with the baseline rows in
' Brand, and shows the result with a MARKET totals row. Populate_Shares works in a fixed order:
' rebuild Brand_TAC, refresh the Ref_Prod 5 baseline, fill Brand_TAC, and run a joined query into
' a DataTable. It then appends the totals row and binds and styles DataGridView1. The styling
' needs the totals row to be last, and the SQL aliases also serve as grid column names and
' translation keys.
Imports wyDay.Controls
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Drawing.BrushStyles
Imports Syncfusion.XlsIO
Imports Syncfusion.XlsIO.Implementation.ModernConditionalFormats
Imports Syncfusion.GridHelperClasses.Windows
Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mytacticid is the TACTIC_ID whose rows in VVSR_TAC are compared against the TACTIC_ID 0
    ''' rows. The product comes from cboProduct.SelectedValue, which is spliced into the SQL text.
    ''' </summary>
    Private Sub Populate_Shares(ByVal mytacticid As Integer)

        Me.Text = "Tactic Results: " + cboTactic.Text
        Dim strQuery As String
        Dim dt As New DataTable


        ' Dropping and recreating the table means each call starts with no rows from an earlier
        ' tactic. The inserts below never set TACTIC_ID, BA_SCR or BC_SCR, so those columns keep
        ' their defaults.
        BD.QueryDelete("DROP TABLE IF EXISTS Brand_TAC")
        BD.QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_general_ci', `TACTIC_ID` SMALLINT(10) NOT NULL DEFAULT '0', `Ref_Prod` INT(11) NOT NULL DEFAULT '0', `Total_Vol` DOUBLE NOT NULL DEFAULT '0', `Avg_Vol` DOUBLE NOT NULL DEFAULT '0', `N_Sites` INT(11) NOT NULL DEFAULT '0', `MS` DOUBLE NOT NULL DEFAULT '0', `OS` DOUBLE NOT NULL DEFAULT '0', `Mkt_Efft` DOUBLE NOT NULL DEFAULT '0', `BA_SCR` DOUBLE NOT NULL DEFAULT '0', `BC_SCR` DECIMAL(28,3) NOT NULL DEFAULT '0', `Mkt_Tot_Vol` INT(11) NOT NULL DEFAULT '0', `Mkt_N_Sites` INT(11) NOT NULL DEFAULT '0',  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_general_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")

        ' Ref_Prod 5 is the combined figure for products 1 and 2. Its baseline rows are rebuilt
        ' from TACTIC_ID 0 on every call, while Brand rows for other products are read as they
        ' stand.
        BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")
        ' GAS_DSL first sums positive volume per outlet for products 1 and 2. Each brand then gets
        ' N_Sites as its number of outlets, and the market totals come from all such outlets. OS
        ' is 100*brand outlets/market outlets, MS is 100*brand volume/market volume, and ME is the
        ' volume share divided by the outlet share. For example, a brand with 20 of 80 outlets and
        ' 3000 of 10000 volume gets OS 25, MS 30 and ME 0.30/0.25 = 1.2.
        strQuery = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"
        BD.QueryInsert(strQuery)

        ' The combined product 5 needs the per-outlet grouping over two products, so it takes a
        ' separate path from single products.
        If cboProduct.SelectedValue = 5 Then

            ' Same aggregation as the baseline insert above, but filtered on the chosen tactic and
            ' written to Brand_TAC.
            strQuery = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"
        Else
            ' A single product is aggregated straight from VVSR_TAC rows, grouped by brand, and
            ' the market totals are limited to that product and tactic. Here the column list names
            ' MS before OS, and the SELECT gives them in the same order.
            strQuery = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`)  " _
                    & "SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,   Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " _
                    & " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") AS Mkt_Tot_Vol," _
                    & " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ") AS Mkt_N_Sites,  " _
                    & " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS MS,  " _
                    & " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS OS,  " _
                    & " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")) AS ME  " _
                    & " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " _
                    & " ORDER BY VVSR_TAC.Ref_Prod;"
        End If

        ' Runs whichever Brand_TAC insert was chosen above.
        BD.QueryInsert(strQuery)


        ' The LEFT JOIN gives every tactic brand with its baseline values. A missing baseline
        ' counts as 0, so a brand new in the tactic shows its full figures as the difference. For
        ' example, 25 outlets now against 20 in the baseline gives EDS Diff 5. Baseline outlet
        ' count and volume are carried along for the totals row.
        strQuery = "SELECT Brand_TAC.BR_Name as Brand, Brand_TAC.N_Sites AS `N EDS`, " _
                & " `Brand_TAC`.`n_sites`- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " _
                & " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " _
                & " if(`Brand`.Total_Vol is null,0,`Brand`.Total_Vol) as `Base_Total_Vol`, " _
                & " round(Brand_TAC.OS,2) as `OS`, round(`Brand_TAC`.`OS`-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`, `Brand_TAC`.Total_VOL as `Tot Vol`, " _
                & " `Brand_TAC`.Total_VOL - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`, " _
                & " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " _
                & " round(`Brand_TAC`.`Avg_Vol`-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " _
                & " round(Brand_TAC.MS,2) as `MS`, round(`Brand_TAC`.`MS`-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`, round(Brand_TAC.Mkt_Efft,2) as `ME`, round((`Brand_TAC`.`Mkt_Efft`-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " _
            & " FROM Brand_TAC left JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod) WHERE (((Brand_TAC.Ref_Prod)=" & cboProduct.SelectedValue & " )) "
        ' The second half adds brands found in the baseline but not in the tactic, where N_Sites
        ' is null after the RIGHT JOIN. Their tactic values read as 0, so their differences are
        ' the negated baseline figures. UNION also removes duplicate rows.
        strQuery = strQuery & "UNION SELECT Brand.BR_Name as Brand,	if(isnull(Brand_TAC.N_Sites),0,Brand_TAC.N_Sites) AS `N EDS`,   if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " _
                               & " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " _
                               & " `Brand`.Total_Vol as `Base_Total_Vol`, " _
                               & "  round( if(Brand_TAC.OS is null,0,Brand_TAC.OS ),2) as `OS`, " _
                               & " round(  if(isnull(Brand_TAC.OS),0,Brand_TAC.OS) -if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`, " _
                               & " if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol)  as 'Tot Vol', if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol) - Brand.Total_Vol  as 'Tot Vol Diff', " _
                               & " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol),0) AS `Avg Vol`, " _
                               & " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " _
                               & " if(isnull(Brand_TAC.MS),0,Brand_TAC.MS) as `MS`, round(if(isnull(Brand_TAC.MS),0,Brand_TAC.MS)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`, " _
                               & " if(isnull(Brand_TAC.Mkt_Efft),0,Brand_TAC.MS)as `ME`, round(if(isnull(Brand_TAC.mkt_efft),0,Brand_TAC.mkt_efft)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`),2) AS `ME Diff` " _
                           & " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod) WHERE Brand.Ref_Prod=" & cboProduct.SelectedValue & "  and Brand_TAC.N_Sites is null   ;"
        ' The alias order fixes the column positions that sumRow uses: 0 Brand, 1 N EDS, 2 EDS
        ' Diff, 3 N_EDS_Base, 4 Base_Total_Vol, 5 OS, 6 OS Diff, 7 Tot Vol, 8 Tot Vol Diff, 9 Avg
        ' Vol, 10 Vol Diff, 11 MS, 12 MS Diff, 13 ME, 14 ME Diff.
        dt = BD.queryDataTable(strQuery)
        Dim sumRow As DataRow = dt.NewRow()

        sumRow(0) = "MARKET"
        sumRow(1) = dt.Compute("Sum(`N EDS`)", "")
        sumRow(2) = dt.Compute("Sum(`EDS Diff`)", String.Empty)

        ' The whole market has by definition 100 percent outlet share and no share change. Columns
        ' 3 and 4 are left empty in this row.
        sumRow(5) = 100
        sumRow(6) = 0

        sumRow(7) = dt.Compute("Sum(`Tot Vol`)", "")
        sumRow(8) = dt.Compute("Sum(`Tot Vol Diff`)", "")
        ' The market average is volume-weighted, not an average of brand averages. For example,
        ' brands with 6000 over 30 outlets and 2000 over 10 outlets give 8000/40 = 200.
        sumRow(9) = dt.Compute("Sum(`Tot Vol`)", "") / dt.Compute("Sum(`N EDS`)", String.Empty)
        ' The baseline average comes from the hidden baseline columns. A tactic market of 8000/40
        ' = 200 against a baseline of 7000/35 = 200 gives a Vol Diff of 0.
        sumRow(10) = (dt.Compute("Sum(`Tot Vol`)", "") / dt.Compute("Sum(`N EDS`)", String.Empty)) - (dt.Compute("Sum(Base_Total_Vol)", "") / dt.Compute("Sum(N_EDS_Base)", String.Empty))

        ' Market share of the whole market is 100 and its change is 0.
        sumRow(11) = 100
        sumRow(12) = 0.0
        ' For the whole market, volume share equals outlet share, so ME is 1 and its change is 0.
        sumRow(13) = 1.0
        sumRow(14) = 0.0
        ' Added last, because the colouring loops below treat the final grid row as MARKET.
        dt.Rows.Add(sumRow)
        With DataGridView1
            ' Clearing the binding and columns lets AutoGenerateColumns rebuild the columns from
            ' the new table's aliases.
            .DataSource = Nothing
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            .AutoGenerateColumns = True
            .MultiSelect = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 35
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .AutoResizeRows()
            .DataSource = Nothing
            .DataSource = dt

            ' These two columns only feed the Vol Diff of the totals row.
            .Columns("Base_Total_Vol").Visible = False
            .Columns("N_EDS_Base").Visible = False
            ' Starts at 1 so the Brand text column gets no numeric format.
            For i As Integer = 1 To .ColumnCount - 1
                If .Columns(i).Name = "OS Diff" Or .Columns(i).Name = "OS" Or .Columns(i).Name = "ME" Then
                    ' Shares and efficiency show two decimals. Everything else uses N0, which
                    ' gives whole numbers with group separators.
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf .Columns(i).Name = "MS" Or .Columns(i).Name = "MS Diff" Or .Columns(i).Name = "ME Diff" Then
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(i).DefaultCellStyle.Format = "N0"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                ' Difference columns are coloured by sign. Stopping at Rows.Count - 2 leaves the
                ' MARKET row in its default colour.
                If .Columns(i).Name = "OS Diff" Or .Columns(i).Name = "Tot Vol Diff" Or .Columns(i).Name = "Vol Diff" Or .Columns(i).Name = "MS Diff" Or .Columns(i).Name = "ME Diff" Then
                    For j As Integer = 0 To DataGridView1.Rows.Count - 2
                        If NZ(.Item(i, j).Value, 0) < 0 Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, j).Value, 0) > 0 Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next
                End If
                ' ME is coloured against 1, the point where a brand's volume share equals its
                ' outlet share.
                If .Columns(i).Name = "ME" Then
                    For j As Integer = 0 To DataGridView1.Rows.Count - 2
                        If NZ(.Item(i, j).Value, 0) < 1 Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, j).Value, 0) > 1 Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next
                End If
                ' Each brand's average volume is coloured against the MARKET average held in the
                ' last row.
                If .Columns(i).Name = "Avg Vol" Then
                    For j As Integer = 0 To DataGridView1.Rows.Count - 2
                        If NZ(.Item(i, j).Value, 0) < NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(i, j).Value, 0) > NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next
                End If

            Next
        End With

        Dim MyDataGridViewColumn = New DataGridViewImageColumn()
        ' The previous bitmap in the shared myBmp field is disposed first. Image.FromFile keeps
        ' its file open until the image is disposed.
        If myBmp IsNot Nothing Then myBmp.Dispose()
        myBmp = Image.FromFile(Utilities.Logos_Dir & "INDEPENDIENTE.BMP")
        ' The column-level Image is shown in every cell of the column, so each row displays the
        ' same logo.
        MyDataGridViewColumn.Image = myBmp
        MyDataGridViewColumn.HeaderText = "BRAND"
        MyDataGridViewColumn.Name = "LOGO"

        ' The column is appended at the end, so the indexes used by the loop below are unchanged.
        ' DisplayIndex only moves it on screen to sit next to Brand.
        DataGridView1.Columns.Add(MyDataGridViewColumn)
        DataGridView1.Columns("LOGO").DisplayIndex = 1
        ' Rows get banded background colours: a row whose Brand (column 0) matches the previous
        ' row keeps default_color, and a new brand takes Change_Color().
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If i = 0 Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
            Else
                If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, i - 1).Value Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                Else
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Change_Color()
                End If
            End If
        Next
        With DataGridView1
            For i As Integer = 0 To .ColumnCount - 1
                ' Headers are translated from each column's Name, which is the SQL alias, or LOGO.
                ' This replaces the "BRAND" header set on the logo column.
                .Columns(i).HeaderText = Utilities.Translated_Str(.Columns(i).Name)
            Next
            ' Copying cells to the clipboard always carries the header row.
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
            ' Clearing the selection and the current cell leaves no cell highlighted after
            ' loading.
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        dt.Dispose()
    End Sub

End Class
