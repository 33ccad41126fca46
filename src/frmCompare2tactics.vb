' Compares two tactics for one product and shows the result in DataGridView1, in one of two modes
' chosen by radio buttons when Button1 is clicked. In the per-outlet mode, Populate_Simulacion
' queries outlet rows for each tactic and subtracts the first tactic's figures from the second's.
' In the brand-share mode, Populate_Shares rebuilds the Brand and Brand_TAC tables, selects a
' brand-by-brand comparison, and appends a MARKET total row. Both modes rebuild the grid's
' columns, so all later styling assumes the column order of the last query. The per-outlet mode
' adds a Select checkbox column, and Create_TA reads it to save a trade-area polygon through
' savePoly.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports ZedGraph
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class frmCompare2tactics
    ''' <summary>
    ''' Filled by GetFormImageNoTitle and put on the clipboard by Button2_Click_1, so the capture
    ''' must run before the copy.
    ''' </summary>
    Dim formImage As Bitmap
    ''' <summary>
    ''' Shared state for the row banding in Populate_Shares: Change_Color flips it between
    ''' WhiteSmoke and the grid's background. Its value carries over between calls, so a new
    ''' comparison starts its bands with whichever colour the last one ended on.
    ''' </summary>
    Private default_color As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Used only by GetFormImageNoTitle to copy pixels from the form's device context into the
    ''' device context of a bitmap.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer,
                                   ByVal nYDest As Integer, ByVal nWidth As Integer,
                                   ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Int32) As Long

    ''' <summary>
    ''' Fills both tactic combos from the same DataTable and the product combo with products flagged
    ''' Modeled=1, then gives the grid the default look that Populate_Shares later sets again after
    ''' clearing its columns.
    ''' </summary>
    Public Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' A tactic with Level1 'A', Level2 'B' and description 'C' is listed as 'A/B/C'. A tactic
        ' with an empty Level1 shows only 'C'. Only TACTIC_ID values above zero are loaded, sorted
        ' by the two levels and then the description.
        Dim Tactic As DataTable = BD.queryDataTable("Select TACTIC_ID, if(Level1 <> '', cast(concat(Level1,'/',Level2,'/',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC FROM TACTIC WHERE TACTIC_ID>0 order by Level1, Level2, TACTIC_DESC")
        Utilities.FillComboBox(cboTactic1.ComboBox, Tactic, False, "")
        cboTactic1.SelectedIndex = 0
        Utilities.FillComboBox(cboTactic2.ComboBox, Tactic, False, "")
        cboTactic2.SelectedIndex = 0
        ' Only the first tactic combo gets the taller drop-down list.
        cboTactic1.DropDownHeight = 300

        Dim Productos As DataTable = BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where Modeled=1")
        Utilities.FillComboBox(cboProduct.ComboBox, Productos, False, "")
        cboProduct.ComboBox.SelectedValue = CStr(Utilities.Active_Product) ' FillComboBox keeps ids as text
        With DataGridView1
            .RowHeadersVisible = False
            .AutoGenerateColumns = True
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        End With

    End Sub

    ''' <summary>
    ''' Builds the comparison from the current combo selections before the passed id is written into
    ''' cboTactic1. The grid therefore shows the earlier selection until the next Button1 click.
    ''' </summary>
    Public Sub ShowTacticForm(tacticaID As Integer)
        Populate_Simulacion()
        cboTactic1.Text = tacticaID
    End Sub

    'SIMULACION
    ''' <summary>
    ''' Here we are putting the shares of the tactic vs market
    ''' </summary>
    ''' <param name="Tactic1"></param>
    ''' <param name="mytacticid"></param>
    Private Sub Populate_Shares(Tactic1 As Integer, mytacticid As Integer)

        ' Brand_TAC is dropped and recreated on every call, so it only ever holds the rows written
        ' by this call for the tactic in mytacticid.
        BD.QueryDelete("DROP TABLE IF EXISTS Brand_TAC")

        ' The BR_NAME and Ref_Prod indexes serve the join on those two columns in the comparison
        ' query further down. Columns that the INSERT below does not list take their declared
        ' defaults of 0.
        BD.QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_general_ci', `TACTIC_ID` SMALLINT(10) NOT NULL DEFAULT '0', `Ref_Prod` INT(11) NOT NULL DEFAULT '0', `Total_Vol` DOUBLE NOT NULL DEFAULT '0', `Avg_Vol` DOUBLE NOT NULL DEFAULT '0', `N_Sites` INT(11) NOT NULL DEFAULT '0', `MS` DOUBLE NOT NULL DEFAULT '0', `OS` DOUBLE NOT NULL DEFAULT '0', `Mkt_Efft` DOUBLE NOT NULL DEFAULT '0', `BA_SCR` DOUBLE NOT NULL DEFAULT '0', `BC_SCR` DECIMAL(28,3) NOT NULL DEFAULT '0', `Mkt_Tot_Vol` INT(11) NOT NULL DEFAULT '0', `Mkt_N_Sites` INT(11) NOT NULL DEFAULT '0',  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_general_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")


        ' The same string is reused for every statement in turn, so each statement must be sent
        ' before str is reassigned.
        Dim str As String
        ' First we really need to put all the values (TOTAL, N_SITES, OS, MS,ME) of The BRAND within the TACTIC
        If cboProduct.ComboBox.SelectedValue = 5 Then
            ' Product 5 is built from the rows of products 1 and 2 together. The derived table
            ' GAS_DSL sums positive volume per outlet, and brand figures are then averaged, summed
            ' and counted over those outlet totals. OS is 100 times brand outlets over market
            ' outlets, MS is 100 times brand volume over market volume, and ME is the volume share
            ' divided by the outlet share. For example, 4 of 10 outlets with 600 of 1000 units
            ' gives OS 40, MS 60 and ME 0.6/0.4 = 1.5.
            BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")
            str = "Insert INTO Brand " &
                     "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`, `Mkt_Efft`)" & _
                    "   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, " & _
                        "(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, " & _
                        "(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, " & _
                        "100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, " & _
                        "100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, " & _
                        "(Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME " & _
                        " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " & _
                        " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                        " Group by GAS_DSL.BR_Name"
            ' The Brand rows for product 5 were deleted just above, so this insert replaces them
            ' rather than adding duplicates.
            BD.QueryInsert(str)

        Else
            ' Other products use the same per-outlet calculation, limited to the selected
            ' Ref_Prod. Several rows of one outlet are summed into one outlet total before the
            ' brand is counted.
            BD.QueryDelete("Delete From Brand Where Ref_Prod=" & cboProduct.ComboBox.SelectedValue)
            str = "Insert INTO Brand " &
                        "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`,`Mkt_Efft`)" & _
                            "   Select GAS_DSL.BR_Name, " & cboProduct.ComboBox.SelectedValue & ", Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," & _
                                " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," & _
                                " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod =" & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," & _
                                " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS," & _
                                " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS," & _
                                " (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME " & _
                                " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " & _
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" & _
                                " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                                " Group by GAS_DSL.BR_Name"
            ' Brand now holds the base side of the comparison, built from the tactic in Tactic1.
            BD.QueryInsert(str)

        End If

        'Second we really need to put all the values (TOTAL, N_SITES, OS, MS,ME) of The BRAND within the TACTIC
        If cboProduct.ComboBox.SelectedValue = 5 Then
            ' The second side is built with the same product-5 formula as Brand, but for
            ' mytacticid, and written into Brand_TAC.
            str = "Insert INTO Brand_TAC " &
                     "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)" & _
                    "   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, " & _
                        "(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, " & _
                        "(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, " & _
                        "100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, " & _
                        "100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, " & _
                        "(Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME " & _
                        " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " & _
                        " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                        " Group by GAS_DSL.BR_Name"
        Else
            ' Unlike the Brand version, this query groups VVSR_TAC rows directly by brand, with no
            ' per-outlet step. N_Sites and Mkt_N_Sites therefore count rows, not distinct outlets.
            ' The column list puts MS before OS to match the order of the SELECT expressions.
            str = "Insert INTO Brand_TAC " &
                        "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`) " & _
                        " SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " & _
                        " Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " & _
                        " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") AS Mkt_Tot_Vol," & _
                        " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ") AS Mkt_N_Sites, " & _
                        " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS MS, " & _
                        " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS OS, " & _
                        " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")AND TACTIC_ID=" & mytacticid & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")) AS ME " & _
                        " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & cboProduct.ComboBox.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod " & _
                        " ORDER BY VVSR_TAC.Ref_Prod;"

        End If

        'We want to put the  averages at the tac in order when they could be compared
        BD.QueryInsert(str)

        'we created the bran_TAC table with values of the combo of the tactic and the brand
        'Now we need to compare vs values of the base
        str = " SELECT Brand_TAC.BR_Name as Brand, Brand_TAC.N_Sites AS `N EDS`, " &
           "  `Brand_TAC`.`n_sites`- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " &
           "  if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " &
           "  if(`Brand`.Total_Vol is null,0,`Brand`.Total_Vol) as `Base_Total_Vol`, " &
           "  round(Brand_TAC.OS,2) as `OS`, round(`Brand_TAC`.`OS`-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," &
           " `Brand_TAC`.Total_VOL as `Tot Vol`, " &
           " `Brand_TAC`.Total_VOL - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`," &
           " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " &
           " round(`Brand_TAC`.`Avg_Vol`-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " &
           " round(Brand_TAC.MS,2) as `MS`, round(`Brand_TAC`.`MS`-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`,round(Brand_TAC.Mkt_Efft,2) as `ME`, round((`Brand_TAC`.`Mkt_Efft`-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " &
           " FROM Brand_TAC left JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" &
           " WHERE (((Brand_TAC.Ref_Prod)=" & cboProduct.ComboBox.SelectedValue & " )) "

        'IF COMPETITOR IN BASE AND NOT IN TACTIC
        str += "UNION SELECT Brand.BR_Name as Brand," &
                        "	if(isnull(Brand_TAC.N_Sites),0,Brand_TAC.N_Sites) AS `N EDS`,  " &
                        " if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " &
                        " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " &
                        " `Brand`.Total_Vol as `Base_Total_Vol`,  " &
                        " round( if(Brand_TAC.OS is null,0,Brand_TAC.OS ),2) as `OS`, " &
                        " round(  if(isnull(Brand_TAC.OS),0,Brand_TAC.OS) -if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`, " &
                        " if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol)  as 'Tot Vol'," &
                        " if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol) - Brand.Total_Vol  as 'Tot Vol Diff', " &
                        " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol),0) AS `Avg Vol`, " &
                        " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " &
                        " if(isnull(Brand_TAC.MS),0,Brand_TAC.MS) as `MS`, round(if(isnull(Brand_TAC.MS),0,Brand_TAC.MS)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`, " &
                        " if(isnull(Brand_TAC.Mkt_Efft),0,Brand_TAC.MS)as `ME`, round(if(isnull(Brand_TAC.mkt_efft),0,Brand_TAC.mkt_efft)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`),2) AS `ME Diff` " &
                        " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod) " &
                        " WHERE Brand.Ref_Prod=" & cboProduct.ComboBox.SelectedValue & "  and Brand_TAC.N_Sites is null   ;"

        'We need to create the data table with the results of the Select Command.
        Dim df As New DataTable
        ' The first half left-joins Brand_TAC to Brand on brand and product, and each Diff column
        ' is the Brand_TAC value minus the Brand value, with a missing Brand value counted as 0.
        ' The second half keeps brands found only in Brand and shows their tactic values as 0. For
        ' example, base 3 outlets gives N EDS 0 and EDS Diff -3. In that half every Brand_TAC
        ' column is null, so its ME is always 0. UNION also drops duplicate rows.
        df = BD.queryDataTable(str)

        ' Column positions follow the SELECT: 0 Brand, 1 N EDS, 2 EDS Diff, 3 N_EDS_Base, 4
        ' Base_Total_Vol, 5 OS, 6 OS Diff, 7 Tot Vol, 8 Tot Vol Diff, 9 Avg Vol, 10 Vol Diff, 11
        ' MS, 12 MS Diff, 13 ME, 14 ME Diff. Columns 3 and 4 stay empty in this row.
        Dim newRow As DataRow = df.NewRow

        If True Then
            newRow(0) = "MARKET"
            ' The row is not yet part of df, so each Compute sums only the brand rows.
            newRow(1) = df.Compute("Sum(`N EDS`)", "")
            newRow(2) = df.Compute("Sum(`EDS Diff`)", String.Empty)
            ' The market holds the whole share by definition, so OS and MS are fixed at 100, ME at
            ' 1, and their differences at 0.
            newRow(5) = 100
            newRow(6) = 0
            newRow(7) = df.Compute("Sum(`Tot Vol`)", "")
            newRow(8) = (df.Compute("Sum(`Tot Vol Diff`)", ""))
            ' Market average volume is total tactic volume over total tactic outlets. For example,
            ' 1000 units over 10 outlets gives 100.
            newRow(9) = (df.Compute("Sum(`Tot Vol`)", "") / (df.Compute("Sum(`N EDS`)", String.Empty)))
            ' The base average comes from the hidden base columns. For example, with tactic
            ' 1000/10 and base 900/10, Vol Diff is 100 - 90 = 10.
            newRow(10) = (df.Compute("Sum(`Tot Vol`)", "") / (df.Compute("Sum(`N EDS`)", String.Empty))) - (df.Compute("Sum(Base_Total_Vol)", "") / (df.Compute("Sum(N_EDS_Base)", String.Empty)))
            newRow(11) = 100
            newRow(12) = 0.00
            newRow(13) = 1.00
            newRow(14) = 0.00
        End If

        ' Added last, so MARKET is the grid's final row. The colouring below skips it and uses it
        ' as the reference for Avg Vol.
        df.Rows.Add(newRow)


        With DataGridView1
            ' Clearing the columns lets AutoGenerateColumns build them again from df's schema
            ' instead of keeping the columns of the other mode.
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
            ' Setting the source to Nothing first makes the grid rebind even when the same kind of
            ' table is assigned again.
            .DataSource = Nothing
            .DataSource = df
            ' These two base columns are only needed for the MARKET row's Vol Diff, so they stay
            ' in df but are not shown.
            .Columns("Base_Total_Vol").Visible = False
            .Columns("N_EDS_Base").Visible = False

            ' Index 0, the brand name, is skipped. Both share groups get two decimals, and every
            ' other column gets whole numbers with group separators.
            For counter As Integer = 1 To .ColumnCount - 1
                If .Columns(counter).Name = "OS Diff" Or .Columns(counter).Name = "OS" Or .Columns(counter).Name = "ME" Then
                    .Columns(counter).DefaultCellStyle.Format = "f2"
                    .Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf .Columns(counter).Name = "MS" Or .Columns(counter).Name = "MS Diff" Or .Columns(counter).Name = "ME Diff" Then
                    .Columns(counter).DefaultCellStyle.Format = "f2"
                    .Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(counter).DefaultCellStyle.Format = "N0"
                    .Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                End If

                'Define colores a las diferencias
                If .Columns(counter).Name = "OS Diff" Or .Columns(counter).Name = "Tot Vol Diff" Or .Columns(counter).Name = "Vol Diff" Or .Columns(counter).Name = "MS Diff" Or .Columns(counter).Name = "ME Diff" Then
                    ' The loop stops at Rows.Count - 2, leaving the MARKET row unstyled. Negative
                    ' differences are red, positive ones blue, and zero is black.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 2
                        If (NZ(.Item(counter, i).Value, 0) < 0) Then
                            .Item(counter, i).Style.ForeColor = Color.Red
                        ElseIf (NZ(.Item(counter, i).Value, 0) > 0) Then
                            .Item(counter, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(counter, i).Style.ForeColor = Color.Black
                        End If
                    Next
                End If
                ' ME is a ratio, so it is judged against 1 rather than 0. ME 1.2 turns blue, ME
                ' 0.8 red, and exactly 1 black.
                If .Columns(counter).Name = "ME" Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 2
                        If (NZ(.Item(counter, i).Value, 0) < 1) Then
                            .Item(counter, i).Style.ForeColor = Color.Red
                        ElseIf (NZ(.Item(counter, i).Value, 0) > 1) Then
                            .Item(counter, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(counter, i).Style.ForeColor = Color.Black
                        End If
                    Next
                End If
                ' Each brand's average volume is compared with the MARKET row's average in the
                ' last row. A brand at 120 against a market at 100 turns blue.
                If .Columns(counter).Name = "Avg Vol" Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 2
                        If (NZ(.Item(counter, i).Value, 0) < NZ(.Item(counter, DataGridView1.Rows.Count - 1).Value, 0)) Then
                            .Item(counter, i).Style.ForeColor = Color.Red
                        ElseIf (NZ(.Item(counter, i).Value, 0) > NZ(.Item(counter, DataGridView1.Rows.Count - 1).Value, 0)) Then
                            .Item(counter, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(counter, i).Style.ForeColor = Color.Black
                        End If
                    Next
                End If
            Next

            ' Rows are banded by brand name. Consecutive rows with the same name keep the current
            ' colour, and each change of name flips the colour through Change_Color.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                If i = 0 Then
                    DataGridView1.Rows.Item(i).DefaultCellStyle.BackColor = default_color
                Else
                    ' Both values are Objects, so this compares them with late binding.
                    If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, i - 1).Value Then
                        DataGridView1.Rows.Item(i).DefaultCellStyle.BackColor = default_color

                    Else
                        ' Change_Color flips default_color and returns the new colour, so the next
                        ' row with the same name keeps it through default_color.
                        DataGridView1.Rows.Item(i).DefaultCellStyle.BackColor = Change_Color()
                    End If
                End If
            Next

            'Traduce las keys
            With DataGridView1
                ' Only HeaderText is translated and Name is left as it was, so lookups by column
                ' name elsewhere in this form keep working.
                For ncol As Integer = 0 To .ColumnCount - 1
                    .Columns(ncol).HeaderText = Translated_Str(.Columns(ncol).Name)
                Next
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .EndEdit()
                .Refresh()
                .Parent.Refresh()
            End With
        End With

        df.Dispose()

        ' Assigning Nothing to the Integer parameter makes it 0, so the statements below
        ' concatenate TACTIC_ID=0 into every filter.
        Tactic1 = Nothing

        'Populate the Brand information
        If cboProduct.ComboBox.SelectedValue = 5 Then
            ' This block repeats the Brand rebuild from the start of the method, with the tactic
            ' value now 0. Its rows replace the ones used for the comparison above.
            BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")
            str = "Insert INTO Brand " &
                     "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`, `Mkt_Efft`)" & _
                    "   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, " & _
                        "(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, " & _
                        "(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, " & _
                        "100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, " & _
                        "100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, " & _
                        "(Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME " & _
                        " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " & _
                        " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                        " Group by GAS_DSL.BR_Name"
            BD.QueryInsert(str)

        Else
            BD.QueryDelete("Delete From Brand Where Ref_Prod=" & cboProduct.ComboBox.SelectedValue)
            str = "Insert INTO Brand " &
                        "(`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`,`Mkt_Efft`)" & _
                            "   Select GAS_DSL.BR_Name, " & cboProduct.ComboBox.SelectedValue & ", Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," & _
                                " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," & _
                                " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod =" & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," & _
                                " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS," & _
                                " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS," & _
                                " (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME " & _
                                " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " & _
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.ComboBox.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" & _
                                " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                                " Group by GAS_DSL.BR_Name"
            BD.QueryInsert(str)
        End If
    End Sub

    ''' <summary>
    ''' Toggles default_color between WhiteSmoke and the grid's BackgroundColor and returns the new
    ''' value. If default_color matches neither, neither branch runs and the function returns an
    ''' empty Color. If the background is itself WhiteSmoke, the first branch always runs and rows
    ''' never alternate.
    ''' </summary>
    Public Function Change_Color() As Color

        If default_color = Color.WhiteSmoke Then
            default_color = DataGridView1.BackgroundColor
            Change_Color = DataGridView1.BackgroundColor
        ElseIf default_color = DataGridView1.BackgroundColor Then
                    default_color = Color.WhiteSmoke
            Change_Color = Color.WhiteSmoke
        End If

    End Function
    'SIMULACION
    Public Sub Populate_Simulacion()

        ' The title uses the first tactic's display text.
        Me.Text = "Tactic Comparison: " & cboTactic1.Text

        Dim str As String
        Dim var_comp_tact1 As New DataTable
        Dim var_comp_tact2 As New DataTable
        Dim var_comp_difference_minus_benchmark_tact1 As New DataTable
        '-----------------------------------------------------------------------------------------------------

        str = "SELECT VVSR_TAC.OUTL_ID As EDS, VVSR_TAC.BR_Name as BRAND, VVSR_TAC.OUTL_NAME as Name, " &
            " TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " &
            " round(VVSR_TAC.CALC_AFT_CIERRE,0) as `Tactic Volume`,  " &
            " round(VVSR_TAC.Diff,0) as `Diff`, " &
            " if(VVSR_TAC.Survey_Vol=0,100,Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " &
            " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
            " VVSR_TAC.BA_SCR as `BA SCR`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " &
            " VVSR_TAC.MERCH_SCR as `Merch SCR`, round(VVSR_TAC.AREA_SCR,0) as `Var Entorno`, " &
            " VVSR_TAC.PRICE_SCR as `PRICE SCR`, round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR` " &
        " ,  if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1,round(VVSR_TAC.Diff,0)) As `ABS_Delta`" &
        " FROM (VVSR_TAC INNER JOIN PRODS " &
        " ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code  " &
        " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff is not null)) and (VVSR_TAC.Ref_Prod=" & cboProduct.ComboBox.SelectedValue & ")) "
        ' The shared query returns one row per VVSR_TAC row of the selected product. A row is kept
        ' when its type abbreviation is not "B" or when Diff is not null. The % column is Diff
        ' over Survey_Vol times 100, with 100 when Survey_Vol is 0: Diff -30 on 200 gives -15.
        ' ABS_Delta is the rounded Diff without its sign, here 30.
        Debug.Print(str)
        ' Each tactic appends its own TACTIC_ID filter and the same ordering: by type descending,
        ' then by the size of Diff, largest first.
        var_comp_tact1 = BD.queryDataTable(str & " and TACTIC_ID=" & cboTactic1.ComboBox.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")


        var_comp_tact2 = BD.queryDataTable(str & " and TACTIC_ID=" & cboTactic2.ComboBox.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")

        Dim temp_dt As DataTable = New DataTable

        ' Clone copies only the schema. A column's DataType may only be changed while the table
        ' holds no rows, so every column whose type name contains "Int" is switched to Int32 here,
        ' before ImportRow copies the rows in.
        temp_dt = var_comp_tact2.Clone()
        For Each dataColumn As DataColumn In temp_dt.Columns
            If (dataColumn.DataType.Name.ToString().Contains("Int")) Then
                dataColumn.DataType = Type.GetType("System.Int32")
            End If
        Next

        For Each dtRow As DataRow In var_comp_tact2.Rows
            temp_dt.ImportRow(dtRow)
        Next

        var_comp_tact2.Dispose()
        ' From here var_comp_tact2 refers to the converted copy, and it becomes the table that is
        ' shown.
        var_comp_tact2 = temp_dt


        Dim temp_dt1 As DataTable
        temp_dt1 = var_comp_tact1.Clone()

        Dim existingRowFound As Boolean = False
        ' For each outlet of the first tactic, the first outlet in the second tactic with the same
        ' EDS has the first tactic's value subtracted from each numeric column, in place. Outlets
        ' found only in the first tactic are appended with negated values. Outlets found only in
        ' the second keep their own values. For example, 500 against 450 shows 50, and an outlet
        ' only in the first tactic with 450 shows -450.
        For i As Integer = 0 To var_comp_tact1.Rows.Count - 1 Step 1
            existingRowFound = False
            For j As Integer = 0 To var_comp_tact2.Rows.Count - 1 Step 1
                ' Exit For stops at the first match. If EDS repeats in the first tactic, each copy
                ' is subtracted from the same row of the second.
                If var_comp_tact1.Rows(i).Item("EDS") = var_comp_tact2.Rows(j).Item("EDS") Then
                    For Each DataColumn As DataColumn In var_comp_tact1.Columns
                        If DataColumn.ColumnName.ToUpper <> "EDS" And
                        DataColumn.ColumnName.ToUpper <> "NAME" And
                        DataColumn.ColumnName.ToUpper <> "BRAND" And
                        DataColumn.ColumnName.ToUpper <> "S" And
                        DataColumn.ColumnName.ToUpper <> "PROD" Then
                            ' ABS_Delta and % are subtracted too, so they become differences
                            ' between the two tactics, not absolute values.
                            var_comp_tact2.Rows(j).Item(DataColumn.ColumnName) = var_comp_tact2.Rows(j).Item(DataColumn.ColumnName) - var_comp_tact1.Rows(i).Item(DataColumn.ColumnName)
                        End If
                    Next
                    existingRowFound = True
                    Exit For

                End If
            Next

            If Not existingRowFound Then
                Dim rowBuffer As DataRow = var_comp_tact2.NewRow()
                For Each DataColumn As DataColumn In var_comp_tact2.Columns
                    If DataColumn.ColumnName.ToUpper <> "EDS" And
                        DataColumn.ColumnName.ToUpper <> "NAME" And
                        DataColumn.ColumnName.ToUpper <> "BRAND" And
                        DataColumn.ColumnName.ToUpper <> "S" And
                        DataColumn.ColumnName.ToUpper <> "PROD" Then
                        ' The identifying columns are copied as they are, and the numeric ones are
                        ' negated, as if the second tactic had 0.
                        rowBuffer(DataColumn.ColumnName) = (-1) * var_comp_tact1.Rows(i).Item(DataColumn.ColumnName)
                    Else
                        rowBuffer(DataColumn.ColumnName) = var_comp_tact1.Rows(i).Item(DataColumn.ColumnName)
                    End If
                Next
                var_comp_tact2.Rows.Add(rowBuffer)
                rowBuffer = Nothing
            End If
        Next


        Dim order_by As String = "ABS_Delta Desc, EDS"
        Dim row_filter As String = ""
        Dim str_stor As String = "{0} {1}"
        ' The format produces "ABS_Delta Desc, EDS " and is applied to var_comp_tact1's view. The
        ' grid shows var_comp_tact2 in its query order, with the appended rows at the end.
        var_comp_tact1.DefaultView.Sort = String.Format(str_stor, order_by, row_filter)
        With DataGridView1
            .Columns.Clear()
            ' Column indices used below follow the query: 0 EDS, 1 BRAND, 2 Name, 3 S, 4 Prod, 5
            ' Tactic Volume, 6 Diff, 7 %, 8 DMD SCR up to 16 OPER SCR, then ABS_Delta. Adding a
            ' column to the query shifts all of these.
            .DataSource = var_comp_tact2
            .ColumnHeadersHeight = 35
            .Columns(1).Width = 75
            .Columns(2).Width = 140
            ' Each cell in columns 6 to 9 is coloured against the cell to its left in the same
            ' row. A Diff of 20 beside a Tactic Volume of 10 turns blue.
            For i = 6 To 9 Step 1
                For j As Integer = 0 To .RowCount - 1
                    If (NZ(.Item(i, j).Value, 0) < NZ(.Item(i - 1, j).Value, 0)) Then
                        .Item(i, j).Style.ForeColor = Color.Red
                    ElseIf (NZ(.Item(i, j).Value, 0) > NZ(.Item(i - 1, j).Value, 0)) Then
                        .Item(i, j).Style.ForeColor = Color.Blue
                    Else
                        .Item(i, j).Style.ForeColor = Color.Black
                    End If
                Next
            Next
            ' Header BackColor settings only take effect once visual styles are turned off for the
            ' headers.
            .EnableHeadersVisualStyles = False

            'Traduce las keys
            For ncol As Integer = 0 To .ColumnCount - 1
                .Columns(ncol).HeaderText = Utilities.Translated_Str(.Columns(ncol).Name)
            Next
            ' Header colours group the score columns by index, so they rely on the column order
            ' noted above.
            .Columns(5).HeaderCell.Style.BackColor = Color.Black
            .Columns(5).HeaderCell.Style.ForeColor = Color.White
            .Columns(8).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(8).ToolTipText = "Demanda o Suporte Residencial"
            .Columns(9).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(9).ToolTipText = "Flujos"
            .Columns(10).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(10).ToolTipText = "Inversión - Instalaciones"
            .Columns(11).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(11).ToolTipText = "Presencia de Marca"
            .Columns(12).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(12).ToolTipText = "Gestión de Marca"
            .Columns(13).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(13).ToolTipText = "Prácticas Comerciales Tangibles"
            .Columns(14).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(14).ToolTipText = "Entorno"
            .Columns(15).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(15).ToolTipText = "Precio"
            .Columns(16).HeaderCell.Style.BackColor = Color.Black
            .Columns(16).HeaderCell.Style.ForeColor = Color.White
            .Columns(16).ToolTipText = "Prácticas Operacionales y/o Intangibles"
            .Columns("ABS_Delta").Visible = False
            ' Beyond 25 rows only a vertical scroll bar is kept.
            If (.RowCount > 25) Then
                .ScrollBars = ScrollBars.Vertical
            End If
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With

        ' The window is sized for at most 35 rows. With 40 rows, a 22-pixel row template and a
        ' 35-pixel header, the grid part is 35*22+35 = 805, and the grid's X position plus 80 is
        ' added to that.
        Dim rows As Integer = If(DataGridView1.RowCount > 35, 35, DataGridView1.RowCount)
        Dim totalHeight As Integer = (rows * DataGridView1.RowTemplate.Height) + DataGridView1.ColumnHeadersHeight
        Me.Height = totalHeight + DataGridView1.Location.X + 80

        'Dispose de las tablas que NO se usan
        var_comp_tact1.Dispose()

        ' TrueValue 1 and FalseValue 0 give Create_TA values it can compare with 1 or True.
        Dim selectColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
        With selectColumn
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0
            .HeaderText = "     "
            .Name = "Select"
            .ReadOnly = False
        End With

        ' The checkbox column is inserted at index 1 after all the index-based styling, so the
        ' indices used above refer to positions before this shift. It is unbound, and
        ' Columns.Clear on the next refresh removes it.
        DataGridView1.Columns.Insert(1, selectColumn)
        DataGridView1.Columns.Item("Select").Width = 20
        ' The grid is made editable so the checkboxes can be ticked. EditOnEnter starts editing as
        ' soon as a cell is entered.
        DataGridView1.ReadOnly = False
        DataGridView1.EditMode = DataGridViewEditMode.EditOnEnter
    End Sub

    Private Sub CopyPasteButtom_Click(sender As Object, e As EventArgs)

        ' The copy includes header text, since ClipboardCopyMode is set so elsewhere in this form.
        ' ExternalException is raised when another process holds the clipboard.
        If Me.DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent())

            Catch ex As System.Runtime.InteropServices.ExternalException
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTactic1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' If neither radio button is checked, no query runs and only the header and number formats
    ''' below are applied again. Any exception from either mode ends up in the message box.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If rbVols_Vars.Checked Then
                Populate_Simulacion()
            ElseIf rbShares.Checked Then
                ' The SelectedValue objects are converted to the Integer parameters by late
                ' binding.
                Populate_Shares(cboTactic1.ComboBox.SelectedValue, cboTactic2.ComboBox.SelectedValue)

            End If
            With DataGridView1
                'Traduce las keys
                For ncol As Integer = 0 To .ColumnCount - 1
                    .Columns(ncol).HeaderText = Utilities.Translated_Str(.Columns(ncol).Name)
                Next
                ' These formats override the f2 and N0 formats set in Populate_Shares for numeric
                ' columns. With "###,###,###", 1234567 shows as 1,234,567, but 0 shows as an empty
                ' cell because '#' prints no digit for zero.
                For counter As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(counter).ValueType Is Nothing Then
                        If .Columns(counter).ValueType.Name.ToString().Contains("Int") Then
                            .Columns(counter).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(counter).ValueType.Name = "Double" Or .Columns(counter).ValueType.Name = "Decimal" Then
                            .Columns(counter).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        ' Selects every cell first, so the whole grid is copied, headers included.
        DataGridView1.SelectAll()
        Try
            ' Add the selection to the clipboard.
            Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent())

        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
        End Try
    End Sub
    ''' <summary>
    ''' Captures part of the form into formImage. The bitmap is the form's outer size less 53 by 95
    ''' pixels, and pixels are copied from the client-area context starting 50 pixels down into the
    ''' bitmap at x -5.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        'get from without border and without titlebar  
        '(so precisely the ClientRectangle)  
        Dim g As Graphics = CreateGraphics()

        Dim Size As System.Drawing.Size = Me.Size
        formImage = New Bitmap(Size.Width - 53, Size.Height - 95, g)
        Dim myGraphics As Graphics = Graphics.FromImage(formImage)
        Dim dc1 As IntPtr = g.GetHdc()
        Dim dc2 As IntPtr = myGraphics.GetHdc()

        Dim iSurroundWidth As Integer = Width - ClientRectangle.Width
        Dim iSurroundHeight As Integer = Height - ClientRectangle.Height
        Dim iBorderWidth As Integer = iSurroundWidth \ 2
        Dim iTitlebarHeight As Integer = iSurroundHeight - iBorderWidth
        BitBlt(dc2, -5, 0, ClientRectangle.Width, ClientRectangle.Height, dc1, 0, 50, 13369376)
        ' Each device context is released before its Graphics object could be used again, since a
        ' Graphics cannot draw while its HDC is held.
        g.ReleaseHdc(dc1)
        myGraphics.ReleaseHdc(dc2)

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        ' Writes every grid value as text into a new worksheet through late-bound COM calls, saves
        ' it to a fixed file, and then closes the workbook and quits the application.
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlWorkbook, xlWorksheet

        Dim misValue As Object = System.Reflection.Missing.Value

        xlApp = CreateObject("Excel.Application")
        xlWorkbook = xlApp.Workbooks.Add(misValue)
        xlWorksheet = xlWorkbook.Sheets("sheet1")

        Dim row As Integer
        Dim col As Integer

        ' The row loop stops one row before the end, so the grid's last row is not written. Cell
        ' (1,1) of the sheet receives grid cell (0,0).
        For row = 0 To DataGridView1.RowCount - 2
            For col = 0 To DataGridView1.ColumnCount - 1
                xlWorksheet.Cells(row + 1, col + 1) = DataGridView1(col, row).Value.ToString()
            Next
        Next

        'SAVES TO C DRIVE
        xlWorksheet.SaveAs("C:\DORVANEX\DORVANEX.xlsx")
        ' The workbook is closed and the application quit before the references are released, so
        ' releaseObject only frees the wrappers.
        xlWorkbook.Close()
        xlApp.Quit()
        releaseObject(xlApp)
        releaseObject(xlWorkbook)
        releaseObject(xlWorksheet)
        MsgBox("You can find the file C:\DORVANEX\DORVANEX.xlsx")

    End Sub

    ''' <summary>
    ''' ReleaseComObject drops this runtime wrapper's reference. Setting obj to Nothing only clears
    ''' the local ByVal copy, and GC.Collect runs in Finally whether or not the release failed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)
        GetFormImageNoTitle()
        ' GetFormImageNoTitle must run first, since it creates the bitmap that is placed on the
        ' clipboard.
        Clipboard.SetDataObject(formImage)
    End Sub

    ''' <summary>
    ''' Collects the EDS of every checked row into an SQL list. Rows 101 and 205 ticked give
    ''' "(101,205)", and with nothing ticked the list is "()". An empty ID answer stops before any
    ''' query. Otherwise the outlets' coordinates are passed to Utilities.Create__ConvexHull, and
    ''' the resulting point list is stored by savePoly.
    ''' </summary>
    Public Sub Create_TA(sender As Object, e As EventArgs) Handles TS_btn_TA.Click
        Dim in_str As String = "("
        For i = 0 To DataGridView1.RowCount - 1
            ' The cell may hold 1 from TrueValue or True, depending on how its value was set, so
            ' both are accepted.
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or DataGridView1.Rows(i).Cells("Select").Value = True Then
                If (in_str.Length = 1) Then
                    in_str = in_str & DataGridView1.Rows(i).Cells("EDS").Value
                Else
                    in_str = in_str & "," & DataGridView1.Rows(i).Cells("EDS").Value
                End If
            End If
        Next
        Dim new_area_name As String = ""
        Dim inputOutl_ID As String = InputBox("Please enter the Outl ID", "ID", "")
        If Not inputOutl_ID.Length = 0 Then
            in_str = in_str & ")"
            Dim df As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID in " & in_str & ";")
            Dim poly As List(Of GMap.NET.PointLatLng)
            poly = Utilities.Create__ConvexHull(df, False)
            savePoly(inputOutl_ID, poly)
        End If
    End Sub

    ''' <summary>
    ''' Stores a polygon as an area linked to one outlet. The number is validated, a new AREA_ID of
    ''' max plus one is prepared, and an existing area for that outlet may be overwritten. The
    ''' points are then written in order, followed by the bounds procedure.
    ''' </summary>
    Sub savePoly(inputOutl_ID As String, poly As List(Of GMap.NET.PointLatLng))
        If Not inputOutl_ID.Length = 0 Then
            Dim outlId As Long
            ' Trimming and parsing turn " 42 " into 42 and reject "4a". The parsed number is
            ' written back, so only digits reach the SQL text.
            If Not Long.TryParse(inputOutl_ID.Trim(), outlId) Then
                MsgBox("The Outl ID must be a number")
                Exit Sub
            End If
            inputOutl_ID = outlId.ToString()

            Dim dt As DataTable = BD.QueryView("select max(AREA_ID) from AREAS")
            Dim maxNum As Integer = NZ(dt.Rows(0)(0), 0)
            maxNum = maxNum + 1

            ' Check if Outl_ID exists
            If BD.QueryView("select count(*) from AREAS where OUTL_ID=" & inputOutl_ID).Rows(0)(0) > 0 Then
                ' Answering No leaves the existing area as it is and writes nothing.
                Dim MsgBoxResult As MsgBoxResult = MsgBox("This area asociate to this ID already exist, do you want to override this area? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " Notification ")
                If MsgBoxResult = MsgBoxResult.Yes Then
                    ' On overwrite the existing AREA_ID is reused. Its coordinates and outlet
                    ' links are deleted, while its AREAS row is kept.
                    maxNum = BD.QueryView("select AREA_ID from AREAS where OUTL_ID=" & inputOutl_ID).Rows(0)(0)
                    BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" & maxNum)
                    BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" & maxNum)
                Else
                    Exit Sub
                End If
            Else
                ' Name here is the form's own Name property, stored as the area name. Deletable is
                ' 1 and LEVEL1 is 'Trade Areas'.
                BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable, Area_Name,LEVEL1,LEVEL2) values (" & maxNum & "," & inputOutl_ID & ",1,'" & Name & "','Trade Areas','')")
            End If
            Dim seqnum As Integer = 1
            For Each latlng As GMap.NET.PointLatLng In poly
                ' seqNum starts at 1 and follows the list order, so the polygon's vertex order is
                ' kept. Invariant culture writes latitude and longitude with a '.' decimal point
                ' on any locale.
                BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & seqnum & "," & latlng.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & latlng.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & maxNum & ")")
                seqnum += 1
            Next

            ' Fixing bounds
            BD.QueryUpdate("call Fill_Bounds_Areas(" & maxNum & ");")

            ' Reached after both the new-area and the overwrite paths.
            MsgBox("Finished creating Trade Area")

        End If
    End Sub
    '----------------------------------------------------
End Class
