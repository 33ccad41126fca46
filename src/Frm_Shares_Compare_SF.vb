' Compares two tactics for one product in a Syncfusion grouping grid. Load themes the form, fills
' the product, folder and tactic combos, and attaches the grid's style and cursor handlers.
' Picking a folder and then a subfolder narrows each tactic combo through a chain of
' SelectedIndexChanged handlers. The run button clears the grid and, depending on the check box,
' binds either a per-brand table of volumes and shares or a per-outlet table of tactic differences
' with Excel-style filtering. The cell-style handler formats whatever is bound, and the Excel
' button exports the current grid view to a workbook and opens it.
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms
Imports GMap.NET.WindowsForms.ToolTips
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.XlsIO
Imports Syncfusion.GroupingGridExcelConverter
Imports Syncfusion.GridExcelConverter

Public Class Frm_Shares_Compare_SF
    Inherits MetroForm
    ''' <summary>
    ''' Built once in Load over the grid.
    ''' </summary>
    Dim myfieldChooser As FieldChooser
    ''' <summary>
    ''' Image source for brand logo cells in the cell-style handler; it is public and is not filled
    ''' anywhere in this class.
    ''' </summary>
    Public _ImageList As ImageList
    ''' <summary>
    ''' Holds the table most recently bound by Populate_Shares or Populate_Outlets_New.
    ''' </summary>
    Dim Grid_dt As DataTable
    Dim excelConverter As GridGroupingExcelConverterControl
    ''' <summary>
    ''' Full tactic list loaded at startup; both tactic combos are first bound to this same table.
    ''' </summary>
    Dim my_dt As DataTable
    ''' <summary>
    ''' One filter instance for the form: the outlet view wires it and the brand view unwires it, so
    ''' switching views switches filtering on and off.
    ''' </summary>
    Dim GridExcelFilter As New Syncfusion.GridHelperClasses.GridExcelFilter

    Private Sub Frm_Shares_Compare_SF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DORVANEX_background(Me, "")

            ' Themes are chosen by exact RGB match against three known app colours; any other
            ' colour leaves the designer's grid and toolstrip styles unchanged.
            If DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then
                GridGroupingControl1.GridVisualStyles = GridVisualStyles.Office2016Colorful
                ToolStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Managed
                ToolStripEx2.OfficeColorScheme = ToolStripEx.ColorScheme.Managed
            ElseIf DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
                GridGroupingControl1.GridVisualStyles = GridVisualStyles.Office2016DarkGray
                ToolStripEx1.OfficeColorScheme = ToolStripEx.ColorScheme.Black
                ToolStripEx2.OfficeColorScheme = ToolStripEx.ColorScheme.Black

            ElseIf DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then
                GridGroupingControl1.GridVisualStyles = GridVisualStyles.Office2016Black
                ToolStripEx1.OfficeColorScheme = CType(4, ToolStripEx.ColorScheme)
                ToolStripEx2.OfficeColorScheme = CType(4, ToolStripEx.ColorScheme)

            End If

            ' Only modeled products are listed. The brand view turns the selected position into
            ' the product number, so the order of these rows matters.
            FillStripComboBox(TS_cbo_PROD, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where Modeled=1"), False, "")
            ' With index 0 selected, Populate_Shares sends @PROD=1, because it adds one to
            ' SelectedIndex instead of reading the selected value.
            TS_cbo_PROD.SelectedIndex = 0

            ' The DORVANEX_PROD folder is listed only when ApplicationEmpresaUser is "DORVANEX".
            If ApplicationEmpresaUser = "DORVANEX" Then
                FillComboBoxAdv(cbo_Folder1, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> ''  order by Level1"), True, "")
                FillComboBoxAdv(cbo_folder2, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> ''  order by Level1"), True, "")

            Else
                FillComboBoxAdv(cbo_Folder1, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX_PROD' order by Level1"), True, "")
                FillComboBoxAdv(cbo_folder2, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX_PROD' order by Level1"), True, "")
            End If

            ' Selecting the first folder raises SelectedIndexChanged, which fills the subfolder
            ' combo; that in turn refills the tactic combo, so the whole chain runs at load.
            cbo_Folder1.SelectedIndex = 0
            cbo_folder2.SelectedIndex = 0

            Me.Text = "Choose respective folders and sub folders on the bottom of the form, and then the desired tactics on top"
            ' Tactics that have a Level1 folder get labels of the form "id | description"; tactics
            ' without one show only the description. Rows are sorted by folder, then subfolder,
            ' then description.
            my_dt = BD.queryDataTable("Select TACTIC_ID, if(Level1 <> '', cast(concat(Tactic_ID, ' | ',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC FROM TACTIC WHERE TACTIC_ID>0 order by Level1, Level2, TACTIC_DESC")
            FillComboBoxAdv(TS_CBO_TAC1, my_dt, True, "")
            FillComboBoxAdv(TS_CBO_TAC2, my_dt, True, "")


            ' Sets fixed header and row heights, alternate-row colouring, no navigation bar and no
            ' add-new rows, so the grid stays a read-only comparison view.
            With GridGroupingControl1
                .Table.DefaultColumnHeaderRowHeight = 42
                .Appearance.AlternateRecordFieldCell.BackColor = Color.LightSkyBlue

                .TableDescriptor.AllowCalculateMaxColumnWidth = False
                .Table.DefaultRecordRowHeight = 22
                .ShowNavigationBar = False
                .TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
                .NestedTableGroupOptions.ShowAddNewRecordBeforeDetails = False
                .ChildGroupOptions.ShowAddNewRecordBeforeDetails = False
                .OptimizeFilterPerformance = True
                .TableOptions.GridVisualStyles = GridVisualStyles.TableTheme
            End With

            ' Wraps the grid so users can show and hide columns.
            myfieldChooser = New Syncfusion.GridHelperClasses.FieldChooser(GridGroupingControl1)

            ' These handlers have no Handles clause, so they are attached here, once per Load.
            AddHandler GridGroupingControl1.QueryCellStyleInfo, AddressOf GridGroupingControl1_QueryCellStyleInfo
            AddHandler GridGroupingControl1.TableControlCellCursor, AddressOf GridGroupingControl1_TableControlCellCursor
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so a combo value can sit inside a single-quoted SQL
    ''' literal; for example a'b becomes a''b. Convert.ToString turns Nothing into an empty string,
    ''' so a missing selection yields ''.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        Return Convert.ToString(value).Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Brand view: one row per brand found under both tactics, with tactic-one figures and
    ''' tactic-one-minus-tactic-two differences, plus a closing Market row.
    ''' </summary>
    Private Sub Populate_Shares()
        Me.Text = "Tactic " & TS_CBO_TAC1.ComboBox.SelectedValue & " Vs. " & TS_CBO_TAC2.ComboBox.SelectedValue

        ' Session variables first compute market totals, outlet counts and averages for each
        ' tactic over rows with positive volume. Each subquery then sets MS to the brand's share
        ' of volume x100, OS to its share of outlets x100, and ME to MS/OS. For example, 300 of
        ' 1000 volume over 30 of 200 outlets gives MS 30, OS 15 and ME 2. The inner join on brand
        ' drops brands present under only one tactic. The Market row has fixed shares of 100 and
        ' 100, ME 1 and zero share differences.
        Dim my_query As String = ("SET @PROD=" & TS_cbo_PROD.SelectedIndex + 1 & ";" &
            "SET @TAC_ID=" & TS_CBO_TAC1.ComboBox.SelectedValue & "; " &
            "SET @TAC_ID2=" & TS_CBO_TAC2.ComboBox.SelectedValue & "; " &
            "SET @MKT_TOT_VOL=(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD) AND TACTIC_ID=@TAC_ID ); " &
            "SET @MKT_N_SITES=(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD )AND TACTIC_ID=@TAC_ID); " &
            "SET @MKT_TOT_VOL2=(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD) AND TACTIC_ID=@TAC_ID2 ); " &
            "SET @MKT_N_SITES2=(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD )AND TACTIC_ID=@TAC_ID2); " &
            "SET @MKT_AVG_VOL=(select avg(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD) AND TACTIC_ID=@TAC_ID ); " &
            "SET @MKT_AVG_VOL2=(select avg(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=@PROD )AND TACTIC_ID=@TAC_ID2); " & "" &
            "SELECT TacTbl1.BR_NAME As Brand, " &
            "TacTbl1.N_Sites As 'N. Outlets', TacTbl1.N_Sites-TacTbl2.N_Sites AS 'OUTL Diff', " &
            "TacTbl1.Total_VOl AS 'T Vol', TacTbl1.Total_VOl - TacTbl2.Total_VOl AS 'T Vol Diff'," &
            "Round(TacTbl1.Avg_Vol,0) AS 'A Vol', Round(TacTbl1.Avg_Vol - TacTbl2.Avg_Vol,0) AS 'A Vol Diff', " &
            "Round(TacTbl1.MS,2) AS 'MS', Round(TacTbl1.MS - TacTbl2.MS,2) AS 'MS Diff', " &
            "Round(TacTbl1.OS,2) AS 'OS', Round(TacTbl1.OS - TacTbl2.OS,2) AS 'OS Diff', " &
            "Round(TacTbl1.ME,2) AS 'ME', Round(TacTbl1.ME - TacTbl2.ME,2) AS 'ME Diff'" &
            "FROM" & "(" &
            "SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " &
            "Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " &
            " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_TOT_VOL)*100 AS MS, " &
            "(Count(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_N_SITES)*100 AS OS, " &
            "(Sum(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_TOT_VOL)/(Count(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_N_SITES) AS ME  " &
            "FROM VVSR_TAC " &
            "WHERE (VVSR_TAC.CALC_AFT_CIERRE > 0) And(VVSR_TAC.Ref_Prod = @PROD ) AND (TACTIC_ID=@TAC_ID ) " &
            "GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " &
            "ORDER BY VVSR_TAC.Ref_Prod " & ") AS TacTbl1 " &
            "INNER JOIN " &
            "(" &
            "SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " &
            "Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " &
            " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_TOT_VOL2)*100 AS MS, " &
            "(Count(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_N_SITES2)*100 AS OS, " &
            "(Sum(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_TOT_VOL2)/(Count(VVSR_TAC.CALC_AFT_CIERRE)/@MKT_N_SITES2) AS ME  " &
            "FROM VVSR_TAC " &
            "WHERE (VVSR_TAC.CALC_AFT_CIERRE > 0) And(VVSR_TAC.Ref_Prod = @PROD ) AND (TACTIC_ID=@TAC_ID2 ) " &
            "GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " &
            "ORDER BY VVSR_TAC.Ref_Prod" & ") AS TacTbl2 " &
            "ON TacTbl1.BR_NAME=TacTbl2.BR_NAME " &
            "UNION " &
            "SELECT 'Market',@MKT_N_SITES,@MKT_N_SITES-@MKT_N_SITES2,@MKT_TOT_VOL,@MKT_TOT_VOL-@MKT_TOT_VOL2,@MKT_AVG_VOL,@MKT_AVG_VOL-@MKT_AVG_VOL2,100.0,0.0,100,0,1,0")
        ' The column headers in the grid come from the aliases in the first SELECT of the query.
        Grid_dt = BD.queryDataTable(my_query)
        Grid_dt.TableName = Market_Name
        GridGroupingControl1.DataSource = Grid_dt

        ' Lets every bound column be filtered. This runs after each rebind because the column
        ' descriptors are recreated for each new source.
        For Each col As GridColumnDescriptor In GridGroupingControl1.TableDescriptor.Columns
            col.AllowFilter = True
        Next
        ' Removes the Excel-style filter that the outlet view may have wired earlier.
        GridExcelFilter.UnWireGrid(GridGroupingControl1)
        GridGroupingControl1.ShowGroupDropArea = False
    End Sub

    Private Sub cbo_Folder1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Folder1.SelectedIndexChanged
        ' While the combo is being bound, SelectedValue can briefly be the DataRowView row itself
        ' rather than the key; exiting here skips querying with a row object.
        If TypeOf (cbo_Folder1.ComboBox.SelectedValue) Is DataRowView Then Exit Sub
        ' Lists the distinct subfolders of the chosen folder and selects the first one, which
        ' triggers the subfolder handler below.
        FillComboBoxAdv(cbo_Subfolder1, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 And Level1 Like '" & SqlText(cbo_Folder1.ComboBox.SelectedValue) & "' order by Level2"), True, "")
        cbo_Subfolder1.SelectedIndex = 0
    End Sub

    Private Sub cbo_Subfolder1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Subfolder1.SelectedIndexChanged
        If TypeOf (cbo_Subfolder1.ComboBox.SelectedValue) Is DataRowView Then Exit Sub
        ' Replaces the first tactic combo's full list with the tactics of the chosen folder and
        ' subfolder, labelled "id|description".
        Dim my_dt1 As DataTable = BD.queryDataTable("Select TACTIC_ID, Concat(TACTIC_ID,'|',Tactic_DESC)  as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 Like'" & SqlText(cbo_Folder1.ComboBox.SelectedValue) & "' And Level2 Like '" & SqlText(cbo_Subfolder1.ComboBox.SelectedValue) & "' order by Level1,Level2;")
        FillComboBoxAdv(TS_CBO_TAC1, my_dt1, False, "")
    End Sub

    Private Sub cbo_Folder2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_folder2.SelectedIndexChanged
        If TypeOf (cbo_folder2.ComboBox.SelectedValue) Is DataRowView Then Exit Sub
        ' Same chain as for the first side, feeding the second subfolder combo and, through it,
        ' the second tactic combo.
        FillComboBoxAdv(cbo_subfolder2, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 And Level1 Like '" & SqlText(cbo_folder2.ComboBox.SelectedValue) & "' order by Level2"), True, "")
        cbo_subfolder2.SelectedIndex = 0

    End Sub

    Private Sub cbo_Subfolder2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_subfolder2.SelectedIndexChanged
        If TypeOf (cbo_subfolder2.ComboBox.SelectedValue) Is DataRowView Then Exit Sub
        ' Labels here read "description|id", the reverse of the first side's labels.
        Dim my_dt1 As DataTable = BD.queryDataTable("Select TACTIC_ID, Concat(Tactic_DESC,'|',TACTIC_ID) as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 Like'" & SqlText(cbo_folder2.ComboBox.SelectedValue) & "' And Level2 Like '" & SqlText(cbo_subfolder2.ComboBox.SelectedValue) & "' order by Level1,Level2;")
        FillComboBoxAdv(TS_CBO_TAC2, my_dt1, False, "")
    End Sub

    ''' <summary>
    ''' Runs the comparison for the current selections.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The two views have different column sets, so the grid is unbound first and rebuilt from
        ' the new table's schema.
        GridGroupingControl1.DataSource = Nothing

        If ToolStripCheckBox1.Checked = True Then
            Populate_Outlets_New()
        Else
            Populate_Shares()
        End If
    End Sub

    ''' <summary>
    ''' Called for every cell as it is drawn; styles are computed each time and are not stored on
    ''' the grid.
    ''' </summary>
    Private Sub GridGroupingControl1_QueryCellStyleInfo(ByVal sender As Object, ByVal e As GridTableCellStyleInfoEventArgs)
        Dim ColDark As Color = Color.FromArgb(111, 157, 217)
        Dim ColLight As Color = Color.FromArgb(227, 239, 255)
        Dim ColMedium As Color = Color.FromArgb(55, 100, 160)

        '-----------------Personalizes the header-----------------
        If e.TableCellIdentity.TableCellType = GridTableCellType.ColumnHeaderCell Then
            e.Style.Font.Facename = "Arial"
            e.Style.Borders.Top = New GridBorder(GridBorderStyle.Solid, ColDark, GridBorderWeight.Thin)
            e.Style.Borders.Bottom = New GridBorder(GridBorderStyle.Double, ColDark, GridBorderWeight.Thin)

        End If

        ' -----------------Modifies the borders of record cells-----------------
        If Not e.TableCellIdentity.Column Is Nothing AndAlso e.TableCellIdentity.TableCellType = GridTableCellType.RecordFieldCell Then
            e.Style.Borders.All = New GridBorder(GridBorderStyle.Double, ColDark, GridBorderWeight.Medium)

            e.Style.Themed = True
        End If

        '*********************  LOGO  *********************
        If TS_CKBX_LOGOS.Checked = True Then
            If e.TableCellIdentity.ColIndex = 1 AndAlso e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then
                ' Repeats the record-kind test already made in the enclosing condition.
                If e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then
                    Dim My_Text As String = e.TableCellIdentity.DisplayElement.ParentRecord.GetValue("Brand").ToString
                    e.Style.CellType = GridCellTypeName.Image
                    e.Style.ImageList = _ImageList
                    e.Style.ImageIndex = Key_Num(My_Text, 1)
                    My_Text = ""
                End If
            End If
        End If

        '*********************  Tactic Vol, Diff, %  *********************
        If e.TableCellIdentity.ColIndex > 1 And Not e.Style.TableCellIdentity.Column Is Nothing AndAlso
            Not e.TableCellIdentity.DisplayElement Is Nothing AndAlso
            e.Style.TableCellIdentity.DisplayElement.Kind = DisplayElementKind.Record Then

            With e.Style
                .Format = "#,###"
                .VerticalAlignment = GridVerticalAlignment.Middle
                .HorizontalAlignment = GridHorizontalAlignment.Right
                ' Only values that parse as numbers are tested, so text and null cells keep their
                ' colour.
                If IsNumeric(e.Style.CellValue) Then If CDbl(e.Style.CellValue) < 0 Then e.Style.TextColor = Color.Red

            End With

            ' Share and ratio columns and their differences keep two decimals, so 12.345 shows as
            ' 12.35.
            If e.Style.TableCellIdentity.Column.Name = "OS" Or e.Style.TableCellIdentity.Column.Name = "MS" Or e.Style.TableCellIdentity.Column.Name = "ME" Or e.Style.TableCellIdentity.Column.Name = "OS Diff" Or e.Style.TableCellIdentity.Column.Name = "MS Diff" Or e.Style.TableCellIdentity.Column.Name = "ME Diff" Then
                e.Style.Format = "#,###.00"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cells in column 0 below the header keep the normal cursor. Every other cell cancels the
    ''' default and shows a hand cursor.
    ''' </summary>
    Private Sub GridGroupingControl1_TableControlCellCursor(sender As Object, e As GridTableControlCellCursorEventArgs)
        If e.Inner.ColIndex = 0 And e.Inner.RowIndex > 0 Then
        Else
            e.Inner.Cancel = True
            e.Inner.Cursor = Cursors.Hand
        End If
    End Sub

    ''' <summary>
    ''' Outlet view: aligns the two tactics' rows for the selected product by outlet (EDS) and shows
    ''' tactic-one-minus-tactic-two differences, sorted by Delta.
    ''' </summary>
    Public Sub Populate_Outlets_New()
        Me.Text = TS_CBO_TAC1.ComboBox.SelectedValue & " Vs. " & TS_CBO_TAC2.ComboBox.SelectedValue

        ' Tab1 holds tactic two and Tab2 holds tactic one. The left join keeps every tactic-two
        ' outlet and takes Brand, EDS and Name from Tab1. Score and Diff columns are Tab2 minus
        ' Tab1. When an outlet is missing from tactic one, those columns are NULL, and the NULL
        ' TAC_TYPE falls through to 'C'. Delta is the absolute gap between the two absolute Diffs:
        ' Diffs of -50 and 30 give |30-50| = 20. The UNION then appends tactic-one outlets absent
        ' from tactic two with their raw values, and Order by Delta sorts the combined rows.
        Dim my_query As String = ("Select  Tab1.Brand, Tab1.EDS, Tab1.Name, if(Tab2.TAC_TYPE=0,'B',if(Tab2.TAC_TYPE=1,'NB',If(Tab2.TAC_Type=2,'Alter','C'))) As S," &
            "Tab2.`Tactic VOLUME2` AS `Calc Vol`,Tab2.`Diff2` - Tab1.`Diff` AS Diff,Tab2.`%2`-Tab1.`%` AS `%`," &
            "Tab2.`DMD SCR2` - Tab1.`DMD SCR` AS `DMD SCR`,Tab2.`Traffic SCR2` - Tab1.`Traffic SCR` AS `TRAFFIC SCR`,Tab2.`FAC SCR2` - Tab1.`FAC SCR` AS `FAC SCR` ," &
            "Tab2.`BA SCR2` - Tab1.`BA SCR` AS `BA SCR`,Tab2.`BC SCR2` - Tab1.`BC SCR` AS `BC SCR`,Tab2.`Merch SCR2` - Tab1.`Merch SCR` AS `MERCH SCR`,Tab2.`Area SCR2` - Tab1.`Area SCR` AS `AREA SCR`,Tab2.`PRICE SCR2` - Tab1.`PRICE SCR` AS `Price SCR` ," &
            "Tab2.`OPER SCR2` - Tab1.`OPER SCR` AS `Oper SCR`, ABS(Tab2.`ABS_Delta2` - Tab1.`ABS_Delta`) AS Delta FROM " &
            "(SELECT VVSR_TAC.OUTL_ID As EDS,Ref_Prod, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name, " &
            " TAC_TYPE,  " &
            " round(VVSR_TAC.CALC_AFT_CIERRE, 0) As `Tactic Volume`,  " &
            " round(VVSR_TAC.Diff,0) As `Diff`, " &
            " If(VVSR_TAC.Survey_Vol=0,100,Round((VVSR_TAC.Diff / VVSR_TAC.Survey_Vol) * 100, 0)) As `%`, " &
            " VVSR_TAC.DMD_SCR As `DMD SCR`, VVSR_TAC.TRAFFIC_SCR As `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, VVSR_TAC.BA_SCR As `BA SCR`, round(VVSR_TAC.BC_SCR, 2) As `BC SCR`, VVSR_TAC.MERCH_SCR As `Merch SCR`, round(VVSR_TAC.AREA_SCR, 0) As `Area Scr`, " &
            " VVSR_TAC.PRICE_SCR As `PRICE SCR`, round(VVSR_TAC.Oper_SCR,0) " &
            " As `OPER SCR` " &
            " ,  " &
            " If (round(VVSR_TAC.Diff, 0) < 0, round(VVSR_TAC.Diff, 0) * -1, round(VVSR_TAC.Diff, 0)) " &
            " As `ABS_Delta` " &
            " From VVSR_TAC " &
            " Where Ref_Prod = " & TS_cbo_PROD.ComboBox.SelectedValue & " And Tactic_ID = " & TS_CBO_TAC2.ComboBox.SelectedValue & ") As Tab1 " &
            " Left Join " &
            " (SELECT VVSR_TAC.OUTL_ID As EDS,Ref_Prod, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name,  TAC_TYPE,   " &
            "round(VVSR_TAC.CALC_AFT_CIERRE, 0) As `Tactic Volume2`,   round(VVSR_TAC.Diff,0) As `Diff2`,  If(VVSR_TAC.Survey_Vol=0,100, " &
            "Round((VVSR_TAC.Diff / VVSR_TAC.Survey_Vol) * 100, 0)) As `%2`,  VVSR_TAC.DMD_SCR As `DMD SCR2`, VVSR_TAC.TRAFFIC_SCR As `Traffic SCR2`, " &
            " VVSR_TAC.FAC_SCR as `FAC SCR2`, VVSR_TAC.BA_SCR As `BA SCR2`, round(VVSR_TAC.BC_SCR, 2) As `BC SCR2`, VVSR_TAC.MERCH_SCR As `Merch SCR2`," &
            " round(VVSR_TAC.AREA_SCR, 0) As `Area SCR2`,  VVSR_TAC.PRICE_SCR As `PRICE SCR2`, round(VVSR_TAC.Oper_SCR,0)  As `OPER SCR2`  ," &
            " If(round(VVSR_TAC.Diff, 0) < 0, round(VVSR_TAC.Diff, 0) * -1, round(VVSR_TAC.Diff, 0))  As `ABS_Delta2` " &
            " From VVSR_TAC" &
            " Where Ref_Prod = " & TS_cbo_PROD.ComboBox.SelectedValue & " And Tactic_ID = " & TS_CBO_TAC1.ComboBox.SelectedValue & ") As Tab2" &
            " On Tab1.EDS=Tab2.EDS" &
            " UNION" &
            " Select  VVSR_TAC.BR_Name As Brand, VVSR_TAC.OUTL_ID As EDS, VVSR_TAC.OUTL_NAME As Name,  if(TAC_TYPE=0,'B',if(TAC_TYPE=1,'NB',If(TAC_TYPE,'Alter','Closure'))),  " &
            " round(VVSR_TAC.CALC_AFT_CIERRE, 0) As `Tactic Volume 2`,   round(VVSR_TAC.Diff,0) As `Diff 2`," &
            " Round((VVSR_TAC.Diff / VVSR_TAC.Survey_Vol) * 100, 0) As `%3`,  VVSR_TAC.DMD_SCR As `DMD SCR2`, VVSR_TAC.TRAFFIC_SCR As `Traffic SCR2`, " &
            " VVSR_TAC.FAC_SCR As `FAC SCR2`, VVSR_TAC.BA_SCR As `BA SCR2`, round(VVSR_TAC.BC_SCR, 2) As `BC SCR2`, VVSR_TAC.MERCH_SCR As `Merch SCR2`, " &
            " round(VVSR_TAC.AREA_SCR, 0) As `Var Entorno2`,  VVSR_TAC.PRICE_SCR As `PRICE SCR2`, round(VVSR_TAC.Oper_SCR,0)  As `OPER SCR`  , " &
            " If (round(VVSR_TAC.Diff, 0) < 0, round(VVSR_TAC.Diff, 0) * -1, round(VVSR_TAC.Diff, 0))  As `ABS_Delta2`" &
            " From VVSR_TAC" &
            " Where Ref_Prod = " & TS_cbo_PROD.ComboBox.SelectedValue & " And Tactic_ID = " & TS_CBO_TAC1.ComboBox.SelectedValue & "" &
            " And VVSR_TAC.OUTL_ID Not In (Select OUTL_ID FROM VVSR_TAC WHERE Ref_Prod=" & TS_cbo_PROD.ComboBox.SelectedValue & " And Tactic_ID=" & TS_CBO_TAC2.ComboBox.SelectedValue & ")" &
            " Order by  Delta Desc")
        ' Unlike Populate_Shares, the product number here is the combo's selected value, not its
        ' position.
        Grid_dt = BD.queryDataTable(my_query)
        Grid_dt.TableName = Market_Name
        GridGroupingControl1.DataSource = Grid_dt

        For Each col As GridColumnDescriptor In GridGroupingControl1.TableDescriptor.Columns
            col.AllowFilter = True
        Next

        ' Turns on number filters and filter-state icons before wiring. EnableFilteredColumnIcon
        ' is a Shared property, so it is set through the class.
        GridExcelFilter.EnableNumberFilter = True
        Syncfusion.GridHelperClasses.GridExcelFilter.EnableFilteredColumnIcon = True
        GridExcelFilter.WireGrid(GridGroupingControl1)
        GridGroupingControl1.ShowGroupDropArea = False
    End Sub

    ''' <summary>
    ''' Builds an outlet comparison in memory instead of in SQL. Each numeric column ends up holding
    ''' tactic two minus tactic one for outlets in both tactics, and the negated tactic-one value
    ''' for outlets only in tactic one.
    ''' </summary>
    Public Sub Populate_Outlets()
        Me.Text = "Tactic Comparison: " & TS_CBO_TAC1.Text
        Dim my_query As String
        Dim my_table1 As New DataTable
        Dim my_table2 As New DataTable
        Dim My_Table3 As New DataTable

        ' One base query is shared by both fetches. The tactic filter and ordering (type
        ' descending, then absolute Diff descending) are appended to it separately for each
        ' tactic.
        my_query = ("SELECT VVSR_TAC.OUTL_ID As EDS, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name, " &
                " TAC_TYPE as S, " &
                "Ref_PROD AS Prod, " &
                " round(VVSR_TAC.CALC_AFT_CIERRE,0) as `Tactic Volume`,  " &
                " round(VVSR_TAC.Diff,0) as `Diff`, " &
                " if(VVSR_TAC.Survey_Vol=0,100,Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " &
                " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
                " VVSR_TAC.BA_SCR as `BA SCR`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " &
                " VVSR_TAC.MERCH_SCR as `Merch SCR`, round(VVSR_TAC.AREA_SCR,0) as `Var Entorno`, " &
                " VVSR_TAC.PRICE_SCR as `PRICE SCR`, round(VVSR_TAC.Oper_SCR,0) " &
                " as `OPER SCR` " &
                " , " &
                " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1,round(VVSR_TAC.Diff,0)) As `ABS_Delta`" &
                " FROM VVSR_TAC " &
                " WHERE Ref_Prod=" & TS_cbo_PROD.ComboBox.SelectedValue)
        my_table1 = BD.queryDataTable(my_query & " and TACTIC_ID=" & TS_CBO_TAC1.ComboBox.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")
        My_Table3 = BD.queryDataTable(my_query & " and TACTIC_ID=" & TS_CBO_TAC2.ComboBox.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")

        Dim NameTable As New DataTable
        ' Clone copies the schema without rows, so column types can still be changed before rows
        ' are imported.
        NameTable = My_Table3.Clone()

        For Each col As DataColumn In NameTable.Columns
            ' Any type whose name contains "Int" (including unsigned and 64-bit integers) is
            ' retyped to Int32, so the subtractions below can store negative results.
            If col.DataType.Name.ToString.Contains("Int") Then col.DataType = Type.GetType("System.Int32")
        Next

        For Each row As DataRow In My_Table3.Rows()
            NameTable.ImportRow(row)
        Next
        My_Table3.Dispose()
        My_Table3 = NameTable
        Dim my_table4 As DataTable = my_table1.Clone()
        Dim existe As Boolean = False
        ' For each tactic-one row, a linear search finds the first tactic-two row with the same
        ' EDS; Exit For stops there, so only that first match is updated.
        For x = 0 To my_table1.Rows.Count - 1
            existe = False
            For y As Integer = 0 To My_Table3.Rows.Count - 1
                If my_table1.Rows(x).Item("EDS") = My_Table3.Rows(y).Item("EDS") Then
                    For Each col As DataColumn In my_table1.Columns
                        ' Identity columns are compared in upper case and skipped. Every other
                        ' column is treated as numeric: tactic-two Diff 40 minus tactic-one Diff
                        ' 25 leaves 15.
                        If col.ColumnName.ToUpper <> "EDS" And col.ColumnName.ToUpper <> "NAME" And col.ColumnName.ToUpper <> "BRAND" And col.ColumnName.ToUpper <> "S" And col.ColumnName.ToUpper <> "PROD" Then
                            My_Table3.Rows(y).Item(col.ColumnName) -= my_table1.Rows(x).Item(col.ColumnName)
                        End If
                    Next
                    existe = True
                    Exit For
                End If
            Next y
            ' An outlet missing from tactic two gets a new row whose numbers are 0 minus the
            ' tactic-one values (Diff 25 becomes -25). Its identity columns are copied as they
            ' are.
            If existe = False Then
                Dim new_row As DataRow = My_Table3.NewRow()
                For Each col As DataColumn In My_Table3.Columns
                    If col.ColumnName.ToUpper <> "EDS" And col.ColumnName.ToUpper <> "NAME" And col.ColumnName.ToUpper <> "BRAND" And col.ColumnName.ToUpper <> "S" And col.ColumnName.ToUpper <> "PROD" Then
                        new_row.Item(col.ColumnName) = -1 * my_table1.Rows(x).Item(col.ColumnName)
                    Else
                        new_row.Item(col.ColumnName) = my_table1.Rows(x).Item(col.ColumnName)
                    End If
                Next
                My_Table3.Rows.Add(new_row)
                new_row = Nothing
            End If
        Next x
        ' Outlets only in tactic two keep their raw values, because no tactic-one row subtracts
        ' from them.
        With GridGroupingControl1
            .DataSource = My_Table3
        End With

        my_table1.Dispose()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TS_btn_Excel.Click
        ' Exports everything currently in the grid, including styles and borders, into the first
        ' sheet of a new Excel 2013 workbook.
        Dim Excel_engine As New Syncfusion.XlsIO.ExcelEngine
        Dim application As IApplication = Excel_engine.Excel.Application
        Dim workbook As IWorkbook = application.Workbooks.Create()

        workbook.Version = ExcelVersion.Excel2013
        application.DefaultVersion = ExcelVersion.Excel2013

        Dim worksheet As IWorksheet = workbook.Worksheets(0)

        Dim options As ExcelExportingOptions = New ExcelExportingOptions()
        Dim excelConv As New GridGroupingExcelConverterControl
        excelConv.ExportStyle = True
        excelConv.ExportMode = Syncfusion.GridExcelConverter.GridGroupingExcelConverterBase.ExportingMode.Everything
        excelConv.ExportBorders = True
        excelConv.ExcelVersion = Syncfusion.XlsIO.ExcelVersion.Excel2013
        excelConv.ExportToExcel(GridGroupingControl1, worksheet, options)
        ' The file name is fixed, so every export writes to the same file in the settings folder,
        ' which is then opened with its associated program.
        workbook.SaveAs(My.Settings.SettingPermissFolder & "myFile.xlsx")

        Process.Start(My.Settings.SettingPermissFolder & "\" & "myfile.xlsx")
    End Sub

    ''' <summary>
    ''' The label shows which view the run button will build: Outlets when checked, Brands
    ''' otherwise.
    ''' </summary>
    Private Sub ToolStripCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ToolStripCheckBox1.CheckedChanged
        If ToolStripCheckBox1.Checked = True Then
            ToolStripCheckBox1.Text = "Outlets"
        Else
            ToolStripCheckBox1.Text = "Brands"
        End If
    End Sub

    Private Sub TS_CBO_TAC1_TextChanged(sender As Object, e As EventArgs) Handles TS_CBO_TAC1.TextChanged
    End Sub
End Class
