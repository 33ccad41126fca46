' Shows a tactic's results per brand in a data-bound Syncfusion grid, comparing the tactic's
' figures with the base scenario stored under TACTIC_ID 0. INI must be called before the form
' loads: it hands over the map, the tactic id and the brand image list, and the Load handler then
' fills the product combo and builds the shares report. Create_REPORT rebuilds either the shares
' view, through Populate_Shares and its Brand_TAC scratch table, or the NEB view, through a single
' query in Populate_NEB. Both append a MARKET totals row before binding, after which paint-time
' handlers format, colour and add logos to cells. Toolbar handlers copy, print, zoom or export the
' bound grid.
Imports System.Data.Odbc
Imports System.Reflection
Imports ZALLALIA.GridPrintToFit
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Drawing
Imports System.Text.RegularExpressions
Imports Syncfusion.Grouping
Imports System.Runtime.InteropServices
Imports Syncfusion
Imports Syncfusion.XlsIO
Imports Syncfusion.CompoundFile.XlsIO

''' <summary>
''' Form state lives in the fields below. loadTacticID and _BCGIMAGELIST are set only by INI and are
''' read later by the report builders and the cell handlers, so every path through this class
''' depends on INI having run.
''' </summary>
Public Class Frm_TACTIC_SHARES
    ''' <summary>
    ''' Assigned by Summary_Row, which creates a GridSummaryRow and wires it onto GridDataBoundGrid1
    ''' with per-column summary types and styles.
    ''' </summary>
    Dim sumRow As SummaryRowSample.GridSummaryRow
    ''' <summary>
    ''' When True, GetColWidth and GetRowHeight replace every data column width and row height with
    ''' an even share of the grid's client area.
    ''' </summary>
    Dim proportionalCellSizing As Boolean
    Dim T_Report As Integer = 1
    ''' <summary>
    ''' Abort delegate in the shape Image.GetThumbnailImage expects. MycallBack returns False, so a
    ''' thumbnail built with this delegate is never cancelled.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    Private _BCGIMAGELIST As System.Windows.Forms.ImageList
    Private loadTacticID As Integer = 0

    ''' <summary>
    ''' Filled by GetFormImageNoTitle with a screen copy of part of the form's client area.
    ''' </summary>
    Private formImage As Bitmap
    Dim myBmp As New Bitmap(24, 24)
    ''' <summary>
    ''' Toggle state for Change_Color. Each call flips it between WhiteSmoke and LightBlue, so
    ''' successive calls alternate colours, starting with LightBlue.
    ''' </summary>
    Dim default_color As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Extra SQL condition that the Load handler sets when the application's company user differs
    ''' from the one named in the check; otherwise it stays an empty string.
    ''' </summary>
    Dim whereBCGuser As String = ""

    ''' <summary>
    ''' Field initialiser, so the global Archivo_Source is copied once when the form instance is
    ''' constructed; later changes to the global are not seen here.
    ''' </summary>
    Dim Tactic_Name As String = Archivo_Source
    ''' <summary>
    ''' Holds the last Populate_NEB result. It is replaced on every NEB run and is the table the
    ''' grid is bound to while the NEB view is shown.
    ''' </summary>
    Dim dt As New DataTable

    Public Function MycallBack() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Must run before the form is shown. Tactica_frm_Load reads loadTacticID to title the form and
    ''' build the first report, and Model_QueryCellInfo draws brand logos from _BCGIMAGELIST. The
    ''' image list object passed in has its ImageSize changed in place to 22x22, so any other
    ''' control holding the same ImageList sees that size as well. _CalledFromMain goes into the
    ''' global Called_From_ProcessTactic, which the Load handler resets to 0 once the first report
    ''' has been built.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl, ByVal tacticaID As Integer, ByVal _CalledFromMain As Byte, ByVal DORVANEXImageList As ImageList)
        _myBCGmap = mymap
        loadTacticID = tacticaID
        Called_From_ProcessTactic = _CalledFromMain
        _BCGIMAGELIST = DORVANEXImageList
        _BCGIMAGELIST.ImageSize = New Size(22, 22)
    End Sub
    Public Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Matches the app-wide colour against three exact RGB values and gives the status strip
        ' and the grid the matching Office scheme. Any other colour matches none of the branches,
        ' so the designer's settings stay as they are.
        If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
            Me.GridDataBoundGrid1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Blue
            Me.GridDataBoundGrid1.ColorStyles = CType(2, ColorStyles)
        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
            Me.GridDataBoundGrid1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Silver
            Me.GridDataBoundGrid1.ColorStyles = CType(4, ColorStyles)

        ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            Me.GridDataBoundGrid1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Black
            Me.GridDataBoundGrid1.ColorStyles = CType(3, ColorStyles)

        End If
        ' For the LAGAS and NAGAS models, a synthetic entry with value 5, labelled 'GAS & DSL', is
        ' unioned onto the modelled products. Populate_Shares and Populate_NEB treat the value 5
        ' as products 1 and 2 taken together.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(TS_CBO_PRODUCT.ComboBox, querydatatable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GAS & DSL'"), False, "")
        Else
            FillComboBox(TS_CBO_PRODUCT.ComboBox, querydatatable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If
        TS_CBO_PRODUCT.ComboBox.SelectedValue = CStr(Active_Product) ' by value: the items are rows (Mono empties the combo on an unknown SelectedItem)

        ' Users of any other company get this extra condition on level1, stored in whereBCGuser.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            whereBCGuser = " and level1 <> 'DORVANEX_PROD'"
        End If

        ' Precondition: a TACTIC row with this id must exist. Rows(0) throws on an empty result
        ' before any report is built.
        Text = "Tactic Results: " & QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & (loadTacticID)).Rows(0)(0)

        ' The first report is always the shares view, regardless of which radio button is checked.
        ' Populate_Shares sets the form title again from its own query.
        Populate_Shares(loadTacticID)
        ' The global flag set by INI only needs to hold for the first report build, so it is
        ' cleared right after it.
        Called_From_ProcessTactic = 0

        ' Tooltips stay visible even when the form is inactive and reappear quickly, so cell
        ' tooltips respond while the mouse moves across the grid.
        ToolTip1.ShowAlways = True
        ToolTip1.ReshowDelay = 10
        ToolTip1.AutomaticDelay = 100

        GridDataBoundGrid1.Properties.DisplayHorzLines = True
        GridDataBoundGrid1.Properties.DisplayVertLines = True
        GridDataBoundGrid1.Properties.FixedLinesColor = Color.Black
        ' These grid-model events drive styling and sizing cell by cell: QueryCellInfo types
        ' values and draws logos, while the two size queries act only when proportionalCellSizing
        ' is True.
        AddHandler GridDataBoundGrid1.Model.QueryCellInfo, AddressOf Model_QueryCellInfo
        AddHandler GridDataBoundGrid1.Model.QueryCellInfo, AddressOf Model_QueryCellInfo
        AddHandler GridDataBoundGrid1.Model.QueryColWidth, AddressOf GetColWidth
        AddHandler GridDataBoundGrid1.Model.QueryRowHeight, AddressOf GetRowHeight
    End Sub
    ''' <summary>
    ''' Stretches the visible columns so their combined width fills the form's client width minus
    ''' the row-header column, and then sizes the grid control to the form width.
    ''' </summary>
    Private Sub fit_cols_to_form()

        ' Starting the sum at 0.5 instead of 0 keeps the divisor used below above zero even when
        ' no column is visible.
        Dim ctwd As Double = 0.5
        Dim VisCol As Integer = 0
        Dim HidCol As Integer = 0

        ' A grid with no columns has nothing to scale and no InternalColumns to read.
        If GridDataBoundGrid1.Model.ColCount = 0 Then Exit Sub

        ' Adds up the widths of visible columns 1 through ColCount-1. VisCol and HidCol only count
        ' visible and hidden columns; the scaling below does not use them.
        For c = 1 To GridDataBoundGrid1.Model.ColCount - 1

            If GridDataBoundGrid1.Binder.InternalColumns(c).Hidden = False Then

                ctwd = ctwd + GridDataBoundGrid1.Model.ColWidths(c)
                VisCol = VisCol + 1
            Else

                HidCol = HidCol + 1
            End If
        Next

        ' Each visible column from index 2 is multiplied by (client width - row header width) /
        ' total visible width. Example: a client width of 1000, a header of 40 and visible widths
        ' summing to 479.5 (480 with the 0.5 seed) give a factor of 2, so a column 60 wide becomes
        ' 120.
        For c = 2 To GridDataBoundGrid1.Model.ColCount - 1
            If Not GridDataBoundGrid1.Binder.InternalColumns(c).Hidden Then
                GridDataBoundGrid1.Model.ColWidths(c) = (GridDataBoundGrid1.Model.ColWidths(c)) * ((Me.ClientSize.Width - GridDataBoundGrid1.Model.ColWidths(0)) / ctwd)
            End If
        Next
        GridDataBoundGrid1.Width = (Me.Width - 2.5)

    End Sub
    ''' <summary>
    ''' Builds the shares view in five steps. It rebuilds the scratch table Brand_TAC, refreshes the
    ''' product 5 baseline in Brand, fills Brand_TAC for this tactic and the selected product, joins
    ''' the two tables into one row per brand with tactic-minus-base differences, and appends a
    ''' MARKET row. It then binds, styles and sizes the grid. The product filter always comes from
    ''' TS_CBO_PRODUCT's SelectedValue.
    ''' </summary>
    Private Sub Populate_Shares(ByVal mytacticid As Integer)

        ' Populate_Shares marks the report type as 2; no other code in this class reads T_Report.
        T_Report = 2
        Text = "Tactic Results: " & queryDataSet("Select TACTIC_DESC FROM TACTIC WHERE TACTIC_ID=" & loadTacticID & ";").Tables(0).Rows(0).Item(0)

        Dim mysql As String = ""
        Dim i As Integer = 0
        Dim tabla_TAC_BRAND As New DataTable

        ' Brand_TAC is a scratch table dropped and recreated on every call, so rows from an
        ' earlier tactic or product never reach this report. The DROP has to come first because
        ' the CREATE statement has no IF NOT EXISTS clause.
        QueryDelete("DROP TABLE IF EXISTS Brand_TAC")
        QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_general_ci', `TACTIC_ID` SMALLINT(10) NOT NULL DEFAULT '0', `Ref_Prod` INT(11) NOT NULL DEFAULT '0', `Total_Vol` DOUBLE NOT NULL DEFAULT '0', `Avg_Vol` DOUBLE NOT NULL DEFAULT '0', `N_Sites` INT(11) NOT NULL DEFAULT '0', `MS` DOUBLE NOT NULL DEFAULT '0', `OS` DOUBLE NOT NULL DEFAULT '0', `Mkt_Efft` DOUBLE NOT NULL DEFAULT '0', `BA_SCR` DOUBLE NOT NULL DEFAULT '0', `BC_SCR` DECIMAL(28,3) NOT NULL DEFAULT '0', `Mkt_Tot_Vol` INT(11) NOT NULL DEFAULT '0', `Mkt_N_Sites` INT(11) NOT NULL DEFAULT '0',  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_general_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")
        ' The product 5 rows of the base table Brand are deleted and then recomputed from VVSR_TAC
        ' for TACTIC_ID 0, so the comparison below always has a fresh GAS & DSL baseline.
        QueryDelete("Delete From Brand Where Ref_Prod=5;")

        ' The inner derived table GAS_DSL first sums positive CALC_AFT_CIERRE per outlet across
        ' products 1 and 2, so an outlet selling both products counts once. Grouping that table by
        ' brand then gives the average, the total and the outlet count. The market volume and the
        ' market outlet count come from scalar subqueries over the same filter.
        mysql = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"

        ' Example of the ratios: a brand with 2,000,000 of a 10,000,000 market volume has MS = 20.
        ' With 50 of the market's 200 outlets it has OS = 25. The last column, listed as Mkt_Efft,
        ' is (2,000,000/10,000,000) / (50/200) = 0.8.
        QueryInsert(mysql)


        ' Product 5 reuses the combined per-outlet query from the Brand refresh above, but for
        ' this tactic id. Any other product groups VVSR_TAC rows directly by brand and product, so
        ' each matching row adds one to N_Sites.
        If TS_CBO_PRODUCT.ComboBox.SelectedValue = 5 Then
            mysql = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & (mytacticid) & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"
        Else


            ' The INSERT column list and the SELECT list match by position. This query lists MS
            ' before OS, while the product 5 queries list OS first, so both lists must be changed
            ' together when editing.
            mysql = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`) " _
             & " SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " _
             & " Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " _
             & " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ") AND TACTIC_ID=" & (mytacticid) & ") AS Mkt_Tot_Vol," _
            & " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & ") AS Mkt_N_Sites, " _
            & " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & ")*100 AS MS, " _
            & " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & ")*100 AS OS, " _
            & " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & ")) AS ME  " _
            & " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & TS_CBO_PRODUCT.ComboBox.SelectedValue & ") AND TACTIC_ID=" & (mytacticid) & ") GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " _
            & " ORDER BY VVSR_TAC.Ref_Prod;"


        End If

        ' After this insert, Brand_TAC holds one row per brand that has positive CALC_AFT_CIERRE
        ' in this tactic for the chosen product.
        QueryInsert(mysql)


        ' The first half of the comparison lists every brand present in the tactic, left-joined to
        ' its base row in Brand on both name and product. A missing base value counts as 0 through
        ' if(isnull(...)), so a brand that is new in the tactic shows its whole tactic value as
        ' the difference.
        mysql = "SELECT '' as L, Brand_TAC.BR_Name as Brand, Brand_TAC.N_Sites AS `# OUTL`, " _
            & " `Brand_TAC`.`n_sites`- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `OUTL Diff`, " _
            & " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `# OUTL Base`, " _
            & " if(`Brand`.Total_Vol is null,0,`Brand`.Total_Vol) as `Base Total Vol`, " _
            & " round(Brand_TAC.OS,2) as `OS`,"

        ' Example: a brand with 52 outlets in the tactic and 50 in the base gets OUTL Diff = 2. An
        ' OS of 26.004 against a base of 25 becomes OS Diff = round(1.004, 2) = 1.00.
        mysql = mysql _
           & " round(`Brand_TAC`.`OS`-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," _
            & " `Brand_TAC`.Total_VOL as `Tot Vol`, " _
            & " `Brand_TAC`.Total_VOL - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`, " _
            & " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " _
           & " round(`Brand_TAC`.`Avg_Vol`-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " _
            & " round(Brand_TAC.MS,2) as `MS`," _
           & " round(`Brand_TAC`.`MS`-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`," _
            & " round(Brand_TAC.Mkt_Efft,2) as `ME`,"

        mysql = mysql _
           & " round((`Brand_TAC`.`Mkt_Efft`-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " _
           & " FROM Brand_TAC left JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" _
           & " WHERE (((Brand_TAC.Ref_Prod)=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " )) "

        ' The second half adds brands that exist only in the base. The right join keeps every
        ' Brand row, and the condition Brand_TAC.N_Sites is null keeps only those with no tactic
        ' match, so they appear with tactic values of 0 and negative differences. The UNION takes
        ' its column names from the first SELECT, so the aliases written here do not reach the
        ' DataTable.
        mysql = mysql & "UNION SELECT '' as L, Brand.BR_Name as Brand," _
            & "	if(isnull(Brand_TAC.N_Sites),0,Brand_TAC.N_Sites) AS `N EDS`,  " _
            & " if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " _
            & " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " _
            & " `Brand`.Total_Vol as `Base_Total_Vol`,  " _
            & " round( if(Brand_TAC.OS is null,0,Brand_TAC.OS ),2) as `OS`," _
            & " round(  if(isnull(Brand_TAC.OS),0,Brand_TAC.OS) -if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`, " _
            & " if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol)  as 'Tot Vol', if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol) - Brand.Total_Vol  as 'Tot Vol Diff', " _
            & " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol),0) AS `Avg Vol`," _
            & " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " _
            & " if(isnull(Brand_TAC.MS),0,Brand_TAC.MS) as `MS`," _
            & " round(if(isnull(Brand_TAC.MS),0,Brand_TAC.MS)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`, " _
            & " if(isnull(Brand_TAC.Mkt_Efft),0,Brand_TAC.MS)as `ME`," _
        & " round(if(isnull(Brand_TAC.mkt_efft),0,Brand_TAC.mkt_efft)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`),2) AS `ME Diff` " _
        & " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" _
        & " WHERE Brand.Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & "  and Brand_TAC.N_Sites is null   ;"


        ' The resulting DataTable has the columns L, Brand, # OUTL, OUTL Diff, # OUTL Base, Base
        ' Total Vol, OS, OS Diff, Tot Vol, Tot Vol Diff, Avg Vol, Vol Diff, MS, MS Diff, ME and ME
        ' Diff. The MARKET row below and the grid settings address them by these names.
        tabla_TAC_BRAND = querydatatable(mysql)

        ' The MARKET row totals the brands. Every Compute call runs before Rows.Add, so the row
        ' never counts itself.
        Dim workRow As DataRow = tabla_TAC_BRAND.NewRow
        workRow("Brand") = "MARKET"
        ' A backtick-quoted column name inside Compute lets names with spaces or # be used in the
        ' expression.
        workRow("# OUTL") = tabla_TAC_BRAND.Compute("Sum(`# OUTL`)", "")
        workRow("OUTL Diff") = tabla_TAC_BRAND.Compute("Sum(`OUTL Diff`)", String.Empty)
        workRow("# OUTL Base") = tabla_TAC_BRAND.Compute("Sum(`# OUTL Base`)", "")
        workRow("Base Total Vol") = tabla_TAC_BRAND.Compute("Sum(`Base Total Vol`)", String.Empty)
        ' Taken together, all brands are the whole market, so OS and MS are fixed at 100 and ME at
        ' 1, with differences of 0.
        workRow("OS") = 100
        workRow("OS Diff") = 0
        workRow("Tot Vol") = tabla_TAC_BRAND.Compute("Sum(`Tot Vol`)", "")
        workRow("Vol Diff") = 0
        ' Example: 8,000,000 over 200 outlets gives Avg Vol 40,000; with a base of 7,220,000 over
        ' 190 outlets (38,000) the next line sets Vol Diff to 2,000. On an empty table Compute
        ' returns DBNull, so Avg Vol stays blank and Vol Diff keeps 0.
        If tabla_TAC_BRAND.Rows.Count > 0 Then
            workRow("Avg Vol") = tabla_TAC_BRAND.Compute("Sum(`Tot Vol`)", "") / tabla_TAC_BRAND.Compute("Sum(`# OUTL`)", String.Empty)
            workRow("Vol Diff") = tabla_TAC_BRAND.Compute("Sum(`Tot Vol`)", "") / tabla_TAC_BRAND.Compute("Sum(`# OUTL`)", String.Empty) - tabla_TAC_BRAND.Compute("Sum(`Base Total Vol`)", "") / tabla_TAC_BRAND.Compute("Sum(`# OUTL Base`)", String.Empty)
        End If
        workRow("MS") = 100
        workRow("MS DIFF") = 0.0
        workRow("ME") = 1.0
        workRow("ME Diff") = 0.0
        tabla_TAC_BRAND.Rows.Add(workRow)

        ' Row headers use the Header cell type and show running row numbers, which the MARKET row
        ' also receives.
        GridDataBoundGrid1.Model.BaseStylesMap("Row Header").StyleInfo.CellType = "Header"
        GridDataBoundGrid1.Model.Options.NumberedRowHeaders = True

        Dim theHeight As Integer

        ' theHeight is worked out after this block, once the grid's RowCount reflects the bound
        ' table.
        With GridDataBoundGrid1
            ' The grid is detached from its old source and DisplayEmptyRows is switched off before
            ' the new table is attached.
            .DataSource = Nothing
            .Model.Options.DisplayEmptyRows = False
            .DataSource = tabla_TAC_BRAND
            ' The base outlet count and base volume stay in the bound table, since the MARKET
            ' row's Vol Diff was derived from them, but they are hidden in the grid.
            .Model.Cols.Hidden("Base Total Vol") = True
            .Model.Cols.Hidden("# OUTL Base") = True


            .BorderStyle = BorderStyle.Fixed3D
            .AllowProportionalColumnSizing = True

            .CellToolTip.Active = True

            ' Columns from index 2 and rows from index 2 are resized to fit their contents before
            ' the fixed widths and heights below are applied.
            .Model.ColWidths.ResizeToFit(GridRangeInfo.Col(2), CType(4, GridResizeToFitOptions))

            .Model.RowHeights.ResizeToFit(GridRangeInfo.Row(2), CType(4, GridResizeToFitOptions))

            ' Repeats what TS_CKBX_LOGO_CheckedChanged does, so that the checkbox state is applied
            ' on every rebuild and not only when the box is clicked. The logo column L and the
            ' Brand text column are shown one at a time.
            If TS_CKBX_LOGO.Checked = True Then
                GridDataBoundGrid1.Model.Cols.Hidden("L") = False
                GridDataBoundGrid1.Model.Cols.Hidden("Brand") = True
                GridDataBoundGrid1.Model.ColWidths("L") = 30
            ElseIf TS_CKBX_LOGO.Checked = False Then
                GridDataBoundGrid1.Model.Cols.Hidden("L") = True
                GridDataBoundGrid1.Model.Cols.Hidden("Brand") = False
                GridDataBoundGrid1.Model.ColWidths("Brand") = 80
            End If

            ' Later sizing depends on these values: theHeight below multiplies the row count by
            ' DefaultRowHeight.
            .DefaultRowHeight = 24
            .Model.RowHeights("L") = 40
            .Model.ColWidths("OUTL Diff") = 65

            .AllowResizeToFit = True
            .ThemesEnabled = True
            .GridVisualStyles = CType(0, Syncfusion.Windows.Forms.GridVisualStyles)
            .Model.Options.DefaultGridBorderStyle = CType(7, Syncfusion.Windows.Forms.Grid.GridBorderStyle)
            .Model.Options.NumberedRowHeaders = True
            .Model.Options.WrapCellBehavior = CType(1, GridWrapCellBehavior)

            Dim headerStyle As GridStyleInfo
            ' Changing the shared Header base style affects every header cell at once, column
            ' headers included.
            headerStyle = GridDataBoundGrid1.BaseStylesMap("Header").StyleInfo

            headerStyle.TextColor = Color.Black
            headerStyle.Font.Facename = "Arial"
            headerStyle.Font.Bold = True
            headerStyle.Font.Size = 12

            Me.StartPosition = FormStartPosition.CenterScreen

            ' Each column header is passed through Translated_Str. Every column gets centred
            ' size-10 text and thin black borders through its InternalColumns style.
            For COL = 0 To tabla_TAC_BRAND.Columns.Count - 1
                .Binder.InternalColumns(COL).HeaderText = Translated_Str(.Binder.InternalColumns(COL).HeaderText)
                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.Font.Size = 10
                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.HorizontalAlignment = GridHorizontalAlignment.Center
                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.VerticalAlignment = GridVerticalAlignment.Middle

                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.Borders.All = New GridBorder(CType(7, Syncfusion.Windows.Forms.Grid.GridBorderStyle), Color.Black, GridBorderWeight.Thin)
            Next


            .ResizeRowsBehavior = CType(1, GridResizeCellsBehavior)

            .Refresh()
        End With

        ' Above 35 rows the form height is capped at 35 rows and the grid scrolls. Example: with
        ' DefaultRowHeight 24 and two 22-pixel status strips, 50 rows give 15 + 840 + 44 = 899,
        ' while 10 rows give 240 + 44 + 76 = 360.
        If GridDataBoundGrid1.Model.RowCount > 35 Then
            theHeight = 15 + 35 * GridDataBoundGrid1.DefaultRowHeight + StatusStripEx1.Height + StatusStripEx2.Height
        Else
            theHeight = GridDataBoundGrid1.Model.RowCount * GridDataBoundGrid1.DefaultRowHeight + StatusStripEx1.Height + StatusStripEx2.Height + 76
        End If
        Me.Height = theHeight

        ' Dispose is called on the local table once it has been bound to the grid.
        tabla_TAC_BRAND.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the NEB view: one row per brand and type of operation, comparing the base scenario
    ''' (TACTIC_ID 0, CALC_VOL) with this tactic (CALC_AFT_CIERRE). It joins in the operation label
    ''' from LK in the column named by Language and appends a MARKET row. Any error is reported in a
    ''' message box and leaves the grid as it was after Create_REPORT cleared its DataSource.
    ''' </summary>
    Private Sub Populate_NEB(ByVal mytacticid As Integer)

        Try


            ' Precondition: the TACTIC row must exist. If it does not, Rows(0) throws and the
            ' Catch below shows the message.
            Text = "Tactic Results: " & queryDataSet("Select TACTIC_DESC FROM TACTIC WHERE TACTIC_ID=" & loadTacticID & ";").Tables(0).Rows(0).Item(0)

            Dim Mysql As String = ""
            Dim TYPE_OF_OPERATION_TXT As String = "TYPE_OF_OPERATION"

            ' MySQL has no FULL OUTER JOIN, so each query here combines a LEFT JOIN (base rows
            ' with their tactic match) with a RIGHT JOIN filtered on tab1.BR_Name is null
            ' (tactic-only rows) through UNION. Product 5 pools products 1 and 2, and its query
            ' has no ME columns.
            If TS_CBO_PRODUCT.ComboBox.SelectedValue = 5 Then
                mysql = "select  '' as L, Brand, LK." & Language & " as 'T Oper', " _
                 & " `EDS Bef`,  `EDS Aft`, `EDS Diff`," _
                 & " `Tot Vol Aft`,  `Tot Vol Bef`, `Tot Vol Diff`," _
                 & " `Avg Vol Aft`, `Avg Vol Bef`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`" _
                 & " from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 	" _
                 & "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 	" _
                 & "tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 	" _
                 & "tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 	" _
                 & "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 	" _
                 & "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 	" _
                 & "from	 	" _
                 & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 	" _
                 & "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 	" _
                 & "Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 	" _
                 & "From VVSR_TAC	 	" _
                 & "Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 	" _
                 & "Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 	" _
                 & "left join	 	" _
                 & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 	" _
                 & "Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & (mytacticid) & ")*100 AS MS,	 	" _
                 & "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & (mytacticid) & ")*100 AS OS	 	" _
                 & "From VVSR_TAC	 	" _
                 & "Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" & (mytacticid) & "  and CALC_AFT_CIERRE>0	" _
                 & "Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 	" _
                 & "Order By BR_Name, TYPE_OF_Operation	 	" _
                 & ")  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 	" _
                 & "UNION	 	" _
                 & "select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 	" _
                 & "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 	" _
                 & "tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 	" _
                 & "tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 	" _
                 & "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 	" _
                 & "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 	" _
                 & "from	 	" _
                 & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 	" _
                 & "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 	" _
                 & "Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 	" _
                 & "From VVSR_TAC	 	" _
                 & "Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 	" _
                 & "Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 	" _
                 & "right join	 	" _
                 & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 	" _
                 & "Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and  (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & (mytacticid) & ")*100 AS MS,	 	" _
                 & "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" & (mytacticid) & ")*100 AS OS	 	" _
                 & "From VVSR_TAC	 	" _
                 & "Where  (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" & (mytacticid) & "  and CALC_AFT_CIERRE>0	 	" _
                 & "Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 	" _
                 & "Order By BR_Name, TYPE_OF_Operation	 	" _
                 & ")  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " _
                 & "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION_TXT & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) "


            Else
                ' With the All box checked, the first query is unioned with a second pair of joins
                ' grouped by brand only. That second pair yields one row per brand whose T Oper is
                ' the literal 'All', and the whole result is sorted by Brand. This query has no L
                ' column, so Brand is column 0.
                If TS_CKBX_ALL_NEB.Checked = True Then
                    mysql = "select  * from ( select Brand, LK." & Language & " as 'T Oper', " _
                & " `EDS Bef`,  `EDS Aft`, `EDS Diff`," _
                & " `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`," _
                & " `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`," _
                & " round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff` " _
                & " from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 	" _
                & "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 	" _
                & "tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 	" _
                & "tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 	" _
                & "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 	" _
                & "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 	" _
                & "from	 	" _
                & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 	" _
                & "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0)*100 AS MS,	 " _
                & "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	)*100 AS OS	 " _
                & "	From VVSR_TAC	 " _
                & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0	" _
                & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " _
                & "	left join	 " _
                & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " _
                & "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ") AND TACTIC_ID=" & (mytacticid) & "	)*100 AS MS,	 " _
                & "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS OS	 " _
                & "	From VVSR_TAC	 " _
                & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & "  and CALC_AFT_CIERRE>0" _
                & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " _
                & "	Order By BR_Name, TYPE_OF_Operation	 " _
                & "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " _
                & "	UNION	 " _
                & "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " _
                & "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " _
                & "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " _
                & "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " _
                & "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " _
                & "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " _
                & "	from	 " _
                & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " _
                & "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	)*100 AS MS,	 " _
                & "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	 )*100 AS OS	 " _
                & "	From VVSR_TAC	 " _
                & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0	 " _
                & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " _
                & "	right join	 " _
                & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " _
                & "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS MS,	 " _
                & "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS OS	 " _
                & "	From VVSR_TAC	 " _
                & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & " and CALC_AFT_CIERRE>0" _
                & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " _
                & "	Order By BR_Name, TYPE_OF_Operation	 " _
                & "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " _
                & "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION_TXT & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " _
                & " UNION " _
                & "select Brand,  'All',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " _
                & "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff` " _
                & "from (select tab1.BR_Name as Brand, 'tipo oper', tab1.Ref_Prod, tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', " _
                & "if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',  tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', " _
                & "if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',   tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', " _
                & "if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,    tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', " _
                & "if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,  tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', " _
                & "if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff' " _
                & "from " _
                & "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' , " _
                & "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0)*100 AS MS, " _
                & "Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0  )*100 AS OS " _
                & "From VVSR_TAC   Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0 " _
                & "Group By Ref_Prod,BR_Name) as tab1 " _
                & "left join " _
                & "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " _
                & "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,    Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) " _
                & "from VVSR_TAC " _
                & "where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ") AND TACTIC_ID=" & (mytacticid) & ")*100 AS MS, " _
                & "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "   )*100 AS OS " _
                & "From VVSR_TAC " _
                & "Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & "  and CALC_AFT_CIERRE>0 " _
                & "Group By Ref_Prod,BR_Name " _
                & "Order By BR_Name   )  as tab2 on tab1.br_name=tab2.br_name " _
                & "UNION " _
                & "select tab2.BR_Name as Brand, '', tab2.Ref_Prod, " _
                & "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff', " _
                & "tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff', " _
                & "tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' , " _
                & "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  , " _
                & "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff' " _
                & "from " _
                & "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', " _
                & "avg(CALC_VOL) as 'Avg_Vol' ,    Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND " _
                & "TACTIC_ID=0     )*100 AS MS,    Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND " _
                & "TACTIC_ID=0 )*100 AS OS " _
                & "From VVSR_TAC " _
                & "Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0 " _
                & "Group By Ref_Prod,BR_Name) as tab1 " _
                & "right join " _
                & "(Select tactic_ID,BR_Name, '',Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " _
                & "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  , " _
                & "Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE)  from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & " )*100 AS MS, " _
                & "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE)  from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "  )*100 AS OS " _
                & "From VVSR_TAC " _
                & "Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & " and CALC_AFT_CIERRE>0 " _
                & "Group By Ref_Prod,BR_Name " _
                & "Order By BR_Name) " _
                & "as tab2 on tab1.br_name=tab2.br_name " _
                & "where tab1.BR_Name is null " _
                & "   ) as tab3   " _
                & " ) as tab4 order by Brand  "

                Else

                    ' Without the All box, only the per-operation rows are returned, wrapped in an
                    ' outer select ordered by Brand, with an empty L column first for logos. Its
                    ' ME columns are MS divided by OS for before, after and difference, rounded to
                    ' 2 places.
                    mysql = "select * from ( select  '' as L, Brand, LK." & Language & " as 'T Oper', " _
                  & " `EDS Bef`,  `EDS Aft`, `EDS Diff`," _
                  & " `Tot Vol Bef`,  `Tot Vol Aft`, `Tot Vol Diff`," _
                  & " `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`," _
                  & " round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff` " _
                  & " from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 	" _
                  & "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 	" _
                  & "tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 	" _
                  & "tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 	" _
                  & "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 	" _
                  & "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 	" _
                  & "from	 	" _
                  & "(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 	" _
                  & "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0)*100 AS MS,	 " _
                  & "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	)*100 AS OS	 " _
                  & "	From VVSR_TAC	 " _
                  & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0	" _
                  & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " _
                  & "	left join	 " _
                  & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " _
                  & "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ") AND TACTIC_ID=" & (mytacticid) & "	)*100 AS MS,	 " _
                  & "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS OS	 " _
                  & "	From VVSR_TAC	 " _
                  & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & "  and CALC_AFT_CIERRE>0" _
                  & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " _
                  & "	Order By BR_Name, TYPE_OF_Operation	 " _
                  & "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " _
                  & "	UNION	 " _
                  & "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " _
                  & "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " _
                  & "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " _
                  & "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " _
                  & "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " _
                  & "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " _
                  & "	from	 " _
                  & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " _
                  & "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	)*100 AS MS,	 " _
                  & "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=0	 )*100 AS OS	 " _
                  & "	From VVSR_TAC	 " _
                  & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=0 and CALC_VOL>0	 " _
                  & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " _
                  & "	right join	 " _
                  & "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " _
                  & "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS MS,	 " _
                  & "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & ")AND TACTIC_ID=" & (mytacticid) & "	)*100 AS OS	 " _
                  & "	From VVSR_TAC	 " _
                  & "	Where Ref_Prod=" & TS_CBO_PRODUCT.ComboBox.SelectedValue & " and Tactic_ID=" & (mytacticid) & " and CALC_AFT_CIERRE>0" _
                  & "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " _
                  & "	Order By BR_Name, TYPE_OF_Operation	 " _
                  & "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " _
                  & "	where tab1.BR_Name is null	) as tab3 left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION_TXT & "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " _
                  & " ) as tab4 order by Brand  "


                End If
            End If

            ' The column set of dt depends on which of the three queries ran, which is why the ME
            ' columns are checked below before being written.
            dt = querydatatable(mysql)

            Dim workRow As DataRow = dt.NewRow
            ' Column 0 is L in the product 5 and per-operation queries and Brand in the All query,
            ' so MARKET lands in whichever of the two comes first.
            workRow(0) = "MARKET"
            workRow("T Oper") = "ALL"
            ' Rows whose T Oper is 'All' are excluded so that per-brand totals are not counted
            ' twice. Example: a brand with 30 and 20 outlets in two operation types plus an All
            ' row of 50 adds 50 to the market, not 100. ISNULL maps a missing label to '' so those
            ' rows are still counted.
            workRow("EDS Bef") = dt.Compute("Sum(`EDS Bef`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("EDS Aft") = dt.Compute("Sum(`EDS Aft`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("EDS Diff") = dt.Compute("Sum(`EDS Diff`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("Tot Vol Bef") = dt.Compute("Sum(`Tot Vol Bef`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("Tot Vol Aft") = dt.Compute("Sum(`Tot Vol Aft`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("Tot Vol Diff") = dt.Compute("Sum(`Tot Vol Diff`)", "ISNULL([T Oper], '') <> 'All'")
            ' The averages are plain means of the per-row averages and are not weighted by outlet
            ' counts.
            workRow("AVG Vol Bef") = dt.Compute("AVG(`AVG Vol Bef`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("AVG Vol Aft") = dt.Compute("AVG(`AVG Vol Aft`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("AVG Vol Diff") = dt.Compute("AVG(`AVG Vol Diff`)", "ISNULL([T Oper], '') <> 'All'")
            workRow("MS Bef") = 100
            workRow("MS Aft") = 100
            workRow("MS Diff") = 0.0
            workRow("OS Bef") = 100
            workRow("OS Aft") = 100
            workRow("OS Diff") = 0.0
            ' Only the non-product-5 queries produce ME Bef, ME Aft and ME Diff, so writing them
            ' without this check would throw on the product 5 table.
            If dt.Columns.Contains("ME Bef") Then
                workRow("ME Bef") = 1.0
                workRow("ME Aft") = 1.0
                workRow("ME Diff") = 0
            End If
            dt.Rows.Add(workRow)

            With GridDataBoundGrid1
                ' Rebinding from Nothing attaches the new table. Column styles set earlier by
                ' Populate_Shares are not reapplied here.
                .DataSource = Nothing
                .DataSource = dt
            End With

            dt.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Builds a summary row for the grid. Columns from index 7 up to ColCount-1 get a Sum summary,
    ''' every column gets a bold copy of its own style, and column 2 carries the caption Total.
    ''' </summary>
    Private Sub Summary_Row()

        'Create SummaryRow
        Me.sumRow = New SummaryRowSample.GridSummaryRow()
        'Create Summary data
        Dim values(Me.GridDataBoundGrid1.Model.ColCount - 1) As Object
        ' Example: with ColCount 12, values(7) through values(11) are set to Sum, and entries 0 to
        ' 6 stay Nothing, meaning no summary for those columns.
        Const timesSold As Integer = 7
        Dim k As Integer
        For k = timesSold To Me.GridDataBoundGrid1.Model.ColCount - 1
            values(k) = SummaryRowSample.GridSummaryRow.SummaryType.Sum
        Next k
        'Assign Summary data
        Dim summary() As GridStyleInfo
        ' Columns 0, 2 and 5 get the system control colour, which also marks them in the summary
        ' row since the summary styles are cloned from these column styles.
        Me.GridDataBoundGrid1.Binder.InternalColumns(0).StyleInfo.BackColor = SystemColors.Control
        Me.GridDataBoundGrid1.Binder.InternalColumns(2).StyleInfo.BackColor = SystemColors.Control
        Me.GridDataBoundGrid1.Binder.InternalColumns(5).StyleInfo.BackColor = SystemColors.Control
        ReDim summary(Me.GridDataBoundGrid1.Model.ColCount - 1)
        For c As Integer = 0 To Me.GridDataBoundGrid1.Model.ColCount - 1
            ' Each style is cloned from the column's store, so making the summary text bold does
            ' not make the data cells bold.
            summary(c) = New GridStyleInfo(Me.GridDataBoundGrid1.Binder.InternalColumns(c).StyleInfo.Store.Clone())
            summary(c).Font.Bold = True
        Next c
        'Caption of the summary row
        summary(2).Text = "Total"
        'Wire the SummaryRow
        Me.sumRow.WireSummaryRow(Me.GridDataBoundGrid1, values, summary)
    End Sub

    ''' <summary>
    ''' Alternates between LightBlue and WhiteSmoke on each call and returns the colour just
    ''' switched to. If default_color holds any other colour, neither branch runs and Color.Empty is
    ''' returned.
    ''' </summary>
    Public Function Change_Color() As Color
        Dim cell_color As Color


        If default_color = Color.WhiteSmoke Then
            default_color = Color.LightBlue
            cell_color = Color.LightBlue
        ElseIf default_color = Color.LightBlue Then
            default_color = Color.WhiteSmoke
            cell_color = Color.WhiteSmoke
        End If
        Return cell_color
    End Function

    Private Sub CopyPasteButtom_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Rebuilds whichever report the radio buttons select.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Create_REPORT()
    End Sub
    ''' <summary>
    ''' Shows a wait cursor and clears the grid's source before rebuilding. Whichever of
    ''' TS_RADIO_SHARES or TS_RADIO_NEB is checked picks the builder; if neither is checked, the
    ''' grid is left empty.
    ''' </summary>
    Private Sub Create_REPORT()
        Cursor = Cursors.WaitCursor
        GridDataBoundGrid1.DataSource = Nothing
        If TS_RADIO_SHARES.Checked = True Then
            Populate_Shares(loadTacticID)
        ElseIf TS_RADIO_NEB.Checked = True Then
            Populate_NEB(loadTacticID)
        End If

        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Bound to the NEB radio button's CheckedChanged, which fires when NEB becomes checked or
    ''' unchecked. The All checkbox is visible only in the NEB view.
    ''' </summary>
    Private Sub TS_CKBX_ALL_NEB_CheckedChanged(sender As Object, e As EventArgs) Handles TS_RADIO_NEB.CheckedChanged
        If TS_RADIO_SHARES.Checked = True Then
            TS_CKBX_ALL_NEB.Visible = False
        End If
        If TS_RADIO_NEB.Checked = True Then
            TS_CKBX_ALL_NEB.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Copies the form's on-screen pixels into formImage. The bitmap is 53 pixels narrower and 95
    ''' shorter than the form, and the copy starts 50 pixels down the form's surface and is drawn 5
    ''' pixels to the left. Pixels outside the bitmap are clipped.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim g As Graphics
        g = Me.CreateGraphics()
        Dim formSize As Size
        formSize = Me.Size
        formImage = New Bitmap(formSize.Width - 53, formSize.Height - 95, g)
        Dim memg As Graphics
        memg = Graphics.FromImage(formImage)
        Dim dc1 As IntPtr
        dc1 = g.GetHdc
        Dim dc2 As IntPtr
        dc2 = memg.GetHdc
        Dim borderWidth As Integer
        Dim titleBarHeight As Integer
        borderWidth = (Me.Width - Me.ClientRectangle.Width)
        titleBarHeight = Me.Height - Me.ClientRectangle.Height
        Dim border As Integer
        border = borderWidth \ 2
        Dim titlebar As Integer
        titlebar = titleBarHeight - border
        ' BitBlt copies from the screen device context, so whatever is on screen at that spot at
        ' that moment is captured.
        BitBlt(dc2, -5, 0, (Me.ClientRectangle.Width), (Me.ClientRectangle.Height), dc1, 0, 50, SRCCOPY)
        g.ReleaseHdc(dc1)
        memg.ReleaseHdc(dc2)
    End Sub
    ''' <summary>
    ''' Uses late-bound Excel automation through CreateObject, so Excel must be installed. It adds a
    ''' workbook, saves its first sheet to a fixed path, closes and quits, then releases each COM
    ''' object.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)


        Dim xlApp, xlB, xlS

        Dim missingValue = Missing.Value
        xlApp = CreateObject("Excel.Application")
        xlB = xlApp.Workbooks.Add(missingValue)
        xlS = xlB.Sheets("sheet1")


        xlS.SaveAs("C:\DORVANEX\DORVANEX.xlsx")
        xlB.Close()
        xlApp.Quit()

        ReleaseObject(xlApp)
        ReleaseObject(xlB)
        ReleaseObject(xlS)


        MsgBox("You can find the file in the following duirectory C:\DORVANEX\DORVANEX.xlsx")

    End Sub
    ''' <summary>
    ''' Releases a COM reference with Marshal.ReleaseComObject. The Finally block forces a garbage
    ''' collection whether or not the release succeeded.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try

            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Win32 BitBlt from gdi32, used by CaptureControl and GetFormImageNoTitle to copy pixels from
    ''' one device context to another with the SRCCOPY raster operation defined below.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" Alias _
    "BitBlt" (ByVal hdcDest As IntPtr, ByVal nXDest As Int32, ByVal nYDest As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, ByVal nXSrc As Int32, _
     ByVal nYSrc As Int32, ByVal dwRop As Int32) As Long
    Private Const SRCCOPY = 13369376

    ''' <summary>
    ''' TS_BTN_COPY.Click is also handled by TS_BTN_COPY_Click_1, so one click runs both this
    ''' screenshot copy and the text copy of the selected cells.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles TS_BTN_COPY.Click

        ' Growing the form by one pixel and refreshing forces a repaint, so the grid's pixels are
        ' current on screen before CaptureControl reads them. The height is restored afterwards.
        Me.Height += 1
        Me.Refresh()
        Me.Activate()
        ' Get bitmap of the control

        Dim img As Bitmap = CaptureControl(GridDataBoundGrid1)

        ' Put the screenshot on the clipboard
        Clipboard.Clear()
        ' The clipboard is cleared first so that only the bitmap is offered.
        Clipboard.SetImage(img)
        ' Screenshot is ready to be pasted using Ctrl+V in the Application window
        Me.Height -= 1
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Returns a bitmap of the control as it appears on screen, copied with BitBlt from the
    ''' control's device context. Since the copy comes from the screen, any window overlapping the
    ''' control at that moment appears in the image.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap

        ' niu is 0, so the bitmap takes the control's full width.
        Const niu As Integer = 0
        Dim img As Bitmap = New Bitmap(c.Width - niu, c.Height)
        Dim memg As Graphics
        Dim g As Graphics = c.CreateGraphics
        Try
            ' Each acquired resource has its own Try/Finally, so both HDCs are released and both
            ' Graphics objects disposed even if BitBlt or GetHdc throws. The releases happen in
            ' reverse order of acquisition.
            memg = Graphics.FromImage(img)
            Try
                ' store dc for both control & bitmap graphics
                Dim dc1 As IntPtr = g.GetHdc
                Try
                    Dim dc2 As IntPtr = memg.GetHdc
                    Try
                        ' Bitblt does a copy between the two dc's
                        BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, SRCCOPY)
                    Finally
                        ' release both dc's
                        memg.ReleaseHdc(dc2)
                    End Try
                Finally
                    g.ReleaseHdc(dc1)
                End Try
            Finally
                memg.Dispose()
            End Try
        Finally
            g.Dispose()
        End Try
        Return img

    End Function
    Private Sub TS_BTN_PRINT_Click_1(sender As Object, e As EventArgs) Handles TS_BTN_PRINT.Click

        Cursor = Cursors.WaitCursor

        ' Builds a GridPrintToFit document from the grid, using the form title as the heading
        ' text. The wait cursor covers its construction.
        Dim doc As GridPrintToFit.GridPrintToFitDocument = New GridPrintToFit.GridPrintToFitDocument(Me.GridDataBoundGrid1, True, 37, Me.Text)

        Cursor = Cursors.Default
    End Sub

    Public Sub GridDataBoundGrid1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Swaps between the logo column L, 30 wide, and the Brand text column, 80 wide, so only one of
    ''' them is visible at a time.
    ''' </summary>
    Private Sub TS_CKBX_LOGO_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_LOGO.CheckedChanged

        If TS_CKBX_LOGO.Checked = True Then
            GridDataBoundGrid1.Model.Cols.Hidden("L") = False
            GridDataBoundGrid1.Model.Cols.Hidden("Brand") = True
            GridDataBoundGrid1.Model.ColWidths("L") = 30
        ElseIf TS_CKBX_LOGO.Checked = False Then
            GridDataBoundGrid1.Model.Cols.Hidden("L") = True
            GridDataBoundGrid1.Model.Cols.Hidden("Brand") = False
            GridDataBoundGrid1.Model.ColWidths("Brand") = 80
        End If

    End Sub


    ''' <summary>
    ''' Applies the chosen font to the grid and its size to every column style, keeping the text
    ''' centred. Cancelling the dialog changes nothing but still refreshes the grid.
    ''' </summary>
    Private Sub TS_BTN_FONT_Click(sender As Object, e As EventArgs) Handles TS_BTN_FONT.Click

        FontDialog1.Font = GridDataBoundGrid1.Font

        If (FontDialog1.ShowDialog() = DialogResult.OK) Then

            GridDataBoundGrid1.Font = FontDialog1.Font
            For COL = 0 To GridDataBoundGrid1.Model.ColCount - 1
                GridDataBoundGrid1.Binder.InternalColumns(COL).HeaderText = Translated_Str(GridDataBoundGrid1.Binder.InternalColumns(COL).HeaderText)

                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.Font.Size = FontDialog1.Font.Size
                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.HorizontalAlignment = GridHorizontalAlignment.Center
                GridDataBoundGrid1.Binder.InternalColumns(COL).StyleInfo.VerticalAlignment = GridVerticalAlignment.Middle
            Next

        End If

        GridDataBoundGrid1.Refresh()

    End Sub

    Private Sub DgvGrid_CellClick(sender As Object, e As DataGridViewCellMouseEventArgs)

        If e.Button = MouseButtons.Right AndAlso e.RowIndex > 0 Then

        End If
    End Sub

    ''' <summary>
    ''' With proportional sizing on, every data column gets (client width - row header width) /
    ''' ColCount. Example: 1000 - 40 = 960 over 12 columns gives 80 each. Index 0, the row header,
    ''' keeps its own width.
    ''' </summary>
    Private Sub GetColWidth(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridRowColSizeEventArgs)
        If proportionalCellSizing AndAlso e.Index > 0 Then
            'subtract width of RowHeader 
            e.Size = CInt(CSng(GridDataBoundGrid1.ClientRectangle.Width - GridDataBoundGrid1.Model.ColWidths(0)) / GridDataBoundGrid1.Model.ColCount)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for rows: (client height - column header height) / RowCount. Example: 600 - 24 =
    ''' 576 over 24 rows gives 24 each.
    ''' </summary>
    Private Sub GetRowHeight(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridRowColSizeEventArgs)
        If proportionalCellSizing AndAlso e.Index > 0 Then
            'subtract height of ColumnHeader
            e.Size = CInt(CSng(GridDataBoundGrid1.ClientRectangle.Height - GridDataBoundGrid1.Model.RowHeights(0)) / GridDataBoundGrid1.Model.RowCount)
            e.Handled = True
        End If
    End Sub

    Private Sub GridDataBoundGrid1_CurrentCellChanged(sender As Object, e As EventArgs)
        Try
        Catch
        End Try
    End Sub

    Private Sub Form1_Layout(sender As Object, e As LayoutEventArgs) Handles MyBase.Layout
        GridDataBoundGrid1.Refresh()
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        GridDataBoundGrid1.Refresh()
    End Sub


    ''' <summary>
    ''' Runs for every cell as it is drawn, so formats and colours follow the current values without
    ''' being stored in the table. Later branches override earlier settings for the same cell.
    ''' </summary>
    Private Sub GridDataBoundGrid1_PrepareViewStyleInfo(sender As Object, e As GridPrepareViewStyleInfoEventArgs) Handles GridDataBoundGrid1.PrepareViewStyleInfo

        GridDataBoundGrid1.Properties.DisplayHorzLines = True
        GridDataBoundGrid1.Properties.DisplayVertLines = True
        GridDataBoundGrid1.Properties.FixedLinesColor = Color.Black


        ' Odd data rows (1, 3, 5...) get a light blue band. The format #,### shows 0 as an empty
        ' cell, and the column rules below replace it for known columns.
        If e.RowIndex > 0 AndAlso e.ColIndex > 0 AndAlso e.RowIndex Mod 2 = 1 Then

            If e.RowIndex Mod 2 = 1 Then e.Style.BackColor = Color.LightBlue

            e.Style.VerticalAlignment = GridVerticalAlignment.Middle
            e.Style.Format = "#,###"
        End If
        If e.RowIndex > 0 Then
            ' Volumes use #,###,##0, so 0 shows as 0 and 1234567 as 1,234,567.
            If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Tot Vol") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Avg Vol") Then
                e.Style.Format = "#,###,##0"

            ElseIf e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Tot Vol Diff") _
             Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Vol Diff") _
            Or (e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OUTL Diff") _
            AndAlso IsNumeric(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex).CellValue)) Then
                ' Volume differences, and OUTL Diff cells holding a number, show negatives in red
                ' and anything else in blue. NZ turns a null cell into 0, which shows as blue.
                e.Style.Format = "#,###,##0"
                Try

                    If Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex).CellValue, 0) < 0 And Not e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("Tot Vol") Then
                        e.Style.TextColor = Color.Red
                    Else : e.Style.TextColor = Color.Blue
                    End If
                Catch x As Exception

                End Try

            ElseIf e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("MS") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OS") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("ME") Then
                ' Shares and efficiency show two decimals, so 20 shows as 20.00 and 0.8 as 0.80.
                Try
                    e.Style.Format = "0.00"
                Catch ex As Exception

                End Try
            ElseIf e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("ME Diff") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("OS Diff") Or e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("MS Diff") Then
                Try
                    e.Style.Format = "0.00"

                    ' Two-decimal differences use the same colouring: red for negative, blue for
                    ' zero or positive.
                    If Class1.NZ(GridDataBoundGrid1.Item(e.RowIndex, e.ColIndex).CellValue, 0) < 0 Then
                        e.Style.TextColor = Color.Red
                    Else : e.Style.TextColor = Color.Blue
                    End If
                Catch ex As Exception

                End Try
            End If

        End If

        ' The logo column sizes itself to its image.
        If e.ColIndex = GridDataBoundGrid1.Binder.NameToColIndex("L") Then

            e.Style.AutoSize = True
            e.Style.ImageSizeMode = CType(1, GridImageSizeMode)
        End If

        ' Every cell ends with a thin dark grey border, replacing any border set earlier in this
        ' handler.
        e.Style.Borders.All = New GridBorder(CType(6, Syncfusion.Windows.Forms.Grid.GridBorderStyle), Color.DarkGray, GridBorderWeight.Thin)


    End Sub
    ''' <summary>
    ''' Each column after the row header is typed as Double, so numeric formats apply to the cell
    ''' values. Errors are swallowed so that a failing cell does not interrupt grid painting.
    ''' </summary>
    Private Sub Model_QueryCellInfo(ByVal sender As Object, ByVal e As GridQueryCellInfoEventArgs)
        Try
            If e.ColIndex > 0 Then
                e.Style.CellValueType = GetType(Double)
            End If

            If e.ColIndex > 0 AndAlso e.RowIndex > 0 Then
                Dim c As Integer

                c = GridDataBoundGrid1.Binder.NameToColIndex("L")

                If e.ColIndex = c Then
                    e.Style.ImageList = _BCGIMAGELIST
                    ' The logo index comes from Key_Num, given column 2's value (NZ to 0 when
                    ' empty) and the selected product. The images come from the list handed over
                    ' by INI.
                    e.Style.ImageIndex = Key_Num(Class1.NZ(GridDataBoundGrid1(e.RowIndex, 2).CellValue, 0), TS_CBO_PRODUCT.ComboBox.SelectedValue)
                End If

                e.Style.Borders.All = New GridBorder(CType(6, Syncfusion.Windows.Forms.Grid.GridBorderStyle), Color.Black, GridBorderWeight.Thin)


            End If
        Catch x As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Exports any bound grid to an .xls file that the user picks, and returns the path. It returns
    ''' an empty string if the dialog is cancelled or saving fails, and shows a message box when the
    ''' file is locked by another program. The Finally block always closes the workbook and disposes
    ''' the ExcelEngine once the dialog was accepted.
    ''' </summary>
    Public Shared Function SaveAsXls(wlstpGrid As GridDataBoundGrid) As String
        Dim wlstpModel As GridModel = wlstpGrid.Model

        Dim Sv As SaveFileDialog = New SaveFileDialog()
        ' Initialize the SaveFileDialog to specify the XLS file type. 
        Sv.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        Sv.FilterIndex = 1
        Sv.RestoreDirectory = True

        ' Determine whether the user selected a file. 
        If Sv.ShowDialog() = DialogResult.OK Then

            ' Prepare date columns for XlsIO 
            PrepareForSave(wlstpGrid)

            ' The workbook is created with a single sheet, which GridToExcel fills below.
            Dim sheetCount As Integer = 1

            ' Creates the instance of ExcelEngine
            Dim engine As ExcelEngine = New ExcelEngine()

            'Excel Application  
            Dim excelApplication As IApplication = engine.Excel

            ' Create new workbook with specified sheet count
            Dim workBook As IWorkbook = excelApplication.Workbooks.Create(sheetCount)

            Try
                Dim excelConverter As New Syncfusion.GridExcelConverter.GridExcelConverterControl

                ' Get the first worksheet 
                Dim workSheet As WorksheetView = workBook.Worksheets(0)

                ' Rename the excel sheet 
                workSheet.Name = "Sheet 1"

                Dim converterControl As New Syncfusion.GridExcelConverter.GridExcelConverterControl()

                ' Convert the grid to Excel 
                converterControl.GridToExcel(wlstpModel, workBook.Worksheets(0))

                ' Save the workbook in the given path 
                workBook.SaveAs(Sv.FileName, Syncfusion.XlsIO.ExcelSaveType.SaveAsXLS)
                ' The path is returned only after SaveAs succeeds, and the Finally block still
                ' runs after this Return.
                Return Sv.FileName
            Catch lze As LockShareViolationException
                MessageBox.Show("Some other application is using this file." & vbCrLf & "Please save to a different file.", "File is being locked", MessageBoxButtons.OK, MessageBoxIcon.[Error])
                Return ""
            Catch

                ' Any other failure returns an empty string without a message, so callers must
                ' check for it.
                Return ""
            Finally
                workBook.Close()
                engine.Dispose()
            End Try

        End If

        Return ""
    End Function

    ''' <summary>
    ''' Gives DateTime columns a fixed month/day/year format before export. A Nothing grid is
    ''' ignored.
    ''' </summary>
    Private Shared Sub PrepareForSave(grid As GridDataBoundGrid)
        If grid Is Nothing Then
            Return
        End If

        For Each col As GridBoundColumn In grid.GridBoundColumns
            If col.StyleInfo.CellValueType Is GetType(DateTime) Then
                col.StyleInfo.Format = "MM/dd/yyyy"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the selected ranges as text to the clipboard and logs the returned flag to the
    ''' console. This handler shares TS_BTN_COPY.Click with Button2_Click_1.
    ''' </summary>
    Private Sub TS_BTN_COPY_Click_1(sender As Object, e As EventArgs) Handles TS_BTN_COPY.Click

        Dim CaretString As Boolean = GridDataBoundGrid1.Model.CutPaste.CopyTextToClipboard(GridDataBoundGrid1.Selections.Ranges)
        Console.WriteLine(" Selected Range of cells(GridDataBoundGrid)are in Clipboard. This is" & CStr(CaretString))

        MessageBox.Show("Data copied")

    End Sub

    Private Sub Frm_TACTIC_SYNFUSION_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub

    ''' <summary>
    ''' Each trackbar change hands the grid to a new ZoomGrid instance.
    ''' </summary>
    Private Sub TrackBarItem1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarItem1.ValueChanged
        Dim zoom As ZoomGrid = New ZoomGrid(GridDataBoundGrid1)
    End Sub

    ''' <summary>
    ''' Rebuilds the report from the current product, radio and checkbox choices.
    ''' </summary>
    Private Sub ToolStripPanelItem1_Click(sender As Object, e As EventArgs) Handles ToolStripPanelItem1.Click
        Create_REPORT()
    End Sub
End Class
